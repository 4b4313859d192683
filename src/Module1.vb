Imports System.Data.Odbc
Imports System.Runtime.InteropServices
Imports System.Data.SqlClient
Imports System.IO
Imports System.IO.Ports
Imports System.Text.RegularExpressions

''' <summary>
''' Shared state and helpers for a Windows Forms accounting program that stores its data in Access
''' databases through ODBC. Most query helpers call OpenConnection, which opens the module-wide Conn
''' on Fineaccounts.mdb under str_path only while Conn is closed, and then reuse the shared SQL, Cmd
''' and Reader fields, so each helper replaces the command and reader the previous one left. Report
''' helpers reopen Conn on Reporter.mdb, or copy flex-grid rows into a report dataset shown by
''' Frm_Reporter. Other helpers rewrite binary-serialized ArrayList files under str_path, test
''' rights strings and dates, and keep barcode settings in public fields.
''' </summary>
Module Module1
#Region "Structures"
    ''' <summary>
    ''' Six Integer fields passed by reference to the kernel32 critical-section declarations further
    ''' down; the calls receive this block as their lock record.
    ''' </summary>
    Private Structure CRITICAL_SECTION
        Dim Reserved1 As Integer
        Dim Reserved2 As Integer
        Dim Reserved3 As Integer
        Dim Reserved4 As Integer
        Dim Reserved5 As Integer
        Dim Reserved6 As Integer
    End Structure

    ''' <summary>
    ''' Argument block for the ANSI open and save file dialogs declared below. A Declare with no
    ''' character set binds as ANSI, so the string members go out as ANSI text to match the A entry
    ''' points.
    ''' </summary>
    Private Structure OPENFILENAME
        Dim lStructSize As Integer
        Dim hwndOwner As Integer
        Dim hInstance As Integer
        Dim lpstrFilter As String
        Dim lpstrCustomFilter As String
        Dim nMaxCustFilter As Integer
        Dim nFilterIndex As Integer
        Dim lpstrFile As String
        Dim nMaxFile As Integer
        Dim lpstrFileTitle As String
        Dim nMaxFileTitle As Integer
        Dim lpstrInitialDir As String
        Dim lpstrTitle As String
        Dim Flags As Integer
        Dim nFileOffset As Short
        Dim nFileExtension As Short
        Dim lpstrDefExt As String
        Dim lCustData As Integer
        Dim lpfnHook As Integer
        Dim lpTemplateName As String
    End Structure

    Private Structure POINTAPI
        Dim X As Long
        Dim Y As Long
    End Structure

    Private Structure RECT
        Dim Left As Long
        Dim Top As Long
        Dim Right As Long
        Dim Bottom As Long
    End Structure

    ''' <summary>
    ''' Width, in characters, of the fixed name buffer in Fields_of_table.
    ''' </summary>
    Private Const CCDEVICENAME As Short = 32
    Private Structure Fields_of_table
        ''' <summary>
        ''' VBFixedString and the ByValArray marshalling attribute, both sized by CCDEVICENAME, make
        ''' the field a 32-character block laid out inline when marshalled, not a pointer to a
        ''' separate array.
        ''' </summary>
        <VBFixedString(CCDEVICENAME), MarshalAs(UnmanagedType.ByValArray, SizeConst:=CCDEVICENAME)> Public dmDeviceName As Char()
        Const DM_PELSWIDTH As Integer = 4
    End Structure

#End Region
#Region "Variable Defn "
    Public Crcompany As Boolean
    Public Crpt_Form As String
    Public Connpath As String
    Public ServerName As String
    ''' <summary>
    ''' BARSTRING is the encoded barcode text that FillDataSet_new puts into the report's DataTable1
    ''' row.
    ''' </summary>
    Public BARSTRING As String
    Public config_yearto, config_yearfrom As Date
    ''' <summary>
    ''' Currency_Format writes its result here as well as returning it, so Currformat holds the
    ''' format that function chose on its last call.
    ''' </summary>
    Public Currformat As String
    ''' <summary>
    ''' BARCODE_PROPERTIES fills all four of these; OPEN_BARVALUE resets the size, start and stop
    ''' but leaves BarteXtSize1 as it was.
    ''' </summary>
    Public BarfontSize1 As Double
    Public BarStart1 As String
    Public BarStop1 As String
    Public BarteXtSize1 As Integer
#End Region

#Region "Local Variables"

    Dim DataSourceName, DatabaseName As Object
    Dim Description, DriverPath, LastUser As Object
    Dim Server As Object
    Dim Trusted_connection As Object
    Dim DriverName As Object
    Dim InputFile As Object
    Dim iFSO As Object
    Dim ifile As Object
    Dim sComputer As Object
    Dim sPath As Object
    Dim var_store As Object
    Dim sender_text As TextBox
    Dim Double_test As Boolean
    Dim var_store1 As Object
    Dim var_store2 As Object
    Public print_party As String
    Public print_address As String
    Public default_currency As String
    ''' <summary>
    ''' One character per right, read by position in Check_Permission: 1 add, 2 edit, 3 delete, 6
    ''' print, with a '1' at position 4 marking the form as view-only.
    ''' </summary>
    Public FormPermission As String
#End Region

#Region "Record Lengths"
    ''' <summary>
    ''' Character widths of the fields of fixed-length company and configuration records. Field
    ''' initialisers run in declaration order, which lets rowlength_test add up the widths declared
    ''' above it.
    ''' </summary>
    Public Companys_sno As Integer = 3
    Public company_username As Integer = 20
    Public company_password As Integer = 15
    Public companyfolder_name As Integer = 9
    Public companyname As Integer = 60
    ''' <summary>
    ''' The company row length is 3 + 20 + 15 + 9 + 60 = 107 characters.
    ''' </summary>
    Public rowlength_test As Integer = Companys_sno + company_username + company_password + companyfolder_name + companyname
    Public Config_sno As Integer = 3
    Public Config_companyname As Integer = 60
    Public Config_Shortname As Integer = 40
    Public Config_Contact_name As Integer = 60
    Public config_year_to As Integer = 8
    Public config_year_from As Integer = 8
    Public config_billingaddress As Integer = 100
    Public Config_Zipcode As Integer = 10
    Public config_city As Integer = 20
    Public config_state As Integer = 20
    Public config_country As Integer = 20
    Public config_contect_name As Integer = 60
    Public Config_EMAIL As Integer = 40
    Public Config_Url As Integer = 40
    Public Gross_Profit_Caror As Integer = 6
    Public Config_applytax As Integer = 1
    Public Config_Valuetax As Integer = 2
    Public Config_material_TYPE As Integer = 60
    Public Config_Panno As Integer = 20
    Public Config_Tanno As Integer = 20
    Public LasT_year_Company As Integer = 60
    Public Config_Ward As Integer = 60
    Public Config_District As Integer = 60
    Public Config_Shipping As Integer = 100
    Public Config_Telephone As Integer = 15
    Public Config_MOBILE As Integer = 15
    Public Config_Fax As Integer = 15
    Public Config_Destination As Integer = 15
    Public Config_Shipping_address As Integer = 100
#End Region

#Region "DeclarationS"

#Region "API Call"
    ''' <summary>
    ''' Win32 entry points reached through Declare. Without Auto or a character set, a Declare
    ''' passes strings as ANSI, which is why these aliases name the A-suffixed functions.
    ''' </summary>
    Private Declare Function ReleaseCapture Lib "user32" Alias "ReleaseCapture" () As Integer
    Private Declare Function GetOpenFileName Lib "comdlg32.dll" Alias "GetOpenFileNameA" (ByRef pOpenfilename As OPENFILENAME) As Integer
    Private Declare Function GetSaveFileName Lib "comdlg32.dll" Alias "GetSaveFileNameA" (ByRef pOpenfilename As OPENFILENAME) As Integer

    ' API function and constant declarations
    Private Declare Auto Function FindWindowEx Lib "user32.dll" Alias "FindWindowEx" (ByVal hwnd As IntPtr, ByVal hWndChild As IntPtr, ByVal lpszClassName As String, ByVal lpszWindow As String) As IntPtr
    ''' <summary>
    ''' GetPrivateProfileString writes into the caller's preallocated lpReturnedString, up to nSize
    ''' characters, and returns the count copied.
    ''' </summary>
    Public Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
    Public Declare Sub Sleep Lib "kernel32" Alias "Sleep" (ByVal dwMilliseconds As Integer)
    Public Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpDefault As String, ByVal lpReturnedString As String, ByVal nSize As Integer, ByVal lpFileName As String) As Integer
    Public Declare Function FindWindow Lib "user32" Alias "FindWindowA" (ByVal lpClassName As String, ByVal lpWindowName As String) As Integer
    Public Declare Function sndPlaySound Lib "winmm.dll" Alias "sndPlaySoundA" (ByVal lpszSoundName As String, ByVal uFlags As Integer) As Integer
    Private Const SND_ASYNC As Short = 1
    ''' <summary>
    ''' SQLConfigDataSource takes its attributes as key=value pairs, each ended by a null character,
    ''' with one more null closing the list; MakeDSN builds that string.
    ''' </summary>
    Private Declare Function SQLConfigDataSource Lib "ODBCCP32.DLL" (ByVal hwndParent As Integer, ByVal fRequest As Integer, ByVal lpszDriver As String, ByVal lpszAttributes As String) As Integer
    Private Declare Function RegCloseKey Lib "advapi32" (ByVal hKey As IntPtr) As Integer
    ''' <summary>
    ''' Predefined registry root handles. MakeDSN passes HKEY_CURRENT_USER in its signed decimal
    ''' form, -2147483647.
    ''' </summary>
    Const HKEY_CLASSES_ROOT = &H80000000
    Const HKEY_CURRENT_USER = &H80000001
    Const HKEY_LOCAL_MACHINE = &H80000002
    Const HKEY_USERS = &H80000003
    Const HKEY_CURRENT_CONFIG = &H80000005
    Private Const REG_SZ As Integer = 1
    Private Const KEY_ALL_ACCESS As Integer = &HF003F
    ''' <summary>
    ''' Request codes for SQLConfigDataSource; MakeDSN compares its lAction argument with these to
    ''' decide whether to add or remove.
    ''' </summary>
    Public Const ODBC_ADD_DSN As Integer = 1
    Public Const ODBC_REMOVE_DSN As Integer = 3
    ''' <summary>
    ''' RegOpenKeyEx returns zero on success and puts the opened key in phkResult, which must later
    ''' be closed with RegCloseKey.
    ''' </summary>
    Private Declare Function RegOpenKeyEx Lib "advapi32" Alias _
                "RegOpenKeyExA" (ByVal hKey As IntPtr, _
                ByVal lpSubKey As String, ByVal ulOptions As Integer, _
                ByVal samDesired As Integer, ByRef phkResult As IntPtr) As Integer

    ''' <summary>
    ''' RegQueryValueEx copies the value into lpData, a string the caller has already sized, and
    ''' sets lpType to the registry type and lpcbData to the byte count written.
    ''' </summary>
    Private Declare Function RegQueryValueEx Lib "advapi32" Alias _
                "RegQueryValueExA" (ByVal hKey As IntPtr, _
                ByVal lpValueName As String, ByVal lpReserved _
                As Integer, ByRef lpType As Integer, ByVal lpData As String, _
                ByRef lpcbData As Integer) As Integer

    Private Declare Function AlphaBlend Lib "msimg32.dll" (ByVal hdc2 As Long, ByVal lInt1 As Long, ByVal lInt2 As Long, ByVal lInt3 As Long, ByVal lInt4 As Long, ByVal hdc1 As Long, ByVal lInt5 As Long, ByVal lInt6 As Long, ByVal lInt7 As Long, ByVal lInt8 As Long, ByVal WFlags As Long) As Long

    ' This declare was created for requests under NT 32-bit.
    Public Declare Function Inp Lib "inpout32.dll" Alias "Inp32" (ByVal PortAddress As Short) As Short
    Public Declare Sub Out Lib "inpout32.dll" Alias "Out32" (ByVal PortAddress As Short, ByVal Value As Short)

    Private Declare Function SQLDataSources Lib "ODBC32.DLL" (ByVal henv As Integer, _
ByVal fDirection As Short, ByVal szDSN As String, _
ByVal cbDSNMax As Short, ByRef pcbDSN As Short, ByVal szDescription As String, _
ByVal cbDescriptionMax As Short, ByRef pcbDescription As Short) As Short
    Private Declare Function SQLAllocEnv Lib "ODBC32.DLL" (ByRef env As Integer) As Short
    Private Declare Function PaintDesktop Lib "USER32.dll" (ByVal hdc As Long) As Long
    Public Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" _
    (ByVal hwnd As Long, _
    ByVal lpOperation As String, _
    ByVal lpFile As String, _
    ByVal lpParameters As String, _
    ByVal lpDirectory As String, _
    ByVal nShowCmd As Long) As Long
    Private Declare Function BlockInput Lib "USER32.dll" (ByVal fBlockIt As Long) As Long

    Private Declare Sub InitializeCriticalSection Lib "kernel32" (ByRef lpCriticalSection As CRITICAL_SECTION)
    Private Declare Sub EnterCriticalSection Lib "kernel32" (ByRef lpCriticalSection As CRITICAL_SECTION)
    Private Declare Sub LeaveCriticalSection Lib "kernel32" (ByRef lpCriticalSection As CRITICAL_SECTION)
    Private Declare Sub DeleteCriticalSection Lib "kernel32" (ByRef lpCriticalSection As CRITICAL_SECTION)
    Private Declare Function UnhookWindowsHookEx Lib "user32" (ByVal hHook As Integer) As Integer
    Public Declare Function WriteProfileString Lib "kernel32" Alias "WriteProfileStringA" (ByVal lpszSection As String, ByVal lpszKeyName As String, ByVal lpszString As String) As Integer

    Public Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer
    ''' <summary>
    ''' AddFontResource, a WM_FONTCHANGE broadcast through SendMessage and WriteProfileString work
    ''' together in InstallFontIfNeeded to load a copied font and list it in the fonts section.
    ''' </summary>
    Public Declare Function AddFontResource Lib "gdi32" Alias "AddFontResourceA" (ByVal lpFileName As String) As Integer
    Const HWND_BROADCAST As Integer = &HFFFF&
    Const WM_FONTCHANGE As Integer = &H1D

    ''' <summary>
    ''' BitBlt with SRCCOPY copies a rectangle of pixels unchanged from a source device context to a
    ''' destination; GetFormImage uses it to capture a form.
    ''' </summary>
    Public Declare Auto Function BitBlt Lib "gdi32.dll" (ByVal hdcDest As IntPtr, ByVal nXDest As Int32, ByVal nYDest As Int32, ByVal nWidth As Int32, ByVal nHeight As Int32, ByVal hdcSrc As IntPtr, ByVal nXSrc As Int32, ByVal nYSrc As Int32, ByVal dwRop As Int32) As Boolean
    Const SRCCOPY As Int32 = &HCC0020

    Private Declare Function ClipCursorRect Lib "user32" Alias "ClipCursor" (ByVal lpRect As RECT) As Integer
    Private Declare Sub ClipCursorClear Lib "user32" Alias "ClipCursor" (ByVal lpRect As Long)
    Private Declare Function ClientToScreen Lib "user32" (ByVal hWnd As Long, ByVal lpPoint As POINTAPI) As Long
    Public Declare Function GetAsyncKeyState Lib "user32" (ByVal vKey As Long) As Integer

    'replacement
    Friend Declare Auto Function FindText Lib "Comdlg32" _
        (ByVal lpfr As IntPtr) As IntPtr
    Friend Declare Auto Function ReplaceText Lib "Comdlg32" _
        (ByVal lpfr As IntPtr) As IntPtr
    Friend Declare Auto Function DestroyWindow Lib "User32" _
        (ByVal hwnd As IntPtr) As Integer
    Friend Declare Auto Function IsDialogMessage Lib "User32" _
        (ByVal hWnd As IntPtr, _
        ByRef m As System.Windows.Forms.Message) As Boolean

#End Region

