''' <summary>
''' Creates user accounts. Button1 validates the entered name, code and passwords, rejects a code
''' already present in User_Creation, then writes the user row and one User_Permission row.
''' Permissions come from two sources: five operation checkboxes, encoded as a string of CheckState
''' digits, and TreeView1, flattened into Str_Per by a depth-first walk with one digit per node. The
''' user_type checkbox forces everything ticked and locked, while the tree and checkbox handlers
''' keep parent nodes in step with their children and Chk_Select in step with four of the boxes.
''' Button2 clears the fields for the next user.
''' </summary>
Public Class Frm_User_Creation

    ''' <summary>
    ''' Holds the tree permission string as it is built. It must be reset to empty before
    ''' CheckAllTree runs, because the walk only appends.
    ''' </summary>
    Dim Str_Per As String

#Region "User control"

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cmd_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub


    Private Sub txt_user_name_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_user_name.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_user_name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_user_name.TextChanged

    End Sub

    Private Sub txt_user_id_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_user_id.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_user_id_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_user_id.TextChanged

    End Sub

    Private Sub txt_user_password_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_user_password.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_user_password_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_user_password.TextChanged

    End Sub

    Private Sub txt_verify_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_verify.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_verify_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_verify.TextChanged

    End Sub

    Private Sub user_type_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles user_type.CheckedChanged

        ' When ticked, the account becomes an administrator: the first root and all its
        ' descendants are ticked and the tree is disabled, and the four operation boxes are ticked
        ' and locked. When unticked, all of this is reversed. Node Checked values set in code
        ' raise AfterCheck with Action Unknown, so TreeView1_AfterCheck1 adjusts parents but does
        ' not cascade again.
        If user_type.Checked = True Then
            TreeView1.Enabled = False
            Chk_Select.Checked = True
            TreeView1.Nodes(0).Checked = True
            CheckAllChildNodes(TreeView1.Nodes(0), True)
            Chk_Select.Checked = True
            Chk_Select.Enabled = False
            chk_delete.Enabled = False
            chk_edit.Enabled = False
            chk_printing.Enabled = False
            chk_view.Enabled = False

            chk_delete.Checked = True
            chk_edit.Checked = True

            chk_printing.Checked = True

            chk_view.Checked = True
        Else
            Chk_Select.Checked = False
            Chk_Select.Enabled = True
            chk_delete.Enabled = True
            chk_edit.Enabled = True
            chk_printing.Enabled = True
            chk_view.Enabled = True
            TreeView1.Nodes(0).Checked = False
            CheckAllChildNodes(TreeView1.Nodes(0), False)
            Chk_Select.Checked = False
            TreeView1.Enabled = True
        End If
        ' Re-derives Chk_Select from the four boxes after their states were forced above.
        Enabledisable()
    End Sub

    Private Sub user_type_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles user_type.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_comments_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_comments.KeyDown
        sendKeyss(e)
    End Sub

#End Region

#Region "FORM"

    Private Sub Frm_User_Creation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then Me.Close()

    End Sub

    Private Sub Frm_User_Creation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cmd_exit_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_exit.Click

        Me.Close()

    End Sub

    Private Sub Button1_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim snocmb As Integer
        Dim permissiontype As String
        Dim s As String
        Dim unit_to_add As String = ""
        Dim permission As String

        ' The checks form one ElseIf chain, so only the first failure is reported and nothing
        ' after it is evaluated. The order is Check_Administrator, then Check_Superuser when an
        ' administrator account is requested, then User_Rights(1), then the required fields and
        ' the password match. When User_Rights(1) is False, the chain ends with no message and
        ' nothing is saved.
        If Check_Administrator() = False Then

            MsgBox("You do not have the permission to Create the user account.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            Exit Sub

        ElseIf Check_Superuser() = False And user_type.Checked = True Then

            MsgBox("You can not have the permission to Create the power user account.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            Exit Sub

        ElseIf User_Rights(1) = False Then

        ElseIf Trim(txt_user_name.Text) = "" Then

            MsgBox("User Name is required.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_user_name.Focus()

        ElseIf Trim(txt_user_id.Text) = "" Then

            MsgBox("User Code is required.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_user_id.Focus()

        ElseIf Trim(txt_user_password.Text) = "" Then

            MsgBox("Please enter user password.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_user_password.Focus()

        ElseIf Not Trim(txt_verify.Text) = Trim(txt_user_password.Text) Then

            ' Both passwords are trimmed before comparing, so "abc " and "abc" match, and the
            ' trimmed value is what gets encrypted.
            MsgBox("Password not match.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_verify.Focus()

        Else
            OpenConnection()
            ' ODBC binds the ? placeholders by position, not by the @ names, so the AddWithValue
            ' calls here and below must stay in placeholder order.
            SQL = "Select * from User_Creation where User_ID= ?"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            ' The ID is trimmed here and in every later statement, so the duplicate check, the
            ' user insert, the permission delete and the permission insert all use the same key.
            Cmd.Parameters.AddWithValue("@User_ID", Trim(txt_user_id.Text))
            Reader = Cmd.ExecuteReader

            ' Any row with this ID means the code is taken; the form stays editable so another
            ' code can be entered.
            If Reader.Read = True Then

                MsgBox("User already exist.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                Me.txt_user_id.Focus()

            Else


                snocmb = Get_Max_sno("User_Creation", "S_no")

                ' USER_TYPE is stored as ADMINISTRATOR when user_type is ticked and LOCAL
                ' otherwise.
                If Me.user_type.Checked = True Then

                    permissiontype = "ADMINISTRATOR"

                Else

                    permissiontype = "LOCAL"

                End If
                OpenConnection()
                SQL = "Insert into User_Creation(s_no,User_name,User_Id,User_Password,Description,USER_TYPE) values (?,?,?,?,?,?)"
                Cmd = New Odbc.OdbcCommand(SQL, Conn)
                Cmd.Parameters.AddWithValue("@s_no", snocmb)
                Cmd.Parameters.AddWithValue("@User_name", Trim(txt_user_name.Text))
                Cmd.Parameters.AddWithValue("@User_Id", Trim(txt_user_id.Text))
                ' The trimmed password is passed through Encrypt before it is stored; the comments
                ' are saved untrimmed.
                Cmd.Parameters.AddWithValue("@User_Password", Encrypt(Trim(txt_user_password.Text)))
                Cmd.Parameters.AddWithValue("@Description", txt_comments.Text)
                Cmd.Parameters.AddWithValue("@USER_TYPE", permissiontype)
                Cmd.ExecuteReader()
                Str_Per = ""
                ' Str_Per gets one digit per tree node in pre-order, with each parent before its
                ' children. Example: root A ticked, with child B ticked and child C unticked,
                ' gives "110".
                CheckAllTree(Me.TreeView1.Nodes(0), True)
                ' The & operator turns each CheckState into its number (Unchecked 0, Checked 1,
                ' Indeterminate 2). This gives one digit per box in the order printing, adding,
                ' view, edit, delete. Example: with printing, view and edit ticked, the result is
                ' "10110".
                s = chk_printing.CheckState & chk_adding.CheckState & chk_view.CheckState & chk_edit.CheckState & chk_delete.CheckState
                permission = s

                ' For an administrator, both strings are replaced with all ones, whatever the
                ' boxes and the tree show.
                If user_type.Checked = True Then
                    Str_Per = "1111111111111111111111111111111111111111111111111111111111111111111111111111111111"
                    permission = "11111"
                End If

                OpenConnection()
                ' Existing permission rows for this ID are removed first, so after the insert
                ' below the ID has one row, with S_no fixed at 1.
                SQL = "Delete from User_Permission where User_ID = ?"
                Cmd = New Odbc.OdbcCommand(SQL, Conn)
                Cmd.Parameters.AddWithValue("@User_ID", Trim(txt_user_id.Text))
                Cmd.ExecuteReader()

                OpenConnection()
                SQL = "Insert into USER_Permission(S_no,USER_ID,USER_Name,Operation,Permission) values(1,?,?,?,?) "
                Cmd = New Odbc.OdbcCommand(SQL, Conn)
                Cmd.Parameters.AddWithValue("@USER_ID", Trim(txt_user_id.Text))
                Cmd.Parameters.AddWithValue("@USER_Name", txt_user_name.Text)
                Cmd.Parameters.AddWithValue("@Operation", permission)
                Cmd.Parameters.AddWithValue("@Permission", Str_Per)
                Cmd.ExecuteReader()

                ' MDI.UID receives the untrimmed ID text.
                MDI.UID = txt_user_id.Text

                ' Locking the input group and Button1 stops the same entry being saved twice;
                ' Button2 is the way back to editing.
                GroupBox1.Enabled = False
                Button1.Enabled = False
                Button2.Enabled = True
                Button2.Focus()
            End If
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        txt_comments.Text = ""
        txt_user_id.Text = ""
        txt_user_name.Text = ""
        txt_user_password.Text = ""
        txt_user_name.Text = ""
        txt_verify.Text = ""
        ' Setting user_type to False raises its CheckedChanged only if it was ticked, which then
        ' unticks and unlocks the tree and boxes. Otherwise, earlier tree ticks stay as they were.
        user_type.Checked = 0
        GroupBox1.Enabled = True
        Button2.Enabled = False
        Button1.Enabled = True
        txt_user_name.Focus()
    End Sub

    Private Sub CheckAllTree(ByVal treeNode As TreeNode, ByVal nodeChecked As Boolean)
        Dim node As TreeNode

        ' The walk starts from every root of TreeView1, visiting each root and then its
        ' descendants through GetallChieldNodes, so the digit order follows the tree's display
        ' order.
        For Each node In Me.TreeView1.Nodes
            If node.Checked Then
                Str_Per = Str_Per & "1"
            Else
                Str_Per = Str_Per & "0"
            End If
            If node.Nodes.Count > 0 Then
                GetallChieldNodes(node, nodeChecked)
            End If

        Next node

    End Sub

    Private Sub GetallChieldNodes(ByVal treeNode As TreeNode, ByVal nodeChecked As Boolean)
        Dim node As TreeNode

        ' Appends a digit for each child and recurses into it before moving to the next sibling,
        ' which keeps the pre-order digit order that CheckAllTree begins.
        For Each node In treeNode.Nodes
            If node.Checked Then
                Str_Per = Str_Per & "1"
            Else
                Str_Per = Str_Per & "0"
            End If
            If node.Nodes.Count > 0 Then
                GetallChieldNodes(node, nodeChecked)
            End If

        Next node
    End Sub

    Private Sub TreeView1_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs)

        ' Only user-driven checks by mouse or keyboard cascade. Checks set from code arrive with
        ' Action Unknown, so the children ticked by CheckAllChildNodes do not each cascade again.
        If e.Action <> TreeViewAction.Unknown Then
            If e.Node.Nodes.Count > 0 Then
                Me.CheckAllChildNodes(e.Node, e.Node.Checked)
            End If
        End If

    End Sub
    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs)

    End Sub

    ' Updates all child tree nodes recursively.
    Private Sub CheckAllChildNodes(ByVal treeNode As TreeNode, ByVal nodeChecked As Boolean)
        Dim node As TreeNode
        ' Sets every descendant, not just the direct children, to nodeChecked; each assignment
        ' raises AfterCheck.
        For Each node In treeNode.Nodes
            node.Checked = nodeChecked
            If node.Nodes.Count > 0 Then
                CheckAllChildNodes(node, nodeChecked)
            Else


            End If
        Next node
    End Sub

    Private Sub Chk_Select_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_Select.CheckedChanged

    End Sub

    Private Sub TreeView1_AfterCheck1(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterCheck
        ' A parent is ticked when at least one direct child is ticked and unticked when none are.
        ' Example: with children B ticked and C unticked, unticking B leaves no ticked child, so
        ' the parent is unticked. Setting the parent raises AfterCheck for it, so the rule climbs
        ' toward the root.
        If e.Node.Parent IsNot Nothing Then
            e.Node.Parent.Checked = CheckAllChildNodeschecked(e.Node.Parent, e.Node.Checked)
        End If
        ' The downward cascade runs only for user actions, while the parent update above runs for
        ' every check event, including those set from code.
        If e.Action <> TreeViewAction.Unknown Then
            If e.Node.Nodes.Count > 0 Then
                Me.CheckAllChildNodes(e.Node, e.Node.Checked)
            End If
        End If
    End Sub

    Private Sub TreeView1_AfterSelect_1(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect

    End Sub

    Private Function enable_disable(ByRef bool As Boolean) As Object
        ' Sets Chk_Select and the four operation boxes to bool, in both their ticked and enabled
        ' states, and returns bool boxed as an Object.
        Dim iStatus As Object = bool
        Chk_Select.Checked = bool
        chk_delete.Checked = bool
        chk_edit.Checked = bool
        chk_printing.Checked = bool
        chk_view.Checked = bool

        Chk_Select.Enabled = bool
        chk_delete.Enabled = bool
        chk_edit.Enabled = bool
        chk_printing.Enabled = bool
        chk_view.Enabled = bool
        Return iStatus
    End Function

    ' Check whether any childnode is checked
    Private Function CheckAllChildNodeschecked(ByVal treeNode As TreeNode, ByVal nodeChecked As Boolean) As Boolean
        Dim node As TreeNode
        Dim tmpChecked As Boolean = False
        ' Looks only at direct children and stops at the first ticked one; a node with no children
        ' returns False.
        For Each node In treeNode.Nodes
            If node.Checked Then
                tmpChecked = True
                Exit For

            Else
            End If
        Next node
        Return tmpChecked
    End Function

    Public Sub Enabledisable()
        ' Chk_Select is ticked only when all four of printing, view, edit and delete are ticked;
        ' chk_adding plays no part.
        If chk_printing.Checked And chk_view.Checked And chk_edit.Checked And chk_delete.Checked Then
            Chk_Select.Checked = True
        Else
            Chk_Select.Checked = False
        End If
    End Sub

    Private Sub chk_printing_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_printing.CheckedChanged
        ' Each of the four boxes re-runs Enabledisable, so Chk_Select follows every change to
        ' them.
        Enabledisable()
    End Sub

    Private Sub chk_view_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_view.CheckedChanged
        Enabledisable()
    End Sub

    Private Sub chk_edit_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_edit.CheckedChanged
        Enabledisable()
    End Sub

    Private Sub chk_delete_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk_delete.CheckedChanged
        Enabledisable()
    End Sub

    Private Sub Chk_Select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_Select.Click
        ' Click, not CheckedChanged, drives the four boxes, so the Chk_Select changes made by
        ' Enabledisable do not push back onto them. When ticking, setting chk_delete first makes
        ' Enabledisable untick Chk_Select if any of the other three is still clear. Chk_Select is
        ' ticked again once chk_view, the last box, is set.
        If Chk_Select.Checked = True Then
            chk_delete.Checked = True
            chk_edit.Checked = True
            chk_printing.Checked = True
            chk_view.Checked = True

        Else
            chk_delete.Checked = False
            chk_edit.Checked = False
            chk_printing.Checked = False
            chk_view.Checked = False

        End If
    End Sub
#End Region

End Class
