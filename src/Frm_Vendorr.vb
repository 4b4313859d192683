''' <summary>
''' Maintains party accounts in Account_Creation, limited to account groups whose Under equals
''' Party_Under. Load and Add put the form in add mode, and each activation refills the group list.
''' Save checks the fields and rejects an account number held by another row. It takes Under and
''' Superid from the chosen group, stores the opening balance with a sign (negative for DEBIT),
''' inserts or replaces the account row, and writes its opening entry through Trans_Summery. Update
''' and Button3 fill Grid1 with matching accounts; choosing a row runs Show_Record, which loads it
''' for editing. Save, Delete and Trans_Summery all rely on the Adding flag and the S_no held in
''' lbl_serial.
''' </summary>
Public Class Frm_Vendorr
    ''' <summary>
    ''' True makes Save insert a new row under the next free S_no. False makes Save replace the row
    ''' whose S_no is in lbl_serial. Load and Cmd_Add set it to True; Show_Record sets it to False.
    ''' </summary>
    Dim Adding As Boolean
    ''' <summary>
    ''' The party this form makes, and the Under of the groups it offers and lists: Vendor over 21
    ''' (Purchase); Frm_Customer sets Customer over 11 (Sales A/c).
    ''' </summary>
    Protected Party As String = "Vendor", Party_Under As String = "21"

    Private Sub Cmd_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_exit.Click
        Me.Close()
    End Sub

    Private Sub txt_shipping_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_shipping.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub Frm_Customer_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Activated fires each time the form regains focus, so the group list is re-read every
        ' time, including after Frm_Account was used through Button2.
        OpenConnection()
        ' Account rows copy their group's Under value when saved. That is why accounts in these
        ' groups are the ones the Under = Party_Under listing shows.
        Cmd = New Odbc.OdbcCommand("Select GROUP_NAME from Account_GROUP_MASTER where Under = ?", Conn)
        Cmd.Parameters.AddWithValue("@Under", Party_Under)
        Reader = Cmd.ExecuteReader
        ' Clearing first stops repeated activations from piling up duplicate group names.
        txt_accountgroup.Items.Clear()
        Do While Reader.Read
            txt_accountgroup.Items.Add(Reader("Group_Name"))
        Loop
    End Sub

    Private Sub Frm_Customer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' When the account list panel is open, Escape only goes back from it, which also
            ' cancels the edit. The exit prompt appears only when the list is hidden.
            If GroupBox5.Visible = True Then
                cmb_back_Click(cmb_back, New System.EventArgs)
                Exit Sub
            End If
            If MsgBox("Are you want to exit ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Financial Accounting (Enterprise Edition) ") = MsgBoxResult.Yes Then
                Me.Close()
            End If
        End If
    End Sub

    Private Sub Frm_Customer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Grid1_Setting runs once here to lay out the grid columns. button_setting(1) together
        ' with Adding = True leaves the form ready for a new entry.
        OpenConnection()
        Grid1_Setting()
        button_setting(1)
        Adding = True
        dtp_date.Value = Get_Todays_date()
        ' Moves the list panel near the top of the form so it appears over the entry fields when
        ' shown.
        GroupBox5.Location = New System.Drawing.Point(0, 50)
        ' Items(0) throws if either combo has no items, so each needs at least one entry in the
        ' designer.
        CMB_Nature.Text = CMB_Nature.Items(0)
        ComboBox1.Text = ComboBox1.Items(0)
        ' The same currency symbol goes to all three amount labels.
        Label18.Text = Get_Currencty_Symbol()
        Label19.Text = Label18.Text
        Label20.Text = Label19.Text
    End Sub

    Private Sub txt_comments_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_comments.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_accountgroup_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_accountgroup.KeyDown
        ' The other fields pass every key to sendKeyss. Here only Enter is passed on, so the arrow
        ' keys still move through the group list.
        If e.KeyCode = Keys.Enter Then
            sendKeyss(e)
        End If
    End Sub

    Private Sub Cmd_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Add.Click
        Adding = True
        button_setting(1)
        ' Clear_All empties lbl_serial, so Val of it is 0 until Save assigns a new serial.
        Clear_All()
        GroupBox1.Enabled = True
        txt_accountgroup.Focus()
    End Sub
    ''' <summary>
    ''' Sets which action buttons are enabled for each form state: 1 new entry (Save, Cancel), 2
    ''' after a save (all but Save), 3 after a cancel (Add, Update), 4 a listed record opened for
    ''' editing (Save, Cancel, Delete), 5 Add, Cancel and Update. Any other number changes nothing.
    ''' </summary>
    Sub button_setting(ByVal button_n0 As Integer)
        On Error GoTo L0
        Select Case button_n0
            Case 1
                Cmd_Add.Enabled = False
                Cmd_Save.Enabled = True
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = False
                Cmd_delete.Enabled = False
            Case 2
                'save/cancel
                Cmd_Add.Enabled = True
                Cmd_Save.Enabled = False
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = True
                Cmd_delete.Enabled = True
            Case 3
                'cancel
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
L0:
        MsgBox(Err.Description, , Err.Number)
    End Sub

    Private Sub txt_groupname_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Customer_name.KeyDown
        sendKeyss(e)
    End Sub
    Private Sub txt_customer_id_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_customer_id.KeyDown
        sendKeyss(e)
    End Sub
    Private Sub txt_email_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub
    Private Sub txt_billing_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_billing.KeyDown
        sendKeyss(e)
    End Sub
    Private Sub txt_phone_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_phone.KeyDown
        sendKeyss(e)
    End Sub
    Private Sub txt_fax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_fax.KeyDown
        sendKeyss(e)
    End Sub
    Private Sub dtp_date_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtp_date.KeyDown
        sendKeyss(e)
    End Sub
    Private Sub chk_status_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chk_status.KeyDown
        sendKeyss(e)
    End Sub
    Private Sub txt_balance_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_balance.KeyDown
        sendKeyss(e)
    End Sub
    Private Sub txt_credit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_credit.KeyDown
        sendKeyss(e)
    End Sub

    ''' <summary>
    ''' Checks the fields, then the financial date, then the account number's uniqueness, before
    ''' anything is written. Any error raised later is shown in a message box through the handler at
    ''' the end.
    ''' </summary>
    Private Sub Cmd_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click
        On Error GoTo L0
        Dim Serial As Integer
        Dim OpeningBALANCE As Double
        Dim Groupid As String = ""
        Dim SuperGroup As String = ""
        Dim ACCOUNTTYPE As String = ""
        ' Checks run in order. The first empty or invalid field gets focus, and the save stops
        ' there.
        If Trim(txt_accountgroup.Text) = "" Then
            MsgBox("Please select Account Group.", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
            txt_accountgroup.Focus()
            Exit Sub
        ElseIf Trim(txt_Customer_name.Text) = "" Then
            MsgBox("Please enter " & Party & " name.", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
            txt_Customer_name.Focus()
            Exit Sub
        ElseIf Trim(txt_customer_id.Text) = "" Then
            MsgBox("Please enter Account Number.", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
            txt_customer_id.Focus()
            Exit Sub
        ElseIf ValidateEmail(txt_email.Text) = False Then
            MsgBox(EMsg, MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_email.Focus()
            Exit Sub
        End If

        ' Check_Financial_Date deals with telling the user itself; a False result only stops the
        ' save.
        If Check_Financial_Date(dtp_date.Value.Date) = False Then Exit Sub

        OpenConnection()
        ' Leaves out the row's own S_no, so an edited account can keep its number. For example,
        ' when editing S_no 7 with number V001, only another row holding V001 counts as a clash.
        ' When adding, lbl_serial is empty, so the exclusion is S_no <> 0.
        Cmd = New Odbc.OdbcCommand("Select * from Account_Creation where Account_No = '" & QuoteHandler(Trim(txt_customer_id.Text)) & "' and S_no <> " & Val(lbl_serial.Text) & "", Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            MsgBox("Account Number already exist.", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
            txt_customer_id.Focus()
            Exit Sub
        End If
        ' If no group matches the typed name, Groupid and SuperGroup stay empty strings and are
        ' saved that way.
        SQL = "Select Account_Type,under,superid From Account_Group_Master where Group_Name ='" & QuoteHandler(Trim(txt_accountgroup.Text)) & "'"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read = True Then
            ACCOUNTTYPE = Reader("Account_Type") & ""
            Groupid = Reader("Under") & ""
            SuperGroup = Reader("Superid") & ""
        End If
        ' Debit openings are stored as negative and all others as positive. For example, 500 with
        ' DEBIT is stored as -500, and the listing later shows it as "500 Dr.".
        If CMB_Nature.Text = "DEBIT" Then
            OpeningBALANCE = -Val(txt_balance.Text)
        Else
            OpeningBALANCE = Val(txt_balance.Text)
        End If
        If Adding = True Then
            If User_Rights(Enum1.Save) = False Then Exit Sub
            ' The next serial is the highest S_no plus one. For an empty table, MAX returns
            ' DBNull, which becomes 0, so the first serial is 1; if the highest is 41, the new one
            ' is 42.
            Cmd = New Odbc.OdbcCommand("Select max(s_no) as ver1 from Account_Creation", Conn)
            Reader = Cmd.ExecuteReader
            Dim da As Integer = 1
            While Reader.Read
                Serial = IIf(Reader.IsDBNull(0), 0, Reader("ver1"))
            End While
            Serial = Serial + 1
            ' The serial has to be in lbl_serial before the insert and before Trans_Summery,
            ' because both take it from there.
            lbl_serial.Text = Serial
            ' The date goes inside # delimiters as MM/dd/yyyy. The backslashes make Format write a
            ' literal slash whatever the system's date separator is. The under column gets the
            ' group's Under value, which is the value the listings filter on.
            SQL = "Insert into Account_Creation(S_no,Account_Group,Account_Name,Account_no,e_mail,billing_address,shiping_address,phone,fax,dated,Status,opening_Balance,Credit_limit,Comments,Super_Group,Nature,Closing_Balance,under,Cnature) values(" & Val(lbl_serial.Text) & ",'" & QuoteHandler(Trim(txt_accountgroup.Text)) & "','" & QuoteHandler(Trim(txt_Customer_name.Text)) & "','" & QuoteHandler(Trim(txt_customer_id.Text)) & "','" & QuoteHandler(Trim(txt_email.Text)) & "','" & QuoteHandler(txt_billing.Text) & "','" & QuoteHandler(txt_shipping.Text) & "','" & QuoteHandler(txt_phone.Text) & "','" & QuoteHandler(txt_fax.Text) & "',#" & Format(dtp_date.Value.Date, "MM\/dd\/yyyy") & "#,'" & Val(chk_status.Checked) & "'," & Val(OpeningBALANCE) & "," & Val(txt_credit.Text) & ",'" & QuoteHandler(txt_comments.Text) & "','" & QuoteHandler(SuperGroup) & "','" & QuoteHandler(UCase(CMB_Nature.Text)) & "'," & Val(CBALANCE.Text) & ",'" & QuoteHandler(Groupid) & "','" & QuoteHandler(ComboBox1.Text) & "')"

            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()

            ' The opening entry is written after the account row, keyed by the same serial.
            If Trans_Summery() = False Then
                Exit Sub
            End If
        Else
            If User_Rights(3) = False Then Exit Sub

            ' An edit removes the record's ACCOUNT CREATION summary entry and writes it again with
            ' the current values. Then it deletes the account row and inserts it again under the
            ' same S_no.
            SQL = "Delete from Summery_Record where ID  = " & Val(lbl_serial.Text) & " and Transaction_Type  = 'ACCOUNT CREATION'"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()

            If Trans_Summery() = False Then Exit Sub

            OpenConnection()
            SQL = "Delete from Account_Creation where S_NO = " & Val(lbl_serial.Text) & ""
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
            ' Keeping the old S_no means the summary entry, whose ID is this serial, still points
            ' to the account.
            Serial = Val(lbl_serial.Text)
            SQL = "Insert into Account_Creation(S_no,Account_Group,Account_Name,Account_no,e_mail,billing_address,shiping_address,phone,fax,dated,Status,opening_Balance,Credit_limit,Comments,Super_Group,Nature,Closing_Balance,under,Cnature) values(" & Serial & ",'" & QuoteHandler(Trim(txt_accountgroup.Text)) & "','" & QuoteHandler(Trim(txt_Customer_name.Text)) & "','" & QuoteHandler(Trim(txt_customer_id.Text)) & "','" & QuoteHandler(Trim(txt_email.Text)) & "','" & QuoteHandler(txt_billing.Text) & "','" & QuoteHandler(txt_shipping.Text) & "','" & QuoteHandler(txt_phone.Text) & "','" & QuoteHandler(txt_fax.Text) & "',#" & Format(dtp_date.Value.Date, "MM\/dd\/yyyy") & "#,'" & Val(chk_status.Checked) & "'," & Val(OpeningBALANCE) & "," & Val(txt_credit.Text) & ",'" & QuoteHandler(txt_comments.Text) & "','" & SuperGroup & "','" & UCase(CMB_Nature.Text) & "'," & Val(CBALANCE.Text) & ",'" & QuoteHandler(Groupid) & "','" & QuoteHandler(ComboBox1.Text) & "')"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()

        End If
        ' After a save, the fields are locked and the buttons switch to the after-save state.
        button_setting(2)

        GroupBox1.Enabled = False
        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, Err.Number)
    End Sub
    ''' <summary>
    ''' Empties every entry field and sets both combos back to their first item.
    ''' </summary>
    Private Sub Clear_All()
        lbl_serial.Text = ""
        txt_accountgroup.Text = ""
        txt_Customer_name.Text = ""
        txt_customer_id.Text = ""
        txt_email.Text = ""
        txt_billing.Text = ""
        txt_shipping.Text = ""
        txt_phone.Text = ""
        txt_fax.Text = ""
        ' Show_Record may have fixed MinDate and MaxDate to a frozen date. Widening the range
        ' first allows today's date to be set without going out of range.
        dtp_date.MaxDate = New Date(9998, 12, 31)
        dtp_date.MinDate = New Date(1753, 1, 1)
        dtp_date.Text = Today.Date
        txt_comments.Text = ""
        txt_balance.Text = ""
        txt_credit.Text = ""
        CBALANCE.Text = ""
        CMB_Nature.Text = CMB_Nature.Items(0)
        ComboBox1.Text = ComboBox1.Items(0)
        chk_status.Checked = False
    End Sub

    Private Sub txt_accountgroup_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_accountgroup.KeyPress
    End Sub

    ''' <summary>
    ''' Looks for an account whose Account_No equals the selected group text. If one is found, its
    ''' name replaces the party name, and the last matching row wins. If none is found, the name is
    ''' left as it was.
    ''' </summary>
    Private Sub txt_accountgroup_SelectedIndexChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_accountgroup.SelectedIndexChanged
        OpenConnection()
        Cmd = New Odbc.OdbcCommand("Select Account_Name from Account_Creation where Account_No = '" & QuoteHandler(Trim(txt_accountgroup.Text)) & "'", Conn)
        Reader = Cmd.ExecuteReader
        While Reader.Read
            txt_Customer_name.Text = ""
            txt_Customer_name.Text = Reader("Account_Name")
        End While
    End Sub

    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        ' Cancel clears the fields, locks them and keeps Add and Update available.
        Clear_All()
        button_setting(3)
        GroupBox1.Enabled = False
    End Sub
    Private Sub txt_balance_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_balance.KeyPress
        ' Check_Numeric filters the keys typed into the balance box.
        Check_Numeric(txt_balance, e)
    End Sub
    Private Sub txt_balance_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_balance.LostFocus
        On Error GoTo L0
        ' Val turns blank or non-numeric text into 0 before it is formatted with Currformat.
        txt_balance.Text = Format(Val(txt_balance.Text), Currformat)
        Exit Sub
L0:
        MsgBox(Err.Description, , "Financial Accounting (Enterprise Edition)")
    End Sub
    Private Sub txt_credit_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_credit.KeyPress
        Check_Numeric(txt_credit, e)
    End Sub

    Private Sub txt_credit_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_credit.LostFocus
        On Error GoTo L0
        ' The credit limit is reformatted in the same way when the box loses focus.
        txt_credit.Text = Format(Val(txt_credit.Text), Currformat)
        Exit Sub
L0:
        MsgBox(Err.Description, , "Financial Accounting (Enterprise Edition)")
    End Sub

    ''' <summary>
    ''' Lists every account whose Under equals Party_Under in Grid1. The list panel then covers the
    ''' entry fields, and the user picks a row from it.
    ''' </summary>
    Private Sub Cmd_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_update.Click
        If Not User_Rights(Enum1.Update) Then Exit Sub
        OpenConnection()
        Cmd = New Odbc.OdbcCommand("Select * from Account_Creation where Under = ?", Conn)
        Cmd.Parameters.AddWithValue("@Under", Party_Under)
        Reader = Cmd.ExecuteReader
        ' Setting Rows to 1 keeps only the header row. Each record then adds one row, and da is
        ' both the row's index and the S.No. it shows.
        Grid1.Rows = 1
        Dim da As Integer = 1
        While Reader.Read
            Grid1.Rows += 1
            Grid1.TextMatrix(da, 0) = da
            Grid1.TextMatrix(da, 1) = Reader("Account_no") & ""
            Grid1.TextMatrix(da, 2) = Reader("Account_Name") & ""
            Grid1.TextMatrix(da, 3) = Reader("Account_Group") & ""
            ' Column 4 is hidden, since its width is 0. It holds the S_No that Show_Record uses to
            ' load the row.
            Grid1.TextMatrix(da, 4) = Reader("S_No") & ""
            ' The sign of the opening balance chooses the side, and the amount is shown without
            ' its sign. For example, -500 shows as "500 Dr." and 250 as "250 Cr.". The closing
            ' balance is stored unsigned, so its side comes from Cnature.
            If Val(Reader("Opening_Balance") & "") < 0 Then
                Grid1.TextMatrix(da, 5) = Math.Abs(Val(Reader("Opening_Balance") & "")) & " Dr."
            Else
                Grid1.TextMatrix(da, 5) = Val(Reader("Opening_Balance") & "") & " Cr."
            End If
            If Reader("Cnature") = "DEBIT" Then
                Grid1.TextMatrix(da, 6) = Reader("Closing_Balance") & "" & " Dr."
            Else
                Grid1.TextMatrix(da, 6) = Reader("Closing_Balance") & "" & " Cr."
            End If
            da = da + 1
        End While
        ' If Rows is still 1, nothing was added after the header.
        If Grid1.Rows = 1 Then
            MsgBox("No Records Found.", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
            Cmd_Add.Focus()
        Else
            ' GroupBox2 is disabled while the list is open, and cmb_back or Show_Record enables it
            ' again.
            GroupBox2.Enabled = False
            GroupBox5.Visible = True
            Grid1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Sets up the seven grid columns. The name header uses Party, and the ID column has width 0 so
    ''' it is hidden but can still be read.
    ''' </summary>
    Private Sub Grid1_Setting()
        With Grid1
            .Rows = 5
            .Cols = 7
            .TextMatrix(0, 0) = "S.No."
            .ColWidth(0) = 700
            .TextMatrix(0, 1) = "Account Number"
            .ColWidth(1) = 2000
            .TextMatrix(0, 2) = Party & " Name"
            .ColWidth(2) = 2500
            .TextMatrix(0, 3) = "Account Group"
            .ColWidth(3) = 2000
            .TextMatrix(0, 4) = "ID"
            .ColWidth(4) = 0
            .TextMatrix(0, 5) = "Opening Balance"
            .ColWidth(5) = 1800
            .TextMatrix(0, 6) = "Closing Balance"
            .ColWidth(6) = 1800
        End With
    End Sub

    Private Sub cmb_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_back.Click
        GroupBox5.Visible = False
        GroupBox2.Enabled = True
        ' Going back from the list also cancels, so the fields are cleared and locked.
        Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs)
    End Sub

    Private Sub Grid1_DblClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.DblClick
        If Show_Record() = False Then
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Loads the account whose S_No is in the hidden column of the current grid row and switches
    ''' the form to edit mode. If no row matches, the fields stay as they were, but the form still
    ''' switches mode. It returns True once it reaches the end.
    ''' </summary>
    Private Function Show_Record() As Boolean
        Show_Record = False
        OpenConnection()
        Cmd = New Odbc.OdbcCommand("Select * from Account_Creation where S_No= " & Val(Grid1.TextMatrix(Grid1.Row, 4)) & "", Conn)
        Reader = Cmd.ExecuteReader
        Dim da As Integer = 1
        If Reader.Read Then
            lbl_serial.Text = Reader("S_no") & ""
            txt_accountgroup.Text = Reader("Account_Group") & ""
            txt_Customer_name.Text = Reader("Account_Name") & ""
            txt_customer_id.Text = Reader("Account_No") & ""
            txt_email.Text = Reader("e_mail") & ""
            txt_billing.Text = Reader("Billing_address") & ""
            txt_shipping.Text = Reader("Shiping_Address") & ""
            txt_phone.Text = Reader("Phone") & ""
            txt_fax.Text = Reader("Fax") & ""
            ' The date limits are widened before the stored date is assigned. A value outside
            ' MinDate or MaxDate would make the picker throw.
            dtp_date.MaxDate = New Date(9998, 12, 31)
            dtp_date.MinDate = New Date(1753, 1, 1)
            dtp_date.Value = Reader("Dated")
            ' Both balances are shown as amounts without a sign. The side is shown separately by
            ' CMB_Nature and ComboBox1, and Save adds the sign back from CMB_Nature.
            txt_balance.Text = Format(Math.Abs(Val(Reader("Opening_Balance") & "")), Currformat)
            txt_credit.Text = Format(Val(Reader("Credit_limit") & ""), Currformat)
            txt_comments.Text = Format(Reader("Comments") & "", "")
            CMB_Nature.Text = Reader("Nature") & ""
            CBALANCE.Text = Format(Math.Abs(Val(Reader("Closing_Balance") & "")), Currformat)
            ComboBox1.Text = Reader("CNature") & ""
            ' Any non-zero stored status ticks the box; blank or zero leaves it clear.
            chk_status.Checked = Val(Reader("Status") & "") <> 0
            da = da + 1
        End If
        GroupBox2.Enabled = True
        GroupBox5.Visible = False
        GroupBox1.Enabled = True
        txt_accountgroup.Focus()
        button_setting(4)
        ' From here on, Save replaces this record instead of adding a new one.
        Adding = False
        ' When Check_Freez returns False, the picker's range is narrowed to the stored date
        ' itself, so the date cannot be changed. Otherwise the full range is allowed again.
        If Check_Freez(dtp_date.Value.Date) = False Then
            dtp_date.MaxDate = dtp_date.Value.Date
            dtp_date.MinDate = dtp_date.Value.Date
        Else
            dtp_date.MaxDate = New Date(9998, 12, 31)
            dtp_date.MinDate = New Date(1753, 1, 1)
        End If
        Show_Record = True
    End Function

    Private Sub Grid1_KeyDownEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent) Handles Grid1.KeyDownEvent
        ' Pressing Enter on the grid opens the current row, just as a double-click does.
        If e.keyCode = Keys.Enter Then
            If Show_Record() = False Then Exit Sub
        End If
    End Sub

    Private Sub txt_email_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_email.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub Cmd_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_delete.Click
        ' Deleting needs the delete right and a Yes answer to the prompt.
        If Not User_Rights(Enum1.Delete) Then Exit Sub
        If MsgBox("Are you sure want to Delete ?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.Yes Then
            OpenConnection()
            ' Any summary entry for this account number other than its ACCOUNT CREATION one blocks
            ' the delete.
            SQL = "Select * from Summery_Record where Party_Code = '" & QuoteHandler(Trim(txt_customer_id.Text)) & "' and Transaction_Type <> 'ACCOUNT CREATION'"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            If Reader.Read = True Then
                MsgBox("Account in use.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                Exit Sub
            End If
            OpenConnection()
            ' Removes the account row first and then its opening summary entry, both found by the
            ' serial in lbl_serial. Cancel then clears the form.
            SQL = "Delete from Account_Creation where S_no = " & Val(lbl_serial.Text) & ""
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()

            OpenConnection()
            SQL = "Delete from Summery_Record where ID  = " & Val(lbl_serial.Text) & " and Transaction_Type = 'ACCOUNT CREATION'"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()

            Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs)
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Builds a report from the company details and the rows currently in Grid1, then shows it
        ' in Frm_Reporter.
        If Not User_Rights(Enum1.Print) Then Exit Sub
        Dim R_str(,) As String
        Dim compname, Address, Cid, phone As String
        compname = ""
        Address = ""
        Cid = ""
        phone = ""
        Crpt_Form = Me.Name
        OpenConnection()
        SQL = "Select * from Company_Creation"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' Only the first Company_Creation row is read. The address joins the street, city, zip,
        ' state and country parts with spaces and trims the ends.
        If Reader.Read Then
            compname = Reader("Company_Name") & ""
            Cid = Reader("Company_id") & ""
            Address = Reader("Street") & ""
            Address = Trim(Address & " " & Reader("Street2") & "" & " " & Reader("City") & "" & " " & Reader("Zip_Code") & "" & " " & Reader("State") & "" & " " & Reader("Country") & "")
        End If
        ' R_str has room for up to 14 columns but holds only grid columns 1 to 6. The detail slots
        ' from 7 to 12 are therefore passed as Nothing.
        ReDim R_str(Grid1.Rows, 14)
        Dim ds As New CRDataSet
        Dim dt As New CRDataSet
        ' Constraints are turned off while the rows are added and turned on again before the data
        ' set is bound to the report.
        dt.EnforceConstraints = False
        dt.MainTable.AddMainTableRow(1, compname, Address, Cid, phone, "", "", "", "", "", "", "", "", "", "")
        ' Row 0 is the header, so copying starts at row 1 and column 0 is skipped.
        For j As Integer = 1 To Grid1.Rows - 1
            For k As Integer = 1 To Grid1.Cols - 1
                R_str(j, k) = Grid1.TextMatrix(j, k)
            Next
        Next

        Dim i As Integer
        For i = 1 To Grid1.Rows - 1
            Dim x As String = i
            ' The detail row number matches the grid row index, written as text.
            dt.DetailTable.AddDetailTableRow(x, R_str(i, 1), R_str(i, 2), R_str(i, 3), R_str(i, 4), R_str(i, 5), R_str(i, 6), R_str(i, 7), R_str(i, 8), R_str(i, 9), R_str(i, 10), R_str(i, 11), R_str(i, 12))
        Next
        dt.EnforceConstraints = True
        Frm_Reporter.MainTableBindingSource.DataSource = dt
        Frm_Reporter.DetailTableBindingSource.DataSource = dt
        Frm_Reporter.ShowDialog(Me)
    End Sub
    ''' <summary>
    ''' Works out the group's Under and Superid and the signed opening balance again, the same way
    ''' Save does. It then records an OPENING entry of type ACCOUNT CREATION whose ID is the
    ''' account's serial. The edit branch of Save and Cmd_delete remove exactly that ID and type
    ''' pair.
    ''' </summary>
    Private Function Trans_Summery() As Boolean
        Trans_Summery = False
        Dim Groupid As String
        Dim SuperGroup As String
        Dim OpeningBALANCE As Double
        Groupid = ""
        SuperGroup = ""
        OpenConnection()
        SQL = "Select Account_TYPE,Superid,under From Account_Group_Master where Group_Name  = '" & QuoteHandler(Trim(txt_accountgroup.Text)) & "'"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read = True Then
            SuperGroup = Reader("superid") & ""
            Groupid = Reader("Under") & ""
        End If
        If CMB_Nature.Text = "DEBIT" Then
            OpeningBALANCE = -Val(txt_balance.Text)
        Else
            OpeningBALANCE = Val(txt_balance.Text)
        End If
        Call Summery_Saving(lbl_serial.Text, dtp_date.Value.Date, Trim(txt_customer_id.Text), txt_Customer_name.Text, "OPENING", lbl_serial.Text, "ACCOUNT CREATION", Val(OpeningBALANCE), txt_accountgroup.Text, SuperGroup, Groupid, txt_comments.Text)
        Trans_Summery = True
    End Function

    Private Sub ComboBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

    End Sub

  
    Private Sub txt_balance_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_balance.TextChanged

    End Sub

    
    Private Sub CBALANCE_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CBALANCE.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub CBALANCE_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles CBALANCE.KeyPress
        ' Check_Numeric filters the keys typed into the closing balance box, as it does for the
        ' other amount boxes.
        Check_Numeric(CBALANCE, e)
    End Sub

    Private Sub CBALANCE_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBALANCE.LostFocus
        On Error GoTo L0
        ' The closing balance is reformatted on leaving the box, and blank text becomes 0.
        CBALANCE.Text = Format(Val(CBALANCE.Text), Currformat)
        Exit Sub
L0:
        MsgBox(Err.Description, , "Financial Accounting (Enterprise Edition)")
    End Sub

    Private Sub CBALANCE_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBALANCE.TextChanged

    End Sub

    Private Sub txt_credit_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_credit.TextChanged

    End Sub

    Private Sub CMB_Nature_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CMB_Nature.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub CMB_Nature_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMB_Nature.SelectedIndexChanged

    End Sub

    Private Sub Grid1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.Enter

    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Opens Frm_Account inside the MDI parent. Coming back to this form fires Activated, which
        ' reloads the group list.
        Frm_Account.MdiParent = MDI
        Frm_Account.Show()
        Frm_Account.Refresh()
    End Sub

    ''' <summary>
    ''' Fills the list in the same way as Cmd_update, with the same update-right check and the same
    ''' Under filter.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        If Not User_Rights(Enum1.Update) Then Exit Sub
        OpenConnection()
        Cmd = New Odbc.OdbcCommand("Select * from Account_Creation where Under = ?", Conn)
        Cmd.Parameters.AddWithValue("@Under", Party_Under)
        Reader = Cmd.ExecuteReader
        Grid1.Rows = 1
        Dim da As Integer = 1
        While Reader.Read
            Grid1.Rows += 1
            Grid1.TextMatrix(da, 0) = da
            Grid1.TextMatrix(da, 1) = Reader("Account_no") & ""
            Grid1.TextMatrix(da, 2) = Reader("Account_Name") & ""
            Grid1.TextMatrix(da, 3) = Reader("Account_Group") & ""
            Grid1.TextMatrix(da, 4) = Reader("S_No") & ""
            If Val(Reader("Opening_Balance") & "") < 0 Then
                Grid1.TextMatrix(da, 5) = Math.Abs(Val(Reader("Opening_Balance") & "")) & " Dr."
            Else
                Grid1.TextMatrix(da, 5) = Val(Reader("Opening_Balance") & "") & " Cr."
            End If
            If Reader("Cnature") = "DEBIT" Then
                Grid1.TextMatrix(da, 6) = Reader("Closing_Balance") & "" & " Dr."
            Else
                Grid1.TextMatrix(da, 6) = Reader("Closing_Balance") & "" & " Cr."
            End If
            da = da + 1
        End While
        If Grid1.Rows = 1 Then
            MsgBox("No Records Found.", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
            Cmd_Add.Focus()
        Else
            GroupBox2.Enabled = False
            GroupBox5.Visible = True
            Grid1.Focus()
        End If
    End Sub
End Class
