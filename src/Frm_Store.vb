''' <summary>
''' Maintains the rows of the Store_Group_Creation table over ODBC through an editor of store-group
''' fields and a list grid. The shared Adding flag decides whether Save inserts a new row or updates
''' the row whose serial is held in lbl_serial. button_setting switches the Add, Save, Cancel,
''' Update and Delete buttons by a numeric state code. Listing fills Grid1 inside GroupBox3, and
''' picking a row calls Show_Record, which loads that group and clears Adding. Every query shares
''' the Conn, Cmd, Reader and SQL objects.
''' </summary>
Public Class Frm_Store
    ''' <summary>
    ''' True while the editor is in new-record mode. Load and Cmd_Add set it and only Show_Record
    ''' clears it, so Cancel leaves it unchanged; Cmd_Save reads it to choose between insert and
    ''' update.
    ''' </summary>
    Dim Adding As Boolean
    Private Sub Cmd_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_exit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' With the grid panel showing, Escape goes back through cmd_back, which also cancels the edit;
    ''' otherwise it asks before closing the form.
    ''' </summary>
    Private Sub Frm_Stock_Group_Creation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If GroupBox3.Visible = True Then
                cmd_back_Click(cmd_back, New System.EventArgs)
            Else
                If MsgBox("Are you want to exit ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.Yes Then Me.Close()

            End If
        End If
    End Sub
    ''' <summary>
    ''' The form opens ready to add a record (Adding True, button state 1) with the grid headers
    ''' already set up.
    ''' </summary>
    Private Sub Frm_Item_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Adding = True
        Grid1_Setting()
        button_setting(1)
        GroupBox3.Location = New Point(1, 53)
    End Sub
    Private Sub txt_Store_group_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Store_group.KeyDown
        sendKeyss(e)
    End Sub
    Private Sub txt_primary_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_primary.KeyDown
        sendKeyss(e)
    End Sub
    ''' <summary>
    ''' The Under combo and its label appear only when the trimmed, upper-cased Nature text is "NO",
    ''' so " no " shows them and "Yes" hides them.
    ''' </summary>
    Private Sub txt_primary_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_primary.SelectedIndexChanged
        If UCase(Trim(txt_primary.Text)) = "NO" Then
            Label4.Visible = True
            cmb_under.Visible = True
        Else
            Label4.Visible = False
            cmb_under.Visible = False
        End If
    End Sub
    Private Sub cmb_under_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_under.KeyDown
        sendKeyss(e)
    End Sub
    Private Sub txt_comments_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_comments.KeyDown
        sendKeyss(e)
    End Sub
    ''' <summary>
    ''' Codes 1 and 4 enable Save for adding or editing, and 2 follows a save. Code 3 follows a
    ''' cancel and disables both Cancel and Delete. Code 5 matches 2 except that Delete is off. Any
    ''' other number leaves the buttons as they are. An error is shown with its number as the box
    ''' title.
    ''' </summary>
    Sub button_setting(ByVal button_n0 As Integer)
        On Error GoTo err
        Select Case button_n0
            Case 1  'on click on add by user
                Cmd_Add.Enabled = False
                Cmd_Save.Enabled = True
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = False
                Cmd_delete.Enabled = False
            Case 2 'after saving the record
                Cmd_Add.Enabled = True
                Cmd_Save.Enabled = False
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = True

                Cmd_delete.Enabled = True
            Case 3  ' on click of cancel button
                Cmd_Add.Enabled = True
                Cmd_Save.Enabled = False
                Cmd_Cancel.Enabled = False
                Cmd_update.Enabled = True
                Cmd_delete.Enabled = False
            Case 4  'On doubleclick of grid
                Cmd_Add.Enabled = False
                Cmd_Save.Enabled = True
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = False
                Cmd_delete.Enabled = True
            Case 5
                Cmd_Add.Enabled = True
                Cmd_Save.Enabled = False
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = True
                Cmd_delete.Enabled = False
        End Select
        Exit Sub
err:
        MsgBox(Err.Description, , Err.Number)
    End Sub
    Private Sub Cmd_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Add.Click
        ' Clearing the serial makes Val give 0, which the duplicate check and the insert branch of
        ' Cmd_Save both rely on.
        lbl_serial.Text = ""
        Adding = True
        Clear_All()
        button_setting(1)
        GroupBox1.Enabled = True
        txt_Store_group.Focus()
    End Sub
    Private Sub Cmd_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click
        Dim Temp_Cu_toal As Integer
        If Trim(txt_Store_group.Text) = "" Then
            MsgBox("Store group name is required.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_Store_group.Focus()
            Exit Sub
        End If
        OpenConnection()
        ' The current row is excluded by serial, so an edited group may keep its own name. In add
        ' mode lbl_serial is empty, so Val gives 0 and every row with a nonzero S_no counts as a
        ' clash.
        SQL = "Select * from Store_Group_Creation where Store_Group ='" & QuoteHandler(Trim(txt_Store_group.Text)) & "' and S_no <> " & Val(lbl_serial.Text) & ""
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read = True Then
            MsgBox("Store group already exist.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_Store_group.Focus()
            Exit Sub
        End If
        Dim Under As String
        ' Under is stored only while the combo is visible (Nature "NO"); otherwise an empty string
        ' is saved.
        If cmb_under.Visible = True Then
            Under = Trim(cmb_under.Text)
        Else
            Under = ""
        End If
        If Adding = True Then
            ' Inserting needs right 1. When User_Rights returns False, the save stops without a
            ' message.
            If User_Rights(1) = False Then Exit Sub
            OpenConnection()
            ' The new serial is max(s_no) + 1. An empty table returns DBNull, which becomes 0 and
            ' gives serial 1, and a highest serial of 7 gives 8. The serial is shown in lbl_serial
            ' so later updates and deletes target this row.
            Cmd = New Odbc.OdbcCommand("Select max(s_no) as ver1 from Store_Group_Creation", Conn)
            Reader = Cmd.ExecuteReader
            Dim a As Integer = 1
            Do While Reader.Read = True
                Temp_Cu_toal = IIf(Reader.IsDBNull(0) = True, 0, Reader("ver1"))
            Loop
            Temp_Cu_toal = Temp_Cu_toal + 1
            lbl_serial.Text = Temp_Cu_toal
            OpenConnection()
            SQL = "insert into Store_Group_Creation(S_No,Store_Group,Nature,Under,Comments) values (" & Temp_Cu_toal & ",'" & QuoteHandler(Trim(txt_Store_group.Text)) & "','" & QuoteHandler(txt_primary.Text) & "','" & QuoteHandler(Under) & "','" & QuoteHandler(txt_comments.Text) & "')"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
        Else
            ' Updating needs right 3, not the right 1 that the insert branch checks.
            If User_Rights(3) = False Then Exit Sub
            ' Closes the reader left open by the duplicate check before more commands run on the
            ' same connection.
            Reader.Close()
            ' Sub-groups (Under) and stores (Group_Name) name the group, so they follow a rename.
            For Each Rename As String In {"Update Store_Group_Creation Set Under = ? where Under", "Update Store_Creation Set Group_Name = ? where Group_Name"}
                ' These statements must run before the main update below. The subquery reads the
                ' old name by S_no, and after the rename it would return the new name and match
                ' nothing. ODBC binds "?" markers by position, so the new name has to be added
                ' before the serial.
                Cmd = New Odbc.OdbcCommand(Rename & " = (select Store_Group from Store_Group_Creation where S_no = ?)", Conn)
                Cmd.Parameters.AddWithValue("@New", Trim(txt_Store_group.Text))
                Cmd.Parameters.AddWithValue("@S_no", Val(lbl_serial.Text))
                Cmd.ExecuteNonQuery()
            Next
            ' The main row is found by serial, so a changed name does not affect which row is
            ' updated.
            SQL = "Update Store_Group_Creation set Store_Group ='" & QuoteHandler(Trim(txt_Store_group.Text)) & "',Nature ='" & QuoteHandler(txt_primary.Text) & "',Under= '" & QuoteHandler(Under) & "',Comments ='" & QuoteHandler(txt_comments.Text) & "' where s_no =" & Val(lbl_serial.Text) & ""
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
        End If
        ' After a save the editor is locked and the buttons move to state 2 until Add or a grid
        ' pick reopens it.
        button_setting(2)
        GroupBox1.Enabled = False
        Cmd_Add.Focus()
    End Sub
    Private Sub Clear_All()
        txt_Store_group.Text = ""
        txt_primary.Text = ""
        cmb_under.Text = ""
        txt_comments.Text = ""
    End Sub
    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        Clear_All()
        button_setting(3)
        GroupBox1.Enabled = False
        Cmd_Add.Focus()
    End Sub

    ''' <summary>
    ''' Leaving the grid hides GroupBox3, re-enables GroupBox2 and then runs Cancel, so the editor
    ''' ends up cleared and locked.
    ''' </summary>
    Private Sub cmd_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_back.Click
        GroupBox3.Visible = False
        GroupBox2.Enabled = True
        Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs)
    End Sub
    ''' <summary>
    ''' Five columns: columns 3 and 4 have zero width and are hidden. The grid starts with its
    ''' header row plus one empty row.
    ''' </summary>
    Private Sub Grid1_Setting()
        With Grid1
            .Rows = 2
            .Cols = 5
            .set_TextMatrix(0, 0, "S.No.")
            .set_ColWidth(0, 600)
            .set_TextMatrix(0, 1, "Store Group")
            .set_ColWidth(1, 5000)
            .set_TextMatrix(0, 2, "Comments")
            .set_ColWidth(2, 7000)
            .set_TextMatrix(0, 3, "Under ")
            .set_ColWidth(3, 0)
            .set_TextMatrix(0, 4, "ID")
            .set_ColWidth(4, 0)
        End With
    End Sub
    ''' <summary>
    ''' Listing needs right 2. Rows is reset to 1 (header only) and each record adds a row. Column 0
    ''' gets a running count, not S_no, so a grid row number does not identify a record.
    ''' </summary>
    Private Sub Cmd_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_update.Click
        If User_Rights(2) = False Then Exit Sub
        OpenConnection()
        SQL = "Select * from Store_Group_Creation"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Dim a As Integer = 1
        Grid1.Rows = 1
        Do While Reader.Read = True
            Grid1.Rows = Grid1.Rows + 1
            Grid1.set_TextMatrix(a, 0, a)
            Grid1.set_TextMatrix(a, 1, Reader("Store_Group") & "")
            Grid1.set_TextMatrix(a, 2, Reader("Comments") & "")
            a = a + 1
        Loop
        ' A table with no rows leaves only the header, so Rows stays at 1 and the grid panel is
        ' not opened.
        If Grid1.Rows = 1 Then
            MsgBox("No Records Found.", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
            Cmd_Add.Focus()
        Else
            GroupBox2.Enabled = False
            GroupBox3.Visible = True
            Grid1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' The record is found by the name in column 1 of the selected grid row. Cmd_Save rejects
    ''' duplicate names, so that name picks out one row.
    ''' </summary>
    Private Sub Show_Record()
        On Error GoTo err
        OpenConnection()
        SQL = "Select * from Store_Group_Creation where Store_Group ='" & QuoteHandler(Grid1.get_TextMatrix(Grid1.Row, 1)) & "'"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read = True Then
            txt_Store_group.Text = Reader("Store_group") & ""
            txt_primary.Text = Reader("Nature") & ""
            cmb_under.Text = Reader("Under") & ""
            txt_comments.Text = Reader("Comments") & ""
            ' The loaded serial is what Cmd_Save's update and Cmd_delete use to find the row.
            lbl_serial.Text = Reader("S_no") & ""
        End If
        GroupBox3.Visible = False
        GroupBox2.Enabled = True
        GroupBox1.Enabled = True
        ' Clearing Adding makes the next Save update this record instead of inserting.
        Adding = False
        button_setting(4)
        txt_Store_group.Focus()
        Exit Sub
err:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, Err.Number)
    End Sub

    Private Sub Grid1_DblClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.DblClick
        Show_Record()
    End Sub
    Private Sub Grid1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.Enter
    End Sub
    Private Sub Grid1_KeyDownEvent(ByVal sender As System.Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent) Handles Grid1.KeyDownEvent
        ' Enter on a grid row opens it the same way a double-click does.
        If e.keyCode = Keys.Enter Then Show_Record()
    End Sub

    Private Sub cmd_prnt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_prnt.Click
        ' Printing needs right 5 and hands the whole grid to Print_List.
        If User_Rights(5) = False Then Exit Sub
        Print_List(Me, Grid1)
    End Sub

    Private Sub Cmd_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_delete.Click
        ' Deleting needs right 4 and removes the row whose serial Show_Record put in lbl_serial.
        ' Cancel then clears the editor.
        If User_Rights(4) = False Then Exit Sub
        If MsgBox("Are you sure want to delete.", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Financial Accounting (Enterprise Edition)") = vbYes Then
            OpenConnection()
            SQL = "Delete from Store_Group_Creation where S_No = " & Val(lbl_serial.Text) & ""
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
            Cmd_Cancel_Click(Cmd_Cancel, e)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Repeats the Cmd_update listing, under the same right 2 check.
        If User_Rights(2) = False Then Exit Sub
        OpenConnection()
        SQL = "Select * from Store_Group_Creation"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Dim a As Integer = 1
        Grid1.Rows = 1
        Do While Reader.Read = True
            Grid1.Rows = Grid1.Rows + 1
            Grid1.set_TextMatrix(a, 0, a)
            Grid1.set_TextMatrix(a, 1, Reader("Store_Group") & "")
            Grid1.set_TextMatrix(a, 2, Reader("Comments") & "")
            a = a + 1
        Loop
        If Grid1.Rows = 1 Then
            MsgBox("No Records Found.", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
            Cmd_Add.Focus()
        Else
            GroupBox2.Enabled = False
            GroupBox3.Visible = True
            Grid1.Focus()
        End If
    End Sub
End Class
