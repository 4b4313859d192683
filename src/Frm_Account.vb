Imports System.Data.Odbc
Public Class Frm_Account
    ''' <summary>
    ''' Tells Cmd_Save_Click whether to insert a new row or update the row whose serial is in
    ''' LBl_Serial. Load and Cmd_Add set it True, and show_Records sets it False once a row is
    ''' loaded for editing.
    ''' </summary>
    Dim Adding As Boolean
    ''button_setting(1)  For Onload
    ''button_setting(2)  For Cancel, Save
    ''button_setting(3)  For Add
    ''button_setting(4)  For Edit
    Private Sub Frm_Account_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' While the list is shown, Escape acts as the Back button; otherwise it closes the form.
        ' KeyPreview is on, so the form sees the key before the focused control.
        If e.KeyCode = Keys.Escape Then
            ' GroupBox3 holds the grid of existing groups, which Cmd_update_Click and
            ' Button2_Click bring up in place of GroupBox2.
            If GroupBox3.Visible = True Then
                Button1_Click(Button1, New System.EventArgs)
            Else
                Me.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The form opens ready to add a group. Save and Cancel are enabled, the grid headers are set,
    ''' Adding is True and the parent-group list is filled.
    ''' </summary>
    Private Sub Frm_Account_Group_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        button_setting(1)
        Grid1_setting()
        ' Moves the list panel to the form's left edge, five pixels above the top, so it sits in
        ' the same place whenever it is shown.
        GroupBox3.Location = New Point(0, -5)
        Adding = True
        OpenConnection()
        ' Groups whose Under value is 8 or 9 are not offered as parents. CheckBox1_CheckedChanged
        ' uses the same filter, so both fills give the same list.
        SQL = "Select * From Account_Group_Master where  Under not in (8,9)"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        txt_accounttype.Items.Clear()
        Do While Reader.Read
            txt_accounttype.Items.Add(Reader("Group_Name") & "")
        Loop
        ' Setting Sorted after the fill sorts the items now. The setting stays on, so later
        ' refills from CheckBox1_CheckedChanged also come out sorted.
        txt_accounttype.Sorted = True
    End Sub

    ''' <summary>
    ''' Sets the six command buttons to one of five fixed patterns, and any other number leaves them
    ''' as they are. In every pattern, Save and update are never enabled together. Pattern 5 differs
    ''' from pattern 3 only in leaving Cancel enabled.
    ''' </summary>
    Sub button_setting(ByVal button_n0 As Integer)
        On Error GoTo ErrHandler
        Select Case button_n0
            Case 1  'For Onload
                Cmd_Add.Enabled = False
                Cmd_Save.Enabled = True
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = False
                Cmd_delete.Enabled = False
                Cmd_Printc.Enabled = False
            Case 2 'For Cancel, Save
                Cmd_Add.Enabled = True
                Cmd_Save.Enabled = False
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = True
                Cmd_delete.Enabled = True
                Cmd_Printc.Enabled = True
            Case 3   'For Add
                Cmd_Add.Enabled = True
                Cmd_Save.Enabled = False
                Cmd_Cancel.Enabled = False
                Cmd_update.Enabled = True
                Cmd_delete.Enabled = False
                Cmd_Printc.Enabled = False
            Case 4   'For Edit
                Cmd_Add.Enabled = False
                Cmd_Save.Enabled = True
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = False
                Cmd_delete.Enabled = True
                Cmd_Printc.Enabled = False
            Case 5
                Cmd_Add.Enabled = True
                Cmd_Save.Enabled = False
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = True
                Cmd_delete.Enabled = False
                Cmd_Printc.Enabled = False
        End Select
        Exit Sub
