' Checks a user code and password against the User_Creation table before opening the backup login
' dialog for the company named in Str_Company_Name. The login handler reuses the shared Conn, Cmd
' and Reader, runs a parameterised ODBC query, decrypts the stored password and compares it with
' the trimmed input. On a match it records the user and startup path in Module1, sets this form's
' opacity to zero and shows frM_backup_login modally. Closing this form raises the opacity of
' Frm_Delete_Company_BACKUP so that it shows again.
Imports System.Data.Odbc
Imports System.Windows.Forms.Form
Imports System.Windows.Forms.Cursor
Public Class Frm_Verify_Removec


    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
   
    Private Sub cmd_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_exit.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_login.Click

        ' counter starts at 0 and becomes 10 only on a match, so after the reader closes a value
        ' of 0 means the login failed.
        Dim temp_count As Integer, Id As String, b As Boolean, obj_Encrypt As Encryption, counter As Integer

        If (Trim(txt_username.Text) = "") Then
            MsgBox("Please enter user code.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_username.Focus()
            Exit Sub
        End If

        If Me.txt_password.Text = "" Then
            MsgBox("Please enter password.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_password.Focus()
            Exit Sub
        End If

        obj_Encrypt = New Encryption
        ' The shared connection is closed first so that OpenConnection starts from a closed state.
        Conn.Close()
        Call OpenConnection()
        Cmd = New OdbcCommand("Select * from User_Creation where USER_ID = ?", Conn)
        Cmd.Parameters.AddWithValue("@USER_ID", Trim(txt_username.Text))
        Reader = Cmd.ExecuteReader

        temp_count = 1

        ' Only the first returned row is checked; no row leaves counter at 0.
        If Reader.Read Then
            ' The stored password is decrypted before it is compared with the trimmed input, so
            ' spaces around a typed password are ignored.
            If Reader("USER_ID") = Trim(txt_username.Text) And Decrypt(Reader("USER_PASSWORD")) = Trim(txt_password.Text) Then
                counter = 10
                Module1.Com_UserID = txt_username.Text
                Module1.str_path = Application.StartupPath
                Me.Opacity = 0

                ' ShowDialog blocks until the backup login closes, and the reader stays open until
                ' then.
                frM_backup_login.ShowDialog(Me)
            End If

        End If
        Reader.Close()
        ' Both a missing row and a wrong password reach this branch, and they get the same
        ' message.
        If counter = 0 Then
            counter = counter + 1
            MsgBox("Invalid User Code or Password.", MsgBoxStyle.Critical, "Financial Accounting (Enterprise Edition)")
            txt_username.Focus()
            Exit Sub
        Else

        End If


    End Sub
    Private Sub txt_username_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_username.GotFocus
        Me.txt_username.SelectAll()
    End Sub

    Private Sub txt_username_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_username.KeyDown
        ' Each text box and label6 pass their key events to the shared sendKeyss helper.
        sendKeyss(e)
    End Sub

    

    Private Sub txt_password_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_password.GotFocus
        Me.txt_password.SelectAll()
    End Sub

    Private Sub txt_password_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_password.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub cmd_help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_help.Click
        Dim strPath As String
        ' The help file is expected in the application's startup folder.
        strPath = Application.StartupPath + "\FAHelp.chm"
        hpAdvancedCHM.HelpNamespace = strPath
        System.Windows.Forms.Help.ShowHelp(Me, hpAdvancedCHM.HelpNamespace)
    End Sub

    Private Sub Frm_Verify_Remove_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Frm_Delete_Company_BACKUP.Opacity = 100
    End Sub

    Private Sub Frm_Verify_Remove_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F1 opens the same help file as the help button.
        If e.KeyCode = Keys.F1 Then
            cmd_help_Click(cmd_help, e)
        End If
    End Sub

    Private Sub Frm_Verify_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Label3.Text = "Company - " & Str_Company_Name
        ' The company caption is copied to frM_backup_login before it is shown, so both forms show
        ' the same name.
        frM_backup_login.Label1.Text = Me.Label3.Text
        Me.txt_username.Text = ""
        Me.txt_password.Text = ""

    End Sub

    Private Sub Label4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label4.Click

    End Sub

    Private Sub txt_username_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_username.TextChanged

    End Sub

    Private Sub label6_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles label6.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub label6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles label6.TextChanged

    End Sub

End Class