#Region "Global Variables"
    ''' <summary>
    ''' Login values kept for the session; Com_UserID is the key that User_Rights, Check_Superuser
    ''' and Check_Administrator look up in the user tables.
    ''' </summary>
    Public Str_Username As String
    Public Str_Password As String
    Public Str_Company_Name As String
    Public Str_Company_ID As String
    Public Com_UserID As String
    ''' <summary>
    ''' Reader, Conn, Cmd and SQL are shared by every query helper here, so calling any helper while
    ''' a caller is still reading from Reader replaces that reader with a new one.
    ''' </summary>
    Public Reader As OdbcDataReader
    Public Db As OdbcConnection
    Public ConnString As String = "dsn=PDDSN;uid=admin;pwd=YOUR_DB_PASSWORD;"
    Public Conn As New OdbcConnection
    Public Cmd As New OdbcCommand

    Public SQL As String
    Public Show_Status As String
    'Bar Code setting
    Public BSTART As String
    Public BSTOP As String
    Public BFONT As String
    Public BSIZE As Integer
    Public HIDECAPTION As Integer
    Public HIDEVALUE As Integer
    Public BarFOR As System.Drawing.Color
    Public BarBac As System.Drawing.Color

    ''' <summary>
    ''' Folder that holds Fineaccounts.mdb and every .BIN file read here; it has to be set before
    ''' any of those helpers run.
    ''' </summary>
    Public str_path As String
    Public BUTTON_COLOR As Integer
    Public Objec As Object
    ''' <summary>
    ''' Holds the messages of the last ValidateEmail call; that function clears it first.
    ''' </summary>
    Public EMsg As String

#End Region
#End Region

#Region "Function Macro Functions"

    ''' <summary>
    ''' Counts the files in one folder whose size in bytes lies within minSize and maxSize.
    ''' </summary>
    Public Function File_Size(ByVal minSize As Integer, ByVal maxSize As Integer) As Integer

        ' The folder is the literal relative name, resolved against the current directory;
        ' Directory.GetFiles throws when it does not exist.
        Dim filelist As String() = Directory.GetFiles("File_Path")
        Dim i As Integer
        Dim Files As FileInfo
        For i = 0 To filelist.GetUpperBound(0)
            Files = New FileInfo(filelist(i))
            ' Both bounds are inclusive: with files of 100, 500 and 900 bytes and bounds 200 and
            ' 900, the count is 2. The implicit return value starts at 0 and grows by one per
            ' match.
            If (Files.Length >= minSize And Files.Length <= maxSize) Then
                File_Size = File_Size + 1
            End If
        Next
    End Function

#End Region

#Region "Key Functions"

    Public Function Keypress_Entrr(ByVal e As System.Windows.Forms.KeyEventArgs) As Integer
        If (e.KeyCode = Keys.Return) Then
        End If

    End Function

    Public Function Keypress_Enter(ByRef Key As Short)
        Return 0
    End Function

    ''' <summary>
    ''' Moves the grid's current cell one step forward, reading order, for Enter-key navigation:
    ''' right along the row, skipping hidden columns, then to column 1 of the next row.
    ''' </summary>
    Public Function Move_Next_Panal(ByVal e As AxMSFlexGridLib.AxMSFlexGrid) As Integer
        If (e.Cols > e.Col + 1) Then
            e.Col = e.Col + 1
            ' A zero-width column is hidden, so the call repeats itself to step past it: with 5
            ' columns, Col 2 and column 3 hidden, the cell lands on column 4. When the hidden
            ' column is the last, the repeated call falls into the row wrap.
            If e.ColWidth(e.Col) = 0 Then
                Move_Next_Panal(e)
            End If
        ElseIf (e.Row = e.Rows - 1) Then

        ElseIf (e.Rows > e.Row) Then
            e.Col = 1
            ' Column 1 rather than 0 is used because column 0 is the grid's fixed heading column.
            e.Row = e.Row + 1
        End If
        Move_Next_Panal = 0
    End Function

    ''' <summary>
    ''' Writes the nature picked for a voucher line into column 1. Only a changed nature blanks the
    ''' line's account, name, debit, credit and narration (columns 2 to 6), which belonged to the old one.
    ''' </summary>
    Public Sub Set_Line_Nature(ByVal Grid As AxMSFlexGridLib.AxMSFlexGrid, ByVal Nature As String)
        If Grid.get_TextMatrix(Grid.Row, 1) = Nature Then Exit Sub
        Grid.set_TextMatrix(Grid.Row, 1, Nature)
        ' Columns 2 to 6 inclusive are the five cells cleared; any text in columns past 6 keeps
        ' its value.
        For Col As Integer = 2 To 6
            Grid.set_TextMatrix(Grid.Row, Col, "")
        Next
    End Sub
#End Region

