' Asks for a user code and password before deleting the currently selected company. The login
' button looks the user up through a connection, command and reader declared outside this form. It
' compares the stored password with the encrypted entry. It only proceeds when that user's
' User_Name is blank, then asks for confirmation and deletes the Companys row whose Folder_Name
' equals Str_Company_ID. The company name and ID are set outside this form before it loads.
Imports System.data.odbc
Public Class Frm_Verify_Remove
 
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cmd_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_exit.Click
        Me.Close()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_login.Click
        ' rcrd stays 0 unless the delete branch runs and sets it to 10, so the check after the
        ' reader closes shows the invalid-credentials message only when nothing was deleted.
        Dim rcrd As Integer
        If Trim(txt_username.Text) = "" Then
            MsgBox("Please enter user code.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_username.Focus()
        ElseIf txt_password.Text = "" Then
            MsgBox("Please enter password.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_password.Focus()
        Else
            Dim Enc As New Encryption
            ' The connection is closed and reopened so the lookup starts on a fresh connection.
            Conn.Close()
            OpenConnection()
            Cmd = New OdbcCommand("Select * from User_Creation where USER_ID = ?", Conn)
            Cmd.Parameters.AddWithValue("USER_ID", UCase(Trim(txt_username.Text)))
            Reader = Cmd.ExecuteReader
            Dim reccount As Integer = 1
            If Reader.Read = True Then
                ' Both the stored ID and the encrypted password must match. If no row is found or
                ' either value differs, this block is skipped and rcrd remains 0.
                If Reader.Item("USER_ID") = Trim(txt_username.Text) And _
                        Reader.Item("USER_PASSWORD") = Encrypt(txt_password.Text) Then
                    ' Only a user whose User_Name is empty may delete; concatenating with "" makes
                    ' a null name count as empty. Any other name gets the permission message.
                    If Trim(Reader.Item("User_Name") & "") = "" Then
                        If MsgBox("Are you sure want to delete the company ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Financial Accounting (Enterprise Edition)") = vbNo Then
                            Reader.Close()
                            Exit Sub
                        Else
                            rcrd = 10
                            Com_UserID = txt_username.Text
                            str_path = Application.StartupPath
                            ' The lookup reader is still open on Conn, so the connection is
                            ' reopened before the delete command runs.
                            Conn.Close()
                            OpenConnection()
                            ' ODBC binds parameters by position to each ?, so the name given to
                            ' AddWithValue is only a label.
                            SQL = "Delete From Companys where Folder_Name = ?"
                            Cmd = New OdbcCommand(SQL, Conn)
                            Cmd.Parameters.AddWithValue("Folder_Name", Str_Company_ID)
                            Cmd.ExecuteNonQuery()
                            MsgBox("Company successfully deleted.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                            Me.Close()
                        End If
                    Else
                        MsgBox("You do not have the permission to delete the company.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                        Reader.Close()
                        Exit Sub
                    End If
                End If
            End If
            ' This line is also reached after a successful delete, but rcrd is 10 then, so no
            ' error appears.
            Reader.Close()
            If rcrd = 0 Then
                rcrd = rcrd + 1
                MsgBox("Invalid User Code or Password.", MsgBoxStyle.Critical, "Financial Accounting (Enterprise Edition)")
                txt_username.Focus()
            End If
        End If
    End Sub

    Private Sub txt_username_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_username.GotFocus
        txt_username.SelectAll()

    End Sub

    Private Sub txt_username_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_username.KeyDown
        sendKeyss(e)

    End Sub

    Private Sub txt_password_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_password.GotFocus
        txt_password.SelectAll()

    End Sub

    Private Sub txt_password_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_password.KeyDown
        sendKeyss(e)

    End Sub

    Private Sub cmd_help_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_help.Click
        Dim strPath As String
        strPath = Application.StartupPath & "\FAHelp.chm"
        hpAdvancedCHM.HelpNamespace = strPath
        Help.ShowHelp(Me, hpAdvancedCHM.HelpNamespace)

    End Sub

    ''' <summary>
    ''' F1 is routed to the help button's handler so both open the same help file.
    ''' </summary>
    Private Sub Frm_Verify_Remove_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F1 Then
            cmd_help_Click(cmd_help, e)
        End If
    End Sub

    ''' <summary>
    ''' Both boxes are cleared so each time the form opens it starts with no leftover credentials.
    ''' </summary>
    Private Sub Frm_Verify_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label3.Text = "Company - " & Str_Company_Name
        txt_username.Text = ""
        txt_password.Text = ""
    End Sub

    Private Sub label6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles label6.KeyDown
        sendKeyss(e)
    End Sub
End Class
