' Maintains account records in the Account_Creation table through a single form that adds, edits,
' lists and deletes them. Add clears the inputs and sets Adding. Update fills Grid1 with every
' account, and a double-click or Enter on a row runs Show_Record, which loads that account and
' clears Adding. Save checks the inputs, then inserts or updates depending on Adding, and
' afterwards copies Under and Super_Group from the chosen group. The Adding flag and lbl_serial
' carry state from loading or adding through to saving, and button_setting keeps the command
' buttons in step with each mode.
Imports System.Data.Odbc
Public Class Frm_Accounts_l
    ''' <summary>
    ''' Picks insert or update in Cmd_Save_Click. Load and Cmd_Add_Click set it True, and
    ''' Show_Record sets it False, so a save edits whichever record was loaded last.
    ''' </summary>
    Dim Adding As Boolean

    ''' <summary>
    ''' Bound to txt_accountname in spite of its name. This handler and the other KeyDown handlers
    ''' below pass the key event on to sendKeyss.
    ''' </summary>
    Private Sub txt_groupname_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_accountname.KeyDown
        Call sendKeyss(e)
    End Sub
    Private Sub txt_accountno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_accountno.KeyDown
        Call sendKeyss(e)
    End Sub
    Private Sub txt_accountgroup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_accountgroup.KeyDown
        Call sendKeyss(e)
    End Sub
    Private Sub chk_status_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chk_status.KeyDown
        Call sendKeyss(e)
    End Sub
    Private Sub txt_openingbalance_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_openingbalance.KeyDown
        Call sendKeyss(e)
    End Sub
    Private Sub txt_openingbalance_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_openingbalance.LostFocus
        ' Val reads the leading number, so "12.5" shows as "12.50". Text such as "abc" gives 0,
        ' which "#.00" formats as ".00" because # drops the leading zero.
        txt_openingbalance.Text = Format(Val(txt_openingbalance.Text), "#.00")
    End Sub
    Private Sub txt_openingbalance_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_openingbalance.TextChanged

    End Sub
    Private Sub dtp_date_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtp_date.KeyDown
        Call sendKeyss(e)
    End Sub
    Private Sub dtp_date_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtp_date.ValueChanged

    End Sub
    Private Sub Cmd_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_exit.Click
        Me.Close()
    End Sub
    Private Sub Cmd_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Add.Click
        ' Mode 1 leaves only Save and Cancel enabled while a new record is typed.
        Call button_setting(1)
        Call clearall()
        ' An empty serial makes Val return 0 in the duplicate check on save, so the new name is
        ' compared against every stored row.
        lbl_serial.Text = ""
        Call OpenConnection()
        Me.GroupBox1.Enabled = True
        Adding = True
        txt_accountname.Focus()
    End Sub
    Private Sub clearall()

        txt_accountgroup.Text = ""
        txt_accountname.Text = ""
        txt_accountno.Text = ""
        txt_comments.Text = ""
        txt_openingbalance.Text = ""
        chk_status.Checked = False
        ' Resets the date to today without a time part.
        dtp_date.Value = Today.Date
        chk_status.Checked = False
    End Sub
    Private Sub Frm_Accounts_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

    End Sub
    ''' <summary>
    ''' KeyPreview is on, so the form sees Escape before the focused control. Escape leaves the
    ''' account list while it is showing, and closes the form otherwise.
    ''' </summary>
    Private Sub Frm_Accounts_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            If GroupBox3.Visible = True Then
                Call cmd_Back_Click(cmd_Back, New System.EventArgs)
            Else
                Me.Close()
            End If
        Else
        End If
    End Sub
   
    Private Sub Frm_Accounts_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Fills the group drop-down with every Group_Name in Account_Group_Master, using the alias
        ' ver1.
        Call OpenConnection()
        Call OpenConnection()
        Cmd = New OdbcCommand("Select Group_Name as ver1 from Account_Group_Master", Conn)
        Reader = Cmd.ExecuteReader
        Do While Reader.Read
            txt_accountgroup.Items.Add(Reader("Ver1"))
        Loop
        Call button_setting(1)
        ' Moves the list panel to the form's top-left corner so it covers the entry area when
        ' Update shows it.
        Me.GroupBox3.Location = New System.Drawing.Point(2, -2)
        Call Grid1_Setting()
        ' Starting in adding mode means a save made before any record is loaded inserts a new row.
        Adding = True

    End Sub
    ''' <summary>
    ''' Sets which buttons are enabled for each mode. 1 is adding, 2 is just saved, 3 is idle or
    ''' listing, 4 is editing a loaded record (Save, Cancel and Delete), and 5 enables Add, Cancel
    ''' and Update.
    ''' </summary>
    Sub button_setting(ByVal button_n0 As Integer)
        ' Any error while setting the buttons is shown in a message box instead of being raised.
        On Error GoTo errhdr
        Select Case button_n0
            Case 1
                Cmd_Add.Enabled = False
                Cmd_Save.Enabled = True
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = False
                Cmd_delete.Enabled = False
                Cmd_Print3.Enabled = False
            Case 2
                Cmd_Add.Enabled = True
                Cmd_Save.Enabled = False
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = True
                Cmd_delete.Enabled = True
                Cmd_Print3.Enabled = True
            Case 3
                Cmd_Add.Enabled = True
                Cmd_Save.Enabled = False
                Cmd_Cancel.Enabled = False
                Cmd_update.Enabled = True
                Cmd_delete.Enabled = False
                Cmd_Print3.Enabled = False

            Case 4
                Cmd_Add.Enabled = False
                Cmd_Save.Enabled = True
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = False
                Cmd_delete.Enabled = True
                Cmd_Print3.Enabled = False
            Case 5
                Cmd_Add.Enabled = True
                Cmd_Save.Enabled = False
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = True
                Cmd_delete.Enabled = False
                Cmd_Print3.Enabled = False

        End Select
        Exit Sub
errhdr:
        MsgBox(Err.Description, , Err.Number)
    End Sub
    Private Sub Cmd_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click
        Dim max_num As Integer
        ' The name is checked first, then the account number, and each failure puts focus back on
        ' the missing field.
        If Trim(txt_accountname.Text) = "" Then
            MsgBox("Account Name is Required.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_accountname.Focus()
        ElseIf Trim(txt_accountno.Text) = "" Then
            MsgBox("Please Select Account type.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_accountno.Focus()
        Else
            Call OpenConnection()
            ' Excludes the record's own serial, so an edit may keep its name. For example, editing
            ' S_no 7 looks only for other rows with the same name.
            Cmd = New OdbcCommand("Select * from Account_Creation where Account_Name = ? and S_no <> " & Val(Me.lbl_serial.Text) & " ", Conn)
            Cmd.Parameters.AddWithValue("@Account_Name", txt_accountname.Text)
            Reader = Cmd.ExecuteReader
            If Reader.Read = True Then
                MsgBox("Account Name already exist.", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
                txt_accountname.Focus()
            Else
                ' New serials are the current maximum plus one: a highest S_no of 41 gives 42, and
                ' an empty table returns DBNull, which becomes 0 and then 1.
                If Adding = True Then
                    Call OpenConnection()
                    Cmd = New OdbcCommand("Select max(s_no) as ver1 from Account_Creation", Conn)
                    Reader = Cmd.ExecuteReader
                    Dim i As Integer
                    i = 1
                    While (Reader.Read())
                        max_num = IIf(Reader.IsDBNull(0), 0, Reader.Item("ver1"))
                    End While
                    max_num = max_num + 1
                    ' Storing the new serial lets the Under/Super_Group update below find the row
                    ' just inserted.
                    lbl_serial.Text = max_num
                    Call OpenConnection()
                    ' The format string escapes the slashes, so they stay literal whatever the
                    ' culture's date separator is. Status holds Val of the check state, and
                    ' Show_Record treats any nonzero value as checked.
                    SQL = "insert into Account_Creation(S_no,Account_name,Account_no,Account_Group,Status,Opening_balance,dated,Comments) values (" & max_num & " ,?,?,?,'" & Val(chk_status.Checked) & "'," & Val(txt_openingbalance.Text) & ",'" & Format(dtp_date.Value, "MM\/dd\/yyyy HH:mm:ss") & "',? )"
                    Cmd = New OdbcCommand(SQL, Conn)
                    Cmd.Parameters.AddWithValue("@Account_name", Trim(txt_accountname.Text))
                    Cmd.Parameters.AddWithValue("@Account_no", Trim(txt_accountno.Text))
                    Cmd.Parameters.AddWithValue("@Account_Group", txt_accountgroup.Text)
                    Cmd.Parameters.AddWithValue("@Comments", txt_comments.Text)
                    Cmd.ExecuteReader()
                Else
                    ' The row is found by the serial that Show_Record put in lbl_serial, so
                    ' renaming an account still updates the same row.
                    SQL = "update Account_Creation set Account_name = ?,Account_No=?,Account_Group = ?,Status  = '" & Val(chk_status.Checked) & "',Opening_balance = " & Val(txt_openingbalance.Text) & ",dated = '" & Format(dtp_date.Value, "MM\/dd\/yyyy HH:mm:ss") & "',Comments = ? where S_no= " & Val(lbl_serial.Text) & ""
                    Cmd = New OdbcCommand(SQL, Conn)
                    Cmd.Parameters.AddWithValue("@Account_name", txt_accountname.Text)
                    Cmd.Parameters.AddWithValue("@Account_No", txt_accountno.Text)
                    Cmd.Parameters.AddWithValue("@Account_Group", txt_accountgroup.Text)
                    Cmd.Parameters.AddWithValue("@Comments", txt_comments.Text)
                    Cmd.ExecuteReader()
                End If
                ' The vouchers and books pick accounts by Under and Super_Group, so both are copied
                ' from the chosen group; a name that no group row holds leaves them empty.
                Cmd = New OdbcCommand("update Account_Creation set Under = (select Under from Account_Group_Master where Group_Name = ?),Super_Group = (select Superid from Account_Group_Master where Group_Name = ?) where S_no = ?", Conn)
                Cmd.Parameters.AddWithValue("@Under", txt_accountgroup.Text)
                Cmd.Parameters.AddWithValue("@Super_Group", txt_accountgroup.Text)
                Cmd.Parameters.AddWithValue("@S_no", Val(lbl_serial.Text))
                Cmd.ExecuteReader()
                ' After a save the inputs are locked and mode 2 enables Add, Update, Delete and
                ' Print.
                Call button_setting(2)
                Me.GroupBox1.Enabled = False
                Cmd_Add.Focus()
            End If
        End If
    End Sub
    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        ' Cancel clears and locks the inputs but leaves Adding as it was.
        Call button_setting(3)
        Call clearall()
        Me.GroupBox1.Enabled = False
    End Sub
    Private Sub txt_comments_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_comments.KeyDown
        Call sendKeyss(e)
    End Sub
    Private Sub txt_comments_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_comments.TextChanged

    End Sub
    ''' <summary>
    ''' Shows the list panel and disables GroupBox2 until Back or a row choice re-enables it.
    ''' </summary>
    Private Sub Cmd_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_update.Click
        Call button_setting(3)
        GroupBox3.Visible = True
        Me.GroupBox2.Enabled = False
        Call OpenConnection()
        Cmd = New OdbcCommand("Select * from Account_Creation", Conn)
        Reader = Cmd.ExecuteReader
        Dim i As Integer
        i = 1
        ' Keeps only the header row, and each record read adds one row. Column 0 numbers the rows
        ' from 1, and column 6 keeps the serial.
        Grid1.Rows = 1
        Do While (Reader.Read())
            Grid1.Rows = Grid1.Rows + 1
            Grid1.TextMatrix(i, 0) = i
            Grid1.TextMatrix(i, 1) = Reader.Item("Account_Name")
            Grid1.TextMatrix(i, 2) = Reader.Item("Account_No")
            Grid1.TextMatrix(i, 3) = Reader.Item("Account_Group")
            Grid1.TextMatrix(i, 4) = Reader.Item("Status")
            ' The list shows only the date part of Dated.
            Grid1.TextMatrix(i, 5) = Format(Reader.Item("Dated"), "MM/dd/yyyy")
            Grid1.TextMatrix(i, 6) = Reader.Item("S_no")
            i = i + 1
        Loop
    End Sub
    ''' <summary>
    ''' Lays out seven columns. Column 6 has zero width, so the serial stays hidden but readable.
    ''' </summary>
    Private Sub Grid1_Setting()
        With Grid1
            .Rows = 2
            .Cols = 7

            .TextMatrix(0, 0) = "S. No."
            .ColWidth(0) = 600

            .TextMatrix(0, 1) = "Account Name"
            .ColWidth(1) = 3000

            .TextMatrix(0, 2) = "Account No."
            .ColWidth(2) = 2500

            .TextMatrix(0, 3) = "Account Group"
            .ColWidth(3) = 3000

            .TextMatrix(0, 4) = "Status"
            .ColWidth(4) = 1000

            .TextMatrix(0, 5) = "Date"
            .ColWidth(5) = 1500

            .TextMatrix(0, 6) = "S_No"
            .ColWidth(6) = 0
        End With
    End Sub

    ''' <summary>
    ''' Also reached through Escape while the list is showing.
    ''' </summary>
    Private Sub cmd_Back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Back.Click
        Me.GroupBox2.Enabled = True
        GroupBox3.Visible = False
    End Sub
    ''' <summary>
    ''' Loads the account whose name is in the selected grid row, taking the first match, and
    ''' switches the form into edit mode.
    ''' </summary>
    Sub Show_Record()
        Call OpenConnection()
        Cmd = New OdbcCommand("Select * from Account_Creation where Account_Name = ?", Conn)
        Cmd.Parameters.AddWithValue("@Account_Name", Trim(Grid1.TextMatrix(Grid1.Row, 1)))
        Reader = Cmd.ExecuteReader
        ' Empties the list, which the next Update rebuilds from the table.
        Grid1.Rows = 1
        Dim i As Integer
        i = 1
        If (Reader.Read()) Then
            Grid1.Rows = Grid1.Rows + 1
            Grid1.TextMatrix(i, 0) = i
            txt_accountname.Text = Reader.Item("Account_Name")
            txt_accountno.Text = Reader.Item("Account_No")
            txt_accountgroup.Text = Reader.Item("Account_Group")
            ' Any nonzero Status ticks the box, so values written as -1 or 1 both read back as
            ' active.
            chk_status.Checked = IIf(Val(Reader.Item("Status")) = 0, False, True)
            txt_openingbalance.Text = Format(Val(Reader.Item("Opening_Balance")), "#.00")
            dtp_date.Value = Reader.Item("Dated")
            txt_comments.Text = Reader.Item("Comments")
            ' Keeps the serial for the WHERE clause of the update on the next save.
            lbl_serial.Text = Val(Reader.Item("S_no"))
            i = i + 1
        End If
        GroupBox1.Enabled = True
        GroupBox3.Visible = False
        Me.GroupBox2.Enabled = True
        Call button_setting(4)
        ' The next save updates this record instead of inserting a new one.
        Adding = False
        txt_accountname.Focus()
    End Sub
    Private Sub Grid1_DblClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.DblClick
        Call Show_Record()
    End Sub
    Private Sub Grid1_KeyDownEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent) Handles Grid1.KeyDownEvent
        ' Key code 13 is Enter, which opens the selected row just as a double-click does.
        If e.keyCode = 13 Then
            Call Show_Record()
        Else
        End If
    End Sub
    Private Sub Grid1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.Enter
    End Sub
    Private Sub Cmd_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_delete.Click
        ' Deletes by the name in the text box rather than by serial, then runs Cancel to clear the
        ' fields and reset the buttons.
        If MsgBox("Are you sure want to delete the record.", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.Yes Then
            Call OpenConnection()
            SQL = "Delete from Account_Creation where Account_Name = ?"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("@Account_Name", Trim(txt_accountname.Text))
            Cmd.ExecuteReader()
            Call Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs)
        End If
    End Sub
    Private Sub cmd_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Print.Click
        ' Passes this form and the list grid to Print_List.
        Print_List(Me, Grid1)
    End Sub
End Class
