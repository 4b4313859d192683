''' <summary>
''' Maintains bill sundry records in the Bill_Sundry_Master table: it adds, lists, edits and deletes
''' them through one entry panel and a list grid. Add clears the fields and sets Adding to True.
''' Cmd_update or Button1 fills Grid1 and shows it in GroupBox3. Double-clicking a row or pressing
''' Enter on it calls Show_Record, which loads that record, stores its S_no in lbl_serial and sets
''' Adding to False. Save then either inserts or updates based on Adding, and the update and delete
''' both target the S_no held in lbl_serial. Every query shares the form-wide SQL, Cmd, Reader and
''' Conn variables, and OpenConnection is called before each command.
''' </summary>
Public Class Frm_Tax
    ''' <summary>
    ''' Tells Cmd_Save_Click whether to insert or update. Load and Add set it to True and
    ''' Show_Record sets it to False; Cancel leaves it unchanged.
    ''' </summary>
    Dim Adding As Boolean
    Private Sub Cmd_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Add.Click
        ' Mode 1 enables only Save and Cancel, so the user must finish or abandon the new entry
        ' before listing or deleting.
        Call button_setting(1)
        Call Clear_all()
        Adding = True
        GroupBox1.Enabled = True
        txt_Bill_Sundry.Focus()
    End Sub
    Private Sub txt_Bill_Sundry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Bill_Sundry.KeyDown
        Call sendKeyss(e)
    End Sub
    Private Sub txt_Bill_Sundry_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Bill_Sundry.TextChanged

    End Sub
    Private Sub txt_Default_val_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Default_val.KeyDown
        Call sendKeyss(e)
    End Sub
    Private Sub txt_Default_val_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_Default_val.KeyPress
        Call Check_Numeric(txt_Default_val, e)
    End Sub
    Private Sub txt_Default_val_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Default_val.LostFocus
        ' Normalises the value with "#.00", so "5" becomes "5.00". An empty or zero entry becomes
        ' ".00" because the # placeholder drops the leading zero, and Val reads it back as 0.
        txt_Default_val.Text = Format(Val(txt_Default_val.Text), "#.00")
    End Sub
    Private Sub txt_Default_val_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Default_val.TextChanged

    End Sub
    Private Sub txt_nature_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_nature.KeyDown
        Call sendKeyss(e)
    End Sub
    Private Sub txt_nature_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_nature.SelectedIndexChanged

    End Sub
    Private Sub txt_Amount_type_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Amount_type.KeyDown
        Call sendKeyss(e)
    End Sub
    Private Sub txt_Amount_type_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_Amount_type.SelectedIndexChanged
        ' Only PERCENTAGE allows a percentage. For any other type the box is blanked, so Save
        ' writes Val("") = 0 into the Percentage column.
        If Trim(UCase(txt_Amount_type.Text)) = "PERCENTAGE" Then
            txt_per.Enabled = True
        Else
            txt_per.Text = ""
            txt_per.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Sets the button states for each mode: 1 is entering a new record, 2 is just after a save, 3
    ''' is idle after a cancel, and 4 is editing a loaded record, where Delete is available. Mode 5
    ''' matches 2 but keeps Delete off.
    ''' </summary>
    Sub button_setting(ByVal button_n0 As Integer)
        On Error GoTo Handler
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
Handler:
        MsgBox(Err.Description, , Err.Number)
    End Sub

    ''' <summary>
    ''' Runs every time the form is activated, so the nature list is rebuilt each time. Clear stops
    ''' the entries from piling up. The list holds the Account_NO of every Account_Creation row
    ''' under '15', followed by a fixed "Others" entry.
    ''' </summary>
    Private Sub Frm_Tax_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Call OpenConnection()
        SQL = "Select * from Account_Creation where under = '15'"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        txt_nature.Items.Clear()
        While Reader.Read
            txt_nature.Items.Add(Reader("Account_NO") & "")
        End While
        txt_nature.Items.Add("Others")
    End Sub

    Private Sub Frm_Tax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' When the list panel is open, Escape acts like Back and returns to the entry panel.
        ' Otherwise it closes the form.
        If e.KeyCode = Keys.Escape Then
            If GroupBox3.Visible = True Then
                Call cmd_back_Click(cmd_back, New System.EventArgs())
            Else
                Me.Close()
            End If
        End If
    End Sub

    Private Sub Frm_Tax_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Adding = True
        Call button_setting(1)
        ' Places the list panel at a fixed point so that it lies over the entry area when shown.
        GroupBox3.Location = New Point(2, 43)
        Call Grid1_Setting()
    End Sub

    Private Sub Cmd_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_exit.Click
        Me.Close()
    End Sub

    Private Sub cmd_back_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_back.Click
        GroupBox3.Visible = False
        GroupBox2.Enabled = True
        ' After leaving the list, the entry panel is reset through the same path as Cancel: mode
        ' 3, cleared fields and a disabled GroupBox1.
        Call Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs())
    End Sub

    Private Sub txt_comments_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_comments.KeyDown
        Call sendKeyss(e)
    End Sub

    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        Call button_setting(3)
        Call Clear_all()
        ' With GroupBox1 disabled and Save off in mode 3, no save can happen until Add or a grid
        ' selection enables entry again.
        GroupBox1.Enabled = False
        Cmd_Add.Focus()
    End Sub

    Private Sub Clear_all()
        ' Expects cmb_add to hold at least one item and txt_Amount_type at least two, because
        ' index 1 is the default amount type. Blanking lbl_serial makes Val(lbl_serial.Text) 0,
        ' which the duplicate check and insert path depend on.
        cmb_add.Text = cmb_add.Items(0)
        txt_Bill_Sundry.Text = ""
        txt_Default_val.Text = ""
        txt_nature.Text = ""
        txt_Amount_type.Text = txt_Amount_type.Items(1)
        txt_per.Text = ""
        txt_comments.Text = ""
        lbl_serial.Text = ""
    End Sub

    Private Sub Cmd_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_update.Click
        ' Listing needs right 2. When User_Rights(2) is False the handler does nothing.
        If User_Rights(2) = False Then
            Exit Sub
        End If
        Call OpenConnection()
        SQL = "Select * from Bill_Sundry_Master"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' Rows = 1 keeps only the header row, and each record read adds one row and fills row i.
        ' For example, three records give Rows = 4, with data in rows 1 to 3, numbered 1 to 3 in
        ' column 0 and their S_no in the hidden column 3.
        Grid1.Rows = 1
        Dim i As Integer = 1
        Do While Reader.Read
            Grid1.Rows = Grid1.Rows + 1
            Grid1.TextMatrix(i, 0) = i
            Grid1.TextMatrix(i, 1) = Reader("Sundry_name") & ""
            Grid1.TextMatrix(i, 2) = Reader("Nature") & ""
            Grid1.TextMatrix(i, 3) = Reader("S_no") & ""
            Grid1.TextMatrix(i, 4) = Reader("Amt_Type") & ""
            i = i + 1
        Loop
        ' Rows still equal to 1 means the query returned nothing, so the list panel stays hidden.
        If Grid1.Rows = 1 Then
            MsgBox("No Records Found.", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
            Cmd_Add.Focus()
            Exit Sub
        End If
        GroupBox3.Visible = True
        GroupBox2.Enabled = False
        Grid1.Focus()
    End Sub

    Private Sub txt_per_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_per.KeyDown
        Call sendKeyss(e)
    End Sub

    Private Sub txt_per_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_per.KeyPress
        Call Check_Numeric(txt_per, e)
    End Sub
    Private Sub txt_per_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_per.LostFocus
        ' Applies the same "#.00" normalisation as the default value.
        txt_per.Text = Format(Val(txt_per.Text), "#.00")
    End Sub
    Private Sub Cmd_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click
        Dim group_name As String = ""
        Dim m_no As Integer
        Dim account_type As String = ""
        ' The checks run in a fixed order (name, nature, type, amount type, percentage) and each
        ' one stops at the first empty field and focuses it.
        If Trim(txt_Bill_Sundry.Text) = "" Then
            MsgBox("Bill sundry name is required.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_Bill_Sundry.Focus()
            Exit Sub
        End If
        If Trim(txt_nature.Text) = "" Then
            MsgBox("Please select Nature of Bill Sundry.", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
            txt_nature.Focus()
            Exit Sub
        End If
        If Trim(cmb_add.Text) = "" Then
            MsgBox("Please Select Type.", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
            cmb_add.Focus()
            Exit Sub
        End If
        If Trim(txt_Amount_type.Text) = "" Then
            MsgBox("Please Select tax class.", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
            txt_Amount_type.Focus()
            Exit Sub
        End If
        ' For PERCENTAGE, this check and the next one reject 0 and anything above 100. For
        ' example, 0 and 100.5 are refused while 100 is accepted.
        If UCase(Trim(txt_Amount_type.Text)) = "PERCENTAGE" And Val(txt_per.Text) = 0 Then
            MsgBox("Please enter valid percentage value.", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
            txt_per.Focus()
            Exit Sub
        End If
        If UCase(Trim(txt_Amount_type.Text)) = "PERCENTAGE" And Val(txt_per.Text) > 100 Then
            MsgBox("Please enter valid percentage value.", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
            txt_per.Focus()
            Exit Sub
        End If
        Call OpenConnection()
        ' Looks for another record with the same name. When adding, lbl_serial is blank, so Val
        ' gives 0 and any existing row with the name counts. When editing, the record's own S_no
        ' is excluded, so keeping its name passes. Show_Record relies on names staying unique.
        SQL = "Select * from Bill_Sundry_Master where SunDry_name = '" & QuoteHandler(Trim(txt_Bill_Sundry.Text)) & "' and S_no <> " & Val(lbl_serial.Text) & ""
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read = True Then
            MsgBox("Bill Sundry already exist.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_Bill_Sundry.Focus()
            Exit Sub
        End If
        Call OpenConnection()
        ' Finds the Account_Group of the chosen nature account. If a row is found, Super_Group is
        ' stored as "Current Liabilities". For "Others", or any unmatched value, both group_name
        ' and account_type stay empty.
        SQL = "Select Account_Group from Account_Creation where Account_No = '" & QuoteHandler(txt_nature.Text) & "'"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read = True Then
            group_name = Reader("Account_Group") & ""
            account_type = "Current Liabilities"
        End If
        If Adding = True Then
            ' The right to add (1) is checked only after all validation and both lookups.
            If User_Rights(1) = False Then
                Exit Sub
            End If
            Call OpenConnection()
            ' The new key is the current maximum S_no plus one. For example, a maximum of 7 gives
            ' 8, and an empty table returns NULL, which becomes 0 and then gives 1.
            SQL = "Select max(S_no) as ver1 from Bill_Sundry_Master"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            If Reader.Read = True Then
                m_no = IIf(Reader.IsDBNull(0), 0, Reader.Item("ver1"))
            End If
            m_no = m_no + 1
            Cmd = Nothing
            Call OpenConnection()
            SQL = "Insert into Bill_Sundry_Master(S_no,Sundry_Name,Default_Value,Nature,Amount_Type,Percentage,Comments,Amt_Type,Group_Name,Super_Group) VALUES(" & m_no & ",'" & QuoteHandler(Trim(txt_Bill_Sundry.Text)) & "'," & Val(txt_Default_val.Text) & ",'" & QuoteHandler(txt_nature.Text) & "','" & QuoteHandler(txt_Amount_type.Text) & "'," & Val(txt_per.Text) & ",'" & QuoteHandler(txt_comments.Text) & "','" & QuoteHandler(Trim(cmb_add.Text)) & "','" & QuoteHandler(group_name) & "','" & QuoteHandler(account_type) & "')"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
            ' Keeps the new key on screen, so that Update or Delete, both enabled by mode 2, act
            ' on the row just inserted.
            lbl_serial.Text = CStr(m_no)
        Else
            ' Editing needs right 3. The update targets the record whose S_no was loaded into
            ' lbl_serial by Show_Record.
            If User_Rights(3) = False Then
                Exit Sub
            End If
            Call OpenConnection()
            SQL = "Update bill_Sundry_Master Set Sundry_name ='" & QuoteHandler(Trim(txt_Bill_Sundry.Text)) & "',Default_value =" & Val(txt_Default_val.Text) & ",Nature = '" & QuoteHandler(txt_nature.Text) & "',Amount_type ='" & QuoteHandler(txt_Amount_type.Text) & "',Percentage =" & Val(txt_per.Text) & ",Comments='" & QuoteHandler(txt_comments.Text) & "',Amt_type ='" & QuoteHandler(Trim(cmb_add.Text)) & "',Group_Name = '" & QuoteHandler(group_name) & "',Super_Group= '" & QuoteHandler(account_type) & "' where s_no =" & Val(lbl_serial.Text) & ""
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
        End If
        ' Mode 2 turns Save off and disables GroupBox1, so the saved values cannot be edited until
        ' Add or a grid selection.
        Call button_setting(2)
        GroupBox1.Enabled = False
        Cmd_Add.Focus()
    End Sub

    Private Sub Grid1_Setting()
        ' Column 3 holds the record's S_no and has width 0, so it stays hidden while the other
        ' four columns are shown. Rows = 2 leaves one blank data row under the header.
        With Grid1
            .Rows = 2
            .Cols = 5
            .TextMatrix(0, 0) = "S.No."
            .ColWidth(0) = 700
            .TextMatrix(0, 1) = "Bill Sundry"
            .ColWidth(1) = 5000
            .TextMatrix(0, 2) = "Nature"
            .ColWidth(2) = 2800
            .TextMatrix(0, 4) = "Type"
            .ColWidth(4) = 3000
            .TextMatrix(0, 3) = "ID"
            .ColWidth(3) = 0
        End With
    End Sub

    Private Sub Show_Record()
        Call OpenConnection()
        ' Fetches the record by the name in the selected row's column 1, not by the hidden S_no.
        ' If nothing matches, the fields keep their earlier values, but the method still switches
        ' to edit mode below.
        SQL = "Select * From Bill_Sundry_Master where Sundry_Name = '" & QuoteHandler(Grid1.TextMatrix(Grid1.Row, 1)) & "'"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read = True Then
            txt_Bill_Sundry.Text = Reader("Sundry_Name") & ""
            txt_Amount_type.Text = Reader("Amount_Type") & ""
            txt_nature.Text = Reader("Nature") & ""
            txt_per.Text = Format(Val(Reader("Percentage") & ""), "#.00")
            txt_comments.Text = Reader("Comments") & ""
            txt_Default_val.Text = Reader("Default_value") & ""
            cmb_add.Text = Reader("Amt_Type") & ""
            ' The loaded S_no becomes the key for the later Update and Delete statements.
            lbl_serial.Text = Reader("S_no")
        End If
        ' Puts the form into edit mode: Save now updates, the list closes, and mode 4 enables
        ' Save, Cancel and Delete.
        Adding = False
        GroupBox3.Visible = False
        GroupBox1.Enabled = True
        GroupBox2.Enabled = True
        Call button_setting(4)
        txt_Bill_Sundry.Focus()
    End Sub
    Private Sub Grid1_DblClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.DblClick
        Call Show_Record()
    End Sub

    Private Sub Grid1_KeyDownEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent) Handles Grid1.KeyDownEvent
        ' Key code 13 is Enter, which opens the selected row just as a double-click does.
        If e.keyCode = 13 Then
            Call Show_Record()
        End If
    End Sub

    Private Sub Cmd_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_delete.Click
        ' Deleting needs right 4 and a Yes answer. The row removed is the one whose S_no is in
        ' lbl_serial, after which the form resets the same way as Cancel.
        If User_Rights(4) = False Then
            Exit Sub
        End If
        If MsgBox("Are you want to Delete ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.Yes Then
            Call OpenConnection()
            SQL = "Delete from Bill_Sundry_Master where S_no =" & Val(lbl_serial.Text) & ""
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
            Call Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs())
        End If
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Printing needs right 5. The form and the grid's current contents are passed to
        ' Print_List.
        If User_Rights(5) = False Then
            Exit Sub
        End If
        Print_List(Me, Grid1)
    End Sub
    Private Sub cmb_add_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_add.KeyDown
        Call sendKeyss(e)
    End Sub
    Private Sub cmb_add_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_add.SelectedIndexChanged

    End Sub
    Private Sub Cmd_Print1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Repeats the Cmd_update listing step for step, including the right 2 check and the
        ' empty-result message.
        If User_Rights(2) = False Then
            Exit Sub
        End If
        Call OpenConnection()
        SQL = "Select * from Bill_Sundry_Master"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Grid1.Rows = 1
        Dim i As Integer = 1
        Do While Reader.Read
            Grid1.Rows = Grid1.Rows + 1
            Grid1.TextMatrix(i, 0) = i
            Grid1.TextMatrix(i, 1) = Reader("Sundry_name") & ""
            Grid1.TextMatrix(i, 2) = Reader("Nature") & ""
            Grid1.TextMatrix(i, 3) = Reader("S_no") & ""
            Grid1.TextMatrix(i, 4) = Reader("Amt_Type") & ""
            i = i + 1
        Loop
        If Grid1.Rows = 1 Then
            MsgBox("No Records Found.", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
            Cmd_Add.Focus()
            Exit Sub
        End If
        GroupBox3.Visible = True
        GroupBox2.Enabled = False
        Grid1.Focus()
    End Sub
End Class
