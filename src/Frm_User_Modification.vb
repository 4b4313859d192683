Imports System.Data.Odbc
Public Class Frm_User_Modification
    ''' <summary>
    ''' Holds the permission bit string that a save builds. CheckAllTree and GetallChieldNodes
    ''' append one "1" or "0" per tree node. The save routine then either keeps that result or
    ''' replaces it with all 1s for an administrator.
    ''' </summary>
    Dim Str_Per As String
    ''' <summary>
    ''' Holds the part of a bit string not yet applied while TreeCheckall and SetallChieldNodes walk
    ''' the tree. Each visited node removes one leading character, so the walk order must match the
    ''' order in which the string was built.
    ''' </summary>
    Dim Str_Ger As String

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cmd_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub txt_user_name_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub

    Private Sub txt_user_name_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txt_user_id_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_user_id.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_user_id_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_user_id.TextChanged
        ' An edit to the name re-enables Button1, whose click runs the update. A successful save
        ' disables it again. The password, comments, check boxes and tree follow the same rule.
        Button1.Enabled = True
    End Sub

    ''' <summary>
    ''' Permission string read from User_Permission for the loaded user. Check_Permission and
    ''' GetallChieldcheck read single characters from it by position, and Mid returns "" past its
    ''' end.
    ''' </summary>
    Dim str_permission As String
    Private Sub txt_user_password_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_user_password.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_user_password_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_user_password.TextChanged
        Button1.Enabled = True
    End Sub

    Private Sub txt_verify_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_verify.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_verify_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_verify.TextChanged

    End Sub

    ''' <summary>
    ''' Runs for code changes as well as clicks, so Clear_All and the load routine also trigger it
    ''' when they change user_type.Checked.
    ''' </summary>
    Private Sub user_type_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles user_type.CheckedChanged
        Button1.Enabled = True
        If user_type.Checked = True Then
            TreeView1.Enabled = False
            Chk_Select.Checked = True
            ' Setting the root's Checked from code raises AfterCheck with action Unknown, which
            ' does not cascade downward. That is why CheckAllChildNodes is called explicitly to
            ' tick every descendant.
            TreeView1.Nodes(0).Checked = True
            CheckAllChildNodes(TreeView1.Nodes(0), True)
            Chk_Select.Checked = True
            Chk_Select.Enabled = False
            ' The operation boxes are locked and then ticked. Each Checked assignment raises that
            ' box's CheckedChanged, which calls Enabledisable and re-enables Button1.
            chk_delete.Enabled = False
            chk_edit.Enabled = False
            chk_printing.Enabled = False
            chk_view.Enabled = False
            chk_delete.Checked = True
            chk_edit.Checked = True
            chk_printing.Checked = True
            chk_view.Checked = True
        Else
            ' This branch only unlocks the four operation boxes and leaves their Checked values as
            ' they were. For example, if printing, view, edit and delete are all still ticked, the
            ' Enabledisable call at the end sets Chk_Select back to True even though it is cleared
            ' here.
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
        ' Recomputes Chk_Select from the four operation boxes, so it matches whichever branch ran.
        Enabledisable()
    End Sub

    Private Sub user_type_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles user_type.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_comments_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_comments.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub Frm_User_Modification_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Activated fires each time the form regains focus, so the user id list is rebuilt from
        ' User_Creation every time and picks up rows added since the last load.
        ADDNEWCONTENTS()
    End Sub

    Private Sub Frm_User_Creation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Escape closes the form without writing anything. Only Button1's click writes to the
        ' database.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub Frm_User_Creation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cmd_exit_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_exit.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Save routine with three stages. First, rights checks, each of which exits on failure.
        ' Second, field validation. Third, a duplicate-id check before the UPDATE. The permission
        ' rows are rewritten only when user_type is enabled.
        Dim str_operation As String
        Dim str_User_type As String
        ' The rights checks run before any field validation, so a caller without rights never sees
        ' a field message.
        If Not Check_Administrator() Then
            MsgBox("You do not have the permission to modify the user settings.", 64, "Financial Accounting (Enterprise Edition)")
            Exit Sub
        End If
        ' Stucode is set only when a user is loaded from the combo list, so an empty value means
        ' nothing has been loaded. Clear_All does not reset it.
        If Trim(Stucode) = "" Then
            MsgBox("Please select User Code.", 64, "Financial Accounting (Enterprise Edition)")
            cmb_User_name.Focus()
            Exit Sub
        End If
        If Not Check_Superuser() Then
            ' A caller without superuser rights cannot save the account whose loaded id equals
            ' Com_UserID.
            If Stucode = Com_UserID Then
                MsgBox("You do not have the permission to modify this user settings.", 64, "Financial Accounting (Enterprise Edition)")
                Exit Sub
            End If
        End If
        ' Only a superuser may save with the administrator box ticked.
        If Not Check_Superuser() And user_type.Checked = True Then
            MsgBox("You do not have the permission to modify this user settings.", 64, "Financial Accounting (Enterprise Edition)")
            Exit Sub
        End If
        If Not Check_Administrator() Then
            MsgBox("You do not have the permission to modify this user settings.", 64, "Financial Accounting (Enterprise Edition)")
            Exit Sub
        End If
        ' A non-superuser is also stopped when Check_DELUSER returns False for the loaded id.
        If Not Check_DELUSER(Stucode) And Not Check_Superuser() Then
            MsgBox("You do not have the permission to modify this user settings.", 64, "Financial Accounting (Enterprise Edition)")
            Exit Sub
        End If
        ' When User_Rights(3) is False the save ends without any message from this routine.
        If Not User_Rights(3) Then
            Exit Sub
        End If
        ' The first rule that fails shows an information message (style 64) and moves focus to the
        ' field concerned.
        If Trim(cmb_User_name.Text) = "" Then
            MsgBox("User Code is required.", 64, "Financial Accounting (Enterprise Edition)")
            cmb_User_name.Focus()
            Exit Sub
        ElseIf Trim(txt_user_id.Text) = "" And txt_user_id.Enabled = True Then
            MsgBox("User Name is required.", 64, "Financial Accounting (Enterprise Edition)")
            txt_user_id.Focus()
            Exit Sub
        ElseIf Trim(txt_user_password.Text) = "" Then
            MsgBox("Please enter user password.", 64, "Financial Accounting (Enterprise Edition)")
            txt_user_password.Focus()
            Exit Sub
        ElseIf Trim(txt_verify.Text) <> Trim(txt_user_password.Text) Then
            MsgBox("Password not match.", 64, "Financial Accounting (Enterprise Edition)")
            txt_verify.Focus()
            Exit Sub
        End If

        OpenConnection()
        ' Looks for another row with the same User_ID whose S_no differs from the loaded one. Val
        ' turns the label text into a number, so "7" excludes only row 7, and an empty label gives
        ' 0.
        SQL = "Select * from User_Creation where User_ID= '" & QuoteHandler(Trim(cmb_User_name.Text)) & "' and S_no <> " & Val(lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' A row found here means the id belongs to another account, and the routine stops before
        ' any UPDATE runs.
        If Reader.Read = True Then
            MsgBox("User already exist.", 64, "Financial Accounting (Enterprise Edition)")
            txt_user_id.Focus()
            Exit Sub
        End If
        If user_type.Checked Then
            str_User_type = "ADMINISTRATOR"
        Else
            str_User_type = "LOCAL"
        End If
        ' user_type is disabled only after loading an administrator with an empty user name. That
        ' case takes the short path below, which leaves User_name, user_type and the permission
        ' rows as stored.
        If user_type.Enabled = True Then
            OpenConnection()
            ' The UPDATE is keyed on S_no rather than the id, so User_Id itself can be changed
            ' here. The password column receives Encrypt's output for the trimmed entry.
            SQL = "UPDATE User_Creation set User_Id='" & QuoteHandler(Trim(cmb_User_name.Text)) & "',User_name= '" & QuoteHandler(Trim(txt_user_id.Text)) & "',User_Password='" & Encrypt(Trim(txt_user_password.Text)) & "',Description='" & QuoteHandler(txt_comments.Text) & "',user_type= '" & QuoteHandler(str_User_type) & "' where S_no = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
        Else
            OpenConnection()
            SQL = "UPDATE User_Creation set User_Id='" & QuoteHandler(Trim(cmb_User_name.Text)) & "',User_Password='" & Encrypt(Trim(txt_user_password.Text)) & "',Description='" & QuoteHandler(txt_comments.Text) & "' where S_no = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
            ' After the short update the list is reloaded, Button2 gets focus and Button1 stays
            ' disabled until the next edit. Exit Sub skips the permission rewrite.
            ADDNEWCONTENTS()
            MDI.UID = cmb_User_name.Text
            Button2.Focus()
            Button1.Enabled = False
            Exit Sub

        End If

        ' Str_Per must be emptied first because CheckAllTree only appends to it.
        Str_Per = ""
        CheckAllTree(TreeView1.Nodes(0), True)

        ' Five characters taken from the CheckState of printing, adding, view, edit and delete, in
        ' that order. Concatenation turns each CheckState into its number (Unchecked 0, Checked 1,
        ' Indeterminate 2), so ticking only printing and view gives "10100". The load routine
        ' reads the same five positions back.
        str_operation = "" & chk_printing.CheckState & chk_adding.CheckState & chk_view.CheckState & chk_edit.CheckState & chk_delete.CheckState & ""

        ' An administrator is saved with all-ones strings, whatever the boxes and tree show.
        If user_type.Checked = True Then
            Str_Per = "1111111111111111111111111111111111111111111111111111111111111111111111111111111111"
            str_operation = "11111"
        End If

        OpenConnection()
        ' Permission rows are deleted by Stucode, the id as it was loaded, while the insert below
        ' uses the combo text. If the id was changed, the old id's rows are removed and one new
        ' row is written under the new id.
        SQL = "Delete from User_Permission where User_ID = '" & QuoteHandler(Stucode) & "'"
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.ExecuteReader()

        OpenConnection()
        ' Exactly one permission row is written, always with S_no 1. The bit strings pass through
        ' QuoteHandler like the other text values.
        SQL = "Insert into USER_Permission(S_no,USER_ID,USER_Name,Operation,Permission) values(1,'" & QuoteHandler(Trim(cmb_User_name.Text)) & "','" & QuoteHandler(txt_user_id.Text) & "','" & QuoteHandler(str_operation) & "','" & QuoteHandler(Str_Per) & "') "
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.ExecuteReader()
        ADDNEWCONTENTS()

        ' MDI.UID receives the combo text on both save paths.
        MDI.UID = cmb_User_name.Text

        Button2.Focus()
        Button1.Enabled = False
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Clear_All empties the text fields and unticks user_type but leaves Stucode and
        ' lbl_serial as they are, so Button1 can still save against the last loaded record.
        Clear_All()
        GroupBox1.Enabled = True
        Button2.Enabled = False
        Button1.Enabled = True
        cmb_User_name.Focus()

    End Sub

    Private Sub cmb_User_name_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_User_name.KeyDown
        sendKeyss(e)
    End Sub
    ''' <summary>
    ''' User id of the loaded record, copied from the USER_ID column. The save uses it for the
    ''' rights checks and to delete the old permission rows.
    ''' </summary>
    Dim Stucode As String
    ''' <summary>
    ''' Character position into str_permission, advanced by GetallChieldcheck before each read.
    ''' </summary>
    Dim Jr As Integer
    Private Sub cmb_User_name_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_User_name.SelectedIndexChanged
        Button1.Enabled = True
        ' Loads the chosen user in two passes. The first reads User_Creation into the text fields
        ' and the administrator box. The second reads User_Permission into the operation boxes and
        ' the tree.
        OpenConnection()
        SQL = "Select * From User_Creation where USER_ID  = '" & QuoteHandler(Trim(cmb_User_name.Text)) & "'"
        ' Clear_All runs before the read so values from the previous user do not remain. If the
        ' previous user was an administrator, unticking user_type here raises its CheckedChanged,
        ' which clears the tree and unlocks the boxes.
        Clear_All()
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' If several rows share the id, each one overwrites the controls and the last row read
        ' wins.
        While Reader.Read
            cmb_User_name.Text = Reader.Item("USER_ID") & ""
            Stucode = cmb_User_name.Text
            txt_user_id.Text = Reader.Item("USER_Name") & ""
            ' The decrypted password fills both boxes, so saving without touching them passes the
            ' match check and encrypts the same text again.
            txt_user_password.Text = Decrypt(Reader.Item("USER_Password") & "")
            txt_verify.Text = Decrypt(Reader.Item("USER_Password") & "")
            ' Both controls are re-enabled for every record, then locked again only for an
            ' administrator whose user name is empty.
            txt_user_id.Enabled = True
            user_type.Enabled = True
            ' Ticking user_type raises its CheckedChanged, which checks the whole tree and locks
            ' the operation boxes. The permission pass below then sets the operation boxes and the
            ' nodes Check_Permission covers from the stored strings.
            If (Reader.Item("USER_TYPE") & "") = "ADMINISTRATOR" Then
                If Trim(txt_user_id.Text) = "" Then
                    txt_user_id.Enabled = False
                    user_type.Checked = True
                    user_type.Enabled = False
                Else
                    txt_user_id.Enabled = True
                    user_type.Checked = True
                    user_type.Enabled = True
                End If


            End If


            ' lbl_serial keeps S_no, which the save uses to target the UPDATE and to exclude this
            ' row from the duplicate check.
            lbl_serial.Text = Reader.Item("S_no") & ""
            txt_comments.Text = Reader.Item("Description") & ""
        End While
        OpenConnection()
        SQL = "Select * from User_Permission where User_Id  = '" & QuoteHandler(Trim(cmb_User_name.Text)) & "'"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' Reset so that a user without a permission row leaves str_permission empty. The loop then
        ' never runs, and the boxes and tree keep what Clear_All and the administrator handling
        ' left.
        str_permission = ""
        While Reader.Read

            str_permission = Reader.Item("Permission") & ""

            Dim operation As String
            operation = Reader.Item("Operation") & ""

            ' Mid returns "" for a position past the end, so a short Operation string leaves the
            ' remaining boxes unticked. Each assignment raises that box's CheckedChanged.
            If Mid(operation, 1, 1) = "1" Then
                chk_printing.Checked = True
            Else
                chk_printing.Checked = False
            End If
            If Mid(operation, 2, 1) = "1" Then
                chk_adding.Checked = True
            Else
                chk_adding.Checked = False
            End If
            If Mid(operation, 3, 1) = "1" Then
                chk_view.Checked = True
            Else
                chk_view.Checked = False
            End If
            If Mid(operation, 4, 1) = "1" Then
                chk_edit.Checked = True
            Else
                chk_edit.Checked = False
            End If
            If Mid(operation, 5, 1) = "1" Then
                chk_delete.Checked = True
            Else
                chk_delete.Checked = False
            End If
            ' Chk_Select is set only for "11111", after the individual boxes have already called
            ' Enabledisable. For "10111", ticking delete makes Enabledisable set Chk_Select to
            ' True because adding is not part of its test, and this line then clears it.
            If operation = "11111" Then
                Chk_Select.Checked = True
            Else
                Chk_Select.Checked = False
            End If

            ' Applies the same Permission string to the tree, one position per node.
            Check_Permission(str_permission)
        End While

    End Sub

    ''' <summary>
    ''' Resets only the text boxes and user_type. The combo, lbl_serial, Stucode, the operation
    ''' boxes and the tree are changed only through user_type's CheckedChanged.
    ''' </summary>
    Private Sub Clear_All()
        txt_verify.Text = ""
        txt_user_id.Text = ""
        txt_user_password.Text = ""
        user_type.Checked = False
        txt_comments.Text = ""
    End Sub
    ''' <summary>
    ''' Sets every descendant, depth first. Each assignment raises AfterCheck with action Unknown,
    ''' which recomputes that node's parent but does not cascade down again.
    ''' </summary>
    Private Sub CheckAllChildNodes(ByVal treeNode As TreeNode, ByVal nodeChecked As Boolean)
        Dim node As TreeNode
        For Each node In treeNode.Nodes
            node.Checked = nodeChecked
            If node.Nodes.Count > 0 Then
                Me.CheckAllChildNodes(node, nodeChecked)
            End If
        Next node
    End Sub
    Private Sub TreeView1_AfterCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterCheck
        Button1.Enabled = True
        ' A parent ends up checked when at least one of its direct children is checked. Setting
        ' the parent raises AfterCheck for it too, so the recomputation climbs to the root. For
        ' example, unticking a parent's only checked child unticks the parent, and then the
        ' grandparent is recomputed.
        If Not (e.Node.Parent Is Nothing) Then
            e.Node.Parent.Checked = CheckAllChildNodeschecked(e.Node.Parent, e.Node.Checked)
        End If
        ' Only user actions, where the action is not Unknown, push a node's state down to its
        ' descendants. Changes made from code do not, so Check_Permission can set nodes one at a
        ' time without a parent overwriting its children.
        If e.Action <> TreeViewAction.Unknown Then
            If e.Node.Nodes.Count > 0 Then
                CheckAllChildNodes(e.Node, e.Node.Checked)
            End If
        End If
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect

    End Sub

    ''' <summary>
    ''' Walks every root of TreeView1 in pre-order and appends one character per node to Str_Per.
    ''' The arguments do not affect the result. For example, a checked root with a checked leaf A
    ''' and an unchecked B that has one unchecked child gives "1100". Check_Permission reads the
    ''' same order: position 1 is the root, 2 its first child, 3 that child's first child, and so
    ''' on.
    ''' </summary>
    Private Sub CheckAllTree(ByVal treeNode As TreeNode, ByVal nodeChecked As Boolean)
        Dim node As TreeNode
        For Each node In TreeView1.Nodes
            If node.Checked = True Then
                Str_Per = Str_Per & "1"
            Else
                Str_Per = Str_Per & "0"
            End If

            If node.Nodes.Count > 0 Then
                Me.GetallChieldNodes(node, nodeChecked)
            End If
        Next node
    End Sub
    ''' <summary>
    ''' Recursive helper for CheckAllTree. It appends one character per descendant in the same
    ''' pre-order and passes nodeChecked along without reading it.
    ''' </summary>
    Private Sub GetallChieldNodes(ByVal treeNode As TreeNode, ByVal nodeChecked As Boolean)
        Dim node As TreeNode
        For Each node In treeNode.Nodes
            If node.Checked = True Then
                Str_Per = Str_Per & "1"
            Else
                Str_Per = Str_Per & "0"
            End If
            If node.Nodes.Count > 0 Then
                Me.GetallChieldNodes(node, nodeChecked)
            End If
        Next node

    End Sub

    Private Sub Chk_Select_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_Select.CheckedChanged

    End Sub

    ''' <summary>
    ''' Sets every direct child to nodeChecked. For each child that has children of its own, Jr is
    ''' advanced and the character at that position decides the child's subtree: Val("1") is 1 and
    ''' gives True, while Val("0") or Val("") is 0 and gives False. Leaf nodes consume no position
    ''' here, and Jr is not reset inside this method.
    ''' </summary>
    Private Sub GetallChieldcheck(ByVal treeNode As TreeNode, ByVal nodeChecked As Boolean)
        Dim node As TreeNode
        Dim st_value As String
        For Each node In treeNode.Nodes
            If nodeChecked Then
                node.Checked = True
            Else
                node.Checked = False
            End If

            If node.Nodes.Count > 0 Then
                Jr = Jr + 1
                st_value = Mid(str_permission, Jr, 1)
                GetallChieldcheck(node, Val(st_value))
            End If
        Next node
    End Sub

    ''' <summary>
    ''' Maps fixed positions 1 to 82 of the string onto fixed node paths in the same pre-order that
    ''' CheckAllTree writes. The tree must have at least these nodes at these indexes, or the Nodes
    ''' indexer throws. The argument is only read.
    ''' </summary>
    Private Sub Check_Permission(ByRef STR_Per As String)

        If Mid(STR_Per, 1, 1) = "1" Then
            TreeView1.Nodes(0).Checked = True
        Else
            TreeView1.Nodes(0).Checked = False
        End If
        ' Setting this child raises AfterCheck, which replaces the root's value from position 1
        ' with whether any root child is checked. Once every position is applied, each listed node
        ' that has children ends up checked exactly when one of its children is.
        If Mid(STR_Per, 2, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(0).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(0).Checked = False
        End If
        If Mid(STR_Per, 3, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(0).Nodes(0).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(0).Nodes(0).Checked = False
        End If
        If Mid(STR_Per, 4, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(0).Nodes(1).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(0).Nodes(1).Checked = False
        End If
        If Mid(STR_Per, 5, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(0).Nodes(2).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(0).Nodes(2).Checked = False
        End If
        If Mid(STR_Per, 6, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(0).Nodes(3).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(0).Nodes(3).Checked = False
        End If
        If Mid(STR_Per, 7, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(0).Nodes(4).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(0).Nodes(4).Checked = False
        End If
        If Mid(STR_Per, 8, 1) = "1" Then
            ' Positions 8 to 26 cover the root's second child and its subtree. Position 9 is that
            ' child's first child, and 10 and 11 are the grandchildren under it.
            TreeView1.Nodes(0).Nodes(1).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(1).Checked = False
        End If
        If Mid(STR_Per, 9, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(1).Nodes(0).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(1).Nodes(0).Checked = False
        End If
        If Mid(STR_Per, 10, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(1).Nodes(0).Nodes(0).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(1).Nodes(0).Nodes(0).Checked = False
        End If
        If Mid(STR_Per, 11, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(1).Nodes(0).Nodes(1).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(1).Nodes(0).Nodes(1).Checked = False
        End If
        If Mid(STR_Per, 12, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(1).Nodes(1).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(1).Nodes(1).Checked = False
        End If
        If Mid(STR_Per, 13, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(1).Nodes(2).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(1).Nodes(2).Checked = False
        End If
        If Mid(STR_Per, 14, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(1).Nodes(3).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(1).Nodes(3).Checked = False
        End If
        If Mid(STR_Per, 15, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(1).Nodes(3).Nodes(0).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(1).Nodes(3).Nodes(0).Checked = False
        End If
        If Mid(STR_Per, 16, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(1).Nodes(3).Nodes(1).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(1).Nodes(3).Nodes(1).Checked = False
        End If
        If Mid(STR_Per, 17, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(1).Nodes(4).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(1).Nodes(4).Checked = False
        End If
        If Mid(STR_Per, 18, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(1).Nodes(4).Nodes(0).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(1).Nodes(4).Nodes(0).Checked = False
        End If
        If Mid(STR_Per, 19, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(1).Nodes(4).Nodes(1).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(1).Nodes(4).Nodes(1).Checked = False
        End If
        If Mid(STR_Per, 20, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(1).Nodes(5).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(1).Nodes(5).Checked = False
        End If
        If Mid(STR_Per, 21, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(1).Nodes(6).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(1).Nodes(6).Checked = False
        End If
        If Mid(STR_Per, 22, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(1).Nodes(6).Nodes(0).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(1).Nodes(6).Nodes(0).Checked = False
        End If
        If Mid(STR_Per, 23, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(1).Nodes(6).Nodes(1).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(1).Nodes(6).Nodes(1).Checked = False
        End If
        If Mid(STR_Per, 24, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(1).Nodes(7).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(1).Nodes(7).Checked = False
        End If
        If Mid(STR_Per, 25, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(1).Nodes(8).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(1).Nodes(8).Checked = False
        End If
        If Mid(STR_Per, 26, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(1).Nodes(9).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(1).Nodes(9).Checked = False
        End If

        ' Positions 27 to 45 cover the root's third child and its subtree.
        If Mid(STR_Per, 27, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(2).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(2).Checked = False
        End If
        If Mid(STR_Per, 28, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(2).Nodes(0).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(2).Nodes(0).Checked = False
        End If
        If Mid(STR_Per, 29, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(2).Nodes(0).Nodes(0).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(2).Nodes(0).Nodes(0).Checked = False
        End If
        If Mid(STR_Per, 30, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(2).Nodes(0).Nodes(1).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(2).Nodes(0).Nodes(1).Checked = False
        End If
        If Mid(STR_Per, 31, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(2).Nodes(1).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(2).Nodes(1).Checked = False
        End If
        If Mid(STR_Per, 32, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(2).Nodes(1).Nodes(0).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(2).Nodes(1).Nodes(0).Checked = False
        End If
        If Mid(STR_Per, 33, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(2).Nodes(1).Nodes(1).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(2).Nodes(1).Nodes(1).Checked = False
        End If

        If Mid(STR_Per, 34, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(2).Nodes(2).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(2).Nodes(2).Checked = False
        End If
        If Mid(STR_Per, 35, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(2).Nodes(2).Nodes(0).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(2).Nodes(2).Nodes(0).Checked = False
        End If
        If Mid(STR_Per, 36, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(2).Nodes(2).Nodes(1).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(2).Nodes(2).Nodes(1).Checked = False
        End If
        If Mid(STR_Per, 37, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(2).Nodes(3).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(2).Nodes(3).Checked = False
        End If
        If Mid(STR_Per, 38, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(2).Nodes(3).Nodes(0).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(2).Nodes(3).Nodes(0).Checked = False
        End If
        If Mid(STR_Per, 39, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(2).Nodes(3).Nodes(1).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(2).Nodes(3).Nodes(1).Checked = False
        End If
        If Mid(STR_Per, 40, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(2).Nodes(4).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(2).Nodes(4).Checked = False
        End If
        If Mid(STR_Per, 41, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(2).Nodes(5).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(2).Nodes(5).Checked = False
        End If
        If Mid(STR_Per, 42, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(2).Nodes(6).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(2).Nodes(6).Checked = False
        End If
        If Mid(STR_Per, 43, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(2).Nodes(7).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(2).Nodes(7).Checked = False
        End If
        If Mid(STR_Per, 44, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(2).Nodes(8).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(2).Nodes(8).Checked = False
        End If
        If Mid(STR_Per, 45, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(2).Nodes(9).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(2).Nodes(9).Checked = False
        End If
        ' Positions 46 to 62 cover the root's fourth child and its subtree.
        If Mid(STR_Per, 46, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(3).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(3).Checked = False
        End If
        If Mid(STR_Per, 47, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(3).Nodes(0).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(3).Nodes(0).Checked = False
        End If
        If Mid(STR_Per, 48, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(3).Nodes(0).Nodes(0).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(3).Nodes(0).Nodes(0).Checked = False
        End If
        If Mid(STR_Per, 49, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(3).Nodes(0).Nodes(1).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(3).Nodes(0).Nodes(1).Checked = False
        End If
        If Mid(STR_Per, 50, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(3).Nodes(0).Nodes(2).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(3).Nodes(0).Nodes(2).Checked = False
        End If
        If Mid(STR_Per, 51, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(3).Nodes(1).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(3).Nodes(1).Checked = False
        End If
        If Mid(STR_Per, 52, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(3).Nodes(1).Nodes(0).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(3).Nodes(1).Nodes(0).Checked = False
        End If
        If Mid(STR_Per, 53, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(3).Nodes(1).Nodes(1).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(3).Nodes(1).Nodes(1).Checked = False
        End If
        If Mid(STR_Per, 54, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(3).Nodes(1).Nodes(2).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(3).Nodes(1).Nodes(2).Checked = False
        End If
        If Mid(STR_Per, 55, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(3).Nodes(1).Nodes(3).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(3).Nodes(1).Nodes(3).Checked = False
        End If
        If Mid(STR_Per, 56, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(3).Nodes(1).Nodes(4).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(3).Nodes(1).Nodes(4).Checked = False
        End If

        If Mid(STR_Per, 57, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(3).Nodes(1).Nodes(5).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(3).Nodes(1).Nodes(5).Checked = False
        End If
        If Mid(STR_Per, 58, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(3).Nodes(1).Nodes(6).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(3).Nodes(1).Nodes(6).Checked = False
        End If

        If Mid(STR_Per, 59, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(3).Nodes(2).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(3).Nodes(2).Checked = False
        End If

        If Mid(STR_Per, 60, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(3).Nodes(3).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(3).Nodes(3).Checked = False
        End If

        If Mid(STR_Per, 61, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(3).Nodes(4).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(3).Nodes(4).Checked = False
        End If
        If Mid(STR_Per, 62, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(3).Nodes(5).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(3).Nodes(5).Checked = False
        End If
        ' Positions 63 to 76 cover the root's fifth child and its subtree.
        If Mid(STR_Per, 63, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(4).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(4).Checked = False
        End If
        If Mid(STR_Per, 64, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(4).Nodes(0).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(4).Nodes(0).Checked = False
        End If
        If Mid(STR_Per, 65, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(4).Nodes(0).Nodes(0).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(4).Nodes(0).Nodes(0).Checked = False
        End If
        If Mid(STR_Per, 66, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(4).Nodes(0).Nodes(1).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(4).Nodes(0).Nodes(1).Checked = False
        End If
        If Mid(STR_Per, 67, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(4).Nodes(0).Nodes(2).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(4).Nodes(0).Nodes(2).Checked = False
        End If
        If Mid(STR_Per, 68, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(4).Nodes(1).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(4).Nodes(1).Checked = False
        End If
        If Mid(STR_Per, 69, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(4).Nodes(1).Nodes(0).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(4).Nodes(1).Nodes(0).Checked = False
        End If
        If Mid(STR_Per, 70, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(4).Nodes(1).Nodes(1).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(4).Nodes(1).Nodes(1).Checked = False
        End If
        If Mid(STR_Per, 71, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(4).Nodes(1).Nodes(2).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(4).Nodes(1).Nodes(2).Checked = False
        End If
        If Mid(STR_Per, 72, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(4).Nodes(2).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(4).Nodes(2).Checked = False
        End If

        If Mid(STR_Per, 73, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(4).Nodes(3).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(4).Nodes(3).Checked = False
        End If
        If Mid(STR_Per, 74, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(4).Nodes(4).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(4).Nodes(4).Checked = False
        End If
        If Mid(STR_Per, 75, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(4).Nodes(5).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(4).Nodes(5).Checked = False
        End If
        If Mid(STR_Per, 76, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(4).Nodes(6).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(4).Nodes(6).Checked = False
        End If
        ' Positions 77 to 82 cover the root's sixth child and its five children. A string shorter
        ' than 82 characters leaves the remaining nodes unchecked.
        If Mid(STR_Per, 77, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(5).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(5).Checked = False
        End If

        If Mid(STR_Per, 78, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(5).Nodes(0).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(5).Nodes(0).Checked = False
        End If
        If Mid(STR_Per, 79, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(5).Nodes(1).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(5).Nodes(1).Checked = False
        End If

        If Mid(STR_Per, 80, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(5).Nodes(2).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(5).Nodes(2).Checked = False
        End If
        If Mid(STR_Per, 81, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(5).Nodes(3).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(5).Nodes(3).Checked = False
        End If
        If Mid(STR_Per, 82, 1) = "1" Then
            TreeView1.Nodes(0).Nodes(5).Nodes(4).Checked = True
        Else
            TreeView1.Nodes(0).Nodes(5).Nodes(4).Checked = False
        End If


    End Sub

    ''' <summary>
    ''' Applies a bit string to the whole tree in pre-order, starting from every root of TreeView1.
    ''' The treeNode argument is not read, and the string is copied into Str_Ger, which the walk
    ''' consumes one leading character per node.
    ''' </summary>
    Private Sub TreeCheckall(ByVal treeNode As TreeNode, ByVal nodeChecked As String)
        Str_Ger = nodeChecked
        Dim node As TreeNode
        For Each node In TreeView1.Nodes
            ' Left's one-character result is compared with the number 1, so the character is
            ' converted to a number: "1" checks the node and "0" unchecks it. The string needs one
            ' character for each node visited.
            If Microsoft.VisualBasic.Left(Str_Ger, 1) = 1 Then
                node.Checked = True
                Str_Ger = Microsoft.VisualBasic.Right(Str_Ger, Len(Str_Ger) - 1)
            Else
                node.Checked = False
                Str_Ger = Microsoft.VisualBasic.Right(Str_Ger, Len(Str_Ger) - 1)
            End If
            If node.Nodes.Count > 0 Then
                ' nodeChecked is passed on unchanged, but the child walk reads the shared Str_Ger,
                ' which already has this node's character removed.
                Me.SetallChieldNodes(node, nodeChecked)
            End If
        Next node
    End Sub

    ''' <summary>
    ''' Continues the pre-order walk below treeNode, taking each node's state from the front of
    ''' Str_Ger and shortening it by one character per node.
    ''' </summary>
    Private Sub SetallChieldNodes(ByVal treeNode As TreeNode, ByVal nodeChecked As String)
        Dim node As TreeNode
        For Each node In treeNode.Nodes
            If Microsoft.VisualBasic.Left(Str_Ger, 1) = 1 Then
                node.Checked = True
                Str_Ger = Microsoft.VisualBasic.Right(Str_Ger, Len(Str_Ger) - 1)
            Else
                node.Checked = False
                Str_Ger = Microsoft.VisualBasic.Right(Str_Ger, Len(Str_Ger) - 1)
            End If

            If node.Nodes.Count > 0 Then
                Me.SetallChieldNodes(node, nodeChecked)
            End If
        Next node

    End Sub

    ''' <summary>
    ''' Direct children are set to nodeChecked. Deeper levels go through SetallChieldNodes, which
    ''' takes their states from Str_Ger rather than from nodeChecked.
    ''' </summary>
    Private Sub SETallChildNodes(ByVal treeNode As TreeNode, ByVal nodeChecked As Boolean)
        Dim node As TreeNode
        For Each node In treeNode.Nodes
            node.Checked = nodeChecked
            If node.Nodes.Count > 0 Then
                Me.SetallChieldNodes(node, nodeChecked)
            End If
        Next node
    End Sub
    ''' <summary>
    ''' Sets both the Checked and Enabled state of Chk_Select and the four operation boxes to bool,
    ''' leaving chk_adding alone, and returns True whatever the input. Each Checked change raises
    ''' that box's CheckedChanged handler.
    ''' </summary>
    Private Function enable_disable(ByRef bool As Boolean)
        Dim b = True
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
        Return b
    End Function
    ''' <summary>
    ''' Returns True as soon as one direct child is checked, and False when there are none or all
    ''' are unchecked. The result depends only on the children, not on nodeChecked.
    ''' </summary>
    Private Function CheckAllChildNodeschecked(ByVal treeNode As TreeNode, ByVal nodeChecked As Boolean) As Boolean
        Dim child As Boolean = False
        Dim node As TreeNode
        For Each node In treeNode.Nodes
            If node.Checked = True Then
                child = True
                Exit For
            End If
        Next node
        Return child
    End Function

    Private Sub txt_comments_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_comments.TextChanged
        Button1.Enabled = True
    End Sub

    ''' <summary>
    ''' Each of the four operation boxes recomputes Chk_Select and then re-enables Button1.
    ''' chk_adding has no such handler here and is not part of Enabledisable's test.
    ''' </summary>
    Private Sub chk_printing_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_printing.CheckedChanged
        Enabledisable()
        Button1.Enabled = True
    End Sub

    Private Sub chk_view_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_view.CheckedChanged
        Enabledisable()
        Button1.Enabled = True
    End Sub

    Private Sub chk_edit_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_edit.CheckedChanged
        Enabledisable()
        Button1.Enabled = True
    End Sub

    Private Sub chk_delete_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk_delete.CheckedChanged
        Enabledisable()
        Button1.Enabled = True
    End Sub
    ''' <summary>
    ''' Rebuilds the combo list from User_Creation in the order the query returns rows. The list is
    ''' cleared after the reader opens, so it holds only this query's ids.
    ''' </summary>
    Private Sub ADDNEWCONTENTS()
        OpenConnection()
        SQL = "select user_ID from User_Creation"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        cmb_User_name.Items.Clear()
        While Reader.Read
            cmb_User_name.Items.Add(Reader.Item("User_ID") & "")
        End While
    End Sub
    ''' <summary>
    ''' Chk_Select is ticked only when printing, view, edit and delete are all ticked; chk_adding
    ''' does not count.
    ''' </summary>
    Sub Enabledisable()
        If chk_printing.Checked = True And chk_view.Checked = True And chk_edit.Checked = True And chk_delete.Checked = True Then
            Chk_Select.Checked = True
        Else
            Chk_Select.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Uses Click rather than CheckedChanged, so setting Chk_Select from code does not re-enter
    ''' this handler. Setting the four boxes calls Enabledisable each time: when ticking, Chk_Select
    ''' goes False after delete, view and printing and back to True after edit. The branch was
    ''' already chosen, so all four still change.
    ''' </summary>
    Private Sub Chk_Select_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_Select.Click
        Button1.Enabled = True

        If Chk_Select.Checked = True Then
            chk_delete.Checked = True
            chk_view.Checked = True
            chk_printing.Checked = True
            chk_edit.Checked = True
        Else
            chk_delete.Checked = False
            chk_view.Checked = False
            chk_printing.Checked = False
            chk_edit.Checked = False
        End If
    End Sub
End Class
