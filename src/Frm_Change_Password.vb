Imports System.Data.Odbc
Public Class Frm_Change_Password

    Private Sub Frm_Change_Password_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()

    End Sub

    Private Sub Frm_Change_Password_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The user code starts filled with the signed-in user, but the box is still editable.
        txt_user_id.Text = Com_UserID

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub txt_user_id_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_user_id.KeyDown
        Call sendKeyss(e)
    End Sub

    Private Sub txt_user_id_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_user_id.TextChanged

    End Sub

    Private Sub txt_password_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_password.KeyDown
        Call sendKeyss(e)
    End Sub

    Private Sub txt_password_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_password.TextChanged

    End Sub

    Private Sub txt_confirm_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txt_confirm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_confirm.KeyDown
        Call sendKeyss(e)
    End Sub

    Private Sub txt_confirm_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_confirm.TextChanged

    End Sub

    ''' <summary>
    ''' The checks run in a fixed order: rights, user code, current password, user exists, current
    ''' password matches, new password, confirmation. Each failure shows a message, focuses the box
    ''' at fault and exits before any update runs.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' If right 3 is not granted, the sub exits without any message.
        If User_Rights(3) = False Then
            Exit Sub
        End If
        If Trim(txt_user_id.Text) = "" Then
            MsgBox("Please enter user Code.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_user_id.Focus()
            Exit Sub
        End If

        If Trim(txt_present.Text) = "" Then
            MsgBox("Please enter Current password.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_present.Focus()
            Exit Sub
        End If

        Call OpenConnection()
        ' The user code is trimmed and passed through QuoteHandler before it is placed inside the
        ' quotes of the lookup.
        SQL = "Select * from User_Creation where USER_ID= '" & QuoteHandler(Trim(txt_user_id.Text)) & "'"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader

        If Reader.Read = False Then
            MsgBox("Please enter valid User Code.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_user_id.Focus()
            Exit Sub
        End If

        ' The typed current password is compared untrimmed, so extra spaces cause a mismatch. A
        ' null stored password becomes an empty string, and an empty entry was already rejected
        ' above, so a null stored password never matches.
        If txt_present.Text <> Decrypt(Reader("USer_Password") & "") Then
            MsgBox("Current Password not match !", MsgBoxStyle.Critical, "Financial Accounting (Enterprise Edition)")
            txt_present.Focus()
            Exit Sub
        End If

        If Trim(txt_password.Text) = "" Then
            MsgBox("Enter new user password", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_password.Focus()
            Exit Sub
        End If

        ' Both boxes are trimmed before comparing, so "abc " and "abc" count as a match.
        If Trim(txt_confirm.Text) <> Trim(txt_password.Text) Then
            MsgBox("Password mismatch !", MsgBoxStyle.Critical, "Financial Accounting (Enterprise Edition)")
            txt_confirm.Focus()
            Exit Sub
        End If

        OpenConnection()
        ' The new password is trimmed before Encrypt, so the stored value never includes leading
        ' or trailing spaces.
        SQL = "Update User_Creation Set User_Password = '" & Encrypt(Trim(txt_password.Text)) & _
            "' where User_ID = '" & QuoteHandler(Trim(txt_user_id.Text)) & "'"
        Cmd = New OdbcCommand(SQL, Conn)
        ' The earlier lookup already confirmed that this user row exists before the update runs.
        Cmd.ExecuteReader()
        MsgBox("Successfully change !", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")

        ' The boxes are not cleared after success; focus just returns to the user code.
        txt_user_id.Focus()

    End Sub

    Private Sub txt_present_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_present.KeyDown
        Call sendKeyss(e)
    End Sub

    Private Sub txt_present_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_present.TextChanged

    End Sub
End Class
