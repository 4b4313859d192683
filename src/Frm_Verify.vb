Imports System.Security.Cryptography
Imports System.Data.Odbc
Imports Microsoft.VisualBasic

''' <summary>
''' Login check for the selected company: after both fields are filled in, it looks the user code up
''' in User_Creation through the shared Conn, Cmd and Reader objects and compares the decrypted
''' stored password with the typed one. A match records the user in Com_UserID and closes this form
''' and the startup forms. It then reads the company's financial year into the MDI window title and
''' applies currency format, permissions and user checks. Any failure shows one combined
''' invalid-credentials message.
''' </summary>
Public Class Frm_Verify
    ''' <summary>
    ''' False on each load and set True only after a successful match.
    ''' </summary>
    Dim Varify_exit As Boolean
    Public str_close As Integer
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    Private Sub cmd_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_exit.Click
        Me.Close()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_login.Click
        If Trim(txt_username.Text) = "" Then
            MsgBox("Please enter user code.", vbInformation, "Financial Accounting (Enterprise Edition)")
            txt_username.Focus()
            Exit Sub
        End If

        If txt_password.Text = "" Then
            MsgBox("Please enter password.", vbInformation, "Financial Accounting (Enterprise Edition)")
            txt_password.Focus()
            Exit Sub
        End If

        Dim p As Encryption

        p = New Encryption

        Dim Enpass As String
        Dim Attempt As Integer
        Dim Retry As Integer

        ' Closing and then reopening gives the lookup a freshly opened shared connection.
        Conn.Close()
        OpenConnection()

        Cmd = New OdbcCommand(SQL, Conn)
        Cmd = New OdbcCommand("Select * from User_Creation where USER_ID = ?", Conn)
        ' ODBC binds "?" placeholders by position, so this single parameter fills the one
        ' placeholder whatever its name.
        Cmd.Parameters.AddWithValue("USER_ID", Trim(txt_username.Text))
        Reader = Cmd.ExecuteReader

        Attempt = 1

        If Reader.Read Then

            Enpass = Encrypt(txt_password.Text)

            ' The typed password is trimmed here, while the empty check above used the untrimmed
            ' text, so a password of only spaces passes that check but never matches here.
            If Reader.Item("USER_ID") = Trim(txt_username.Text) And Decrypt(Reader.Item("USER_PASSWORD")) = Trim(txt_password.Text) Then
                ' Any nonzero value suppresses the failure message below; Retry stays 0 when the
                ' user is not found or the password differs.
                Retry = 10
                Varify_exit = True
                Com_UserID = txt_username.Text
                Me.Close()
                Frm_bkp_Company.Close()
                Frm_welcome.Str_Exit = "OK"
                Frm_Login.Close()
                Frm_welcome.Close()

                ' Opens the connection again for the company query.
                OpenConnection()
                Dim fyear As Date

                SQL = "Select Fine_Year,Company_name from Company_Creation"
                Cmd = New OdbcCommand(SQL, Conn)
                Reader = Cmd.ExecuteReader
                If Reader.Read Then
                    ' Appending "" turns a database null into text before the implicit conversion
                    ' to Date.
                    fyear = Reader!Fine_Year & ""
                    MDI.Text = "Financial Accounting (Enterprise Edition) (" & Reader!Company_name & "" & " -F.Y.  from " & fyear.Date & ")"
                End If
                Currency_Format()
                MDI.Permission(Me.txt_username.Text)

                MDI.Check_User()

            End If
        End If

        ' Example: an unknown user code leaves Reader.Read False, so Retry is still 0 and the
        ' message shows.
        If Retry = 0 Then
            Retry = Retry + 1
            MsgBox("Invalid User Code or Password.", vbCritical, "Financial Accounting (Enterprise Edition)")
            txt_username.Focus()
            Exit Sub
        End If
    End Sub

    Private Sub txt_username_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_username.GotFocus
        txt_username.SelectAll()
    End Sub

    Private Sub txt_username_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_username.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_password_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_password.GotFocus
        txt_password.SelectAll()
    End Sub

    Private Sub txt_password_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_password.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub cmd_help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_help.Click
        ' Any error, such as a missing help file, is reported with its number as the dialog title.
        On Error GoTo ShowError
        Dim HelpString As String
        HelpString = Application.StartupPath & "\FAHelp.chm"
        hpAdvancedCHM.HelpNamespace = HelpString
        Help.ShowHelp(Me, hpAdvancedCHM.HelpNamespace)
        Exit Sub
ShowError:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, Err.Number)
    End Sub

    Private Sub Frm_Verify_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Makes the login form fully visible again whenever this form closes, whether by success
        ' or cancel.
        Frm_Login.Opacity = 100

    End Sub

    Private Sub Frm_Verify_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F1 Then

            ' F1 anywhere on the form opens the same help file as the Help button.
            cmd_help_Click(cmd_help, e)
        End If
    End Sub

    Private Sub Frm_Verify_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label3.Text = "Company - " & Str_Company_Name

        ' Clears the flag and both fields so each showing starts from an empty entry.
        Varify_exit = False
        txt_username.Text = ""
        txt_password.Text = ""
    End Sub

    Private Sub Label4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label4.Click

    End Sub

    Private Sub Label6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Label6.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub Label6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label6.TextChanged

    End Sub
End Class