ErrHandler:
        MsgBox(Err.Description, , Err.Number)
    End Sub

    ''' <summary>
    ''' Starts a new entry: it clears the fields, enables the entry frame and puts the form in add
    ''' mode.
    ''' </summary>
    Private Sub Cmd_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Add.Click
        Clear_all()
        button_setting(1)
        GroupBox1.Enabled = True
        Adding = True
        ' Setting the box True and then False raises a CheckedChanged that ends unchecked,
        ' whatever its state was before. This reloads and shows the parent list even when the box
        ' was already unchecked.
        CheckBox1.Checked = True
        CheckBox1.Checked = False
        Label5.Visible = True
        txt_accounttype.Visible = True
        txt_groupname.Focus()
    End Sub

    ''' <summary>
    ''' First the input is checked. Then Primary, Under and SuperID are worked out, and the row is
    ''' inserted or updated. A primary group gets fresh numbers one above the current maxima, so
    ''' with max(under)=12 and max(superid)=5 it gets Under 13 and SuperID 6. A sub-group copies
    ''' both numbers from the parent it names.
    ''' </summary>
    Private Sub Cmd_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click
        Dim SNo, Primary_super_ID As Integer
        Dim Var_Primary, Var_Under As String
        Primary_super_ID = 0
        Var_Primary = ""
        Var_Under = ""
        ' Serials 1 through 28 are refused, so editing serial 15 stops here while serial 30
        ' passes. A blank label gives Val 0, which passes; that is the state Clear_all leaves when
        ' adding.
        If Val(LBl_Serial.Text) <= 28 And Not (Val(LBl_Serial.Text) = 0) Then
            MsgBox("Predefined Account Group Can't Delete or Update.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            Exit Sub
        ElseIf Trim(txt_groupname.Text) = "" Then
            MsgBox("Group Name is Required.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_groupname.Focus()
            Exit Sub
        End If
        ' A parent is required only when the group is not marked primary.
        If CheckBox1.Checked = False Then
            If Trim(txt_accounttype.Text) = "" Then
                MsgBox("Please Select Account type.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                txt_accounttype.Focus()
                Exit Sub
            End If
        End If
        SNo = 0
        If CheckBox1.Checked = True Then
            Var_Primary = "Y"
            Var_Under = ""
            Primary_super_ID = 0
            OpenConnection()
            ' On an empty table both maxima are null. Appending "" and taking Val turns them into
            ' 0, so the first primary group gets Under 1 and SuperID 1.
            SQL = "select max(under) as ver1,max(superid) as ver2 from account_Group_master"
            Cmd = New OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            If Reader.Read Then
                Var_Under = Val(Reader("VER1") & "") + 1
                Primary_super_ID = Val(Reader("VER2") & "") + 1
            End If
            ' A group that is already primary keeps its own Under and SuperID on edit, since its
            ' sub-groups and accounts copied them.
            If Adding = False Then
                ' ODBC binds ? markers by position, so the parameter name passed next has no
                ' effect on matching.
                Cmd = New OdbcCommand("select Under,SuperID from Account_Group_Master where S_no = ? and Primary = 'Y'", Conn)
                Cmd.Parameters.AddWithValue("@S_no", Val(LBl_Serial.Text))
                Reader = Cmd.ExecuteReader
                If Reader.Read Then
                    Var_Under = Val(Reader("Under") & "")
                    Primary_super_ID = Val(Reader("SuperID") & "")
                End If
            End If
        Else
            Var_Primary = ""
            OpenConnection()
            ' The parent is found by its name. If no row matches, Var_Under stays "" and
            ' Primary_super_ID stays 0, and Val writes both as 0.
            SQL = "sELECT SuperID,Under as Var_Under FROM aCCOUNT_gROUP_mASTER WHERE Group_NAME = '" & QuoteHandler(txt_accounttype.Text) & "'"
            Cmd = New OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            If Reader.Read Then
                Var_Under = Val(Reader("Var_Under") & "")
                Primary_super_ID = Val(Reader("SUPERID") & "")
            End If
        End If
        If Adding = True Then
            ' The add right is checked only after the lookups above. When it fails, the method
            ' exits without saving or changing the buttons.
            If User_Rights(1) = False Then Exit Sub
            OpenConnection()
            ' Name uniqueness is checked only on the add path.
            Cmd = New OdbcCommand("Select * from Account_Group_Master where Group_Name = '" & QuoteHandler(txt_groupname.Text) & "'", Conn)
            Reader = Cmd.ExecuteReader
            If Reader.Read Then
                MsgBox("Group Name already exist.", 48, "Financial Accounting (Enterprise Edition)")
                txt_groupname.Focus()
                Exit Sub
            End If
            ' The new serial is one above the highest existing one; for example, a maximum of 41
            ' gives 42. IsDBNull covers an empty table, which gives serial 1.
            Cmd = New OdbcCommand("Select max(s_no) as ver1 from Account_Group_Master", Conn)
            Reader = Cmd.ExecuteReader
            Do While Reader.Read
                SNo = IIf(Reader.IsDBNull(0), 0, Reader("ver1"))
            Loop
            SNo = SNo + 1
            OpenConnection()
            ' Account_Type stores the parent's name as typed. UNDER and Superid store the numbers
            ' copied from that parent or newly allocated above.
            SQL = "insert into Account_Group_Master(S_no,Group_name,Account_Type,Comments,Primary,UNDER,Superid) values (" & SNo & " ,'" & QuoteHandler(Trim(txt_groupname.Text)) & "','" & QuoteHandler(Trim(txt_accounttype.Text)) & "','" & QuoteHandler(txt_comments.Text) & "','" & QuoteHandler(Var_Primary) & "'," & Val(Var_Under) & "," & Val(Primary_super_ID) & ")"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
            ' Showing the new serial lets Delete, which button_setting(2) enables next, act on the
            ' row just saved.
            LBl_Serial.Text = SNo
        Else
            If User_Rights(3) = False Then Exit Sub
            ' The update matches the row by the serial in the label, which show_Records filled
            ' when it switched Adding to False.
            SQL = "update Account_Group_Master set Group_name = '" & QuoteHandler(Trim(txt_groupname.Text)) & "',Account_Type='" & QuoteHandler(Trim(txt_accounttype.Text)) & "',Comments = '" & QuoteHandler(txt_comments.Text) & "',Primary= '" & QuoteHandler(Var_Primary) & "',UNDER= " & Val(Var_Under) & ",SUPERID=" & Val(Primary_super_ID) & " where S_no= " & Val(LBl_Serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
        End If
        ' Returns to viewing: Save is disabled and the entry frame is frozen until Add or a list
        ' pick.
        button_setting(2)
        GroupBox1.Enabled = False
        Cmd_Add.Focus()
    End Sub

    ''' <summary>
    ''' Clears the fields and freezes them. Pattern 3 leaves only Add and the list button usable.
    ''' </summary>
    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        Clear_all()
        button_setting(3)
        GroupBox1.Enabled = False
    End Sub

    ''' <summary>
    ''' This does not edit in place. It fills and shows the list, and a double-click or Enter on a
    ''' row then calls show_Records. Button2_Click runs the same steps, so a change here needs the
    ''' same change there.
    ''' </summary>
    Private Sub Cmd_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_update.Click
        If User_Rights(2) = False Then Exit Sub
        On Error GoTo ErrHandler
        Dim Sno As Integer
        button_setting(3)
        GroupBox2.Visible = False
        GroupBox3.Visible = True

        OpenConnection()
        Cmd = New OdbcCommand("Select * from Account_Group_Master order by S_no", Conn)
        Reader = Cmd.ExecuteReader
        Sno = 1
        ' This keeps only the header row; each record then adds one row. For example, three
        ' records give Rows=4 with data in rows 1 to 3.
        Grid1.Rows = 1
        Do While Reader.Read
            Grid1.Rows = Grid1.Rows + 1
            ' Column 0 gets a running count, not the serial. The serial goes into column 4, which
            ' Grid1_setting hides with zero width.
            Grid1.set_TextMatrix(Sno, 0, Sno)
            Grid1.set_TextMatrix(Sno, 1, Reader("Group_Name") & "")
            ' The parent column stays blank for primary groups.
            If Reader("Primary") & "" <> "Y" Then
                Grid1.set_TextMatrix(Sno, 3, Reader("Account_Type") & "")
            End If
            Grid1.set_TextMatrix(Sno, 5, Reader("Comments") & "")
            Grid1.set_TextMatrix(Sno, 4, Reader("S_No") & "")
            Grid1.set_TextMatrix(Sno, 2, Reader("Primary") & "")
            Sno = Sno + 1
        Loop
        Exit Sub
ErrHandler:
        MsgBox(Err.Description, MsgBoxStyle.Critical, Err.Number)
    End Sub

    Private Sub Cmd_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_delete.Click
        ' Rights are checked first. Unlike Save, a blank label is also refused here, because
        ' Val("") is 0 and 0 is within 28.
        If User_Rights(4) = False Then
            Exit Sub
        ElseIf Val(LBl_Serial.Text) <= 28 Then
            MsgBox("Predefined Account Group Can't Delete or Update.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            Exit Sub
        End If
        ' Style 36 asks Yes/No with a question icon, and 6 is the Yes result; any other answer
        ' leaves without deleting.
        If MsgBox("Are you sure want to delete ?", 36, "Financial Accounting (Enterprise Edition)") = 6 Then
            If Val(LBl_Serial.Text) <= 28 Then
                MsgBox("Predefined Account Group Can't Delete or Update.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                Exit Sub
            End If
            OpenConnection()
            SQL = "Delete from Account_Group_Master where S_no= " & Val(LBl_Serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
        Else
            Exit Sub
        End If
        Clear_all()
        ' Cancel is reused to clear the fields and reset the buttons after the delete.
        Call Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs)
    End Sub
    Private Sub Cmd_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_exit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Blanking LBl_Serial is what makes Val return 0, which Save treats as having no loaded
    ''' record.
    ''' </summary>
    Private Sub Clear_all()
        LBl_Serial.Text = ""
        txt_accounttype.Text = ""
        txt_comments.Text = ""
        txt_groupname.Text = ""
    End Sub

    Private Sub txt_groupname_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_groupname.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_accounttype_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_accounttype.KeyDown
        sendKeyss(e)
    End Sub
    Private Sub txt_comments_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_comments.KeyDown
        sendKeyss(e)
    End Sub

    ''' <summary>
    ''' Columns are: 0 the count, 1 the name, 2 the primary flag, 3 the parent, 4 the serial ID at
    ''' zero width, and 5 the description. The double-click and Enter handlers read the serial from
    ''' column 4. Two rows leave one blank data row until the list is loaded.
    ''' </summary>
    Private Sub Grid1_setting()
        With Grid1
            .Rows = 2
            .Cols = 6
            .set_TextMatrix(0, 0, "S. No.")
            .set_ColWidth(0, 600)
            .set_TextMatrix(0, 1, "Group Name")
            .set_ColWidth(1, 3000)
            .set_TextMatrix(0, 3, "Under Group")
            .set_ColWidth(3, 2800)
            .set_TextMatrix(0, 2, "Primary") : .set_ColWidth(2, 1000)
            .set_TextMatrix(0, 5, "Description")
            .set_ColWidth(5, 4000)
            .set_TextMatrix(0, 4, "ID") : .set_ColWidth(4, 0)
        End With
    End Sub

    ''' <summary>
    ''' Leaves the list without loading anything, and keeps whatever is in the fields.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        GroupBox2.Visible = True
        GroupBox3.Visible = False
    End Sub

    Private Sub Grid1_DblClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.DblClick
        ' The hidden ID cell of the current row is converted to Integer for show_Records.
        show_Records(Grid1.get_TextMatrix(Grid1.Row, 4))
    End Sub

    ''' <summary>
    ''' Loads one group by serial into the fields and switches to edit mode. If no row matches, the
    ''' fields keep their old text, but the form still enters edit mode with Adding False.
    ''' </summary>
    Private Sub show_Records(ByVal Record_id As Integer)
        OpenConnection()
        Cmd = New OdbcCommand("Select * from Account_Group_Master where S_no = " & QuoteHandler(Record_id) & "", Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            LBl_Serial.Text = Reader("S_No") & ""
            txt_groupname.Text = Reader("Group_Name") & ""
            txt_comments.Text = Reader("Comments") & ""
            ' The check box refills the parent list through the shared Reader, so the row is read
            ' before it, and the parent is chosen once the list is filled.
            Dim Account_Type As String = Reader("Account_Type") & ""
            ' Checking the box hides and empties the parent list. Unchecking it reloads the list,
            ' so the parent text set below has a list to match.
            If Reader("Primary") & "" = "Y" Then
                CheckBox1.Checked = True
            Else : CheckBox1.Checked = False
            End If
            txt_accounttype.Text = Account_Type
        End If
        GroupBox1.Enabled = True
        GroupBox2.Visible = True
        GroupBox3.Visible = False
        button_setting(4)
        txt_groupname.Focus()
        Adding = False
    End Sub

    Private Sub Grid1_KeyDownEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent) Handles Grid1.KeyDownEvent
        ' Key code 13 is Enter, which opens the selected row just as a double-click does.
        If e.keyCode = 13 Then
            show_Records(Grid1.get_TextMatrix(Grid1.Row, 4))
        End If
    End Sub

    Private Sub Grid1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.Enter
    End Sub

    ''' <summary>
    ''' The report header uses only the first Company_Creation row. Company_Code and both sets of
    ''' bank details are passed blank. Grid1 is passed too, so the report prints whatever rows the
    ''' list grid holds at that moment.
    ''' </summary>
    Private Sub cmd_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_Print.Click
        If User_Rights(5) = False Then Exit Sub
        Dim Company_Name, company_address, Company_ID, Company_Code As String
        Company_Name = ""
        company_address = ""
        Company_ID = ""
        Company_Code = ""
        ' Stores this form's name in the shared Crpt_Form before the report form opens.
        Crpt_Form = Me.Name
        OpenConnection()
        SQL = "Select * from Company_Creation"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader()
        If Reader.Read Then
            Company_Name = Reader("Company_Name") & ""
            Company_ID = Reader("Company_id") & ""
            ' The parts are joined with single spaces, and Trim strips only the outer ones. An
            ' empty middle part, such as Street2, leaves a double space inside the address.
            company_address = (Reader("Street") & "") & " " & (Reader("Street2") & "") & " " & (Reader("City") & "") & " " & Reader("Zip_Code") & "" & " " & Reader("State") & " "
            company_address = Trim(company_address & " " & Reader("Country") & "")
        End If
        Dim ReportData As New CRDataSet
        Dim Bank_Name_1 As String = ""
        Dim Branch_1 As String = ""
        Dim A_C_No_1 As String = ""
        Dim Bank_Add_1 As String = ""
        Dim Bank_Name_2 As String = ""
        Dim Branch_2 As String = ""
        Dim A_C_No_2 As String = ""
        Dim Bank_Add_2 As String = ""
        Call FillDataSetCBSE(Company_Name, company_address, Company_ID, Company_Code, Bank_Name_1, Branch_1, A_C_No_1, Bank_Add_1, Bank_Name_2, Branch_2, A_C_No_2, Bank_Add_2, Grid1, ReportData)

        ' Both binding sources get the same dataset, one for the header table and one for the
        ' detail rows.
        My.Forms.Frm_Reporter.MainTableBindingSource.DataSource = ReportData
        My.Forms.Frm_Reporter.DetailTableBindingSource.DataSource = ReportData

        ' With this form as owner, the report window is modal and the method waits until it
        ' closes.
        My.Forms.Frm_Reporter.ShowDialog(Me)
    End Sub

    Private Sub Printer_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles Printer.PrintPage
    End Sub

    Private Sub txt_accounttype_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_accounttype.SelectedIndexChanged
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Unchecked means a sub-group, so the parent list is reloaded and shown. Checked means
        ' primary, so the list is emptied and hidden, and Save takes its primary path without
        ' needing a parent.
        If CheckBox1.Checked = False Then
            OpenConnection()
            SQL = "Select Group_Name From Account_Group_Master where Under not in (8,9)"
            Cmd = New OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            txt_accounttype.Items.Clear()
            Do While Reader.Read
                txt_accounttype.Items.Add(Reader("Group_Name") & "")
            Loop
            Reader.Close()
            Label5.Visible = True
            txt_accounttype.Visible = True
        Else
            txt_accounttype.Items.Clear()
            Label5.Visible = False
            txt_accounttype.Visible = False
        End If
    End Sub

    Private Sub CheckBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBox1.KeyDown
        sendKeyss(e)
    End Sub

    ''' <summary>
    ''' Does the same as Cmd_update_Click: it checks the list right, sets pattern 3, swaps the
    ''' panels and refills the grid from all groups ordered by serial.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If User_Rights(2) = False Then Exit Sub
        On Error GoTo ErrHandler
        Dim Sno As Integer
        button_setting(3)
        GroupBox2.Visible = False
        GroupBox3.Visible = True

        OpenConnection()
        Cmd = New OdbcCommand("Select * from Account_Group_Master order by S_no", Conn)
        Reader = Cmd.ExecuteReader
        Sno = 1
        Grid1.Rows = 1
        ' Each record adds one grid row. Column 0 gets the running count and the hidden column 4
        ' gets the serial that show_Records needs.
        Do While Reader.Read
            Grid1.Rows = Grid1.Rows + 1
            Grid1.set_TextMatrix(Sno, 0, Sno)
            Grid1.set_TextMatrix(Sno, 1, Reader("Group_Name") & "")
            If Reader("Primary") & "" <> "Y" Then
                Grid1.set_TextMatrix(Sno, 3, Reader("Account_Type") & "")
            End If
            Grid1.set_TextMatrix(Sno, 5, Reader("Comments") & "")
            Grid1.set_TextMatrix(Sno, 4, Reader("S_No") & "")
            Grid1.set_TextMatrix(Sno, 2, Reader("Primary") & "")
            Sno = Sno + 1
        Loop
        Exit Sub
ErrHandler:
        MsgBox(Err.Description, MsgBoxStyle.Critical, Err.Number)
    End Sub
End Class
