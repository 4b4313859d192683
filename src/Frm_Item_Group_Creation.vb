''' <summary>
''' Maintains item groups in the Item_Group_Creation table: adding gives a group the next S_no,
''' editing rewrites a row by its S_no, and deleting removes it. The Adding flag is set by Load and
''' Add and cleared by Show_record, and it decides whether Save inserts or updates; lbl_serial
''' carries the S_no of the row being saved, edited or deleted. Listing fills Grid1 from the table
''' and shows GroupBox3, and picking a row loads it back into the entry fields. A group whose
''' Primary is NO must name a parent chosen from groups with an empty Under, and button_setting
''' switches the command buttons to match each stage.
''' </summary>
Public Class Frm_Item_Group_Creation
    ''' <summary>
    ''' True while Save should insert a new group; False after a row was picked from the list, so
    ''' Save updates the row whose S_no is in lbl_serial.
    ''' </summary>
    Dim Adding As Boolean

    '-------------------------------CONTROL PANEL------------------------------------
    Private Sub Cmd_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_exit.Click
        Me.Close()
    End Sub
    Private Sub Frm_Item_Group_Creation_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Reloads the parent choices each time the form is activated, so groups saved since then
        ' appear; only groups with an empty Under, the top-level ones, are offered as parents.
        Call OpenConnection()
        Cmd = New Odbc.OdbcCommand("Select Item_Group from Item_Group_Creation where Under=''", Conn)
        Reader = Cmd.ExecuteReader
        txt_undergroup.Items.Clear()
        Do While (Reader.Read() = True)
            txt_undergroup.Items.Add(Reader("Item_Group") & "")
        Loop
    End Sub
    Private Sub Frm_Item_Group_Creation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape leaves the list while it is shown, and closes the form otherwise.
        If e.KeyCode = Keys.Escape Then
            If GroupBox3.Visible = True Then cmd_back_Click(cmd_back, e) Else Me.Close()
        End If
    End Sub
    Private Sub Frm_Item_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Opens in add mode: state 1 buttons and Adding = True mean the first Save inserts.
        Call button_setting(1)
        ' Fixes where the list panel sits; it stays hidden until a listing fills Grid1.
        GroupBox3.Location = New System.Drawing.Point(-1, 54)
        Call Grid1_Setting()
        Call OpenConnection()
        Adding = True
    End Sub
    ''' <summary>
    ''' Sets the enabled state of the five command buttons for one stage of the form; any number
    ''' outside 1 to 5 changes nothing. Delete is enabled only in states 2 and 4, when lbl_serial
    ''' holds the S_no of a saved or loaded row.
    ''' </summary>
    Sub button_setting(ByVal button_n0 As Integer)
        ' Any error here is shown with its description, using the error number as the title.
        On Error GoTo L0
        Select Case button_n0
            Case 1
                ''For Add button
                Cmd_Add.Enabled = False
                Cmd_Save.Enabled = True
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = False
                Cmd_delete.Enabled = False

            Case 2
                ''For Save button
                Cmd_Add.Enabled = True
                Cmd_Save.Enabled = False
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = True
                Cmd_delete.Enabled = True

            Case 3
                ''For Cancel button
                Cmd_Add.Enabled = True
                Cmd_Save.Enabled = False
                Cmd_Cancel.Enabled = False
                Cmd_update.Enabled = True
                Cmd_delete.Enabled = False

            Case 4
                ''For save in edit button
                Cmd_Add.Enabled = False
                Cmd_Save.Enabled = True
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = False
                Cmd_delete.Enabled = True

            Case 5
                'For Cancel in Edit Button
                Cmd_Add.Enabled = True
                Cmd_Save.Enabled = False
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = True
                Cmd_delete.Enabled = False

        End Select
        Exit Sub