#Region "File Functions"
    ''' <summary>
    ''' Computes the check character of a nine-digit string by the ISBN-10 rule: weights 10 down to
    ''' 2, then the value that brings the weighted sum to a multiple of 11.
    ''' </summary>
    Public Function Numeric_Only(ByVal ISBN As String) As String
        Dim set_check_total As Integer = 0 'initialize to 0.
        For check_value As Integer = 0 To 8
            ' Each character is multiplied by its weight through late-bound conversion of the
            ' one-character string; fewer than nine characters make Substring throw, and a
            ' non-digit fails the conversion.
            set_check_total = set_check_total + (10 - check_value) * ISBN.Substring(check_value, 1)
        Next
        ' For "030640615" the weighted sum is 130; 130 Mod 11 = 9, 11 - 9 = 2, and the outer Mod
        ' 11 turns a result of 11 into 0, so the check digit is "2".
        Dim last_dig As Integer = (11 - (set_check_total Mod 11)) Mod 11 ' get the last digit.
        ' Only a remainder of 1 gives 10, which needs a single character, so it is written as "X".
        If last_dig = 10 Then 'dose the check disit equal to 10.
            Return "X" ' if yes then return "X".
        Else
            Return last_dig.ToString() 'if not the the other digit.
        End If
    End Function

    ''' <summary>
    ''' Clears the list box, loads the ArrayList serialized in File_name under str_path, then shows
    ''' the list box. The file has to exist, because File.OpenRead throws when it is missing.
    ''' </summary>
    Public Sub Adding_Colour_LIST(ByVal Lstbox As System.Windows.Forms.ListBox, ByVal File_name As String, ByVal Field_name As String, ByVal Conta As System.Windows.Forms.StructFormat)
        Dim serializer As System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        Dim strTempBuffer As System.IO.FileStream
        Dim j As Integer
        Dim lp1 As Integer
        Dim lp2 As Integer
        Dim j1 As Integer
        Dim lp11 As Integer
        Dim lp21 As Integer
        Dim obj As System.Collections.ArrayList
        obj = New System.Collections.ArrayList
        Lstbox.Items.Clear()
        strTempBuffer = Nothing
        strTempBuffer = System.IO.File.OpenRead(str_path & "\" & File_name)
        serializer = New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        ' A zero-length file is skipped rather than deserialized, since BinaryFormatter throws on
        ' an empty stream; the fresh empty ArrayList stands in for it.
        If strTempBuffer.Length > 0 Then
            obj = CType(serializer.Deserialize(strTempBuffer), System.Collections.ArrayList)
        End If
        strTempBuffer.Close()
        serializer = Nothing
        For lp1 = 0 To obj.Count - 1
            If lp1 <> 0 Then
                j = j + 1
            End If
        Next
        Lstbox.Visible = True

    End Sub

    ''' <summary>
    ''' Loads File_Name under str_path the same way Adding_Colour_LIST does, without touching any
    ''' control.
    ''' </summary>
    Public Sub Check_Unique(ByVal File_Name As String, ByVal Field_Name As String _
                                    , ByVal Frame_Name As System.Windows.Forms.StructFormat)
        Dim serializer As System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        Dim strTempBuffer As System.IO.FileStream
        Dim j As Integer
        Dim lp1 As Integer
        Dim lp2 As Integer
        Dim j1 As Integer
        Dim lp11 As Integer
        Dim lp21 As Integer
        Dim obj As System.Collections.ArrayList
        obj = New System.Collections.ArrayList
        strTempBuffer = Nothing
        strTempBuffer = System.IO.File.OpenRead(str_path & "\" & File_Name)
        serializer = New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        If strTempBuffer.Length > 0 Then
            'get the serialized array objects
            obj = CType(serializer.Deserialize(strTempBuffer), System.Collections.ArrayList)
        End If
        strTempBuffer.Close()
        serializer = Nothing
        For lp1 = 0 To obj.Count - 1
            If lp1 <> 0 Then
                j = j + 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Prints a text file through a throwaway batch file that copies it to the printer port.
    ''' </summary>
    Public Sub Printer_To_File(ByVal Filename As String)
        ' Example
        ' Printer_To_File "C:\Report1.TXT"
        ' This causes the file to be printed
        Dim FF As Object
        FF = FreeFile()
        FileOpen(FF, "C:\PRINTJOB.BAT", OpenMode.Output)
        ' The name is quoted so a path with spaces stays one argument to TYPE; redirecting to PRN
        ' sends the text to the default printer port.
        PrintLine(FF, "TYPE """ & Filename & """> PRN")
        ' As its last command the batch file deletes itself, so no copy stays behind after the
        ' job.
        PrintLine(FF, "DEL C:\PRINTJOB.BAT")
        FileClose(FF)
        ' Shell returns without waiting, so the hidden batch runs alongside the program; a second
        ' call soon after rewrites the same batch file, because OpenMode.Output truncates it.
        Shell("C:\PRINTJOB.BAT", AppWinStyle.Hide)
    End Sub
    ''' <summary>
    ''' Reads the list kept in Item_Summery_Report.BIN under str_path and writes it back in a fresh
    ''' file; the file must already exist for the read.
    ''' </summary>
    Public Sub Item_SUMMERY_Report(ByVal ID As Integer, ByVal Dated As Date, _
    ByVal Party_Code As String, ByVal Cheque_no As String, _
    ByVal Name_Trans As String, ByVal Trans_Type As String, _
    ByVal Debit As Double, ByVal Credit As Double, ByVal Balance As Double, ByVal Narration As String)

        Dim flg As Boolean
        Dim serializer As System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        Dim strTempBuffer As System.IO.FileStream
        Dim obj As System.Collections.ArrayList
        obj = New System.Collections.ArrayList
        strTempBuffer = Nothing
        strTempBuffer = System.IO.File.OpenRead(str_path & "\Item_Summery_Report.BIN")
        serializer = New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        If strTempBuffer.Length > 0 Then
            'get the serialized array objects
            obj = CType(serializer.Deserialize(strTempBuffer), System.Collections.ArrayList)
        End If
        strTempBuffer.Close()
        serializer = Nothing

        flg = True

        strTempBuffer = Nothing
        ' File.Create truncates the file, so the seek to End on the new empty stream stays at
        ' offset 0 and the serialized list replaces the old content rather than following it. An
        ' empty file is rewritten with a serialized empty list, which later reads can deserialize.
        strTempBuffer = System.IO.File.Create(str_path & "\Item_Summery_Report.BIN")
        strTempBuffer.Seek(0, System.IO.SeekOrigin.End)
        serializer = New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        serializer.Serialize(strTempBuffer, obj)
        strTempBuffer.Close()
        serializer = Nothing

    End Sub
    ''' <summary>
    ''' Empties the list kept in Summery_Report.BIN under str_path.
    ''' </summary>
    Public Sub Delete_SUMMERY_Report(ByVal ID As Integer, ByVal Form_Name As String)


        Dim strTempBuffer As System.IO.FileStream
        Dim lp As Integer

        Dim fno As Integer
        Dim remflag As Boolean
        Dim rcno As Integer
        Dim IObj As New System.Collections.ArrayList 'declare a arraylist object
        Dim serializer As System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        'declare a serializer

        Dim obj As New System.Collections.ArrayList
        serializer = New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        Dim Strtempbuffer1 As System.IO.FileStream = System.IO.File.OpenRead(str_path & "\Summery_Report.BIN")

        If Strtempbuffer1.Length > 0 Then
            obj = CType(serializer.Deserialize(Strtempbuffer1), System.Collections.ArrayList)
        End If
        Strtempbuffer1.Close()
        serializer = Nothing

        fno = 0
        ' Removing from the last index down keeps every remaining index valid. The loop removes
        ' every entry, so fno ends equal to the count removed and the file is rewritten holding a
        ' serialized empty list.
        For lp = obj.Count - 1 To 0 Step -1
            obj.RemoveAt(lp)
            fno = fno + 1
        Next

        'Open the file for writing
        Strtempbuffer1 = Nothing
        Strtempbuffer1 = System.IO.File.Create(str_path & "\Summery_Report.BIN")
        Strtempbuffer1.Seek(0, System.IO.SeekOrigin.End)
        serializer = Nothing
        serializer = New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        serializer.Serialize(Strtempbuffer1, obj)
        Strtempbuffer1.Close()
        serializer = Nothing

    End Sub

    ''' <summary>
    ''' Loads the list in Income_Register.BIN under str_path and counts its entries into fno; the
    ''' file is read, not rewritten.
    ''' </summary>
    Public Sub Delete_and_Insert(ByVal ID As Integer, ByVal Form_Name As String)


        Dim strTempBuffer As System.IO.FileStream
        Dim lp As Integer

        Dim fno As Integer
        Dim remflag As Boolean
        Dim rcno As Integer
        Dim IObj As New System.Collections.ArrayList 'declare a arraylist object
        Dim serializer As System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        'declare a serializer

        Dim obj As New System.Collections.ArrayList
        serializer = New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        Dim Strtempbuffer1 As System.IO.FileStream = System.IO.File.OpenRead(str_path & "\Income_Register.BIN")

        If Strtempbuffer1.Length > 0 Then
            obj = CType(serializer.Deserialize(Strtempbuffer1), System.Collections.ArrayList)
        End If
        Strtempbuffer1.Close()
        serializer = Nothing

        fno = 0

        For lp = 0 To obj.Count - 1
            fno = fno + 1
        Next

    End Sub

    ''' <summary>
    ''' Returns True for any key other than a top-row digit, a keypad digit or Backspace, so a True
    ''' result marks a key that a digits-only box should not take.
    ''' </summary>
    Public Function Keypress_Double(ByVal e As System.Windows.Forms.KeyEventArgs, ByVal Object1 As Object) As Boolean
        Keypress_Double = False
        If e.KeyCode >= Keys.D0 AndAlso e.KeyCode <= Keys.D9 Then
        ElseIf e.KeyCode >= Keys.NumPad0 AndAlso e.KeyCode <= Keys.NumPad9 Then
        ElseIf e.KeyCode = Keys.Back Then
        Else
            Keypress_Double = True
        End If
    End Function
    ''' <summary>
    ''' KeyPress filter for a text box that should hold a signed decimal number; setting e.Handled
    ''' to True drops the keystroke.
    ''' </summary>
    Public Sub numericTextboxKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim txt As TextBox = CType(sender, TextBox)
        Dim cAsc As Char = e.KeyChar

        If IsNumeric(e.KeyChar) And e.KeyChar <> "-" Then
            ' A digit is kept only if the text with the digit appended is still numeric: "12" plus
            ' "3" gives "123". The check appends at the end whatever the caret position.
            e.Handled = Not IsNumeric(txt.Text & e.KeyChar)
        ElseIf e.KeyChar = "." Then
            ' A point is kept when it replaces a selected point or leaves the text numeric: "12"
            ' becomes "12.", but "1.2" plus "." gives "1.2.", which is not numeric and is dropped.
            If Not ((txt.SelectedText = ".") Or IsNumeric(txt.Text & e.KeyChar)) Then
                e.Handled = True
            End If
        ElseIf e.KeyChar = "-" Then
            ' A minus is kept only with the caret at position 0 and no sign already present, so
            ' "-5" can be typed but a second sign cannot.
            If txt.SelectionStart <> 0 Or Left(txt.Text, 1) = "-" Then
                e.Handled = True
            End If
        Else
            ' Control characters such as Backspace pass through; every other character is dropped.
            If Not Char.IsControl(e.KeyChar) Then
                e.Handled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Loads Order_Master.BIN under str_path and counts its entries into fno, the same way as
    ''' Delete_and_Insert.
    ''' </summary>
    Public Sub Delete_and_Insert_summery(ByVal ID As Integer, ByVal Form_Name As String)

        Dim strTempBuffer As System.IO.FileStream
        Dim lp As Integer

        Dim fno As Integer
        Dim remflag As Boolean
        Dim rcno As Integer
        Dim IObj As New System.Collections.ArrayList 'declare a arraylist object
        Dim serializer As System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        'declare a serializer

        Dim obj As New System.Collections.ArrayList
        serializer = New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        Dim Strtempbuffer1 As System.IO.FileStream = System.IO.File.OpenRead(str_path & "\Order_Master.BIN")

        If Strtempbuffer1.Length > 0 Then
            obj = CType(serializer.Deserialize(Strtempbuffer1), System.Collections.ArrayList)
        End If
        Strtempbuffer1.Close()
        serializer = Nothing

        fno = 0
        For lp = 0 To obj.Count - 1
            fno = fno + 1
        Next

    End Sub

    ''' <summary>
    ''' Loads the serialized party list from Party_Creation.BIN under str_path, which has to exist,
    ''' and walks it with mp kept below the last index.
    ''' </summary>
    Public Function CHECK_PARTY(ByVal PARTY_CODE As String) As Boolean

        Dim lp, mp As Integer
        Dim chk_flag As Boolean

        Dim Jobj As New System.Collections.ArrayList 'declare a arraylist object
        Dim J_fhstd As System.IO.FileStream = Nothing
        J_fhstd = System.IO.File.OpenRead(str_path & "\Party_Creation.BIN")
        Dim I_serializer As System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        I_serializer = New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter()
        If J_fhstd.Length > 0 Then
            'get the serialized array objects
            Jobj = CType(I_serializer.Deserialize(J_fhstd), System.Collections.ArrayList)
        End If

        J_fhstd.Close()
        I_serializer = Nothing

        For lp = 0 To Jobj.Count - 1
            If lp <> 0 And mp < Jobj.Count - 1 Then
                mp = mp + 1
            End If
        Next

    End Function

    ''' <summary>
    ''' Reads the list in Expenses_Summery.BIN under str_path and rewrites it in a fresh file, in
    ''' the same read-then-recreate steps as Item_SUMMERY_Report.
    ''' </summary>
    Public Sub Expenses_SUMMERY_Report(ByVal ID As Integer, ByVal Dated As Date, _
ByVal Party_Code As String, ByVal Cheque_no As String, _
ByVal Name_Trans As String, ByVal Trans_Type As String, _
ByVal Debit As Double, ByVal Credit As Double, ByVal Balance As Double, ByVal Narration As String, ByVal Form_Name As String)

        Dim flg As Boolean
        Dim serializer As System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        Dim strTempBuffer As System.IO.FileStream
        Dim obj As System.Collections.ArrayList
        obj = New System.Collections.ArrayList
        strTempBuffer = Nothing
        strTempBuffer = System.IO.File.OpenRead(str_path & "\Expenses_Summery.BIN")
        serializer = New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        If strTempBuffer.Length > 0 Then
            'get the serialized array objects
            obj = CType(serializer.Deserialize(strTempBuffer), System.Collections.ArrayList)
        End If
        strTempBuffer.Close()
        serializer = Nothing

        flg = True

        strTempBuffer = Nothing
        strTempBuffer = System.IO.File.Create(str_path & "\Expenses_Summery.BIN")
        strTempBuffer.Seek(0, System.IO.SeekOrigin.End)
        serializer = New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        serializer.Serialize(strTempBuffer, obj)
        strTempBuffer.Close()
        serializer = Nothing

    End Sub
    ''' <summary>
    ''' Loads the list in Expences_Register.BIN under str_path into obj; the file has to exist for
    ''' File.OpenRead.
    ''' </summary>
    Public Sub Expenses_Delete_and_Insert(ByVal ID As Integer, ByVal Form_Name As String)

        Dim strTempBuffer As System.IO.FileStream
        Dim lp As Integer

        Dim fno As Integer
        Dim remflag As Boolean
        Dim rcno As Integer
        Dim IObj As New System.Collections.ArrayList 'declare a arraylist object
        Dim serializer As System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        'declare a serializer

        Dim obj As New System.Collections.ArrayList
        serializer = New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        Dim Strtempbuffer1 As System.IO.FileStream = System.IO.File.OpenRead(str_path & "\Expences_Register.BIN")

        If Strtempbuffer1.Length > 0 Then
            obj = CType(serializer.Deserialize(Strtempbuffer1), System.Collections.ArrayList)
        End If
        Strtempbuffer1.Close()
        serializer = Nothing

        fno = 0

    End Sub

#End Region
#Region "Multi Currency Check"
    ''' <summary>
    ''' Checks that a default currency is set, after opening Currency_Creation.BIN under str_path,
    ''' which has to exist.
    ''' </summary>
    Public Function Define_Currency() As Boolean
        Dim obki As New System.Collections.ArrayList 'declare a arraylist object
        Dim fhstdi As System.IO.FileStream = System.IO.File.OpenRead(str_path & "\Currency_Creation.BIN")
        Dim Iserializer As System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        Iserializer = New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter

        If fhstdi.Length > 0 Then
            'get the serialized array objects
            obki = CType(Iserializer.Deserialize(fhstdi), System.Collections.ArrayList)
        End If

        Iserializer = Nothing
        fhstdi.Close()

        ' Trim turns an unset default_currency into an empty string, so an unset value returns
        ' False exactly like a blank one.
        If Trim(default_currency) = "" Then
            Return False
        Else
            Return True
        End If
    End Function

#End Region
#Region "Module Function Connection"
    ''' <summary>
    ''' Registers an ODBC data source for Accounts.mdb beside the program and prepares a connection
    ''' object for it.
    ''' </summary>
    Public Function OpenConnection1()
        Dim mdbFile As String
        'open connection
        Dim ACCESS As String
        Dim picKey As String
        Dim DRIVER As String
        DRIVER = "Microsoft Access Driver (*.mdb)"
        Dim a As String
        a = System.Windows.Forms.Application.StartupPath & "\Accounts.mdb"
        ' The DSN is registered first so that a PDDODBC data source pointing at Accounts.mdb
        ' exists before any connection names it.
        MakeDSN("PDDODBC", DRIVER, a, ODBC_ADD_DSN)

        Db = New OdbcConnection

        Dim objConnection As New OdbcConnection
        Dim DBPath As String
        Dim mdbCompressDriver As String
        DBPath = System.Windows.Forms.Application.StartupPath & "\Accounts.mdb"

        mdbCompressDriver = "Microsoft Access Driver (*.MDB)" & vbNullChar

        Dim cCreateDB4x As String
        Dim cConnect As String

        cConnect = "DSN=PDDODBC" & vbNullChar
        cConnect = cConnect & "Uid=Admin" & vbNullChar & "pwd=YOUR_DB_PASSWORD" & vbNullChar

        cConnect = cConnect & "DBQ=" & DBPath & vbNullChar & vbNullChar

        ' Db was created just above, so its state is Closed and this branch runs on every call.
        If Db.State = ConnectionState.Closed Then

            ACCESS = "dsn=PDDODBC"
            Dim cn As OdbcConnection
            Dim DBDRIVER As String
            DBDRIVER = "PROVIDER=MSDASQL;dsn=PDDODBC;"
            Try
                ' For ODBC Connections 
                cn = New OdbcConnection(ACCESS)
            Catch myerror As Exception
                Console.WriteLine("Error: {0}", myerror)
            End Try

        Else

        End If
        Return 0
    End Function

    ' Creates a new datasource for the given database file
    Public Sub MakeDSN(ByVal sDSN As String, ByVal sDriver As String, ByVal sDBFile As String, ByVal lAction As Long)
        Dim hKey As Long
        Dim lRet As Long
        Dim lType As Long
        Dim sTemp As String
        Dim lTemp As Long
        Dim sCurrDBFile As String
        Dim sAttributes As String
        sCurrDBFile = ""
        ' Read the database file of an existing DSN from the registry
        lRet = RegOpenKeyEx(-2147483647, "Software\ODBC\ODBC.INI\" & sDSN, 0&, &HF003F, hKey)
        If lRet = 0 Then
            ' The 1024 null characters form the receive buffer; the registry writes the stored
            ' path into it, and the text before the first null is that path.
            sTemp = StrDup(1024, Chr(0))
            lTemp = Len(sTemp)
            ' check there's a valid DBQ to extract
            If RegQueryValueEx(hKey, "DBQ", 0&, lType, sTemp, lTemp) = 0 Then
                ' remember to only look for String values
                If lType = REG_SZ Then
                    sCurrDBFile = Left$(sTemp, InStr(sTemp, Chr(0)) - 1)
                End If
            End If
            RegCloseKey(hKey)
        End If
        ' Add a missing DSN or remove an existing one
        If (sCurrDBFile = "") And (lAction = ODBC_ADD_DSN) Or _
            (sCurrDBFile <> "") And (lAction = ODBC_REMOVE_DSN) Then
            ' One last check - only create a DSN if the db exists
            If Len(Dir$(sDBFile)) = 0 Then
                MsgBox("Database file doesn't exist!", vbCritical)
                Exit Sub
            End If
            ' Every attribute ends with a null and the list ends with two, the layout
            ' SQLConfigDataSource reads.
            sAttributes = "DSN=PDDODBC" & vbNullChar
            ' Complete rest of attributes
            sAttributes = sAttributes & "Uid=Admin" & vbNullChar & "pwd=YOUR_DB_PASSWORD" & vbNullChar
            sAttributes = sAttributes & "DBQ=" & sDBFile & vbNullChar & vbNullChar
            ' Create/Modify the DSN
            lRet = SQLConfigDataSource(0, lAction, sDriver, sAttributes)
        End If
    End Sub


#End Region

#Region "Macro Caller Function"
    ''' <summary>
    ''' Opens the shared Conn on Fineaccounts.mdb under str_path; returns 1 when it opened the
    ''' connection and 0 when Conn was already open.
    ''' </summary>
    Public Function OpenConnection()
        Dim constring As String
        constring = (str_path & "\Fineaccounts.mdb")
        'open connection
        If Conn.State = ConnectionState.Closed Then
            Conn = New OdbcConnection
            Conn.ConnectionTimeout = 200
            Dim Ccon As String
            Ccon = "Driver={Microsoft Access Driver (*.mdb)};Dbq=" & constring & ";uid=admin;pwd=YOUR_DB_PASSWORD"
            ' The string names the Access ODBC driver and the file directly, so no DSN is needed;
            ' Open throws when the file is missing, and this function has no handler.
            Conn = New OdbcConnection(Ccon)
            Conn.Open()
            Return 1
        Else
            Return 0
        End If
    End Function

    Public Sub sendKeyss(ByVal e As System.Windows.Forms.KeyEventArgs)
        If (e.KeyCode = Keys.Return) Then
        End If
    End Sub

    ''' <summary>
    ''' Fills a list box with the distinct values of one field of a table, sorted; any error is
    ''' shown in a message box.
    ''' </summary>
    Public Function Adding_Items_To_List(ByRef Var_form As Form, ByVal Values_List As ListBox, _
    ByRef Var_Table As String, ByRef Var_field As String, Optional ByRef VAR_WHERE As String = "")
        On Error GoTo ErrorHandle
        OpenConnection()

        Values_List.Items.Clear()
        ' VAR_WHERE is pasted in as it stands, so it must be a whole clause starting with WHERE.
        ' Field currency_Symbol, table Currency_Creation and "where S_No = 1" give "Select
        ' DISTINCT currency_Symbol From Currency_Creation  where S_No = 1 Order By
        ' currency_Symbol".
        SQL = "Select DISTINCT " & Var_field & " From " & Var_Table & "  " & IIf(VAR_WHERE = "", "", VAR_WHERE) & " Order By " & Var_field
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader

        Do While Reader.Read
            Values_List.Items.Add(Reader.Item(Var_field))

        Loop

        ' Selecting index 0 gives the caller a current item as soon as the list holds one.
        If Values_List.Items.Count > 0 Then Values_List.SelectedIndex = 0

        GoTo BlankerTyper
' A failure shows the error text with the error number as the box title; both paths return
' Nothing.
ErrorHandle:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, Err.Number)
BlankerTyper:
        Adding_Items_To_List = Nothing
    End Function

    ''' <summary>
    ''' Incremental search of a list box driven by a text box: a match is scrolled to and selected,
    ''' and a keystroke that matches nothing is taken back.
    ''' </summary>
    Public Function Find_Record(ByRef Var_form As Form, ByRef Var_Combo As TextBox, ByRef Values_List As ListBox, ByRef lbl_mispelled As Label)
        On Error GoTo ErrorHandle
        lbl_mispelled.Visible = False
        Dim ist_no As Integer
        Dim SEARCH_STRING As String = Var_Combo.Text



        ' An exact match is tried first, then FindString, which finds the first item starting with
        ' the text, ignoring case.
        ist_no = Values_List.FindStringExact(SEARCH_STRING)
        If ist_no >= 0 Then
            Values_List.TopIndex = ist_no
            Values_List.SelectedIndex = ist_no
            lbl_mispelled.Visible = False

        Else
            ist_no = Values_List.FindString(SEARCH_STRING)
            If ist_no >= 0 Then
                Values_List.TopIndex = ist_no
                Values_List.SelectedIndex = ist_no

            Else
                If Var_Combo.Text = "" Then
                    Exit Function
                Else
                    ' No item starts with the text, so its last character is removed: with items
                    ' "Cash" and "Capital", typing "Cax" leaves "Ca", moves the caret to the end,
                    ' beeps and shows the label.
                    Var_Combo.Text = Left(Var_Combo.Text, Len(Var_Combo.Text) - 1)
                    Var_Combo.SelectionStart = Len(Var_Combo.Text)

                    Beep()
                    lbl_mispelled.Visible = True

                End If
            End If

        End If

        ' Focus returns to the text box after a match or a trim; an empty text exits earlier and
        ' leaves focus alone.
        Var_Combo.Focus()
        Exit Function
ErrorHandle:
        MsgBox(Err.Description, MsgBoxStyle.Information, Err.Number)


    End Function

    Public Sub removefromlast()

    End Sub

#End Region

#Region "Numeric only"


    ''' <summary>
    ''' Same keystroke rules as numericTextboxKeyPress: digits and one point only while the text
    ''' stays numeric, a minus only at the start, control keys pass.
    ''' </summary>
    Public Sub Check_Numeric(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim txt As TextBox = CType(sender, TextBox)
        Dim cAsc As Char = e.KeyChar

        If IsNumeric(e.KeyChar) And e.KeyChar <> "-" Then
            e.Handled = Not IsNumeric(txt.Text & e.KeyChar)
        ElseIf e.KeyChar = "." Then
            If Not ((txt.SelectedText = ".") Or IsNumeric(txt.Text & e.KeyChar)) Then
                e.Handled = True
            End If
        ElseIf e.KeyChar = "-" Then
            If txt.SelectionStart <> 0 Or Left(txt.Text, 1) = "-" Then
                e.Handled = True
            End If
        Else
            If Not Char.IsControl(e.KeyChar) Then
                e.Handled = True
            End If
        End If
    End Sub
#End Region

#Region "VB.net Functions"

    ''' <summary>
    ''' Shortens text from the end until ptr reports that it fits max_wid.
    ''' </summary>
    Private Function BoundedText(ByVal ptr As Object, ByVal txt As String, _
        ByVal max_wid As Single) As String
        ' TextWidth is called late bound, so ptr has to expose it; each pass drops one character
        ' from the end and measures again.
        While ptr.TextWidth(txt) > max_wid
            txt = Left$(txt, Len(txt) - 1)
        End While
        BoundedText = txt
    End Function

#End Region

#Region "Serial Number Functions"


    ''' <summary>
    ''' Returns one more than the highest value of a field, for numbering a new row.
    ''' </summary>
    Public Function Get_Max_sno(ByVal Table_Name As String, ByVal Field_Name As String) As Integer
        OpenConnection()
        SQL = "Select Max(" & Field_Name & ") as var1 from " & Table_Name & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            ' An empty table makes Max return NULL, read as 0, so the first number is 1; with a
            ' highest value of 41 the result is 42. IIf evaluates both branches, and reading a
            ' null item returns DBNull rather than throwing, after which IIf picks 0.
            Get_Max_sno = IIf(Reader.IsDBNull(0), 0, Reader.Item("var1"))
        End If
        Get_Max_sno = Get_Max_sno + 1
    End Function

#End Region

    Public Function SetRegKeyStrValue(ByVal sComputer, ByVal hTree, ByVal sKey, ByVal sValueName, ByVal sValue)
        '-----------------------------------------------------------------------
        ' Sets the String value for a given String value
        '     Parameters:
        '         ByVal sComputer As String -- The name of the computer for 
        '             which we wish to view the registry contents
        '         ByVal hTree As Long -- THE HKEY to be read in
        '             &H80000000  HKEY_CLASSES_ROOT
        '             &H80000001  HKEY_CURRENT_USER
        '             &H80000002  HKEY_LOCAL_MACHINE
        '             &H80000003  HKEY_USERS
        '             &H80000005  HKEY_CURRENT_CURRENT
        '         ByVal sKey As String -- The full path to the key, minus HKEY,
        '             including the name of the key to be 
        '             created, such as:
        '                 "SYSTEM\ControlSet001\Control\SecurePipeServers\winreg"
        '         ByVal sValueName As String -- The name of the value for which you wish
        '             to set the value, such as "Port"
        '         ByVal sValue As String -- The Value to set
        '   Returns:
        '       0 on Success
        '-----------------------------------------------------------------------
        Dim oReg
        Dim iRC, retval
        ' GetObject with the winmgmts moniker binds to the WMI StdRegProv class on sComputer with
        ' impersonation; SetStringValue returns 0 on success.
        oReg = GetObject("winmgmts:{impersonationLevel=impersonate}//" _
        & sComputer & "/root/default:StdRegProv")
        iRC = oReg.SetStringValue(hTree, sKey, sValueName, sValue)
        ' Success needs both a zero provider code and no pending VB error; otherwise the result is
        ' 1 and a message names the key.
        If iRC = 0 And Err.Number = 0 Then
            retval = 0
        Else
            retval = 1
            MsgBox("Set Value for " & sKey & " Failed")
        End If
        oReg = Nothing
        Return retval
    End Function

    Public Function CreateRegKey(ByVal sComputer, ByVal hTree, ByVal sKey)
        '-----------------------------------------------------------------------
        ' Creates a key 
        '     Parameters:
        '         ByVal sComputer As String -- The name of the computer for 
        '             which we wish to view the registry contents
        '         ByVal hTree As Long -- THE HKEY to be read in
        '             &H80000000  HKEY_CLASSES_ROOT
        '             &H80000001  HKEY_CURRENT_USER
        '             &H80000002  HKEY_LOCAL_MACHINE
        '             &H80000003  HKEY_USERS
        '             &H80000005  HKEY_CURRENT_CURRENT
        '         ByVal sKey As String -- The full path to the key, minus HKEY,
        '             including the name of the key to be 
        '             created, such as:
        '                 "SYSTEM\ControlSet001\Control\SecurePipeServers\winreg"
        '   Returns:
        '       0 on Success
        '-----------------------------------------------------------------------
        Dim oReg
        Dim iRC, retval
        ' Same WMI binding as SetRegKeyStrValue; CreateKey also returns 0 on success.
        oReg = GetObject("winmgmts:{impersonationLevel=impersonate}//" _
        & sComputer & "/root/default:StdRegProv")
        iRC = oReg.CreateKey(hTree, sKey)
        If iRC = 0 And Err.Number = 0 Then
            retval = 0
        Else
            retval = 1
            MsgBox("Create Key " & sKey & " Failed")
        End If
        oReg = Nothing
        Return retval
    End Function

#Region "CHECK DATE FROM SERVER"
    ''' <summary>
    ''' Returns the business date kept in the Current_Date table rather than the clock.
    ''' </summary>
    Public Function Get_Todays_date() As Date
        OpenConnection()
        SQL = "Select * from Current_Date"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            ' The date comes from the Current_Date column of the first row read.
            Get_Todays_date = Reader.Item("Current_Date")
        Else
            MsgBox("Please set Current Date First.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            ' With no row the user is asked to set it, and the local system date without a time
            ' part is used instead.
            Get_Todays_date = Today.Date.Date
        End If
        Reader.Close()
    End Function

    ''' <summary>
    ''' Tests a voucher date in two stages: inside the company's financial year from
    ''' Company_Creation, then clear of the period in FREEZE_DATE; each failure shows a message.
    ''' </summary>
    Public Function Check_Financial_Date(ByVal DATED As Date) As Boolean
        Check_Financial_Date = False
        Dim freeze_flag As Boolean
        Dim fndate_flag As Boolean
        Dim var_date As Date
        Dim From_date As Date
        Dim To_date As Date
        var_date = DATED
        OpenConnection()
        SQL = "Select * from Company_Creation"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            ' When either bound is null the year test is skipped, and the result stays False
            ' unless the freeze test sets it.
            If Not IsDBNull(Reader.Item("Fine_Year")) And Not IsDBNull(Reader.Item("Fine_To")) Then
                ' Both bounds are inclusive; a date outside them gives False at once without
                ' reading FREEZE_DATE.
                If (var_date >= CDate(Reader.Item("Fine_Year")) And var_date <= CDate(Reader.Item("Fine_TO"))) Then
                    fndate_flag = True
                    Check_Financial_Date = True
                Else
                    Check_Financial_Date = False
                    fndate_flag = False
                    MsgBox("Date is out of Range of Financial Date.", MsgBoxStyle.Critical, "Financial Accounting (Enterprise Edition)")
                    Exit Function
                End If
            End If
        Else
        End If
        OpenConnection()
        SQL = "SELECT From_Date,To_Date FROM FREEZE_DATE"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' IsDate on a Date argument is always True, so the freeze test runs whenever FREEZE_DATE
        ' has a row; with no such row the result of the year test stands, and with neither row it
        ' stays False.
        If (IsDate(var_date)) Then
            If Reader.Read Then
                From_date = Reader.Item("From_Date")
                To_date = Reader.Item("To_Date")
                ' A date before From_Date is refused. A date on or after it passes only if it is
                ' also after To_Date, so with a freeze period covering one month, a date inside
                ' that month gives False and the first day after it gives True.
                If CDate(Reader.Item("From_DATE")) <= var_date Then
                    freeze_flag = True
                    Check_Financial_Date = True
                Else
                    freeze_flag = False
                    fndate_flag = False
                    Check_Financial_Date = False
                    MsgBox("Date has been freeze.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                    Exit Function
                End If
                ' Failing this second test shows the same message but does not exit; the function
                ' ends with False.
                If CDate(Reader.Item("To_Date")) < var_date Then
                    fndate_flag = True
                    Check_Financial_Date = True
                Else
                    MsgBox("Date has been freeze.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                    freeze_flag = False
                    fndate_flag = False
                    Check_Financial_Date = False
                End If
            Else
            End If
        Else
        End If
    End Function

#End Region


    ''' <summary>
    ''' Checks one toolbar action against the current form's FormPermission string, showing a
    ''' message and returning False when the right is missing.
    ''' </summary>
    Public Function Check_Permission(ByRef Button As Short, Optional ByRef Saving_Mode As Short = 0) As Boolean
        Check_Permission = False
        Select Case Button
            Case 1 ' NEW BUTTON
                ' FormPermission "110001" allows add, edit and print but refuses delete, because
                ' its third character is "0".
                If Mid(FormPermission, 1, 1) <> "1" Then
                    MsgBox("Access Denied : You have not Permission for Adding record ...", MsgBoxStyle.Critical, "Add Permission")
                    Exit Function
                End If
            Case 2 'save BUTTON
                ' Position 4 works the other way round: a "1" there blocks saving altogether,
                ' before the add or edit right is looked at.
                If Mid(FormPermission, 4, 1) = "1" Then
                    MsgBox("No Rights For Modifications.", MsgBoxStyle.Critical, "Only Can View")
                    Exit Function
                End If
                ' Saving_Mode 1 means a new record and needs the add right; any other mode is an
                ' edit and needs position 2.
                If Saving_Mode = 1 Then
                    If Mid(FormPermission, 1, 1) <> "1" Then
                        MsgBox("Access Denied : You have not Permission for Adding record ...", MsgBoxStyle.Critical, "Add Permission")
                        Exit Function
                    End If
                Else
                    If Mid(FormPermission, 2, 1) <> "1" Then
                        MsgBox("Access Denied : You have not Permission for Editing record ...", MsgBoxStyle.Critical, "Edit Permission")
                        Exit Function
                    End If
                End If
            Case 3 'DELETE BUTTON
                If Mid(FormPermission, 3, 1) <> "1" Then
                    MsgBox("Access Denied : You have not Permission for Deleting record ...", MsgBoxStyle.Critical, "Delete Permission")
                    Exit Function
                End If
            Case 5 'PRINT BUTTON
                If Mid(FormPermission, 6, 1) <> "1" Then
                    MsgBox("Access Denied : You have not Permission for Printing Anything ...", MsgBoxStyle.Critical, "Print Permission")
                    Exit Function
                End If
        End Select
        ' Button codes with no case, such as 4, reach this with nothing checked and return True.
        Check_Permission = True
    End Function
#Region "Form and Report Functions"
    ''' <summary>
    ''' Centres a form within MDI's width and height, then raises it 50 units: MDI height 800 and
    ''' form height 300 give Top = 400 - 150 - 50 = 200.
    ''' </summary>
    Public Function Center_Me(ByRef Var_form As Form)

        Var_form.Top = (MDI.Height / 2) - (Var_form.Height / 2) - 50
        Var_form.Left = (MDI.Width / 2) - (Var_form.Width / 2)
        Center_Me = True
    End Function

    ''' <summary>
    ''' Inserts one ledger summary row into SUMMERY_Saving on the accounts connection.
    ''' </summary>
    Public Function SummerySaving123(ByRef str_S_no As String, ByRef strID As String, ByRef strVDate As Date, ByRef strAccount_No As String, ByRef strAccountName As String, ByRef Voucher_No As String, ByRef Str_Sale_Type As String, ByRef Str_Account_Head As String, ByRef strTransType As String, ByRef dblDebit As Double, ByRef DblCredit As Double, ByRef Str_Narration As String, ByRef Str_Super_Group As String) As Boolean
        OpenConnection()
        Dim strsql As String
        SummerySaving123 = False
        ' Dates go in as Access #MM/dd/yyyy# literals; the backslash escapes keep the slash
        ' literal instead of the locale's date separator. Text passes through QuoteHandler so
        ' apostrophes are doubled; str_S_no and strID go in unquoted and must be numeric text.
        strsql = "INSERT INTO SUMMERY_Saving(S_No,ID,Dated,Account_No,Account_Name,Voucher_No,Sale_Type,Account_Head,Transaction_Type,Debit,Credit,Narration,Super_Group) " & " VALUES (" & str_S_no & "," & strID & ",#" & Format(strVDate, "MM\/dd\/yyyy") & "#,'" & QuoteHandler(strAccount_No) & "','" & QuoteHandler(strAccountName) & "','" & QuoteHandler(Voucher_No) & "','" & QuoteHandler(Str_Sale_Type) & "','" & QuoteHandler(Str_Account_Head) & "','" & QuoteHandler(strTransType) & "',    " & dblDebit & "," & DblCredit & ",  '" & QuoteHandler(Str_Narration) & "','" & QuoteHandler(Str_Super_Group) & "')"
        Cmd = New OdbcCommand(strsql, Conn)
        ' Errors propagate to the caller, so True only reports that the insert raised none.
        Cmd.ExecuteReader()
        SummerySaving123 = True
    End Function
    ''' <summary>
    ''' Refills the report database: empties Master and Details, writes S1 to S12 as one Master row
    ''' numbered 1, then writes one Details row per grid row.
    ''' </summary>
    Public Sub Go_For_Crystal(ByVal S1 As String, ByVal S2 As String, ByVal S3 As String, ByVal S4 As String, ByVal S5 As String, ByVal S6 As String, ByVal S7 As String, ByVal S8 As String, ByVal S9 As String, ByVal S10 As String, ByVal S11 As String, ByVal S12 As String, ByVal GRid1 As AxMSFlexGridLib.AxMSFlexGrid)
        Dim LP, lp1 As Integer
        Dim Value1 As String = ""
        Dim Value2 As String = ""
        Dim Value3 As String = ""
        Dim Value4 As String = ""
        Dim Value5 As String = ""
        Dim Value6 As String = ""
        Dim Value7 As String = ""
        Dim Value8 As String = ""
        Dim Value9 As String = ""
        Dim Value10 As String = ""
        ' Open_Report_Connection closes and reopens Conn on Reporter.mdb before each statement and
        ' leaves it open there when this sub returns.
        Open_Report_Connection()
        SQL = "Delete * from Master"
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.ExecuteReader()
        Open_Report_Connection()
        SQL = "Delete * from Details"
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.ExecuteReader()
        Open_Report_Connection()
        SQL = "insert into Master(S_no,Field1,Field2,Field3,Field4,Field5,Field6,Field7,Field8,Field9,Field10,Field11,Field12) values(1,'" & QuoteHandler(S1) & "','" & QuoteHandler(S2) & "','" & QuoteHandler(S3) & "','" & QuoteHandler(S4) & "','" & QuoteHandler(S5) & "','" & QuoteHandler(S6) & "','" & QuoteHandler(S7) & "','" & QuoteHandler(S8) & "','" & QuoteHandler(S9) & "','" & QuoteHandler(S10) & "','" & QuoteHandler(S11) & "','" & QuoteHandler(S12) & "')"
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.ExecuteReader()
        ' Rows 1 to Rows - 2 are written, leaving out the heading row 0 and the grid's last row.
        For LP = 1 To GRid1.Rows - 2
            For lp1 = 1 To GRid1.Cols - 1
                ' Value1 to Value10 keep their text from row to row, and columns past Cols - 1 are
                ' never read, so with six columns Value7 to Value10 stay empty on every row.
                Select Case lp1
                    Case 1
                        Value1 = GRid1.get_TextMatrix(LP, 1)

                    Case 2
                        Value2 = GRid1.get_TextMatrix(LP, 2)


                    Case 3
                        Value3 = GRid1.get_TextMatrix(LP, 3)

                    Case 4
                        Value4 = GRid1.get_TextMatrix(LP, 4)

                    Case 5
                        Value5 = GRid1.get_TextMatrix(LP, 5)

                    Case 6
                        Value6 = GRid1.get_TextMatrix(LP, 6)


                    Case 7
                        Value7 = GRid1.get_TextMatrix(LP, 7)


                    Case 8
                        Value8 = GRid1.get_TextMatrix(LP, 8)

                    Case 9
                        Value9 = GRid1.get_TextMatrix(LP, 9)

                    Case 10
                        Value10 = GRid1.get_TextMatrix(LP, 10)


                End Select
            Next
            Open_Report_Connection()
            SQL = "Insert into Details(S_no,Field1,Field2,Field3,Field4,Field5,Field6,Field7,Field8,Field9,Field10,Field11,Field12) values(1,'" & QuoteHandler(Value1) & "','" & QuoteHandler(Value2) & "','" & QuoteHandler(Value3) & "','" & QuoteHandler(Value4) & "','" & QuoteHandler(Value5) & "','" & QuoteHandler(Value6) & "','" & QuoteHandler(Value7) & "','" & QuoteHandler(Value8) & "','" & QuoteHandler(Value9) & "','" & QuoteHandler(Value10) & "','" & QuoteHandler(Value10) & "','" & QuoteHandler(Value10) & "')"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
        Next
    End Sub

    ''' <summary>
    ''' Switches the shared Conn to Reporter.mdb beside the program, returning 1 when it opened and
    ''' 0 on failure.
    ''' </summary>
    Public Function Open_Report_Connection()
        On Error GoTo Opens
        Dim constring As String
        constring = (System.Windows.Forms.Application.StartupPath & "\Reporter.mdb")
        ' Closing first means the state test below always sees a new closed connection, so success
        ' returns 1 and any failure shows the error and returns 0.
        If Conn IsNot Nothing Then Conn.Close()
        Conn = New OdbcConnection
        If Conn.State = ConnectionState.Closed Then
            Conn.ConnectionTimeout = 200
            Dim Ccon As String
            Ccon = "Driver={Microsoft Access Driver (*.mdb)};Dbq=" & constring & ";uid=admin;pwd=YOUR_DB_PASSWORD"
            Conn = New OdbcConnection(Ccon)
            Conn.Open()
            Return 1
        Else
            Return 0
        End If
        Exit Function
Opens:
        MsgBox(Err.Description, MsgBoxStyle.Critical, Err.Number)
        Return 0
    End Function

    ''' <summary>
    ''' Joins the checked items of a list into a quoted, comma-separated list for an SQL IN clause.
    ''' </summary>
    Public Function Get_List_values(ByVal LIST As System.Windows.Forms.CheckedListBox) As String
        Dim lp As Integer
        Dim Str_TEMP1 As Object = ""
        For lp = 0 To LIST.Items.Count - 1
            If LIST.GetItemChecked(lp) = True Then
                ' Checked items "A" and "O'B" give "'A','O''B'"; nothing checked gives "", since
                ' the final comma is removed only when something was added.
                Str_TEMP1 = Str_TEMP1 & "'" & QuoteHandler(LIST.Items(lp)) & "',"
            End If
        Next
        If Str_TEMP1 <> "" Then
            Str_TEMP1 = Left(Str_TEMP1, Len(Str_TEMP1) - 1)
        End If
        Return Str_TEMP1
    End Function

#End Region
#Region "Column width SETTING"

    ''' <summary>
    ''' Saves a grid's column widths under the form and grid names so Get_Column_Width can restore
    ''' them.
    ''' </summary>
    Public Function Set_Column_Width(ByVal ID As Integer, ByVal Grid_Name As AxMSFlexGridLib.AxMSFlexGrid, ByVal Form_Name As System.Windows.Forms.Form) As String
        OpenConnection()
        Dim Cnting As Integer
        Dim str_Value As String = ""
        ' Deleting this form and grid's stored row first keeps one row per pair; the keys are the
        ' controls' Name properties.
        SQL = "Delete From Set_COL_Width  where form_name  = '" & Form_Name.Name & "' and Grid_name = '" & Grid_Name.Name & "'"
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.ExecuteReader()
        For Cnting = 0 To Grid_Name.Cols - 1
            ' Widths 0, 1200 and 800 are stored as "0,1200,800", with the trailing comma removed
            ' below.
            str_Value = str_Value & Grid_Name.ColWidth(Cnting) & ","
        Next Cnting
        If str_Value <> "" Then
            str_Value = Left(str_Value, Len(str_Value) - 1)
        Else
            ' A grid with no columns returns after the delete, leaving no stored row.
            Return ""

        End If
        OpenConnection()
        ' Values are positional, so they must follow the column order of Set_Col_width; the first
        ' is always written as 1.
        SQL = "Insert into Set_Col_width values(" & 1 & ",'" & Grid_Name.Name & "','" & Form_Name.Name & "','" & str_Value & "')"
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.ExecuteReader()
        Set_Column_Width = ""
    End Function
    ''' <summary>
    ''' Restores a grid's column widths from the comma-separated text saved by Set_Column_Width.
    ''' </summary>
    Public Function Get_Column_Width(ByVal Grid_Name As AxMSFlexGridLib.AxMSFlexGrid, ByVal Form_Name As System.Windows.Forms.Form) As String
        Dim Str_Temp_2() As String = New String() {"", "", ""}
        Dim Cnts As Integer
        Dim value As String = ""
        OpenConnection()
        SQL = "Select Value from Set_Col_Width where Form_name = '" & Form_Name.Name & "' and Grid_Name = '" & Grid_Name.Name & "'"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            value = Reader.Item("Value") & ""
        End If
        ' With no stored row, or an empty value, the widths stay as they are.
        If value <> "" Then
            Str_Temp_2 = Split(value, ",")
        Else
            Return ""
        End If
        ' Every column index needs a stored entry, so the grid may not have more columns than when
        ' its widths were saved; Val turns an empty entry into 0, which hides that column.
        For Cnts = 0 To Grid_Name.Cols - 1
            Grid_Name.ColWidth(Cnts) = Val(Str_Temp_2(Cnts))
        Next

        Get_Column_Width = ""
    End Function
#End Region
#Region "STOCK CHECK"
    Public Function STOCK_CHECK(ByRef Grid As AxMSFlexGridLib.AxMSFlexGrid, Optional ByRef STORE_nAME As String = "") As Double
        STOCK_CHECK = 0.0
    End Function

    Public Function GetMachineIPAddresses() As List(Of Net.IPAddress)
        ' Declare local variables.
        Dim Addresses As New List(Of Net.IPAddress)

        ' The host's own name is resolved through DNS, and the returned list is empty when no IPv4
        ' address is found.
        For Each Address As Net.IPAddress In Net.Dns.GetHostAddresses(Net.Dns.GetHostName())
            ' Only get IP addresses with family InterNetwork (IPv4, e.g. 192.168.0.1).
            If (Address.AddressFamily = Net.Sockets.AddressFamily.InterNetwork) _
            Then
                Addresses.Add(Address)
            End If
        Next Address

        ' Return the results.
        Return Addresses
    End Function 'GetMachineIPAddresses

#End Region

#Region "function Encryption"

    ''' <summary>
    ''' Encrypt and Decrypt share this provider and hash object; each call sets the key and mode
    ''' again before use.
    ''' </summary>
    Private cryptDES3 As New System.Security.Cryptography.TripleDESCryptoServiceProvider
    Private cryptMD5Hash As New System.Security.Cryptography.MD5CryptoServiceProvider
    Private myKey As String = "somekeyhere"

    Public Function Encrypt( _
            ByVal myString As String) As String
        '----------------------------------------------------------------------
        'This function uses the triple digital encryption standard to encrypt 
        'and return an encrypted string
        'Pass in the string to encrypt

        'Returns an encrypted string
        '----------------------------------------------------------------------

        'Convert the key into byte array
        Dim byteBuff As Byte()
        ' MD5 gives 16 bytes, a valid two-key TripleDES key length, so any key text maps to a
        ' usable key.
        cryptDES3.Key = cryptMD5Hash.ComputeHash(System.Text.Encoding.ASCII.GetBytes(myKey))
        ' ECB encrypts each 8-byte block on its own. With the default PKCS7 padding "abc" fills
        ' one padded block and gives 12 Base64 characters, while an 8-character input gains a
        ' whole padding block and gives 24.
        cryptDES3.Mode = Security.Cryptography.CipherMode.ECB
        Dim desdencrypt As System.Security.Cryptography.ICryptoTransform = cryptDES3.CreateEncryptor
        ' Convert the input string to byte array

        Dim myASCIIEncoder As Object = New System.Text.ASCIIEncoding
        ' ASCII encoding turns characters outside 0 to 127 into "?", so such text does not come
        ' back unchanged from Decrypt.
        byteBuff = System.Text.Encoding.ASCII.GetBytes(myString)
        Return Convert.ToBase64String(desdencrypt.TransformFinalBlock(byteBuff, 0, byteBuff.Length))
    End Function

    Public Function Decrypt( _
        ByVal myString As String) As String
        '----------------------------------------------------------------------
        'This function uses the triple digital encryption standard to decrypt 
        'and return an plain string
        'Pass in the string to decrypt

        'Returns a decrypted string
        '----------------------------------------------------------------------
        Dim byteHash As Byte()
        ' Input that is not Base64, or that does not decrypt to valid padding, raises an error;
        ' its message is shown and the function returns Nothing.
        On Error GoTo err_Renamed
        cryptDES3.Key = cryptMD5Hash.ComputeHash(System.Text.Encoding.ASCII.GetBytes(myKey))
        cryptDES3.Mode = Security.Cryptography.CipherMode.ECB
        Dim desdencrypt As System.Security.Cryptography.ICryptoTransform = cryptDES3.CreateDecryptor()
        Dim buff As Byte() = Convert.FromBase64String(myString)
        Return System.Text.Encoding.ASCII.GetString(desdencrypt.TransformFinalBlock(buff, 0, buff.Length))
err_Renamed:
        MsgBox(Err.Description)
    End Function

#End Region

#Region "function check rights"
    ' User_Rights' button codes under the names the forms use: 1 save, 2 edit, 3 modify, 4 delete, 5 print.
    Public Enum Enum1
        Save = 1
        Update = 2
        Delete = 4
        Print = 5
    End Enum
    ''' <summary>
    ''' ERPUsers.ALTER and the enm_Privilege values use the same numbering as User_Rights'
    ''' Button_ID.
    ''' </summary>
    Public Enum ERPUsers
        ALTER = 2
    End Enum
    Public Enum enm_Privilege
        Add = 1
        Delete = 4
    End Enum
    ''' <summary>
    ''' Checks one right of the logged-in user against the Operation digits in User_Permission,
    ''' showing a message when it is refused.
    ''' </summary>
    Public Function User_Rights(ByVal Button_ID As Integer) As Boolean
        User_Rights = False
        Dim var_temp As String
        OpenConnection()
        SQL = "Select Operation From User_Permission where User_Id  = '" & QuoteHandler(Com_UserID) & "'"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' A user with no permission row gets every right; with a row, the digit at position
        ' Button_ID must equal 1.
        If Reader.Read Then
            var_temp = Reader.Item("Operation") & ""
            Select Case Button_ID
                Case 1 ' for save
                    ' Operation "11010" allows save, edit and delete but refuses modify and print;
                    ' a Button_ID outside 1 to 5 returns False with no message.
                    If Val(Mid(var_temp, 1, 1)) = 1 Then
                        User_Rights = True
                    Else
                        MsgBox("No Rights For Saving..", MsgBoxStyle.Critical, "Financial Accounting (Enterprise Edition)")
                    End If

                Case 2 ' for edit
                    If Val(Mid(var_temp, 2, 1)) = 1 Then
                        User_Rights = True
                    Else
                        MsgBox("No Rights For Edit..", MsgBoxStyle.Critical, "Financial Accounting (Enterprise Edition)")
                    End If

                Case 3 ' for modify
                    If Val(Mid(var_temp, 3, 1)) = 1 Then
                        User_Rights = True
                    Else
                        MsgBox("No Rights For Modification..", MsgBoxStyle.Critical, "Financial Accounting (Enterprise Edition)")
                    End If

                Case 4 ' for delete
                    If Val(Mid(var_temp, 4, 1)) = 1 Then
                        User_Rights = True
                    Else
                        MsgBox("No Rights For Delete..", MsgBoxStyle.Critical, "Financial Accounting (Enterprise Edition)")
                    End If
                Case 5 ' for print
                    If Val(Mid(var_temp, 5, 1)) = 1 Then
                        User_Rights = True
                    Else
                        MsgBox("No Rights For Printing..", MsgBoxStyle.Critical, "Financial Accounting (Enterprise Edition)")
                    End If

            End Select
        Else
            User_Rights = True
        End If
    End Function

#End Region



    ''' <summary>
    ''' Tests text against one of several patterns picked by id; only the zip and phone cases show a
    ''' message.
    ''' </summary>
    Public Function VALIDATOR_CHECK(ByVal id As Integer, ByVal str1 As String) As Boolean
        VALIDATOR_CHECK = False
        Dim m As Match
        Select Case id
            Case 1
                ' Cases 1 and 2 need a capital letter followed only by letters: "Ram" passes,
                ' "ram" and "R2" fail.
                m = Regex.Match(str1, "^[A-Z][a-zA-Z]*$")
                If Not (m.Success) Then
                    VALIDATOR_CHECK = False
                    Exit Function
                End If

            Case 2
                If Not Regex.Match(str1, "^[A-Z][a-zA-Z]*$").Success Then
                    VALIDATOR_CHECK = False
                    Exit Function
                End If

            Case 3
                ' Case 3 needs digits, whitespace, then one word or two words separated by
                ' whitespace, as in "7 days".
                If Not Regex.Match(str1, "^[0-9]+\s+([a-zA-z]+|[a-zA-z]+\s+[a-zA-z]+)$").Success Then
                    VALIDATOR_CHECK = False
                    Exit Function
                End If
            Case 4
                If Not Regex.Match(str1, "^([a-zA-z]+|[a-zA-Z]+\s+[a-zA-Z]+)$").Success Then
                    VALIDATOR_CHECK = False
                    Exit Function
                End If
            Case 5
                If Not Regex.Match(str1, "^([a-zA-z]+|[a-zA-Z]+\s+[a-zA-Z]+)$").Success Then
                    VALIDATOR_CHECK = False
                    Exit Function
                End If
            Case 6
                ' Exactly five digits: "12345" passes, four or six digits fail.
                If Not Regex.Match(str1, "^\d{5}$").Success Then
                    MsgBox("Invalid Zip Code", , "Message")
                    VALIDATOR_CHECK = False
                    Exit Function
                End If
            Case 7
                ' Three, three and four digits joined by hyphens, with the first two groups not
                ' starting at 0: "234-567-8901" passes, "034-567-8901" fails.
                If Not Regex.Match(str1, "^[1-9]\d{2}-[1-9]\d{2}-\d{4}$").Success Then
                    MsgBox("Invalid Phone number", , "Message")
                    VALIDATOR_CHECK = False
                    Exit Function

                End If
            Case 8
                If Not Regex.Match(str1, "^[a-zA-Z][a-zA-Z0-9_-]+@[a-zA-Z]+[.]{1}[a-zA-Z]+$").Success Then
                    VALIDATOR_CHECK = False
                    Exit Function
                End If

        End Select
        ' An id with no case passes.
        VALIDATOR_CHECK = True
    End Function

#Region "INVENTORY FUNCTION"

    ''' <summary>
    ''' Inserts one row into Summery_Record using Conn as it stands; it does not call
    ''' OpenConnection, so the caller has to open the connection first.
    ''' </summary>
    Public Function Summery_Saving(ByRef VARid As String, ByRef VDated As Date, ByRef Account_code As String, ByRef Account_Name As String, ByRef Sale_Type As String, ByRef Bill_no As String, ByRef transaction_type As String, ByRef Amount As Double, ByRef Account_Group As String, ByRef Super_Group As String, ByRef Under As String, ByRef Narration As String) As Boolean
        Summery_Saving = False


        ' Val keeps the leading number of VARid ("12abc" gives 12, "" gives 0); Amount is written
        ' with the invariant culture so its decimal separator is a point whatever the user's
        ' locale.
        SQL = "Insert into Summery_Record(ID,Dated,Party_Code,Party_Name,Sale_Type,Bill_No,Transaction_Type,Amount,Account_Group,Super_Group,Under,Narration) " & _
      " Values(" & Val(VARid) & ",#" & Format(VDated, "MM\/dd\/yyyy") & "#,'" & QuoteHandler(Account_code) & "','" & QuoteHandler(Account_Name) & "','" & QuoteHandler(Sale_Type) & "','" & QuoteHandler(Bill_no) & "','" & QuoteHandler(transaction_type) & "'," & Amount.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'" & QuoteHandler(Account_Group) & "','" & QuoteHandler(Super_Group) & "','" & QuoteHandler(Under) & "','" & QuoteHandler(Narration) & "')"
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.ExecuteReader()
        Summery_Saving = True
    End Function

    ''' <summary>
    ''' Opens the accounts connection and records one stock movement in Stock_Transfer; dates use
    ''' the same #MM/dd/yyyy# literal as the other inserts.
    ''' </summary>
    Public Function Stock_Transfer(ByRef Var_id As Integer, ByRef Var_Date As Date, ByRef Voucher_No As String, ByRef Var_Item_Code As String, ByRef Var_Item_Description As String, ByRef val_Amount As Double, ByRef STR_Store As String, ByRef Narration As String) As Boolean
        Stock_Transfer = False
        OpenConnection()
        SQL = "Insert into Stock_Transfer(" & _
       "S_no,Dated,Voucher_No,Item_Code,Item_Description,Amount,Store_Name,Narration) values(" & _
        Var_id & ",#" & Format(Var_Date, "MM\/dd\/yyyy") & "#,'" & QuoteHandler(Voucher_No) & "','" & QuoteHandler(Var_Item_Code) & "','" & QuoteHandler(Var_Item_Description) & "'," & val_Amount & ",'" & QuoteHandler(STR_Store) & "','" & QuoteHandler(Narration) & "' )"
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.ExecuteReader()
        Stock_Transfer = True
    End Function

#End Region
#Region "Report DataSet Functions"

    ''' <summary>
    ''' Loads a report dataset from header strings and a flex grid: one MainTable row, then one
    ''' DetailTable row per grid row below the heading.
    ''' </summary>
    Public Sub FillDataSet(ByRef S1 As String, ByRef S2 As String, ByRef S3 As String, ByRef S4 As String, ByRef S5 As String, ByRef S6 As String, ByRef S7 As String, ByRef S8 As String, ByRef S9 As String, ByRef S10 As String, ByRef S11 As String, ByRef S12 As String, ByVal GRid1 As AxMSFlexGridLib.AxMSFlexGrid, ByRef dataSet As CRDataSet)
        ' The array is bounded by Rows and 14, so the grid may have at most 15 columns; only
        ' columns 1 to 12 are passed on to the detail rows.
        Dim Flx_value(GRid1.Rows, 14) As String
        Dim lp1 As Integer
        Dim lp2 As Integer
        On Error GoTo er1
        dataSet.EnforceConstraints = False
        ' Constraints are off while rows are added so keys and relations are not checked row by
        ' row; S12 fills both the twelfth field and the last column of the main row.
        dataSet.MainTable.AddMainTableRow("1", S1, S2, S3, S4, S5, S6, S7, S8, S9, S10, S11, S12, "", S12)
        For lp1 = 1 To GRid1.Rows - 1
            For lp2 = 1 To GRid1.Cols - 1
                Flx_value(lp1, lp2) = GRid1.get_TextMatrix(lp1, lp2)
            Next
        Next
        Dim rowid As String
        Dim lp3 As Integer
        For lp3 = 1 To GRid1.Rows - 1
            ' The grid's last row gets an empty row id while the others carry their index, so a
            ' totals row stays unnumbered in the report.
            If lp3 = GRid1.Rows - 1 Then
                rowid = ""
            Else
                rowid = lp3
            End If
            dataSet.DetailTable.AddDetailTableRow(rowid, Flx_value(lp3, 1), Flx_value(lp3, 2), Flx_value(lp3, 3), Flx_value(lp3, 4), Flx_value(lp3, 5), Flx_value(lp3, 6), Flx_value(lp3, 7), Flx_value(lp3, 8), Flx_value(lp3, 9), Flx_value(lp3, 10), Flx_value(lp3, 11), Flx_value(lp3, 12))
        Next
        Exit Sub
' On an error the message box uses the error number as its title, and constraints are switched
' back on.
er1:    MsgBox(Err.Description, MsgBoxStyle.Information Or MsgBoxStyle.Critical, Err.Number)
        dataSet.EnforceConstraints = True
    End Sub

    ''' <summary>
    ''' Like FillDataSet, but also turns GRid2's additions and deductions into labelled lines of a
    ''' DataTable1 row that carries the barcode text and font.
    ''' </summary>
    Public Sub FillDataSet_new(ByRef S1 As String, ByRef S2 As String, ByRef S3 As String, ByRef S4 As String, ByRef S5 As String, ByRef S6 As String, ByRef S7 As String, ByRef S8 As String, ByRef S9 As String, ByRef S10 As String, ByRef S11 As String, ByRef S12 As String, ByVal GRid1 As AxMSFlexGridLib.AxMSFlexGrid, ByRef dataSet As CRDataSet, ByVal GRid2 As AxMSFlexGridLib.AxMSFlexGrid, ByRef S001 As String, ByRef S002 As String, ByRef S003 As String, ByRef BARFONTNAME As String)
        Dim Flx_value(GRid1.Rows, 14) As String
        Dim Tex_value(GRid2.Rows, 2) As Object
        Dim lp1 As Integer
        Dim lp2 As Integer
        Dim Add_Less1 As String = ""
        Dim EXT1 As String = ""
        Dim Add_Less2 As String = ""
        Dim EXT2 As String = ""
        Dim Add_Less3 As String = ""
        Dim EXT3 As String = ""
        Dim Add_Less4 As String = ""
        Dim EXT4 As String = ""
        Dim Add_Less5 As String = ""
        Dim TAX1_percentage, Add_Less6, TAX2_percentage As String
        Dim Add_Less_Type, Temppercentages, TempAddless As String
        TAX1_percentage = ""
        Add_Less6 = ""
        TAX2_percentage = ""

        On Error GoTo er1
        dataSet.EnforceConstraints = False
        dataSet.MainTable.AddMainTableRow("1", S1, S2, S3, S4, S5, S6, S7, S8, S9, S10, S11, S12, S001, S002)
        ' Rows 1 to Rows - 2 are copied, leaving out the grid's last row, and each detail row
        ' takes its index as id.
        For lp1 = 1 To GRid1.Rows - 2
            For lp2 = 1 To GRid1.Cols - 1
                Flx_value(lp1, lp2) = GRid1.get_TextMatrix(lp1, lp2)
            Next
        Next
        For lp1 = 1 To GRid1.Rows - 2
            dataSet.DetailTable.AddDetailTableRow(lp1, Flx_value(lp1, 1), Flx_value(lp1, 2), Flx_value(lp1, 3), Flx_value(lp1, 4), Flx_value(lp1, 5), Flx_value(lp1, 6), Flx_value(lp1, 7), Flx_value(lp1, 8), Flx_value(lp1, 9), Flx_value(lp1, 10), Flx_value(lp1, 11), Flx_value(lp1, 12))
        Next
        ' Each GRid2 row holds a name in column 1, a rate in 2, "Percentage" or another kind in 3,
        ' "Additive" or another kind in 4, and the amount in 5.
        For lp1 = 1 To GRid2.Rows - 2
            If GRid2.get_TextMatrix(lp1, 4) = "Additive" Then
                Add_Less_Type = "Add  : "
            Else
                Add_Less_Type = "Less : "
            End If
            ' Name "Freight", kind "Percentage", rate "5", "Additive" and amount "50" make the
            ' label "Add  : Freight @ 5 % " with the amount "50"; any other kind gives the name
            ' alone.
            If GRid2.get_TextMatrix(lp1, 3) = "Percentage" Then
                TempAddless = " @ "
                Temppercentages = Val(GRid2.get_TextMatrix(lp1, 2)) & " % "
            Else
                Temppercentages = ""
                TempAddless = ""
            End If
            ' Rows 1 to 4 fill label and amount pairs, rows 5 and 6 fill the two tax pairs, and
            ' later rows are ignored.
            Select Case lp1
                Case 1
                    Add_Less1 = Add_Less_Type & GRid2.get_TextMatrix(lp1, 1) & TempAddless & Temppercentages
                    EXT1 = GRid2.get_TextMatrix(lp1, 5)
                Case 2
                    Add_Less2 = Add_Less_Type & GRid2.get_TextMatrix(lp1, 1) & TempAddless & Temppercentages
                    EXT2 = GRid2.get_TextMatrix(lp1, 5)
                Case 3
                    Add_Less3 = Add_Less_Type & GRid2.get_TextMatrix(lp1, 1) & TempAddless & Temppercentages
                    EXT3 = GRid2.get_TextMatrix(lp1, 5)
                Case 4
                    Add_Less4 = Add_Less_Type & GRid2.get_TextMatrix(lp1, 1) & TempAddless & Temppercentages
                    EXT4 = GRid2.get_TextMatrix(lp1, 5)
                Case 5
                    Add_Less5 = Add_Less_Type & GRid2.get_TextMatrix(lp1, 1) & TempAddless & Temppercentages
                    TAX1_percentage = GRid2.get_TextMatrix(lp1, 5)

                Case 6
                    Add_Less6 = Add_Less_Type & GRid2.get_TextMatrix(lp1, 1) & TempAddless & Temppercentages
                    TAX2_percentage = GRid2.get_TextMatrix(lp1, 5)
            End Select
        Next
        ' The global BARSTRING and BARFONTNAME go into the single DataTable1 row together with
        ' S003.
        dataSet.DataTable1.AddDataTable1Row("1", Add_Less1, EXT1, Add_Less2, EXT2, Add_Less3, EXT3, Add_Less4, EXT4, Add_Less5, TAX1_percentage, Add_Less6, TAX2_percentage, S003, BARSTRING, BARFONTNAME)
        Exit Sub
er1:    MsgBox(Err.Description, MsgBoxStyle.Information Or MsgBoxStyle.Critical, Err.Number)
        dataSet.EnforceConstraints = True
    End Sub

#End Region
#Region "Currency Symbol Functions"
    ''' <summary>
    ''' Returns the first currency symbol in Currency_Creation wrapped in parentheses: "Rs" gives
    ''' "(Rs)", a null symbol gives "()", and no row gives "".
    ''' </summary>
    Public Function Get_Currencty_Symbol() As String
        Get_Currencty_Symbol = ""
        OpenConnection()
        SQL = "Select currency_Symbol from Currency_Creation"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            Get_Currencty_Symbol = "(" & Reader.Item("Currency_Symbol") & "" & ")"
        End If
    End Function
    ''' <summary>
    ''' Doubles every apostrophe so the text can sit inside an SQL string literal.
    ''' </summary>
    Public Function QuoteHandler(ByVal sRaw As String) As String
        Dim iPos As Integer
        Dim iTotalstring As Integer
        iPos = InStr(sRaw, "'")
        Do While iPos <> 0
            iTotalstring = Len(sRaw)
            sRaw = Left$(sRaw, iPos) & _
            "'" & Right$(sRaw, iTotalstring - iPos)
            ' The search restarts two places past the apostrophe just doubled, so the added one is
            ' not found again: "O'Neil" becomes "O''Neil", and "a''b" becomes "a''''b".
            iPos = InStr(iPos + 2, sRaw, "'")
        Loop
        QuoteHandler = sRaw
    End Function

    ''' <summary>
    ''' Same query and result as Get_Currencty_Symbol.
    ''' </summary>
    Public Function Get_Currencty_Symboll() As String
        Get_Currencty_Symboll = ""
        OpenConnection()
        SQL = "Select currency_Symbol from Currency_Creation"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            Get_Currencty_Symboll = "(" & Reader.Item("Currency_Symbol") & "" & ")"
        End If
    End Function

#End Region

#Region "function for email validation"

    ' Collects the problems found in EMsg
    Public Function ValidateEmail(ByVal strEmail As String) As Boolean
        Dim iObj As Long
        EMsg = ""
        Dim sEXT As String
        Dim iOFF As Boolean
        Dim sTEMP As String
        iOFF = False
        sEXT = strEmail
        Do While InStr(1, sEXT, ".") <> 0
            sEXT = Right(sEXT, Len(sEXT) - InStr(1, sEXT, "."))
        Loop

        ' iOFF marks a fault found; an empty address has none.
        If strEmail = "" Then
            iOFF = False
        Else
            'step 1 check the . sign, spaces and the position of @
            If InStr(1, strEmail, ".") = 0 Then
                iOFF = True
                EMsg = EMsg & "Your email address does not have an . sign."
            ElseIf InStr(1, strEmail, " ") <> 0 Then
                iOFF = True
                EMsg = EMsg & "Invalid email address."
            ElseIf InStr(1, strEmail, "@") = 1 Then
                iOFF = True
                EMsg = EMsg & "Your @ sign can not be the first character in your email address!"
            ElseIf InStr(1, strEmail, "@") = Len(strEmail) Then
                iOFF = True
                EMsg = EMsg & "Your @sign can not be the last character in your email address!"
            ElseIf InStr(1, strEmail, ".") = Len(strEmail) Then
                iOFF = True
                EMsg = EMsg & "Your .sign can not be the last character in your email address!"
                'step 2 check for EXT
            ElseIf Not EXTisOK(strEmail) Then
                iOFF = True
                EMsg = EMsg & "Your email address is not carrying a valid ending!"
                'step 3 check length
            ElseIf Len(strEmail) < 6 Then
                iOFF = True
                EMsg = EMsg & "Your email address is shorter than 6 characters."
            End If

            'step 4 check for more than 1 @ sign
            sTEMP = strEmail
            ' Counts "@" signs by cutting the text after each one; "ab@@x.com" passes every check
            ' above but counts 2 here and fails.
            Do While InStr(1, sTEMP, "@") <> 0
                iObj = iObj + 1
                sTEMP = Right(sTEMP, Len(sTEMP) - InStr(1, sTEMP, "@"))
            Loop
            If iObj > 1 Then
                iOFF = True
                EMsg = EMsg & "You have more than 1 @ sign in your email address"
            End If
        End If

        ValidateEmail = Not iOFF

    End Function

    ''' <summary>
    ''' True when a dot appears after the "@" somewhere past the character directly following it.
    ''' </summary>
    Public Function EXTisOK(ByVal sEXT As String) As Boolean
        Dim Str1 As String
        Dim TempStr1 As String = ""
        Dim valreturns As Boolean = False
        Dim iAT As Integer
        Dim Str2 As String
        Dim iPT As Integer
        Dim sTEMP As String
        iAT = InStr(1, sEXT, "@")
        Str2 = Mid(sEXT, iAT + 2, Len(sEXT) - iAT)
        iPT = InStr(1, Str2, ".")
        If iPT = 0 Then
            valreturns = False
        Else
            valreturns = True
        End If
        Return valreturns

    End Function
#End Region

#Region "function for Freez Date"

    ''' <summary>
    ''' Returns False for a date inside or before the FREEZE_DATE period; with no freeze row every
    ''' date passes.
    ''' </summary>
    Public Function Check_Freez(ByVal Var_date As Date) As Boolean
        Check_Freez = True
        OpenConnection()
        SQL = "SELECT From_Date,To_Date FROM FREEZE_DATE"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If (IsDate(Var_date)) Then
            If Reader.Read Then
                Dim From_date As Date
                Dim To_date As Date
                From_date = Reader.Item("From_Date")
                To_date = Reader.Item("To_Date")
                If CDate(Reader.Item("From_DATE")) <= Var_date Then
                    Check_Freez = True
                Else
                    Check_Freez = False
                    MsgBox("Date has been freeze.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                    Exit Function
                End If
                ' Both tests must pass, so when a freeze row exists only dates after To_Date
                ' return True; a date before From_Date also shows a message.
                If CDate(Reader.Item("To_Date")) < Var_date Then
                    Check_Freez = True
                Else
                    Check_Freez = False
                End If
            Else
            End If
        Else
        End If
    End Function
#End Region
#Region "CHECK DATE ONLY FINANCIAL"
    ''' <summary>
    ''' Only the financial-year test of Check_Financial_Date: True when the date lies within
    ''' Fine_Year and Fine_To, inclusive.
    ''' </summary>
    Public Function Check_Financial_DateONLY(ByVal DATED As Date) As Boolean
        Check_Financial_DateONLY = False
        Dim fndate_flag As Boolean
        Dim var_date As Date

        var_date = DATED

        OpenConnection()
        SQL = "Select * from Company_Creation"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            ' No company row or a null bound leaves False with no message; a date out of range
            ' shows one.
            If Not IsDBNull(Reader.Item("Fine_Year")) And Not IsDBNull(Reader.Item("Fine_To")) Then
                If (var_date >= CDate(Reader.Item("Fine_Year")) And var_date <= CDate(Reader.Item("Fine_TO"))) Then
                    fndate_flag = True
                    Check_Financial_DateONLY = True
                Else
                    Check_Financial_DateONLY = False
                    fndate_flag = False
                    MsgBox("Date is out of Range of Financial Date.", MsgBoxStyle.Critical, "Financial Accounting (Enterprise Edition)")
                End If
            End If
        Else
        End If
    End Function
#End Region
#Region "BAR CODE FUNCTION"
    '* Installs a given font to Windows fonts table and registry
    '* if it is not already installed. The font file must lie
    '* beside the program.
    '*
    '* <param name="fONTNAMEONLY">Name of the font; the file
    '* is the name with the TTF extension</param>
    '* <returns>Boolean specifying if the font was installed
    '* by this call or it already was installed</returns>
    Public Function InstallFontIfNeeded(ByRef fONTNAMEONLY As String) As Boolean
        ' With On Error Resume Next a failing step, such as a missing source file or no rights on
        ' the Fonts folder, is skipped and True is still returned.
        On Error Resume Next
        Dim result As Int32
        Dim fontFileName As String
        ' Verify that the font is not already installed
        Dim found As Boolean = False
        For Each fontFamily As System.Drawing.FontFamily In System.Drawing.FontFamily.Families
            ' Family names must match exactly, and the same name is used to build the font file
            ' name below.
            If fontFamily.Name = fONTNAMEONLY Then
                found = True
            End If
        Next fontFamily

        If (found = False) Then
            ' Not installed, so install it and report back it was installed

            ' Must have at least Font Access permissions
            ' to copy file to font directory and to install sucessfully
            Dim fi As System.IO.FileInfo
            Dim winFolder As String
            Dim destFile As String
            Dim srcFile As String
            ' The destination is the Fonts folder under the WINDIR environment variable; the
            ' source joins the entry assembly's folder with the name and ".ttf".
            winFolder = System.Environment.GetEnvironmentVariable("WINDIR")
            fi = New System.IO.FileInfo(System.Reflection.Assembly.GetEntryAssembly.Location)
            srcFile = System.String.Format("{0}\" & fONTNAMEONLY & ".ttf", fi.DirectoryName)
            destFile = System.String.Format("{0}\Fonts\" & fONTNAMEONLY & ".ttf", winFolder)
            ' True lets the copy overwrite a file of the same name in the Fonts folder; the copy
            ' is then marked read-only.
            System.IO.File.Copy(srcFile, destFile, True)

            System.IO.File.SetAttributes(destFile, IO.FileAttributes.ReadOnly)


            ' Install font to windows fonts list (in memory, GDI or 32 version)
            result = AddFontResource(destFile)
            System.Diagnostics.Trace.WriteLine(System.String.Format("Add Font {0}", result))

            ' Send fonts changed message for 16-bit (WM_FONTCHANGE)
            SendMessage(HWND_BROADCAST, WM_FONTCHANGE, 0, 0)


            ' Lists the font in the fonts section as the name plus " (TrueType)", pointing at the
            ' file name without a folder.
            result = WriteProfileString("fonts", fONTNAMEONLY & " (TrueType)", fONTNAMEONLY & ".ttf")
            System.Diagnostics.Trace.WriteLine(System.String.Format("Write profile {0}", result))

            Return True
        Else ' Font already installed
            Return False
        End If
    End Function
    ''' <summary>
    ''' Loads the barcode settings from the first BarCODE_sETTING row into the public barcode fields
    ''' and returns the font name.
    ''' </summary>
    Public Function OPEN_BARVALUE()
        On Error Resume Next
        BSTART = ""
        BSTOP = ""
        BFONT = ""
        BarfontSize1 = 0.5
        BarBac = System.Drawing.Color.White
        BarFOR = System.Drawing.Color.White
        BarStart1 = ""
        BarStop1 = ""
        OpenConnection()
        SQL = "Select * FROM BarCODE_sETTING"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            BFONT = Reader.Item("Fontname") & ""
            HIDECAPTION = Val(Reader.Item("HideCaption"))
            HIDEVALUE = Val(Reader.Item("HideValue"))
            BSTART = Reader.Item("StartcHAR") & ""
            BSTOP = Reader.Item("StopChar") & ""
            BSIZE = Val(Reader.Item("size"))
            ' Colours are stored as "R,G,B" text, the form GET_COLOR_VALUE writes, and parsed back
            ' by sET_COLOR_VALUE.
            BarBac = sET_COLOR_VALUE(Reader.Item("bACKCOLOR"))
            BarFOR = sET_COLOR_VALUE(Reader.Item("fORECOLOR"))
        End If
        ' On Error Resume Next lets a missing or bad column keep its default; the font name is
        ' empty when no row exists.
        Return BFONT
    End Function

    ''' <summary>
    ''' Writes a colour as decimal "R,G,B" text: red gives "255,0,0". Alpha is dropped.
    ''' </summary>
    Public Function GET_COLOR_VALUE(ByVal CCOR As System.Drawing.Color) As String
        On Error Resume Next
        Dim scor As String
        Dim sC1, sC2, sC3 As Byte
        'Get the color
        On Error Resume Next
        sC1 = CCOR.R
        sC2 = CCOR.G
        sC3 = CCOR.B

        'Format the color
        scor = sC1 & "," & sC2 & "," & sC3

        'Return the color
        Return scor
    End Function
    ''' <summary>
    ''' Parses "R,G,B" text back into an opaque colour by cutting at the first two commas.
    ''' </summary>
    Public Function sET_COLOR_VALUE(ByVal COLSTRING As String) As System.Drawing.Color
        Dim R, G, B As Byte
        Dim TT As String
        Dim lp As Integer
        'Get the color string
        For lp = 1 To Len(COLSTRING)
            If Mid(COLSTRING, lp, 1) = "," Then
                TT = Mid(COLSTRING, 1, lp - 1)
                ' "12,34,56" gives R 12, leaves "34,56", then G 34 and B 56. With one comma,
                ' "12,34" gives R 12, G 0 and B 34; with none the whole text is B.
                R = Val(TT)
                COLSTRING = Mid(COLSTRING, Len(TT) + 2, Len(COLSTRING))
                GoTo Label1
            End If
        Next lp
Label1:
        For lp = 1 To Len(COLSTRING)
            If Mid(COLSTRING, lp, 1) = "," Then
                TT = Mid(COLSTRING, 1, lp - 1)
                G = Val(TT)
                COLSTRING = Mid(COLSTRING, Len(TT) + 2, Len(COLSTRING))
                GoTo Label2
            End If
        Next lp
Label2:
        ' Each part must be 0 to 255, since a larger value makes the Byte conversion throw and
        ' this function has no handler.
        B = Val(COLSTRING)
        'Format and return back the color
        Return System.Drawing.Color.FromArgb(R, G, B)
    End Function
    ''' <summary>
    ''' Appends a weighted Mod 11 check value to the text: weights run from the length down to 1,
    ''' left to right.
    ''' </summary>
    Public Function CalculateCheckDigit(ByVal CheckValue As String) As String
        On Error Resume Next
        ' Compute weighted sum
        Dim sum, i As Integer
        sum = 0
        Dim strlength As Integer
        For i = 0 To CheckValue.Length - 1
            ' "123" gives 1*3 + 2*2 + 3*1 = 10, which stays 10 after Mod 11, so the result is
            ' "12310"; "45" gives 13 Mod 11 = 2, so "452". A non-digit fails the conversion, and
            ' Resume Next skips that term.
            sum += Convert.ToInt32(CheckValue.Substring(i, 1)) _
                 * (CheckValue.Length - i)
        Next

        ' Check digit computation
        sum = sum Mod 11

        ' Concatenate check digit to original string
        CalculateCheckDigit = _
            String.Concat(CheckValue.ToString(), sum.ToString())

    End Function
    ''' <summary>
    ''' Limits the text box's length for three barcode font names, 15, 10 and 15 characters; other
    ''' fonts keep the current limit. Always returns "".
    ''' </summary>
    Public Function BarcodeStart(ByVal BarcodeText As TextBox, ByVal BFontname As String) As String
        BarcodeStart = ""
        Select Case BFontname
            Case Is = "IDAutomationCBXL"
                BarcodeText.MaxLength = 15
            Case Is = "MRV Code11M"
                BarcodeText.MaxLength = 10
            Case Is = "IDAutomationXC39M"
                BarcodeText.MaxLength = 15
        End Select
    End Function

    ''' <summary>
    ''' Sets the public size, text length, start and stop values for a barcode font; an unlisted
    ''' font gets size 0.5, no start or stop, and keeps the previous BarteXtSize1.
    ''' </summary>
    Public Function BARCODE_PROPERTIES(ByRef BARCODEFONT As String) As String
        BarfontSize1 = 0.5
        BarStart1 = ""
        BarStop1 = ""
        Select Case BARCODEFONT
            Case Is = "IDAutomationCBXL"
                BarfontSize1 = 11
                BarteXtSize1 = 15
                BarStart1 = "A"
                BarStop1 = "B"
            Case Is = "MRV Code11M"
                BarfontSize1 = 15
                BarteXtSize1 = 10
                BarStart1 = "["
                BarStop1 = "]"
            Case Is = "IDAutomationXC39M" 'code39
                BarfontSize1 = 12
                BarteXtSize1 = 15
                BarStart1 = "*"
                BarStop1 = "*"
            Case Is = "IDAutomationHMSIS"
                BarfontSize1 = 12
                BarteXtSize1 = 15
                BarStart1 = "("
                BarStop1 = ")"
            Case Is = "IDAutomationC93L"
                BarfontSize1 = 15
                BarteXtSize1 = 14
                BarStart1 = "("
                BarStop1 = ")"
            Case Is = "IDAutomationSC128M"
                BarfontSize1 = 12
            Case Is = "MSI"
                BarfontSize1 = 10
        End Select
        Return ""
    End Function

    ''' <summary>
    ''' Captures the pixels currently shown in a form's client area into a new bitmap the caller
    ''' owns.
    ''' </summary>
    Public Function GetFormImage(ByRef FRMFORMNAME As Form) As Bitmap
        'Bitmap object for converting the form to an image
        Dim grab As System.Drawing.Bitmap = Nothing

        'Get the form graphics
        Dim wind As System.Drawing.Graphics
        wind = FRMFORMNAME.CreateGraphics

        'Create a new bitmap object
        grab = New System.Drawing.Bitmap(FRMFORMNAME.ClientSize.Width, FRMFORMNAME.ClientSize.Height, wind)

        'Create the graphics for the image
        Dim memGraphic As System.Drawing.Graphics
        memGraphic = System.Drawing.Graphics.FromImage(grab)

        'Get the handles to the client drawing
        Dim hWndDest As IntPtr
        Dim hWndSrce As IntPtr
        ' GetHdc locks each Graphics until ReleaseHdc is called, so both handles are released
        ' before the bitmap is returned.
        hWndDest = memGraphic.GetHdc
        hWndSrce = wind.GetHdc

        'Get the form image
        BitBlt(hWndDest, 0, 0, FRMFORMNAME.ClientSize.Width, FRMFORMNAME.ClientSize.Height, hWndSrce, 0, 0, SRCCOPY)

        'Release the device contexts
        wind.ReleaseHdc(hWndSrce)
        memGraphic.ReleaseHdc(hWndDest)
        'Return the image
        Return grab

    End Function
    ''' <summary>
    ''' Computes a Mod 10 check digit: the digits at odd positions counted from the right form a
    ''' number that is doubled and its digits summed, the remaining digits are added, and the check
    ''' brings the total up to a multiple of 10.
    ''' </summary>
    Public Function msiplessey(ByVal abc As String) As String
        Dim strTemp, strTemp1, strTemp2, strSUM As String, i As Integer
        Dim Even_Sum, odd_Sum, Even_Digit_Sum As Int64
        Dim rem10, Check_Digit As Int32
        Dim total_sum As Int64
        Dim Tot_Even_Sum, jui As String
        Dim StringCount As Int32
        strTemp = ""
        strTemp2 = ""
        strSUM = ""
        strTemp1 = ""
        Tot_Even_Sum = ""
        jui = ""
        odd_Sum = 0
        Even_Digit_Sum = 0
        Check_Digit = 0
        For i = abc.Length - 1 To 0 Step -2
            strTemp = strTemp + abc.Substring(i, 1)
        Next
        For i = strTemp.Length - 1 To 0 Step -1
            strTemp2 = strTemp2 + strTemp.Substring(i, 1)
        Next
        ' For "1234567" the digits 1, 3, 5 and 7 form 1357, doubled to 2714, whose digits sum to
        ' 14. This needs digits only; empty text or a non-digit throws, and more than 18 digits in
        ' these positions can overflow Int64.
        Even_Sum = Convert.ToInt64(strTemp2) * 2
        Tot_Even_Sum = Even_Sum.ToString()
        For i = 0 To Tot_Even_Sum.Length - 1
            strSUM = Tot_Even_Sum.Substring(i, 1)
            odd_Sum = odd_Sum + Convert.ToInt64(strSUM)
        Next
        ' The other digits, 2, 4 and 6 in the example, are summed directly to 12.
        For i = abc.Length - 2 To 0 Step -2
            strTemp1 = strTemp1 + abc.Substring(i, 1)
        Next
        For i = strTemp1.Length - 1 To 0 Step -1
            jui = jui + strTemp1.Substring(i, 1)
        Next

        For i = 0 To jui.Length - 1
            strSUM = jui.Substring(i, 1)
            Even_Digit_Sum = Even_Digit_Sum + Convert.ToInt64(strSUM)

        Next
        total_sum = (odd_Sum + Even_Digit_Sum)
        strTemp1 = total_sum.ToString()
        StringCount = Convert.ToInt32(strTemp1.Length)
        jui = strTemp1.Substring(StringCount - 1)
        ' The total 26 ends in 6, so the check digit is 10 - 6 = 4; a total ending in 0 gives 10,
        ' which becomes 0.
        rem10 = 10 - Convert.ToInt32(jui)
        If rem10 = 10 Then
            Check_Digit = 0
        Else
            Check_Digit = 10 - Convert.ToInt32(jui)
        End If
        Return Check_Digit.ToString()
    End Function
    ''' <summary>
    ''' Maps a symbology name to a barcode font name: most share one font, CODE11 and CODE93 get
    ''' their own, and LOGMARS, CODE39EXT, IND25, MAT25, UPCA, UPCE and unlisted names give Nothing.
    ''' In EAN8, EAN13 and CODE93EXT the second assignment is the one kept.
    ''' </summary>
    Public Function Barfont(ByRef abc1 As String) As String

        Dim RX As String = Nothing
        Select Case abc1
            Case "CODE39"
                RX = "IDAutomation Uni S"
            Case "LOGMARS"
            Case "CODE93EXT"
                RX = ("")
                RX = "IDAutomation Uni S"
            Case "CODE39EXT"
            Case "CODE11"
                RX = ("MRV Code11M")
            Case "CODABAR"
                RX = "IDAutomation Uni S"
            Case "CODE93"
                RX = ("IDAutomationC93L")
            Case "MSI"
                RX = "IDAutomation Uni S"
            Case "CODE128"
                RX = "IDAutomation Uni S"
            Case "CODE128 Set A"
                RX = "IDAutomation Uni S"
            Case "CODE128 Set B"
                RX = "IDAutomation Uni S"
            Case "CODE128 Set C"
                RX = "IDAutomation Uni S"
            Case "INTERLEAVED25"
                RX = "IDAutomation Uni S"
            Case "ONECODE"
                RX = "IDAutomation Uni S"
            Case "EAN8"
                RX = ("IDAutomationSUPCEANM")
                RX = "IDAutomation Uni S"

            Case "EAN13"
                RX = ("IDAutomationSUPCEANM")
                RX = "IDAutomation Uni S"
            Case "INTERLEAVED25"
                RX = "IDAutomation Uni S"
            Case "IND25"
            Case "MAT25"
            Case "POSTNET"
                RX = "IDAutomation Uni S"
            Case "UPCA"
            Case "UPCE"
            Case "PLANET"
                RX = "IDAutomation Uni S"
            Case "UCC128"
                RX = "IDAutomation Uni S"
        End Select
        Return RX
    End Function
    ''' <summary>
    ''' Maps a symbology name to a font size. Matching is exact, so a name not spelled as a case,
    ''' such as "Code39", gets the 0.2 default.
    ''' </summary>
    Public Function Barfontsize(ByRef abc1 As String) As Double
        Dim RX As String = Nothing
        Barfontsize = 0.2
        Select Case abc1
            Case "LOGMARS"
                Barfontsize = 12
            Case "CODE39"
                Barfontsize = 12
            Case "CODE93EXT"
                Barfontsize = 1
            Case "IND25"
                Barfontsize = 12
            Case "CODE39EXT"
                Barfontsize = 1
            Case "CODE11"
                Barfontsize = 15
            Case "CODABAR"
                Barfontsize = 11
            Case "CODE93"
                Barfontsize = 15
            Case "MSI"
                Barfontsize = 15
            Case "CODE128"
                Barfontsize = 15
            Case "CODE128 Set A"
                Barfontsize = 12
            Case "CODE128 Set B"
                Barfontsize = 12
            Case "CODE128 Set C"
                Barfontsize = 12
            Case "INTERLEAVED25"
                Barfontsize = 12
            Case "ONECODE"
                Barfontsize = 15
            Case "POSTNET"
                Barfontsize = 12
            Case "EAN8"
                Barfontsize = 12
            Case "EAN13"
                Barfontsize = 12
            Case "INTERLEAVED25"
                Barfontsize = 12
            Case "MAT25"
                Barfontsize = 12
            Case "MAT25"
                Barfontsize = 12
            Case "POSTNET"
                Barfontsize = 12
            Case "IND25"
                Barfontsize = 12
            Case "UPCA"
                Barfontsize = 12
            Case "UPCE"
                Barfontsize = 12
            Case "PLANET"
                Barfontsize = 12
            Case "UCC128"
                Barfontsize = 12
        End Select
    End Function
    ''' <summary>
    ''' Encodes Control1's text for a symbology into control2 and gives control2 the matching font;
    ''' both are late bound and need a Text property, and control2 a Font.
    ''' </summary>
    Public Function SETBarcode(ByRef abc As String, ByRef Control1 As Object, ByRef control2 As Object, ByRef Form1 As Form) As String

        If abc = "" Then
            Return ""
        End If
        SETBarcode = ""

        ' Each case hands the text to the encoder for that symbology; EAN8, EAN13, IND25, MAT25,
        ' UPCA and UPCE leave control2's text unchanged.
        Select Case abc
            Case "CODE11"
                ' CODE11 wraps the checked value in brackets: "45" becomes "[452]".
                control2.Text = "[" & CalculateCheckDigit(Control1.Text) & "]"
            Case "CODABAR"
                control2.Text = IDAutomation_Uni_Codabar(Control1.Text, 2, "A", "B")
            Case "CODE39"
                control2.Text = IDAutomation_Uni_C39(Control1.Text, 2, False)
            Case "MSI"
                control2.Text = IDAutomation_Uni_MSI(Control1.Text, False, True)
            Case "CODE93"
                control2.Text = Code93(Control1.Text)
            Case "CODE128"
                control2.Text = IDAutomation_Uni_C128(Control1.Text, False)
            Case "CODE128 Set A"
                control2.Text = IDAutomation_Uni_C128a(Control1.Text)
            Case "CODE128 Set B"
                control2.Text = IDAutomation_Uni_C128b(Control1.Text)
            Case "CODE128 Set C"
                control2.Text = IDAutomation_Uni_C128c(Control1.Text)
            Case "EAN8"
            Case "EAN13"
            Case "INTERLEAVED25"
                control2.Text = IDAutomation_Uni_I2of5(Control1.Text, 0, False)
            Case "IND25"
            Case "MAT25"
            Case "POSTNET"
                control2.Text = IDAutomation_Uni_Postnet(Control1.Text, True)
            Case "UPCA"
            Case "UPCE"
            Case "PLANET"
                control2.Text = IDAutomation_Uni_Planet(Control1.Text, True)
            Case "UCC128"
                control2.Text = IDAutomation_Uni_UCC128(Control1.Text)
            Case "LOGMARS"
                control2.Text = Code39Mod43(Control1.Text, 0)
            Case "ONECODE"
                control2.Text = IDAutomation_Uni_OneCode(Control1.Text)


        End Select


        If abc = "" Then
            control2.VISIBLE = False
        End If

        ' The font name and size come from Barfont and Barfontsize with the same symbology name.
        control2.Font = New Font(Barfont(Trim(abc)), Barfontsize(abc))

    End Function
    Public Function Check_Validation_keypress(ByRef str1 As String, ByRef Key As Short) As Boolean
        Check_Validation_keypress = False
        Select Case str1

            Case "CODABAR"

            Case "CODE11"

            Case "Code128"

            Case "CODE128 Set A"

            Case "CODE128 Set B"

            Case "CODE128 Set C"

            Case "Code39"

            Case "Code93"

            Case "INTERLEAVED25"

            Case "MSI"

            Case "ONECODE"

            Case "PLANET"

            Case "Postnet"

            Case "UCC128"


        End Select

    End Function
    ''' <summary>
    ''' Returns True when the text is too long for the symbology: more than 15 characters for most,
    ''' 10 or more for CODE11, never for ONECODE, PLANET, Postnet or UCC128. Names match exactly, so
    ''' "Code39" and "CODE39" are different keys.
    ''' </summary>
    Public Function Check_Validation_length(ByRef str1 As String, ByRef Symbology As String) As Boolean
        Check_Validation_length = False
        Select Case Symbology

            Case "CODABAR"
                If Len(str1) > 15 Then
                    Check_Validation_length = True
                End If

            Case "CODE11"
                If Len(str1) >= 10 Then
                    Check_Validation_length = True
                End If

            Case "Code128"
                If Len(str1) > 15 Then
                    Check_Validation_length = True
                End If

            Case "CODE128 Set A"

                If Len(str1) > 15 Then
                    Check_Validation_length = True
                End If

            Case "CODE128 Set B"
                If Len(str1) > 15 Then
                    Check_Validation_length = True
                End If

            Case "CODE128 Set C"
                If Len(str1) > 15 Then
                    Check_Validation_length = True
                End If

            Case "Code39"
                If Len(str1) > 15 Then
                    Check_Validation_length = True
                End If

            Case "Code93"
                If Len(str1) > 15 Then
                    Check_Validation_length = True
                End If

            Case "INTERLEAVED25"
                If Len(str1) > 15 Then
                    Check_Validation_length = True
                End If

            Case "MSI"
                If Len(str1) > 15 Then
                    Check_Validation_length = True
                End If

            Case "ONECODE"
            Case "PLANET"
            Case "Postnet"
            Case "UCC128"

        End Select

    End Function

    ''' <summary>
    ''' Formats a colour as "#" plus the hex of red, green and blue for HTML attributes: (255, 128,
    ''' 16) gives "#FF8010".
    ''' </summary>
    Public Function GetHexColorBackground(ByVal colorObj As System.Drawing.Color) As String
        ' Convert a Color value into Hexadecimal format 
        ' suitable for setting in an HTML Font Color or 
        ' Background Color attribute 
        Dim j As Int32
        Dim sTemp As String = """"
        Return "#" & Hex$(colorObj.R) & Hex$(colorObj.G) & Hex$(colorObj.B)

    End Function


    ''' <summary>
    ''' Same result as GetHexColorBackground.
    ''' </summary>
    Function GetHexColorForeround(ByVal colorObj As System.Drawing.Color) As String
        ' Convert a Color value into Hexadecimal format 
        ' suitable for setting in an HTML Font Color or 
        ' Background Color attribute 
        On Error Resume Next

        Dim j As Int32
        Dim sTemp As String = """"
        Return "#" & Hex$(colorObj.R) & Hex$(colorObj.G) & Hex$(colorObj.B)

    End Function
#End Region
#Region "Multi Currency"
    ''' <summary>
    ''' Returns the symbol of currency row 1 without parentheses, or "" when there is no row or the
    ''' query fails.
    ''' </summary>
    Public Function Get_Currency() As String
        On Error Resume Next
        ' get the currency symbol
        Get_Currency = ""
        OpenConnection()
        SQL = "Select currency_Symbol from Currency_Creation where S_No = 1"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            Get_Currency = Reader.Item("Currency_Symbol") & ""
        End If

    End Function
    ''' <summary>
    ''' Returns the conversion rate for Secondry1 from Currency_Relation: 1 when it is the base
    ''' currency, 0 when no rate row exists.
    ''' </summary>
    Public Function Get_Relation_Value(ByRef Primary1 As String, ByRef Secondry1 As String) As Double
        On Error Resume Next
        Get_Relation_Value = 0.0
        ' Matching the base currency returns 1.0 without querying the rates.
        If Secondry1 = Get_Currency() Then
            Get_Relation_Value = 1.0
            Exit Function
        End If
        OpenConnection()
        SQL = "select * from Currency_Relation Where Currency1 = '" & QuoteHandler(Trim(Secondry1)) & "'"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            Get_Relation_Value = Val(Reader.Item("Rate") & "")
        End If
    End Function
    ''' <summary>
    ''' Picks a number format with as many decimal places as Currency_Creation's first row: 2 gives
    ''' "#0.00", so 1234.5 shows as "1234.50".
    ''' </summary>
    Public Function Currency_Format() As String
        On Error Resume Next
        Dim decimal_place As Integer
        Currency_Format = "#" ' To Default
        OpenConnection()
        SQL = "SELECT * FROM CURRENCY_CREATION"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            decimal_place = Reader.Item("decimal_place")
        End If
        ' No row, or a null column caught by Resume Next, leaves decimal_place at 0 and gives
        ' "#0"; "#" is kept only for values outside 0 to 3.
        Select Case decimal_place
            Case 0
                Currency_Format = "#0"
            Case 1
                Currency_Format = "#0.0"
            Case 2
                Currency_Format = "#0.00"
            Case 3
                Currency_Format = "#0.000"
        End Select
        Currformat = Currency_Format
    End Function


#End Region
    ''' <summary>
    ''' Warns before an entry would take an item's stock in one store below zero; True means the
    ''' user chose not to continue.
    ''' </summary>
    Public Function Check_item_Stock(ByVal ITCODE As String, ByVal Currval As Double, ByVal Storename As String) As Boolean
        On Error Resume Next
        Dim rs5 As OdbcDataReader
        OpenConnection()
        ' SUM without GROUP BY returns one row even when nothing matches, with a null sum that Val
        ' reads as 0, so an unknown item or store prompts whenever Currval is above 0.
        SQL = "Select sum(qty) as Var1 from Stock_Record where Item_Code = '" & QuoteHandler(Trim(ITCODE)) & "' and store_name = '" & QuoteHandler(Trim(Storename)) & "'"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            ' Stock of 10 with Currval 12 gives -2 and asks; Currval 10 gives 0 and returns False
            ' without asking.
            If (Val(Val(Reader.Item("Var1") & "") - Currval) < 0) Then
                If (MsgBox("Stock of Item " & ITCODE & " going on Negative." & Chr(13) & "Would you like to Continue?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.No) Then
                    Check_item_Stock = True
                    Exit Function
                Else
                    Check_item_Stock = False
                    Exit Function
                End If
            Else
                Exit Function
            End If
        Else
            If (MsgBox("Stock of Item " & ITCODE & " going on Negative." & "Would you like to Continue?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.No) Then
                Check_item_Stock = True
            Else
                Check_item_Stock = False
            End If
            Exit Function
        End If
    End Function
#Region "User Rights Functions"
    ''' <summary>
    ''' True when the logged-in user's row has a blank User_Name; no row gives False.
    ''' </summary>
    Public Function Check_Superuser() As Boolean
        Check_Superuser = False
        OpenConnection()
        SQL = "Select * from User_Creation where User_ID= '" & QuoteHandler(Com_UserID) & "'"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            If Trim(Reader.Item("User_Name") & "") = "" Then
                Check_Superuser = True
            End If
        End If

    End Function
    ''' <summary>
    ''' True when the logged-in user's User_Type, trimmed, is exactly "ADMINISTRATOR"; the
    ''' comparison is case-sensitive.
    ''' </summary>
    Public Function Check_Administrator() As Boolean
        Check_Administrator = False
        OpenConnection()
        SQL = "Select * from User_Creation where User_ID= '" & QuoteHandler(Com_UserID) & "'"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader

        If Reader.Read Then
            If Trim(Reader.Item("User_Type") & "") = "ADMINISTRATOR" Then
                Check_Administrator = True
            End If
        End If

    End Function
    ''' <summary>
    ''' True when the given user's User_Type, trimmed, is exactly "LOCAL"; no row gives False.
    ''' </summary>
    Public Function Check_DELUSER(ByVal USERCODE As String) As Boolean
        Check_DELUSER = False
        OpenConnection()
        SQL = "Select * from User_Creation where User_ID= '" & QuoteHandler(USERCODE) & "'"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader

        If Reader.Read Then
            If Trim(Reader.Item("User_Type") & "") = "LOCAL" Then
                Check_DELUSER = True
            End If
        End If

    End Function
#End Region
#Region "CBSE Function"
    ''' <summary>
    ''' Same as FillDataSet, except every detail row, the grid's last row included, carries its
    ''' index as row id.
    ''' </summary>
    Public Sub FillDataSetCBSE(ByRef S1 As String, ByRef S2 As String, ByRef S3 As String, ByRef S4 As String, ByRef S5 As String, ByRef S6 As String, ByRef S7 As String, ByRef S8 As String, ByRef S9 As String, ByRef S10 As String, ByRef S11 As String, ByRef S12 As String, ByVal GRid1 As AxMSFlexGridLib.AxMSFlexGrid, ByRef dataSet As CRDataSet)
        Dim Flx_value(GRid1.Rows, 14) As String
        Dim lp1 As Integer
        Dim lp2 As Integer

        On Error GoTo er1
        dataSet.EnforceConstraints = False
        dataSet.MainTable.AddMainTableRow("1", S1, S2, S3, S4, S5, S6, S7, S8, S9, S10, S11, S12, "", S12)
        For lp1 = 1 To GRid1.Rows - 1
            For lp2 = 1 To GRid1.Cols - 1
                Flx_value(lp1, lp2) = GRid1.get_TextMatrix(lp1, lp2)
            Next
        Next
        Dim rowid As String
        Dim lp3 As Integer
        For lp3 = 1 To GRid1.Rows - 1
            rowid = lp3
            dataSet.DetailTable.AddDetailTableRow(rowid, Flx_value(lp3, 1), Flx_value(lp3, 2), Flx_value(lp3, 3), Flx_value(lp3, 4), Flx_value(lp3, 5), Flx_value(lp3, 6), Flx_value(lp3, 7), Flx_value(lp3, 8), Flx_value(lp3, 9), Flx_value(lp3, 10), Flx_value(lp3, 11), Flx_value(lp3, 12))
        Next
        Exit Sub
er1:    MsgBox(Err.Description, MsgBoxStyle.Information Or MsgBoxStyle.Critical, Err.Number)
        dataSet.EnforceConstraints = True
    End Sub
    ''' <summary>
    ''' Hands the company's name, address and id, the form's title and the rows of a master form's
    ''' list to the report preview, as the list Print buttons of the master forms do.
    ''' </summary>
    Public Sub Print_List(ByVal Form1 As Form, ByVal GRid1 As AxMSFlexGridLib.AxMSFlexGrid)
        Dim CName As String = "", CAddress As String = "", CId As String = "", Blank As String = ""
        ' Crpt_Form records the calling form's name before the preview opens.
        Crpt_Form = Form1.Name
        Company_Heading(CName, CAddress, CId)
        Dim dataSet As New CRDataSet
        ' The form's caption goes in as S12, which FillDataSetCBSE writes to both the twelfth
        ' field and the last main column.
        FillDataSetCBSE(CName, CAddress, CId, Blank, Blank, Blank, Blank, Blank, Blank, Blank, Blank, Form1.Text, GRid1, dataSet)
        Frm_Reporter.MainTableBindingSource.DataSource = dataSet
        Frm_Reporter.DetailTableBindingSource.DataSource = dataSet
        ' ShowDialog with Form1 as owner keeps the preview modal over the calling form.
        Frm_Reporter.ShowDialog(Form1)
    End Sub

    ''' <summary>
    ''' Hands a report's rows to the report preview under the company's name, address and id, the
    ''' report's title (the first heading) and its dates, as the Print buttons of the book, note and
    ''' trial balance reports do.
    ''' </summary>
    Public Sub Print_Report(ByVal Form1 As Form, ByVal Title As String, ByVal Date_From As String, ByVal Date_To As String, ByVal GRid1 As AxMSFlexGridLib.AxMSFlexGrid)
        Dim CName As String = "", CAddress As String = "", CId As String = "", Blank As String = ""
        Crpt_Form = Form1.Name
        Company_Heading(CName, CAddress, CId)
        Dim dataSet As New CRDataSet
        ' Title goes in as S5 and the two dates as S11 and S12; FillDataSet leaves the grid's last
        ' row unnumbered.
        FillDataSet(CName, CAddress, CId, Blank, Title, Blank, Blank, Blank, Blank, Blank, Date_From, Date_To, GRid1, dataSet)
        Frm_Reporter.MainTableBindingSource.DataSource = dataSet
        Frm_Reporter.DetailTableBindingSource.DataSource = dataSet
        Frm_Reporter.ShowDialog(Form1)
    End Sub

    ''' <summary>A report's date pickers start at the financial year of the first company row.</summary>
    Public Sub Financial_Year_Dates(ByVal Date_From As DateTimePicker, ByVal Date_To As DateTimePicker)
        ' Both columns must be non-null, since a null cannot convert to a picker's Date value.
        Call OpenConnection()
        SQL = "select  * from Company_Creation"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            Date_From.Value = Reader("Fine_Year")
            Date_To.Value = Reader("Fine_to")
        Else
            MsgBox("Company Detail  Missing.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
        End If
    End Sub

    ''' <summary>A report grid's totals row is coloured as PLREPORT colours its own.</summary>
    Public Sub Colour_Total_Row(ByVal Grid As AxMSFlexGridLib.AxMSFlexGrid, ByVal Row As Integer)
        Dim icnt1 As Integer
        For icnt1 = 1 To Grid.Cols - 1
            ' Setting Row and Col moves the current cell, so the grid is left on the last column
            ' of that row; column 0, the fixed column, is not coloured.
            Grid.Row = Row
            Grid.Col = icnt1
            Grid.CellBackColor = Color.Chartreuse
            Grid.CellForeColor = Color.Blue
        Next icnt1
    End Sub

    ''' <summary>The open company's name, address and id, as the preview's heading shows them.</summary>
    Private Sub Company_Heading(ByRef CName As String, ByRef CAddress As String, ByRef CId As String)
        OpenConnection()
        Cmd = New OdbcCommand("Select * from Company_Creation", Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            ' Null columns become empty through the concatenation; Trim clears only the ends, so a
            ' blank part leaves extra spaces inside the address.
            CName = Reader("Company_Name") & ""
            CId = Reader("Company_id") & ""
            CAddress = Trim(Reader("Street") & " " & Reader("Street2") & " " & Reader("City") & " " & Reader("Zip_Code") & " " & Reader("State") & " " & Reader("Country"))
        End If
    End Sub
#End Region


End Module
