' Lets a user delete another user account from User_Creation. Each time the form is activated, the
' combo box is refilled with every user ID except the signed-in one. Choosing an ID shows that
' user's name and whether the user is an administrator. The delete button runs a chain of
' permission checks in a fixed order, asks for confirmation, then deletes the row and clears the
' fields. Every handler reassigns the shared SQL, Cmd, Conn and Reader members.
Imports System.Data.Odbc
Public Class Frm_Delete

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Only the first branch that matches runs, so the empty-selection check and the
        ' self-deletion check come before any rights lookup.
        If cmb_user.Text = "" Then
            MsgBox("Please Select User Code.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            cmb_user.Focus()
        ElseIf cmb_user.Text = Com_UserID Then
            MsgBox("You do not have the permission to delete this user.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
        ElseIf Check_Administrator() = False Then
            MsgBox("You do not have the permission to delete this user.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")

        ElseIf Check_DELUSER(cmb_user.Text) = False And Check_Superuser() = False Then
            MsgBox("You do not have the permission to delete this user.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")

        ElseIf User_Rights(4) = False Then
            Exit Sub
        ElseIf MsgBox("Are you sure want to Delete ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.Yes Then
            OpenConnection()
            SQL = "Delete from User_Creation where User_ID  = '" & QuoteHandler(Trim(cmb_user.Text)) & "'"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
            Chk_User_type.Checked = False
            Txt_username.Text = ""
            ' Removing the entry from the combo box keeps the list in step with the table without
            ' a reload.
            cmb_user.Items.Remove(cmb_user.Text)
            cmb_user.Text = ""


        End If
    End Sub

    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    ''' <summary>
    ''' Runs on every activation, not only at load, so the list is rebuilt whenever the form regains
    ''' focus.
    ''' </summary>
    Private Sub Frm_Delete_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        OpenConnection()
        SQL = "Select * from User_Creation where User_Name is not null"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        cmb_user.Items.Clear()
        ' The blank first item gives a way to have no user selected.
        cmb_user.Items.Add("")
        While Reader.Read
            ' The signed-in user's own ID is left out of the list.
            If Com_UserID <> Reader.Item("USER_ID") & "" Then
                cmb_user.Items.Add(Reader.Item("USER_ID") & "")
            End If
        End While
    End Sub

    Private Sub Frm_Delete_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub cmb_user_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_user.KeyDown
        sendKeyss(e)
    End Sub


    Private Sub cmb_user_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_user.SelectedIndexChanged

        ' Runs for every change of selection, including the blank item.
        OpenConnection()
        SQL = "Select * from User_Creation where User_ID  = '" & QuoteHandler(Trim(cmb_user.Text)) & "' and User_Name is  not null"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' The fields are cleared first, so they stay empty when no row matches, for example for
        ' the blank item.
        Chk_User_type.Checked = False
        Txt_username.Text = ""
        While Reader.Read
            Txt_username.Text = Reader.Item("USER_Name") & ""
            ' Only the exact text ADMINISTRATOR ticks the box; any other user type leaves it
            ' unticked.
            If Reader.Item("User_Type") & "" = "ADMINISTRATOR" Then
                Chk_User_type.Checked = True

            Else
                Chk_User_type.Checked = False
            End If
        End While



    End Sub

    Private Sub Txt_username_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txt_username.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub Txt_username_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_username.TextChanged

    End Sub

    Private Sub Chk_User_type_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_User_type.CheckedChanged

    End Sub

    Private Sub Chk_User_type_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Chk_User_type.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub Frm_Delete_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
