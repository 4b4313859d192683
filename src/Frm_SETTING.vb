' Registers ODBC data sources through the ODBC installer API, and fills combo boxes with culture,
' language and region names. Button2 passes the Access file Fineaccounts.mdb under str_path to
' CreateAccessDSN, which builds a null-separated attribute string and hands it to CreateDSN, where
' SQLConfigDataSource does the work. MakeDSN first reads the DBQ value of any existing data source
' from the current user's ODBC.INI registry key, and it only adds or removes depending on what it
' found. GetAllRegions and the ComboBox1 selection handler call each other, so the handler is
' detached while ComboBox1's data source is replaced.
Imports System.Globalization
Imports System.Threading
Public Class Frm_SETTING
    ''TO CREATE ODBC 

    Private lLocal As Long
    'Global Variable Use In ODBC Connection 
    Private Declare Function SQLConfigDataSource Lib "ODBCCP32.DLL" (ByVal hwndParent As Integer, ByVal fRequest As Integer, ByVal lpszDriver As String, ByVal lpszAttributes As String) As Integer
    ''' <summary>
    ''' Request codes for the fRequest argument of SQLConfigDataSource: 1 adds, 2 configures and 3
    ''' removes a user data source, and 4 adds a system one.
    ''' </summary>
    Private Const ODBC_ADD_SYS_DSN = 4        '// add data source
    Private Const ODBC_ADD_DSN = 1
    Private Const ODBC_CONFIG_DSN = 2
    Private Const ODBC_REMOVE_DSN = 3
    'Declare Variables use in ODBC Connection 
    Private Const REG_SZ = 1
    Private Const KEY_ALL_ACCESS = 131135
    ''' <summary>
    ''' MakeDSN declares a local constant with the same name, and its registry call uses that local
    ''' constant instead of this field.
    ''' </summary>
    Private Const HKEY_CURRENT_USER = -2147483647
    Private Declare Function RegCloseKey Lib "advapi32" (ByVal hKey As IntPtr) As Integer
    Private Declare Function RegOpenKeyEx Lib "advapi32" Alias "RegOpenKeyExA" (ByVal hKey As IntPtr, ByVal lpSubKey As String, ByVal ulOptions As Integer, ByVal samDesired As Integer, ByRef phkResult As IntPtr) As Integer
    ''' <summary>
    ''' Because lpData is a ByVal String, the caller must fill it to full size beforehand, and
    ''' lpcbData carries the buffer length in and the stored length out.
    ''' </summary>
    Private Declare Function RegQueryValueEx Lib "advapi32" Alias "RegQueryValueExA" (ByVal hKey As IntPtr, ByVal lpValueName As String, ByVal lpReserved As Integer, ByRef lpType As Integer, ByVal lpData As String, ByRef lpcbData As Integer) As Integer

    Private ci As CultureInfo
    Private SDriver As String = "Microsoft Access Driver (*.mdb)"
    Private SName As String

    Private Sub cmd_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_exit.Click
        Me.Close()
    End Sub

    Private Sub Frm_SETTING_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

    End Sub

    Private Sub Frm_SETTING_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub cmd_save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_save.Click


    End Sub

    ''''''''''''''''''''''''''''''
    ''Create Database Connection
    ''''''''''''''''''''''''''''''

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        lLocal = GetSystemDefaultLCID()
        ' If the file is absent, CreateAccessDSN returns False and no data source named POWER is
        ' registered.
        Call CreateAccessDSN("POWER", str_path & "\Fineaccounts.mdb")
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim szDsn As String

        ' Each keyword=value pair ends in Chr(0), which is the attribute layout that
        ' SQLConfigDataSource reads.
        szDsn = "SERVER=dbhost.example" & Chr(0)
        szDsn = szDsn & "DESCRIPTION=Temp DSN" & Chr(0)
        szDsn = szDsn & "DSN=DSN_TEMP" & Chr(0)
        szDsn = szDsn & "DATABASE=pubs" & Chr(0)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Changing CurrentUICulture affects resource lookup only on this thread and only for forms
        ' created after this point.
        Thread.CurrentThread.CurrentUICulture = New CultureInfo("it-IT")

        Dim myCI As CultureInfo
        For Each myCI In CultureInfo.GetCultures(CultureTypes.SpecificCultures)
            If myCI.TwoLetterISOLanguageName = "zh" Then
                ' The {2,-37} format left-aligns the English name in a 37-character field so the
                ' parent culture columns line up, and X4 prints the LCID as four hex digits.
                Console.Write("0x{0} {1} {2,-37}", myCI.LCID.ToString("X4"), myCI.Name, myCI.EnglishName)
                Console.WriteLine("0x{0} {1} {2}", myCI.Parent.LCID.ToString("X4"), myCI.Parent.Name, myCI.Parent.EnglishName)
            End If
        Next myCI
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Thread.CurrentThread.CurrentUICulture = New CultureInfo("en-US")
    End Sub

    ''' <summary>
    ''' With no Handles clause, this handler runs only if something wires it with AddHandler.
    ''' </summary>
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Thread.CurrentThread.CurrentUICulture = New CultureInfo("fr-FR")

    End Sub

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    End Sub

    Public Declare Function GetSystemDefaultLCID Lib "kernel32" () As Long

    Public Declare Function SetLocaleInfo Lib "kernel32" Alias _
                                    "SetLocaleInfoA" (ByVal Locale As Long, _
                                    ByVal LCType As Long, _
                                    ByVal lpLCData As String) As Boolean
    ' See the first parameter of GetLocaleInfo function in VB6 Help.
    Public Declare Function GetLocaleInfo Lib "kernel32" Alias _
                                    "GetLocaleInfoA" (ByVal Locale As Long, _
                                    ByVal LCType As Long, _
                                    ByVal lpLCData As String, _
                                    ByVal cchData As Long) As Long
    ' See the second parameter of GetLocaleInfo function in VB6 Help.
    Public Const LOCALE_SSHORTDATE = &H1F     '  short date format string

    ''''''''''''''''''''''
    ''''To Get Country Name
    '''''''''''''''''''''''

    'To Get Country with Language
    Public Sub GetAllCountryLanguages()
        Dim co As New ArrayList
        For Each ci As CultureInfo In CultureInfo.GetCultures(CultureTypes.SpecificCultures)
            ' Items are appended without clearing, so a second call lists every culture twice.
            ComboBox1.Items.Add(ci.DisplayName)
        Next
    End Sub


    'To Get Language based on Country
    Public Sub GetAllLanguages(ByVal Country As String)
        Dim co As New ArrayList
        For Each ci As CultureInfo In CultureInfo.GetCultures(CultureTypes.SpecificCultures)
            ' Contains is a case-sensitive substring test. For example, "France" matches both
            ' "French (France)" and "Breton (France)", and an empty Country matches every culture.
            If ci.EnglishName.ToString.Contains(Country) Then
                co.Add(ci.EnglishName)
            End If
        Next
        ' Each call binds a fresh list, which replaces the previous contents of ComboBox2.
        Me.ComboBox2.DataSource = co
    End Sub

    'To Get Region Names
    Public Sub GetAllRegions()
        Dim co As ArrayList
        Dim theRegion As New RegionInfo(New CultureInfo("en-US", False).LCID)
        co = New ArrayList
        For Each ci As CultureInfo In CultureInfo.GetCultures(CultureTypes.SpecificCultures)
            ' Cultures that share a region add it more than once, so Canada appears for both en-CA
            ' and fr-CA.
            theRegion = New RegionInfo(New CultureInfo(ci.Name, False).Name)
            co.Add(theRegion.DisplayName)
        Next
        ' Assigning DataSource raises SelectedIndexChanged, and that handler calls this method
        ' again, so the handler is removed for the assignment and restored afterwards.
        RemoveHandler ComboBox1.SelectedIndexChanged, AddressOf ddlCountry_SelectedIndexChanged
        Me.ComboBox1.DataSource = co
        AddHandler ComboBox1.SelectedIndexChanged, AddressOf ddlCountry_SelectedIndexChanged
        ' Fills ComboBox2 with languages for whichever region ComboBox1 shows after rebinding.
        GetAllLanguages(ComboBox1.Text)
    End Sub


    'Here we get data based on user selection
    Protected Sub ddlCountry_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Languages are filtered first by the current text, and then GetAllRegions rebinds
        ' ComboBox1 and filters again using the text it now shows.
        GetAllLanguages(ComboBox1.Text)
        GetAllRegions()
    End Sub

    'Below function is to crete DSN 
    Sub MakeDSN(ByVal sDSN As String, ByVal sDriver As String, _
        ByVal sDBFile As String, ByVal lAction As Long)

        Dim hKey As Long, rtOK As Long
        Dim tbuf, sDesc As String, lType As Long, dBufLen As Long
        Dim sOldDefDB As String = Nothing, sDSNKey As String
        Const HKEY_CURRENT_USER = &H80000001
        'Find old default database setting (MS Access Only?)
        sDSNKey = "Software\ODBC\ODBC.INI\" & sDSN
        ' A nonzero return means the data source key could not be opened, and sOldDefDB then stays
        ' Nothing.
        If RegOpenKeyEx(HKEY_CURRENT_USER, sDSNKey, 0, KEY_ALL_ACCESS, hKey) = 0 Then
            ' The 1024-character buffer of nulls is the space RegQueryValueEx writes into, and
            ' dBufLen tells it that size.
            tbuf = New String(Chr(0), 1024) 'Create varaible
            dBufLen = Len(tbuf)
            If RegQueryValueEx(hKey, "DBQ", 0, lType, tbuf, dBufLen) = 0 Then
                If lType = REG_SZ Then
                    ' The value is cut at its first null, because the rest of the buffer is
                    ' padding.
                    sOldDefDB = Microsoft.VisualBasic.Left(tbuf, InStr(tbuf, Chr(0)) - 1)
                End If
            End If
            RegCloseKey(hKey)
        End If
        ' And binds tighter than Or, so this means no existing DBQ while adding, or an existing
        ' DBQ while removing. Nothing compares equal to "", and every other action,
        ' ODBC_CONFIG_DSN included, skips the call.
        If sOldDefDB = "" And lAction = ODBC_ADD_DSN Or sOldDefDB <> "" And lAction = ODBC_REMOVE_DSN Then
            ' Dir returns an empty string for a missing file, and this check applies even when
            ' removing.
            If Len(Dir(sDBFile)) = 0 Then
                ' Style 16 shows the message with the critical icon.
                MsgBox("Database file doesn't exist!", 16)
                Exit Sub
            End If
            sDesc = "DSN=" & sDSN & Chr(0) & "DBQ=" & sDBFile & Chr(0)
            rtOK = SQLConfigDataSource(0, lAction, sDriver, sDesc)

        End If
    End Sub
    'To Create ODBC
    Public Function CreateDSN(ByVal Driver As [String], ByVal Attributes As [String]) As Boolean
        '''''INPUT DRIVER IS LIKE : "Microsoft Access Driver (*.mdb)" '''

        Dim result As Long
        ' A parent window of 0 makes the call without showing any driver dialog.
        result = SQLConfigDataSource(0, ODBC_ADD_DSN, Driver, Attributes)

        ' SQLConfigDataSource returns nonzero on success.
        Return (result <> 0)

    End Function

    Public Function CreateAccessDSN(ByVal DSNName As [String], ByVal DatabaseFullPath As [String]) As Boolean
        Dim myAttributes As [String]
        Dim result As Boolean
        myAttributes = ""
        ' When the file is missing, result keeps its default of False.
        If Dir(DatabaseFullPath) = "" Then

        Else
            ' For example, "POWER" and "D:\Fineaccounts.mdb" give "DSN=POWER", Chr(0),
            ' "DBQ=D:\Fineaccounts.mdb", Chr(0).
            myAttributes = "DSN=" + DSNName + "" & Microsoft.VisualBasic.Chr(0)
            myAttributes = myAttributes + "DBQ=" + DatabaseFullPath + "" & Microsoft.VisualBasic.Chr(0)
            result = CreateDSN("Microsoft Access Driver (*.mdb)", myAttributes)
        End If
        Return result
    End Function

    Public Function CreateSQLServerDSN(ByVal DSNName As [String], ByVal ServerName As [String], ByVal Database As [String]) As Boolean
        Dim myAttributes As [String]
        Dim result As Boolean
        ' Unlike the Access variant, nothing is checked beforehand, so the result depends only on
        ' SQLConfigDataSource.
        myAttributes = "DSN=" + DSNName + "" & Microsoft.VisualBasic.Chr(0)
        myAttributes = myAttributes + "Server=" + ServerName + "" & Microsoft.VisualBasic.Chr(0)
        myAttributes = myAttributes + "Database=" + Database + "" & Microsoft.VisualBasic.Chr(0)
        result = CreateDSN("SQL Server", myAttributes)
        Return result
    End Function

    
End Class
