' Lets an operator choose a user ID, see that user's name, set five operation checkboxes and tick
' entries in a tree built from menu items, then save it all as one User_Permission row. Each time
' the form is activated, the combo box is refilled from User_Creation, and choosing an ID looks up
' the name. On save, the tree is walked depth-first into a string of 1/0 digits held in the shared
' field Str_Per. The checkbox states are joined into a five-digit operation string. The user's old
' permission rows are then deleted and one new row is inserted.
Imports System.Data.Odbc
Public Class Frm_User_Permission

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Collects one digit per tree node in pre-order. Button1_Click resets it before each walk,
    ''' because the walk only appends.
    ''' </summary>
    Dim Str_Per As String


    ''' <summary>
    ''' Activated fires every time the form regains focus, so the list is cleared first to avoid
    ''' duplicate IDs. Concatenating "" turns a DBNull value into an empty string.
    ''' </summary>
    Private Sub Frm_User_Permission_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        OpenConnection()
        SQL = "Select * From User_Creation"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader()
        ComboBox1.Items.Clear()
        Do While Reader.Read
            ComboBox1.Items.Add(Reader("User_ID") & "")
        Loop

    End Sub



    Private Sub Frm_User_Permission_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Key code 27 is Escape.
        If e.KeyCode = 27 Then
            Me.Close()
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        OpenConnection()
        SQL = "Select User_Name from User_Creation where USER_ID = ?"
        Cmd = New OdbcCommand(SQL, Conn)
        ' ODBC binds "?" placeholders by position, not by name. The trimmed combo text is the only
        ' value here.
        Cmd.Parameters.AddWithValue("?", Trim(ComboBox1.Text))
        Reader = Cmd.ExecuteReader()
        ' When no user matches, txt_username keeps whatever text it showed before.
        If Reader.Read Then
            txt_username.Text = Reader("User_Name") & ""
        End If
        OpenConnection()
        SQL = "select * from User_Permission where User_ID  = ?"
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.Parameters.AddWithValue("?", Trim(ComboBox1.Text))
        Reader = Cmd.ExecuteReader()
        If Reader.Read Then

        End If
    End Sub

    Private Sub Chk_Select_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chk_Select.CheckedChanged
        ' Sets or clears all five operation boxes together to match the master box.
        If Chk_Select.Checked = True Then
            chk_printing.Checked = True
            chk_adding.Checked = True
            chk_view.Checked = True
            chk_edit.Checked = True
            chk_delete.Checked = True
        Else
            chk_printing.Checked = False
            chk_adding.Checked = False
            chk_view.Checked = False
            chk_edit.Checked = False
            chk_delete.Checked = False
        End If
    End Sub

    Private Sub Frm_User_Permission_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim STR_NODE As String
        Str_Per = ""
        ' The node argument is ignored and every root is walked. Nodes(0) still throws
        ' ArgumentOutOfRangeException if the tree has no nodes.
        CheckAllTree(TreeView1.Nodes(0), True)

        ' CheckState concatenates as its number (0 unchecked, 1 checked, 2 indeterminate) in the
        ' order printing, adding, view, edit, delete. For example, only printing and edit checked
        ' gives "10010".
        STR_NODE = chk_printing.CheckState & "" & chk_adding.CheckState & "" & chk_view.CheckState & "" & chk_edit.CheckState & "" & chk_delete.CheckState & ""

        OpenConnection()
        ' Deleting first means the user ends up with just the row inserted below.
        SQL = "Delete from User_Permission where User_ID = ?"
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.Parameters.AddWithValue("?", Trim(Me.ComboBox1.Text))
        Cmd.ExecuteReader()
        OpenConnection()
        SQL = "Insert into " & _
         "USER_Permission(S_no,USER_ID,USER_Name,Operation,Permission)" & _
         " values(1,?,?,?,?) "
        Cmd = New OdbcCommand(SQL, Conn)
        ' The four parameters must be added in the same order as the placeholders: ID, name,
        ' operation string, tree string.
        Cmd.Parameters.AddWithValue("?", Trim(Me.ComboBox1.Text))
        Cmd.Parameters.AddWithValue("?", Me.txt_username.Text)
        Cmd.Parameters.AddWithValue("?", STR_NODE)
        Cmd.Parameters.AddWithValue("?", Str_Per)
        Cmd.ExecuteReader()

    End Sub
    ''' <summary>
    ''' Appends one piece per checkbox in the order adding, printing, view, edit, delete. This
    ''' differs from the order used by Button1_Click.
    ''' </summary>
    Private Function Get_Operation() As String
        Dim str1 As String
        str1 = ""
        If chk_adding.Checked = True Then
            str1 = str1 & Val(chk_adding.Checked)
        Else
            str1 = str1 & Val(chk_adding.Checked)

        End If
        If chk_printing.Checked = True Then
            str1 = str1 & Val(chk_printing.Checked)
        Else
            str1 = str1 & Val(chk_printing.Checked)

        End If

        If chk_view.Checked = True Then
            str1 = str1 & Val(chk_view.Checked)
        Else
            str1 = str1 & Val(chk_view.Checked)

        End If

        If chk_edit.Checked = True Then
            str1 = str1 & Val(chk_edit.Checked)
        Else
            str1 = str1 & Val(chk_edit.Checked)

        End If

        If chk_delete.Checked = True Then
            str1 = str1 & Val(chk_delete.Checked)
        Else
            str1 = str1 & Val(chk_delete.Checked)

        End If

        Return (str1)

    End Function

    ''' <summary>
    ''' Adds a root node for MItem. Children without sub-items become its child nodes, while
    ''' children with sub-items are handed to ADD_Last_NODE, which creates them as separate roots. A
    ''' non-menu item such as a ToolStripSeparator fails the cast, and the Catch silently stops the
    ''' remaining items.
    ''' </summary>
    Private Sub ADD_NODE(ByVal MItem As ToolStripMenuItem, ByVal STR1 As String)

        Dim MCHID As New ToolStripMenuItem
        Dim MNODE1 As TreeNode
        Dim MAIN_NODE As TreeNode = Me.TreeView1.Nodes.Add(MItem.Text)
        Try

            If MItem.DropDownItems.Count > 0 Then
                Dim menuitm As Object
                For Each menuitm In MItem.DropDownItems
                    MCHID = CType(menuitm, ToolStripMenuItem)
                    If MCHID.DropDownItems.Count > 0 Then
                        ADD_Last_NODE(MCHID, STR1)
                    Else
                        MNODE1 = MAIN_NODE.Nodes.Add(MCHID.Text)
                    End If
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub


    Private Sub TreeView1_AfterCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterCheck

        ' Checked set from code raises AfterCheck with Action Unknown. This test keeps the cascade
        ' below from re-triggering itself for every child it sets.
        If e.Action <> TreeViewAction.Unknown Then
            If e.Node.Nodes.Count > 0 Then
                CheckAllChildNodes(e.Node, e.Node.Checked)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Recursively gives every descendant the same checked state, depth-first.
    ''' </summary>
    Private Sub CheckAllChildNodes(ByVal treeNode As TreeNode, ByVal nodeChecked As Boolean)
        Dim node As TreeNode
        For Each node In treeNode.Nodes
            node.Checked = nodeChecked
            If node.Nodes.Count > 0 Then
                CheckAllChildNodes(node, nodeChecked)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Adds MItem as a new root and every child under it. A child with its own sub-items is also
    ''' passed back in recursively, so it appears both under its parent and as a root of its own.
    ''' There is no Try here, so a failed cast propagates to the caller.
    ''' </summary>
    Private Sub ADD_Last_NODE(ByVal MItem As ToolStripMenuItem, ByVal STR1 As String)

        Dim MCHID As New ToolStripMenuItem
        Dim MNODE2 As TreeNode
        Dim MAIN_NODE2 As TreeNode = Me.TreeView1.Nodes.Add(MItem.Text)
        If MItem.DropDownItems.Count > 0 Then
            Dim menuitm As Object
            For Each menuitm In MItem.DropDownItems
                MCHID = CType(menuitm, ToolStripMenuItem)
                MNODE2 = MAIN_NODE2.Nodes.Add(MCHID.Text)
                If MCHID.DropDownItems.Count > 0 Then
                    ADD_Last_NODE(MCHID, STR1)
                End If
            Next
        End If
    End Sub


    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect

    End Sub
    ''' <summary>
    ''' Order is each root followed by its descendants, then the next root. For example, root A
    ''' checked with children B unchecked and C checked, then root D unchecked, gives "1010". The
    ''' digits match tree positions only if the tree is built in the same order when read back.
    ''' </summary>
    Private Sub CheckAllTree(ByVal treeNode As TreeNode, ByVal nodeChecked As Boolean)

        Dim node As TreeNode
        For Each node In Me.TreeView1.Nodes
            If node.Checked Then
                Str_Per = Str_Per & "1"
            Else
                Str_Per = Str_Per & "0"
            End If
            If node.Nodes.Count > 0 Then
                GetallChieldNodes(node, nodeChecked)
            End If
        Next

    End Sub
    Private Sub GetallChieldNodes(ByVal treeNode As TreeNode, ByVal nodeChecked As Boolean)


        Dim node As TreeNode
        For Each node In treeNode.Nodes

            ' Each node adds its digit before its children are visited, keeping the pre-order
            ' sequence.
            If node.Checked Then
                Str_Per = Str_Per & "1"
            Else
                Str_Per = Str_Per & "0"
            End If

            If node.Nodes.Count > 0 Then
                GetallChieldNodes(node, nodeChecked)
            End If
        Next
    End Sub



End Class
