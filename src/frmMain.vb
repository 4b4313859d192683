' Windows Forms dialog that checks a user code and password against an Access database over ODBC,
' then records the database's folder and shows the company and financial year in the main window
' title. cmdCreate_Click validates the inputs and calls Check_Connection to open the file and
' match the credentials. It then cuts the file name off the chosen path into str_path, reconnects
' through OpenConnection and reads Company_Creation. Conn, Cmd, Reader and SQL are shared
' variables, so Check_Connection must run before the company query reuses them.
Option Strict Off
Option Explicit On
Imports System.Data.Odbc
Friend Class frmMain
	Inherits System.Windows.Forms.Form
	
    'Various defines used by the API to perform the registry functions.
    
    Const REG_SZ As Short = 1
    Const REG_DWORD As Short = 4
    Const ERROR_SUCCESS As Short = 0
    Const HKEY_LOCAL_MACHINE As Integer = &H80000002
    Const REG_OPTION_NON_VOLATILE As Short = 0
    Const REG_CREATED_NEW_KEY As Short = &H1
    Const REG_OPENED_EXISTING_KEY As Short = &H2
    Const KEY_QUERY_VALUE As Short = &H1
    Const KEY_SET_VALUE As Short = &H2
    Const KEY_CREATE_SUB_KEY As Short = &H4
    Const KEY_ENUMERATE_SUB_KEYS As Short = &H8

    ''' <summary>
    ''' These Win32 registry and profile entry points use the A aliases, and Declare marshals
    ''' strings as ANSI by default, so strings go across as single-byte text.
    ''' </summary>
    Private Declare Function RegCloseKey Lib "advapi32.dll"  (ByVal hKey As Integer) As Integer
    
    Private Declare Function RegSetValueEx Lib "advapi32.dll"  Alias "RegSetValueExA" (ByVal hKey As Integer, ByVal lpValueName As String, ByVal Reserved As Integer, ByVal dwType As Integer, ByRef lpData As String, ByVal cbData As Integer) As Integer
    
    Private Declare Function WritePrivateProfileString Lib "kernel32"  Alias "WritePrivateProfileStringA" (ByVal lpApplicationName As String, ByVal lpKeyName As String, ByVal lpString As String, ByVal lpFileName As String) As Integer
    
    ''' <summary>
    ''' RegCreateKeyEx returns the key handle through phkResult and reports through lpdwDisposition
    ''' whether the key was created or already existed (REG_CREATED_NEW_KEY or
    ''' REG_OPENED_EXISTING_KEY); ERROR_SUCCESS means the call worked.
    ''' </summary>
    Private Declare Function RegCreateKeyEx Lib "advapi32.dll"  Alias "RegCreateKeyExA" (ByVal hKey As Integer, ByVal lpSubKey As String, ByVal Reserved As Integer, ByVal lpClass As String, ByVal dwOptions As Integer, ByVal samDesired As Integer, ByRef lpSecurityAttributes As SECURITY_ATTRIBUTES, ByRef phkResult As Integer, ByRef lpdwDisposition As Integer) As Integer

    ''' <summary>
    ''' Mirrors the Win32 SECURITY_ATTRIBUTES layout that is passed ByRef to RegCreateKeyEx; the API
    ''' expects nLength to hold the size of the structure.
    ''' </summary>
    Private Structure SECURITY_ATTRIBUTES
        Dim nLength As Integer
        Dim lpSecurityDescriptor As Integer
        Dim bInheritHandle As Boolean
    End Structure
    Private Sub cmdCreate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCreate.Click
        ' Inputs are checked in the order user code, password, data source name, so focus lands on
        ' the first empty box; because of Trim, whitespace-only input counts as empty.
        If Trim(txtUserName.Text) = "" Then
            MsgBox("Please enter user code.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txtUserName.Focus()
            Exit Sub
        End If

        If Trim(txtPassword.Text) = "" Then
            MsgBox("Please enter password.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txtPassword.Focus()
            Exit Sub
        End If

        Dim i As Integer
        Dim Cap, path As String
        path = ""
        ' From here on, any error, including one from the path scan or the Company_Creation query,
        ' is shown as a message box by MyErrorHandler and ends the click.
        On Error GoTo MyErrorHandler

        Cap = Trim(txtDataSourceName.Text)
        If Cap = "" Then
            MsgBox("Missing data source name", MsgBoxStyle.Exclamation, "Missing Information")
            txtDataSourceName.Focus()
            Exit Sub
        End If

        ' Check_Connection both opens the database and authenticates the user; when it returns
        ' False nothing else runs, so str_path keeps its earlier value.
        If Check_Connection() Then
        Else
            MsgBox("Connection Failed.", MsgBoxStyle.Critical, "Financial Accounting (Enterprise Edition)")
            Exit Sub
        End If

        ' Scans backwards for the last backslash, or "/" as Mono's file dialog gives, to keep only the folder. For
        ' "C:\Data\Fineaccounts.mdb" (24 chars) the backslash is at position 8, found when i = 16,
        ' giving "C:\Data".
        For i = 1 To Len(txtDatabasePath.Text)
            path = Mid(txtDatabasePath.Text, Len(txtDatabasePath.Text) - i, 1)
            If path = "\" Or path = "/" Then
                path = Mid(txtDatabasePath.Text, 1, Len(txtDatabasePath.Text) - i - 1)
                Exit For
            Else
                path = Mid(txtDatabasePath.Text, 1, Len(txtDatabasePath.Text) - i)
            End If
        Next
        ' str_path gets only the folder; frmMain_Load appends \Fineaccounts.mdb to it the next
        ' time this form loads.
        str_path = path
        
        ' The connection opened for the credential check is closed and replaced by OpenConnection
        ' before the company query runs.
        Conn.Close()
        OpenConnection()
        Dim DBdate As Date
        SQL = "Select Fine_Year,Company_name from Company_Creation"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader()
        If Reader.Read Then
            ' Appending "" turns a DBNull into text, so the implicit conversion to Date, allowed
            ' by Option Strict Off, receives a string; only the first Company_Creation row is
            ' read, and DBdate.Date drops the time for the title.
            DBdate = Reader("Fine_Year") & ""
            MDI.Text = "Financial Accounting (Enterprise Edition) (" & Reader("Company_name") & "" & " -F.Y  " & DBdate.Date & ")"
        End If
        MsgBox("Data Path Successfully has been created.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
        Exit Sub

MyErrorHandler: 
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Financial Accounting (Enterprise Edition)")
        Exit Sub
    End Sub

    Private Sub cmdQuit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdQuit.Click
        Me.Close()
    End Sub
	
    Private Sub frmMain_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        txtDriverPath.Text = System.Environment.SystemDirectory & "\" & "ODBCJT32.dll"
        txtDriverID.Text = "25" '# for MS Access 97 Driver
        txtDriverName.Text = "Microsoft Access Driver (*.mdb)"
        txtDatabasePath.Text = str_path & "\Fineaccounts.mdb"
        txtUserName.Text = "" ' Your Access Database UserID
        txtPassword.Text = "" ' Your Access Database Password
        txtODBCPath.Text = System.Environment.SystemDirectory
    End Sub

    Private Sub frmMain_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Clearing FileName first stops the dialog from offering the previous choice; on Cancel
        ' the current path is kept.
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "Microsoft Office Access (*.mdb) |*.mdb"
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then
        Else
            txtDatabasePath.Text = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when the database at txtDatabasePath opens and a user_Creation row matches
    ''' both credentials. On success, Conn and Reader stay open on that row for the caller; on a
    ''' miss or any error, the connection is closed and the result stays False.
    ''' </summary>
    Private Function Check_Connection() As Boolean
        On Error GoTo MyErrorHandler
        Dim str_dbname As String
        str_dbname = txtDatabasePath.Text

        Check_Connection = False

        ' Closes any reader and connection left by an earlier attempt, reader first because it
        ' keeps the connection busy.
        If Reader IsNot Nothing Then Reader.Close()
        If Conn IsNot Nothing Then Conn.Close()
        Conn = New OdbcConnection

        If Conn.State = ConnectionState.Closed Then
            Conn.ConnectionTimeout = 200
            Dim StrCon As String = "Driver={Microsoft Access Driver (*.mdb)};Dbq=" & str_dbname & ";uid=admin;pwd=YOUR_DB_PASSWORD"
            Conn = New OdbcConnection(StrCon)
            Conn.Open()
            ' ODBC binds ? placeholders by position, so the two parameters must be added in this
            ' order; their names are ignored.
            SQL = "select * from user_Creation where User_id   = ? and User_Password= ?"

            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("@User_id", Trim(txtUserName.Text))
            ' The typed password is run through Encrypt and compared with the stored value, so
            ' user_Creation must hold passwords in the form Encrypt produces.
            Cmd.Parameters.AddWithValue("@User_Password", Encrypt(txtPassword.Text))

            Reader = Cmd.ExecuteReader()

            If Reader.Read Then
            Else
                Reader.Close()
                Conn.Close()
                Exit Function
            End If
        End If
        Return True
MyErrorHandler: 
        If Conn IsNot Nothing Then Conn.Close()
        Exit Function
    End Function

    ''' <summary>
    ''' Enter in the user code box is handed to sendKeyss with its event args; other keys behave
    ''' normally.
    ''' </summary>
    Private Sub txtUserName_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUserName.KeyDown
        If e.KeyCode = Keys.Enter Then
            sendKeyss(e)
        End If
    End Sub

    ''' <summary>
    ''' Enter in the password box is handled the same way as in the user code box.
    ''' </summary>
    Private Sub txtPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPassword.KeyDown
        If e.KeyCode = Keys.Enter Then
            sendKeyss(e)
        End If
    End Sub

    Private Sub txtPassword_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPassword.TextChanged

    End Sub
End Class