L0:
        MsgBox(Err.Description, , Err.Number)
    End Sub
    Private Sub Cmd_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Add.Click
        Call Clear_all()
        ' With lbl_serial empty, Val gives 0 in Save's duplicate check, and Save numbers rows from
        ' 1, so the check compares against every row.
        lbl_serial.Text = ""
        Call button_setting(1)
        GroupBox1.Enabled = True
        Adding = True
        txt_itemgroup.Focus()
    End Sub
    Private Sub Cmd_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click
        Dim ser, st As Integer
        Dim str As String
        On Error GoTo L0
        ' Checks run in order (name, Primary, then the parent when Primary is NO in any case), and
        ' each stops the save and focuses the field at fault.
        If Trim(txt_itemgroup.Text) = "" Then
            MsgBox("Item group name is required.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
            txt_itemgroup.Focus()
            Exit Sub
        ElseIf Trim(txt_primary.Text) = "" Then
            MsgBox("Select Primary Option.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
            txt_primary.Focus()
            Exit Sub
        ElseIf Trim(UCase(txt_primary.Text)) = "NO" And Trim(txt_undergroup.Text) = "" Then
            MsgBox("Select Primary Group." & vbNewLine & "If group is secondery.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
            txt_undergroup.Focus()
            Exit Sub
        End If
        Call OpenConnection()
        ' The S_no <> test leaves out the row being edited: renaming row 7 to its own name passes
        ' because only row 7 has it, while a name held by row 3 fails.
        Cmd = New Odbc.OdbcCommand("Select * from Item_Group_Creation where Item_Group = '" & QuoteHandler(Trim(txt_itemgroup.Text)) & "' and S_no <> " & Val(lbl_serial.Text) & "", Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            MsgBox("Item group already exist.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
            txt_itemgroup.Focus()
            Exit Sub
        End If

        If Adding = True Then
            ' A False from User_Rights ends the save without a message; this form asks index 1 for
            ' inserts, 3 for updates, 2 for listing, 4 for delete and 5 for print.
            If User_Rights(1) = False Then Exit Sub
            Call OpenConnection()
            ' MAX(s_no) is NULL on an empty table and is read as 0, so the first group gets S_no
            ' 1; with rows 1 to 12 the next is 13.
            Cmd = New Odbc.OdbcCommand("Select max(s_no) as ver1 from Item_Group_Creation", Conn)
            Reader = Cmd.ExecuteReader
            st = 1
            Do While Reader.Read()
                ser = IIf(Reader.IsDBNull(0), 0, Reader("ver1"))

            Loop
            Dim ss As String
            ser = ser + 1
            ' lbl_serial now holds the new S_no, so Update or Delete right after this save target
            ' the inserted row; button_setting(2) below disables Save, so Adding staying True does
            ' not insert twice.
            lbl_serial.Text = ser
            Call OpenConnection()
            ' The parent is stored only while its combo is shown, that is when Primary was NO at
            ' its last change; otherwise Under is empty and the group becomes a parent choice for
            ' others.
            If txt_undergroup.Visible = True Then ss = txt_undergroup.Text Else ss = ""
            SQL = "Insert into Item_Group_Creation (S_no,Item_Group,Nature,Under,Comments) values (" & ser & ",'" & QuoteHandler(Trim(txt_itemgroup.Text)) & "','" & QuoteHandler(txt_primary.Text) & "','" & QuoteHandler(ss) & "','" & QuoteHandler(txt_comments.Text) & "')"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
        Else
            'For update
            If User_Rights(3) = False Then Exit Sub
            If txt_undergroup.Visible = True Then str = txt_undergroup.Text Else str = ""
            Call OpenConnection()
            ' Sub-groups (Under) and items (Item_Group) name the group, so they follow a rename.
            For Each Rename As String In {"Update Item_Group_Creation Set Under = ? where Under", "Update Item_Creation Set Item_Group = ? where Item_Group"}
                ' Each statement finds rows by the old name, read from this row by S_no, so both
                ' must run before the update below; after it the subquery returns the new name.
                ' Renaming Tools (S_no 4) to Hardware moves sub-groups with Under = Tools and
                ' items with Item_Group = Tools.
                Cmd = New Odbc.OdbcCommand(Rename & " = (select Item_Group from Item_Group_Creation where S_no = ?)", Conn)
                ' ODBC binds ? markers by position, so the new name must be added before the S_no;
                ' the parameter names are not used.
                Cmd.Parameters.AddWithValue("@New", Trim(txt_itemgroup.Text))
                Cmd.Parameters.AddWithValue("@S_no", Val(lbl_serial.Text))
                Cmd.ExecuteNonQuery()
            Next
            ' Writes every field of the edited row, matched by the S_no in lbl_serial.
            SQL = "Update Item_group_Creation Set Item_Group = '" & QuoteHandler(Trim(txt_itemgroup.Text)) & "',Nature = '" & QuoteHandler(txt_primary.Text) & "',Under='" & QuoteHandler(Trim(str)) & "',Comments ='" & QuoteHandler(txt_comments.Text) & "' where s_no = " & Val(lbl_serial.Text) & " "
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Dim Reader As Odbc.OdbcDataReader = Cmd.ExecuteReader()
        End If
        ' Both branches end in the saved state with the entry panel locked.
        Call button_setting(2)
        GroupBox1.Enabled = False
        Cmd_Add.Focus()
        Exit Sub
L0:
        ' Error 5 from any step is reported as a duplicate name; other errors show their
        ' description with the number as the title.
        If Err.Number = 5 Then
            MsgBox("Item group Already exist.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
        Else
            MsgBox(Err.Description, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Err.Number)
        End If
    End Sub
    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        ' Clears and locks the entry fields but keeps lbl_serial and Adding; Add or picking a row
        ' sets them again before Save is enabled.
        Call Clear_all()
        Call button_setting(3)
        GroupBox1.Enabled = False
    End Sub
    Private Sub Cmd_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_update.Click
        Dim st As Integer
        ' The listing needs right 2.
        If User_Rights(2) = False Then Exit Sub
        Call OpenConnection()
        Cmd = New Odbc.OdbcCommand("Select * from Item_Group_Creation", Conn)
        Reader = Cmd.ExecuteReader
        st = 1
        ' Rows = 1 keeps only the header; each record adds a row and fills row st, so three
        ' records end with 4 rows and data in rows 1 to 3. Column 0 is a running number and column
        ' 4 the S_no, shown with width 0.
        Grid1.Rows = 1
        Do While Reader.Read()
            Grid1.Rows = Grid1.Rows + 1
            Grid1.TextMatrix(st, 0) = st
            Grid1.TextMatrix(st, 1) = Reader("Item_Group") & ""
            Grid1.TextMatrix(st, 2) = Reader("Nature") & ""
            Grid1.TextMatrix(st, 3) = Reader("Under") & ""
            Grid1.TextMatrix(st, 4) = Reader("S_no")

            st = st + 1
        Loop
        ' Still one row means the table is empty, and the list panel is not opened.
        If Grid1.Rows = 1 Then
            MsgBox("No Records Found.", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
            Cmd_Add.Focus()
            Exit Sub
        End If
        ' Clears the entry panel before the list covers it; GroupBox2 stays disabled until
        ' cmd_back or Show_record enables it.
        Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs())
        GroupBox2.Enabled = False
        GroupBox3.Visible = True
        Grid1.Focus()
    End Sub
    '---------------------------------------------------------------------------------
    Private Sub txt_groupname_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_itemgroup.KeyDown
        ' Key handling for each entry field is passed to the shared sendKeyss.
        sendKeyss(e)
    End Sub
    Private Sub txt_accounttype_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_primary.KeyDown
        sendKeyss(e)
    End Sub
    Private Sub txt_accounttype_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_primary.SelectedIndexChanged
        ' Runs when Primary's selection changes, which can also happen when code sets its text, as
        ' Show_record does. NO, trimmed and in any case, shows the parent combo and reloads
        ' top-level groups; any other value hides it, and Save then stores an empty Under.
        txt_undergroup.Items.Clear()
        If Trim(UCase(txt_primary.Text)) = "NO" Then
            Label4.Visible = True
            txt_undergroup.Visible = True
            Call OpenConnection()
            Cmd = New Odbc.OdbcCommand("Select Item_Group from Item_Group_Creation where Under=''", Conn)
            Reader = Cmd.ExecuteReader
            txt_undergroup.Items.Clear()
            Do While (Reader.Read() = True)
                txt_undergroup.Items.Add(Reader("Item_Group") & "")
            Loop
        Else
            Label4.Visible = False
            txt_undergroup.Visible = False
        End If
    End Sub

    Private Sub ComboBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_undergroup.KeyDown
        sendKeyss(e)
    End Sub
    
    Private Sub txt_comments_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_comments.KeyDown
        sendKeyss(e)
    End Sub
    Private Sub txt_comments_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_comments.TextChanged

    End Sub
    Private Sub Clear_all()
        ' lbl_serial is not touched here; Add resets it and Show_record sets it.
        txt_comments.Text = ""
        txt_primary.Text = ""
        txt_itemgroup.Text = ""
        txt_undergroup.Text = ""
    End Sub
    '----------------------------GRID CONTROLS-----------------------------------------------
    Private Sub Grid1_Setting()
        With Grid1
            ' Five columns matching the listing; column 4 has width 0, so the S_no stays in the
            ' grid without showing.
            .Rows = 2
            .Cols = 5
            .TextMatrix(0, 0) = "S.No."
            .ColWidth(0) = 600
            .TextMatrix(0, 1) = "Item Group"
            .ColWidth(1) = 4000
            .TextMatrix(0, 2) = "Primary"
            .ColWidth(2) = 2500
            .TextMatrix(0, 3) = "Under Group"
            .ColWidth(3) = 4000
            .TextMatrix(0, 4) = "Id"
            .ColWidth(4) = 0
        End With
    End Sub
    '--------------------------LIST--------------------------------
    Private Sub cmd_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_back.Click
        ' Returns from the list without loading a row; the entry panel keeps its state.
        GroupBox3.Visible = False
        GroupBox2.Enabled = True
    End Sub
    Private Sub Show_record()
        Call OpenConnection()
        ' Finds the record by the name in column 1 of the current grid row, not by the hidden
        ' S_no; Save's duplicate check keeps names unique, so one row matches.
        Cmd = New Odbc.OdbcCommand("Select * from Item_Group_Creation where Item_Group ='" & QuoteHandler(Grid1.TextMatrix(Grid1.Row, 1)) & "'", Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            txt_itemgroup.Text = Reader("Item_Group") & ""
            txt_comments.Text = Reader("Comments")
            lbl_serial.Text = Reader("S_No")
            ' Setting Primary refills the parent list through the shared Reader, so Under is read
            ' before it.
            Dim Under As String = Reader("Under") & ""
            txt_primary.Text = Reader("Nature")
            txt_undergroup.Text = Under
        End If
        GroupBox3.Visible = False
        GroupBox1.Visible = True
        GroupBox2.Enabled = True
        GroupBox1.Enabled = True
        ' Adding = False and state 4 make the next Save update the row in lbl_serial and allow
        ' Delete.
        Adding = False
        Call button_setting(4)
        txt_itemgroup.Focus()
    End Sub
    Private Sub Grid1_DblClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grid1.DblClick
        ' Double-click and Enter both load the current grid row.
        Call Show_record()
    End Sub
    Private Sub Grid1_KeyDownEvent(ByVal sender As System.Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent) Handles Grid1.KeyDownEvent
        If e.keyCode = Keys.Enter Then
            Call Show_record()
        End If
    End Sub
    Private Sub Grid1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.Enter
    End Sub
    '------------------DELETE------------------------------------------------
    Private Sub Cmd_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_delete.Click
        ' Delete needs right 4 and a Yes answer.
        If User_Rights(4) = False Then Exit Sub
        If MsgBox("Are you want to delete ?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.Yes Then
            Call OpenConnection()
            ' The row is chosen by the S_no in lbl_serial, set by Show_record or by an insert.
            SQL = "Delete from Item_Group_Creation where S_no = " & Trim(lbl_serial.Text) & ""
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
            ' After deleting, the form goes to the cancelled state with cleared fields.
            Call Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs())
        End If
    End Sub
    '===================================PRINT======================================================================
    Private Sub cmd_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_print.Click
        Dim CBSE_Name As String = ""
        Dim CBSE_Address As String = ""
        Dim CBSE_sno As String = ""
        Dim CBSE_Nature As String = ""
        ' Printing needs right 5; Crpt_Form records this form's name before the report opens.
        If User_Rights(5) = False Then Exit Sub
        Crpt_Form = Me.Name
        Call OpenConnection()
        SQL = "Select * from Company_Creation"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' Only the first Company_Creation row is used; with none, name, id and address stay empty.
        ' Address parts are joined with spaces and trimmed at the ends: Street A, City B and the
        ' rest empty give "A  B", inner spaces kept.
        If Reader.Read Then
            CBSE_Name = Reader("Company_Name") & ""
            CBSE_sno = Reader("Company_id") & ""
            CBSE_Address = Reader("Street") & "" & " " & Reader("Street2") & "" & " " & Reader("City") & "" & " " & Reader("Zip_Code") & "" & " " & Reader("State") & " "
            CBSE_Address = Trim(CBSE_Address & " " & Reader("Country") & "")
        End If
        ' CBSE_Nature and the eight Dummy strings go in empty. Grid1 holds whatever the last
        ' listing loaded, or the header and one blank row from Grid1_Setting if no listing ran.
        Dim list As New CRDataSet
        Dim Dummy1 As String = ""
        Dim Dummy2 As String = ""
        Dim Dummy3 As String = ""
        Dim Dummy4 As String = ""
        Dim Dummy5 As String = ""
        Dim Dummy6 As String = ""
        Dim Dummy7 As String = ""
        Dim Dummy8 As String = ""
        
        
        Call FillDataSetCBSE(CBSE_Name, CBSE_Address, CBSE_sno, CBSE_Nature, Dummy1, Dummy2, Dummy3, _
        Dummy4, Dummy5, Dummy6, Dummy7, Dummy8, Grid1, list)
        ' The same list is bound to both binding sources of Frm_Reporter, which is then shown
        ' modally over this form.
        Frm_Reporter.MainTableBindingSource.DataSource = list
        Frm_Reporter.DetailTableBindingSource.DataSource = list
        Frm_Reporter.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Repeats the listing in Cmd_update_Click step for step, so a change to one belongs in both.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim st As Integer
        If User_Rights(2) = False Then Exit Sub
        Call OpenConnection()
        Cmd = New Odbc.OdbcCommand("Select * from Item_Group_Creation", Conn)
        Reader = Cmd.ExecuteReader
        st = 1
        Grid1.Rows = 1
        Do While Reader.Read()
            Grid1.Rows = Grid1.Rows + 1
            Grid1.TextMatrix(st, 0) = st
            Grid1.TextMatrix(st, 1) = Reader("Item_Group") & ""
            Grid1.TextMatrix(st, 2) = Reader("Nature") & ""
            Grid1.TextMatrix(st, 3) = Reader("Under") & ""
            Grid1.TextMatrix(st, 4) = Reader("S_no")

            st = st + 1
        Loop
        If Grid1.Rows = 1 Then
            MsgBox("No Records Found.", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
            Cmd_Add.Focus()
            Exit Sub
        End If
        Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs())
        GroupBox2.Enabled = False
        GroupBox3.Visible = True
        Grid1.Focus()
    End Sub
End Class
