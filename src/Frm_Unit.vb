''' <summary>
''' Maintains the rows of the Unit_Creation table through ODBC: a unit is entered or edited in
''' GroupBox1, listed into Grid1 inside GroupBox3, and opened back from the grid for change or
''' deletion. The Adding flag decides whether Save inserts or updates, and lbl_serial carries the
''' S_no of the row being worked on between Show_Record, Save, Delete and the super-unit list query.
''' button_setting moves the five command buttons between numbered modes after each step. Database
''' access goes through the shared SQL, Cmd, Conn and Reader names, with OpenConnection called
''' before each query, and each action first checks a User_Rights index.
''' </summary>
Public Class Frm_Unit
    ''' <summary>
    ''' True makes Save insert a new row with the next S_no; False, set once a listed row is opened,
    ''' makes it update the row whose S_no is in lbl_serial.
    ''' </summary>
    Dim Adding As Boolean

    Private Sub Label3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub

    Private Sub Cmd_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_exit.Click
        Me.Close()
    End Sub

    Private Sub Frm_Unit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' KeyPreview lets the form see Escape first. It closes the list while the list is
            ' showing, and the form otherwise.
            If GroupBox3.Visible = True Then
                Call cmd_back_Click(cmd_back, New System.EventArgs)
            Else
                Me.Close()
            End If
        End If
    End Sub
   
    ''' <summary>
    ''' The form opens ready for a new unit, with Adding set and the buttons in entry mode 1.
    ''' </summary>
    Private Sub Frm_Unit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Adding = True
        'Next line is to insert and Set the column headings for grid
        Call grid1_setting()
        Call button_setting(1)
        ' GroupBox5 is placed over GroupBox4 so the single and compound fields swap in one spot as
        ' RadioButton1 changes.
        GroupBox3.Location = New Point(1, 54)
        GroupBox4.Location = New Point(90, 232)
        GroupBox5.Location = GroupBox4.Location
    End Sub
    ''' <summary>
    ''' Enables buttons by mode: 1 new entry (Save, Cancel), 2 after save (all but Save), 3 idle
    ''' after cancel (Add and list), 4 open record (Save, Cancel, Delete), 5 (Add, Cancel, list). A
    ''' number outside 1 to 5 leaves the buttons as they were.
    ''' </summary>
    Sub button_setting(ByVal button_n0 As Integer)
        On Error GoTo err1
        Select Case button_n0
            Case 1
                Cmd_Add.Enabled = False
                Cmd_Save.Enabled = True
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = False
                Cmd_delete.Enabled = False
            Case 2
                Cmd_Add.Enabled = True
                Cmd_Save.Enabled = False
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = True
                Cmd_delete.Enabled = True
            Case 3
                Cmd_Add.Enabled = True
                Cmd_Save.Enabled = False
                Cmd_Cancel.Enabled = False
                Cmd_update.Enabled = True
                Cmd_delete.Enabled = False
            Case 4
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
err1:
        MsgBox(Err.Description, , Err.Number)
    End Sub
    ''' <summary>
    ''' Leaves the list without opening a row: the entry fields are locked and the form falls back
    ''' to idle mode 3 through Cancel.
    ''' </summary>
    Private Sub cmd_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_back.Click
        GroupBox3.Visible = False
        GroupBox2.Enabled = True
        GroupBox1.Enabled = False
        Call Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs)
    End Sub
    Private Sub grid1_setting()
        With Grid1
            ' Row 0 is the header, so two rows leave one blank body row until a list is loaded;
            ' column 5 has width 0 so the S_no it holds stays hidden.
            .Rows = 2
            .Cols = 6
            .TextMatrix(0, 0) = "S.No."
            .ColWidth(0) = 600
            .TextMatrix(0, 1) = "Unit Name"
            .ColWidth(1) = 3000
            .TextMatrix(0, 2) = "Unit Abbreviation"
            .ColWidth(2) = 2000
            .TextMatrix(0, 3) = "Unit Type"
            .ColWidth(3) = 3000
            .TextMatrix(0, 4) = "Super Unit"
            .ColWidth(4) = 3000
            .TextMatrix(0, 5) = "ID"
            .ColWidth(5) = 0
        End With
    End Sub

    ''' <summary>
    ''' Drops the current entry and returns to idle mode 3 with the entry fields cleared and locked.
    ''' </summary>
    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        Call button_setting(3)
        Call Clear_all()
        GroupBox1.Enabled = False
        Cmd_Add.Focus()
    End Sub

    Private Sub Cmd_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click
        Dim Num As Integer
        Dim Unit_Type As String
        ' Checks run in order and stop at the first failure, focusing its field; the super-unit
        ' and rate checks apply only while GroupBox5 is showing, that is for a compound unit.
        If Trim(txt_unitname.Text) = "" Then
            MsgBox("Unit name is required.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_unitname.Focus()
        ElseIf Trim(txt_unitsymbol.Text) = "" Then
            MsgBox("Please enter unit Abbreviation. ", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_unitsymbol.Focus()
        ElseIf GroupBox5.Visible = True And cmb_primary.Text = "" Then
            MsgBox("Please select Super Unit. ", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            cmb_primary.Focus()
        ElseIf GroupBox5.Visible = True And Val(TextBox1.Text) <= 0 Then
            MsgBox("Please enter valid rate value.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            TextBox1.Focus()
        Else
            OpenConnection()
            ' Names must be unique apart from the row being edited: with lbl_serial at 4 the row
            ' with S_no 4 is skipped, while a new entry has an empty label, Val gives 0, and every
            ' row with a nonzero S_no is checked.
            SQL = "Select * from Unit_Creation where Unit_Name = ? and S_no <> " & Val(lbl_serial.Text) & ""
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            ' ODBC placeholders are positional, so parameters bind in the order they are added,
            ' not by their names; that order must match the question marks in the SQL.
            Cmd.Parameters.AddWithValue("@Unit_Name", Trim(txt_unitname.Text))
            Reader = Cmd.ExecuteReader
            If Reader.Read Then
                MsgBox("Unit already Exist.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                txt_unitname.Focus()
            Else
                Unit_Type = ""
                ' A single unit has no super unit or rate, so those fields are blanked and stored
                ' as empty and 0; a compound unit stores 0 decimal places.
                If RadioButton1.Checked = True Then
                    Unit_Type = "Single"

                    cmb_primary.Text = ""
                    TextBox1.Text = ""
                Else

                    Unit_Type = "Compound"
                    cmb_decimal_places.Text = 0
                End If
                If Adding = True Then
                    ' Rights are checked only after validation, so a refusal ends the save with
                    ' the type fields already adjusted above.
                    If User_Rights(1) = False Then Exit Sub
                    OpenConnection()
                    SQL = "Select max(s_no) as ver1 from Unit_Creation"
                    Cmd = New Odbc.OdbcCommand(SQL, Conn)
                    Reader = Cmd.ExecuteReader
                    ' An empty table gives a null max, taken as 0, so the first unit gets S_no 1;
                    ' with rows 1, 2 and 5 the next is 6.
                    If Reader.Read = True Then Num = IIf(Reader.IsDBNull(0) = True, 0, Reader.Item("ver1"))
                    Num = Num + 1
                    ' The new serial is kept in lbl_serial so a later Delete or update in mode 2
                    ' targets the row just inserted.
                    lbl_serial.Text = Num
                    OpenConnection()
                    ' Decimal places and rate go into the SQL text through Val, so they are always
                    ' numbers; the five text columns go in as parameters.
                    SQL = "insert into Unit_Creation(S_no,Unit_name,Unit_Symbol,Decimal_Place,Unit_Type,Super_unit,Per_unit,Description) values (" & Num & " ,?,?," & Val(cmb_decimal_places.Text) & ",?,?," & Val(TextBox1.Text) & ",?)"
                    Cmd = New Odbc.OdbcCommand(SQL, Conn)
                    Cmd.Parameters.AddWithValue("@Unit_name", Trim(txt_unitname.Text))
                    Cmd.Parameters.AddWithValue("@Unit_Symbol", Trim(txt_unitsymbol.Text))
                    Cmd.Parameters.AddWithValue("@Unit_Type", Unit_Type)
                    Cmd.Parameters.AddWithValue("@Super_unit", cmb_primary.Text)
                    Cmd.Parameters.AddWithValue("@Description", txt_comments.Text)
                    Reader = Cmd.ExecuteReader
                Else
                    If User_Rights(3) = False Then Exit Sub
                    OpenConnection()
                    SQL = "Update Unit_Creation set Unit_name = ?,Unit_Symbol = ?,Decimal_Place = " & Val(cmb_decimal_places.Text) & ",Unit_Type = ?,Super_Unit = ?,Per_unit =" & Val(TextBox1.Text) & ",Description = ? where s_no = " & Val(lbl_serial.Text) & ""
                    Cmd = New Odbc.OdbcCommand(SQL, Conn)
                    Cmd.Parameters.AddWithValue("@Unit_name", Trim(txt_unitname.Text))
                    Cmd.Parameters.AddWithValue("@Unit_Symbol", Trim(txt_unitsymbol.Text))
                    Cmd.Parameters.AddWithValue("@Unit_Type", Unit_Type)
                    Cmd.Parameters.AddWithValue("@Super_Unit", cmb_primary.Text)
                    Cmd.Parameters.AddWithValue("@Description", txt_comments.Text)
                    Reader = Cmd.ExecuteReader
                End If
                ' Mode 2 leaves Save off, so the same entry cannot be saved again until Add or an
                ' opened record turns it back on.
                Call button_setting(2)
                GroupBox1.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Resets the entry fields only; lbl_serial, the radio choice and Adding are left as they are.
    ''' </summary>
    Private Sub Clear_all()
        txt_unitname.Text = ""
        txt_unitsymbol.Text = ""
        cmb_decimal_places.Text = 0
        cmb_primary.Text = ""
        TextBox1.Text = ""
        txt_comments.Text = ""
    End Sub

    Private Sub txt_unitname_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_unitname.KeyDown
        Call sendKeyss(e)
    End Sub

    Private Sub txt_unitname_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_unitname.TextChanged

    End Sub

    Private Sub txt_unitsymbol_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_unitsymbol.KeyDown
        Call sendKeyss(e)
    End Sub

    Private Sub txt_unitsymbol_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_unitsymbol.TextChanged

    End Sub

    Private Sub cmb_decimal_places_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Call sendKeyss(e)
    End Sub

    Private Sub cmb_decimal_places_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub cmb_unit_type_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Call sendKeyss(e)
    End Sub

    Private Sub cmb_unit_type_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txt_comments_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_comments.KeyDown
        Call sendKeyss(e)
    End Sub

    Private Sub txt_comments_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_comments.TextChanged

    End Sub

    ''' <summary>
    ''' Loads every unit into Grid1 and shows the list; Button1 repeats the same steps under the
    ''' same right.
    ''' </summary>
    Private Sub Cmd_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_update.Click
        Dim i As Integer
        If User_Rights(2) = False Then Exit Sub
        OpenConnection()
        SQL = "Select * from Unit_Creation"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' Rows = 1 keeps only the header, and each row read adds one line, numbered from 1 in
        ' column 0 with its S_no in hidden column 5.
        Grid1.Rows = 1
        i = 1
        While Reader.Read
            Grid1.Rows = Grid1.Rows + 1
            Grid1.TextMatrix(i, 0) = i
            Grid1.TextMatrix(i, 1) = Reader.Item("Unit_name") & ""
            Grid1.TextMatrix(i, 2) = Reader.Item("Unit_Symbol") & ""
            Grid1.TextMatrix(i, 3) = Reader.Item("Unit_Type") & ""
            Grid1.TextMatrix(i, 4) = Reader.Item("Super_Unit") & ""
            Grid1.TextMatrix(i, 5) = Reader.Item("S_no") & ""
            i = i + 1
        End While
        ' Still one row means the table had no units, so the list stays hidden.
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
    ''' Starting a new unit: lbl_serial is cleared so Val gives 0 in the duplicate check and in the
    ''' super-unit list query.
    ''' </summary>
    Private Sub Cmd_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Add.Click
        Call Clear_all()
        Adding = True
        Call button_setting(1)
        RadioButton1.Checked = True
        GroupBox1.Enabled = True
        lbl_serial.Text = ""
        txt_unitname.Focus()
    End Sub

    Private Sub GroupBox5_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox5.Enter

    End Sub

    ''' <summary>
    ''' Runs when RadioButton1 is checked or unchecked; unchecked means compound. The super-unit
    ''' list holds only single units and leaves out the current S_no, so a unit cannot list itself,
    ''' and it is refilled each time compound is chosen.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked = True Then
            GroupBox4.Visible = True
            GroupBox5.Visible = False
        Else
            cmb_primary.Items.Clear()
            OpenConnection()
            SQL = "Select * from unit_Creation where unit_Type ='Single' and S_No<> " & Val(lbl_serial.Text) & ""
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            While Reader.Read
                cmb_primary.Items.Add(Reader.Item("Unit_Name") & "")
            End While
            GroupBox5.Visible = True
            GroupBox4.Visible = False
        End If
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged

    End Sub

    Private Sub RadioButton1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioButton1.KeyDown
        Call sendKeyss(e)
    End Sub

    Private Sub RadioButton2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioButton2.KeyDown
        Call sendKeyss(e)
    End Sub

    Private Sub cmb_primary_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_primary.KeyDown
        Call sendKeyss(e)
    End Sub

    Private Sub cmb_primary_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_primary.SelectedIndexChanged

    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        Call sendKeyss(e)
    End Sub

    Private Sub cmb_decimal_places_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_decimal_places.KeyDown
        Call sendKeyss(e)
    End Sub

    ''' <summary>
    ''' Deletes the row whose S_no is in lbl_serial once the user answers Yes, then clears the
    ''' fields.
    ''' </summary>
    Private Sub Cmd_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_delete.Click
        If User_Rights(4) = False Then Exit Sub
        If MsgBox("Are you want to delete ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.Yes Then
            OpenConnection()
            SQL = "Delete from Unit_Creation where s_no = " & Val(lbl_serial.Text) & ""
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
            Call Clear_all()
        End If
    End Sub

    ''' <summary>
    ''' Opens the highlighted grid row by the unit name in column 1, which Save keeps unique, rather
    ''' than by the hidden S_no.
    ''' </summary>
    Private Sub Show_Record()
        OpenConnection()
        SQL = "Select * from Unit_Creation where Unit_Name = ?"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Cmd.Parameters.AddWithValue("@Unit_Name", Grid1.TextMatrix(Grid1.Row, 1))
        Reader = Cmd.ExecuteReader
        If Reader.Read = True Then
            txt_unitname.Text = Reader.Item("Unit_name") & ""
            txt_unitsymbol.Text = Reader.Item("Unit_Symbol") & ""
            Dim Super_Unit As String = Reader.Item("Super_Unit") & ""
            cmb_decimal_places.Text = Reader.Item("Decimal_Place")
            TextBox1.Text = Reader.Item("Per_Unit")
            txt_comments.Text = Reader.Item("Description") & ""
            ' lbl_serial is set before the type is chosen so the compound list refill leaves this
            ' unit out of its own super-unit choices.
            lbl_serial.Text = Reader.Item("S_no")
            ' The type is set before the super unit text so that the list is already filled when
            ' the stored name is put into the drop-down. Choosing compound refills that list
            ' through the shared Reader, so the row is read before it.
            If UCase(Trim(Reader.Item("Unit_type") & "")) = "SINGLE" Then
                RadioButton1.Checked = True
            Else
                RadioButton2.Checked = True
            End If
            cmb_primary.Text = Super_Unit
        End If
        GroupBox3.Visible = False
        GroupBox1.Enabled = True
        GroupBox2.Enabled = True
        ' Adding goes False so the next Save updates this row, and mode 4 allows Save, Cancel and
        ' Delete.
        Adding = False
        Call button_setting(4)
        txt_unitname.Focus()
    End Sub

    Private Sub Grid1_DblClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.DblClick
        Call Show_Record()
    End Sub

    Private Sub Grid1_KeyDownEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent) Handles Grid1.KeyDownEvent
        ' Enter on the grid opens the highlighted row just as a double-click does.
        If e.keyCode = Keys.Enter Then Call Show_Record()
    End Sub

    Private Sub Grid1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.Enter

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Hands Grid1 as it stands to Print_List, so it holds whatever list was last loaded; right
        ' 5 is needed first.
        If User_Rights(5) = False Then Exit Sub
        Print_List(Me, Grid1)
    End Sub

    ''' <summary>
    ''' Same listing as Cmd_update_Click, also gated by right 2.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim i As Integer
        If User_Rights(2) = False Then Exit Sub
        OpenConnection()
        SQL = "Select * from Unit_Creation"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Grid1.Rows = 1
        i = 1
        While Reader.Read
            Grid1.Rows = Grid1.Rows + 1
            Grid1.TextMatrix(i, 0) = i
            Grid1.TextMatrix(i, 1) = Reader.Item("Unit_name") & ""
            Grid1.TextMatrix(i, 2) = Reader.Item("Unit_Symbol") & ""
            Grid1.TextMatrix(i, 3) = Reader.Item("Unit_Type") & ""
            Grid1.TextMatrix(i, 4) = Reader.Item("Super_Unit") & ""
            Grid1.TextMatrix(i, 5) = Reader.Item("S_no") & ""
            i = i + 1
        End While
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
