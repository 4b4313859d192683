Imports System.Data.Odbc
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class Frm_Bank
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets up the search-results grid with one header row, one data row and seven columns. Column
    ''' 6 holds the record ID at width 0, so it is hidden but can still be read by the double-click
    ''' and Enter handlers that pass it to Show_Record. Headers are assigned out of column order,
    ''' but each index gets exactly one title. Columns 1 and 2 are flagged for merging, so repeated
    ''' voucher numbers and dates can show once; whether cells actually merge also depends on the
    ''' grid's MergeCells property.
    ''' </summary>
    Private Sub Grid3_Setting()
        With Grid3
            .Rows = 2
            .Cols = 7
            .TextMatrix(0, 0) = "S.No."
            .ColWidth(0) = 600
            .TextMatrix(0, 1) = "Voucher No."
            .ColWidth(1) = 2000
            .TextMatrix(0, 2) = "Date"
            .ColWidth(2) = 1500
            .TextMatrix(0, 5) = "Amount"
            .ColWidth(5) = 2200
            .TextMatrix(0, 3) = "Account No."
            .ColWidth(3) = 2800
            .TextMatrix(0, 4) = "Account Name"
            .ColWidth(4) = 2800
            .TextMatrix(0, 6) = "ID"
            .ColWidth(6) = 0
            .MergeCol(1) = True
            .MergeCol(2) = True
        End With
    End Sub
    ''' <summary>
    ''' Carries no Handles clause. The handler wired to Rpt_voucher.KeyDown is Rpt_voucher_KeyDown1
    ''' below, which makes the same sendKeyss call.
    ''' </summary>
    Private Sub Rpt_voucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Call sendKeyss(e)
    End Sub

    Private Sub Rpt_voucher_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rpt_voucher.TextChanged

    End Sub

    ''' <summary>
    ''' This handler and the four after it carry no Handles clause. Each stores a search mode in the
    ''' form-level Filter before calling Display_Records. Filter is also read by cmd_back_Click to
    ''' decide where focus returns.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Filter = 1
        Call Display_Records()
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Filter = 2
        Call Display_Records()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Filter = 3
        Call Display_Records()
    End Sub
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Filter = 4
        Call Display_Records()
    End Sub
    ''' <summary>
    ''' This Button7 variant sets Filter 5, the value cmd_back_Click maps to the amount-from box.
    ''' The wired Button7_Click_1 sets Filter 3.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Filter = 5
        Call Display_Records()
    End Sub
    ''' <summary>
    ''' Deletion needs User_Rights(4) and a date that Check_Freez accepts, then a Yes answer to the
    ''' prompt. All three deletes are keyed by Val of lbl_serial. An empty or non-numeric label
    ''' therefore becomes serial 0.
    ''' </summary>
    Private Sub Cmd_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_delete.Click
        If User_Rights(4) = False Then Exit Sub
        If Check_Freez(dtp_Date.Value.Date) = False Then
            MsgBox("Date has been freeze.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
            Exit Sub
        End If
        If MsgBox("Are you sure want to Delete ?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.Yes Then

            Call OpenConnection()

            ' Master, detail and summary rows are removed by separate statements in this order. If
            ' a later statement raises an error, the earlier deletes have already run.
            SQL = "Delete from Bank_Master where s_no = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()

            SQL = "Delete From Bank_Details where S_No  = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()


            ' Summary rows are matched on Transaction_Type 'RECEIPT' plus numeric ID. This is the
            ' same key Trans_Summery clears before rewriting them.
            SQL = "Delete From SUMMERY_Record Where Transaction_Type ='RECEIPT' and ID = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()

            Call Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs())
        End If
    End Sub
    'Display Record On Above Texbox.
    Private Sub Show_Record(ByVal var_id As String)
        ' Loads one voucher by serial. It reads the Bank_Master header into the top controls,
        ' refills Grid1 from Bank_Details, switches the panels to edit mode and locks the date
        ' when it is frozen.
        Call OpenConnection()
        SQL = "Select * from Bank_Master where S_no = " & Val(var_id) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            cmb_Voucher.Text = Reader.Item("Voucher_Type") & ""
            txt_voucher_no.Text = Reader.Item("Voucher_No") & ""
            ' Both limits are widened to the control's full range before the stored date is
            ' assigned. A previously shown frozen record may have pinned MinDate and MaxDate to
            ' one day, and a DateTimePicker rejects a value outside its range.
            dtp_Date.MaxDate = #12/31/9998#
            dtp_Date.MinDate = #1/1/1753#
            dtp_Date.Text = Reader.Item("Delivery_Date") & ""
            txt_narration.Text = Reader.Item("Narration") & ""
            cmb_currency.Text = Reader.Item("Currency") & ""
            ' Conv_Rate is form-level state. Trans_Summery multiplies every line amount by it when
            ' writing summary rows.
            Conv_Rate = Val(Reader.Item("Rate") & "")
        End If
        Call OpenConnection()
        SQL = "Select * from Bank_Details where S_no = " & Val(var_id) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' Setting Rows to 1 and then 2 drops all old lines and leaves one blank row. Each detail
        ' read adds a row, so n lines give Rows = n + 2: the header, data at rows 1..n and a
        ' trailing blank entry row. For example, 3 lines give Rows 5, with the blank at row 4. The
        ' save and print code depend on this layout.
        Grid1.Rows = 1
        Grid1.Rows = 2
        Dim Row As Integer = 1
        Do While Reader.Read
            Grid1.Rows = Grid1.Rows + 1
            Grid1.TextMatrix(Row, 0) = Row
            Grid1.TextMatrix(Row, 1) = Reader.Item("Nature") & ""
            Grid1.TextMatrix(Row, 2) = Reader.Item("Account_NO") & ""
            Grid1.TextMatrix(Row, 3) = Reader.Item("Account_Name") & ""
            Grid1.TextMatrix(Row, 4) = Reader.Item("Debit") & ""
            Grid1.TextMatrix(Row, 5) = Reader.Item("Credit") & ""
            Grid1.TextMatrix(Row, 6) = Reader.Item("Narration") & ""
            Row = Row + 1
        Loop
        Row = Row
        ' Hides the search panel and the results grid and shows the options panel again, so the
        ' loaded voucher is what remains on screen.
        GroupBox3.Visible = False
        GroupBox4.Visible = True
        Grid3.Visible = False
        Call Show_Qty_Amount()
        GroupBox2.Enabled = True
        GroupBox1.Enabled = True
        ' Adding = False marks the form as editing an existing voucher. Trans_Summery then deletes
        ' the old summary rows for this serial before writing new ones.
        Call button_setting(4)
        Adding = False


        ' When Check_Freez returns False for the loaded date, min and max are pinned to that day
        ' so the date cannot be changed. Otherwise the full range is restored.
        If Check_Freez(dtp_Date.Value.Date) = False Then
            dtp_Date.MaxDate = dtp_Date.Value.Date
            dtp_Date.MinDate = dtp_Date.Value.Date
        Else
            dtp_Date.MaxDate = #12/31/9998#
            dtp_Date.MinDate = #1/1/1753#
        End If
        cmb_Voucher.Focus()
    End Sub
    ''' <summary>
    ''' Carries no Handles clause. It returns focus to the search box matching Filter: 1 to the
    ''' voucher number, 2 to the start date, 5 to the amount-from box. Other Filter values move no
    ''' focus. The wired cmd_back_Click_1 only hides controls.
    ''' </summary>
    Private Sub cmd_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Grid3.Visible = False
        cmd_back.Visible = False
        Select Case Filter
            Case 1
                Rpt_voucher.Focus()
            Case 2
                dtp1.Focus()
            Case 5
                txt_amt_from.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' Carries no Handles clause and, unlike the wired Grid3_DblClick1, does not update lbl_serial
    ''' before loading.
    ''' </summary>
    Private Sub Grid3_DblClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call Show_Record(Grid3.TextMatrix(Grid3.Row, 6))
    End Sub
    Private Sub Grid3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grid3.Enter

    End Sub
    Private Sub Grid3_KeyDownEvent(ByVal sender As System.Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent)
        If e.keyCode = Keys.Enter Then Show_Record(Grid3.TextMatrix(Grid3.Row, 6))
    End Sub
    Private Sub cmb_Sale_Type_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Call sendKeyss(e)
    End Sub
    ''' <summary>
    ''' On Enter, the editor's text is committed to Grid1's current cell. Totals are recalculated
    ''' through Show_Qty_Amount and Grand_Total before the editor hides and Move_Next_Panal
    ''' advances.
    ''' </summary>
    Private Sub Txt_Grid_text_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txt_Grid_text.KeyDown
        If e.KeyCode = Keys.Enter Then

            Grid1.TextMatrix(Grid1.Row, Grid1.Col) = Txt_Grid_text.Text
            Call Show_Qty_Amount()
            Txt_Grid_text.Visible = False
            Call Grand_Total()
            Grid1.Focus()
            Call Move_Next_Panal(Grid1)
        End If
    End Sub
    ''' <summary>
    ''' Leaving the editor by mouse or Tab commits the text the same way as Enter. On Error Resume
    ''' Next skips any failing step and continues with the next statement.
    ''' </summary>
    Private Sub Txt_Grid_text_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Grid_text.LostFocus
        On Error Resume Next
        Grid1.TextMatrix(Grid1.Row, Grid1.Col) = Txt_Grid_text.Text
        Call Show_Qty_Amount()
        Txt_Grid_text.Visible = False
        Call Grand_Total()
        Txt_Grid_text.Visible = False
    End Sub
    ''' <summary>
    ''' Choosing a nature with Enter clears columns 2–6 of the row (account number, name, debit,
    ''' credit and narration, per the layout in Show_Record). A line therefore cannot keep amounts
    ''' entered under the other nature.
    ''' </summary>
    Private Sub cmb_nature_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_nature.KeyDown
        If e.KeyCode = Keys.Enter Then
            Grid1.TextMatrix(Grid1.Row, Grid1.Col) = cmb_nature.Text
            Grid1.TextMatrix(Grid1.Row, 2) = ""
            Grid1.TextMatrix(Grid1.Row, 3) = ""
            Grid1.TextMatrix(Grid1.Row, 4) = ""
            Grid1.TextMatrix(Grid1.Row, 5) = ""
            Grid1.TextMatrix(Grid1.Row, 6) = ""
            cmb_nature.Visible = False

            Grid1.Focus()
            Call Move_Next_Panal(Grid1)
        End If
    End Sub
    ''' <summary>
    ''' Losing focus routes the combo text through Set_Line_Nature instead of the Enter path. Any
    ''' error in it is ignored.
    ''' </summary>
    Private Sub cmb_nature_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_nature.LostFocus
        On Error Resume Next
        Set_Line_Nature(Grid1, cmb_nature.Text)
        cmb_nature.Visible = False

    End Sub
    Private Sub Grid1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.Enter

    End Sub
#Region " Search Button Click "
    ''' <summary>
    ''' Each search option hides the options panel GroupBox4 and shows its criteria panel: GroupBox5
    ''' for voucher number, GroupBox6 for date range and GroupBox7 for amount range. Focus moves to
    ''' the first input. Button3, Button4 and Button6 reverse this.
    ''' </summary>
    Private Sub cmd_orderno_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_orderno.Click
        GroupBox4.Visible = False
        GroupBox5.Visible = True
        Rpt_voucher.Focus()
    End Sub
    Private Sub cmd_datewise_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_datewise.Click
        GroupBox4.Visible = False
        GroupBox6.Visible = True
        dtp1.Focus()
    End Sub
    ''' <summary>
    ''' This handler and cmd_customer_Click_1 carry no Handles clause. They only hide the options
    ''' panel.
    ''' </summary>
    Private Sub Cmd_item_wise_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GroupBox4.Visible = False
    End Sub
    Private Sub cmd_customer_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GroupBox4.Visible = False
    End Sub
    Private Sub cmd_amount_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_amount.Click
        GroupBox4.Visible = False
        GroupBox7.Visible = True
        txt_amt_from.Focus()
    End Sub
    ''' <summary>
    ''' Closes the search panel, resets Filter to 0 and clears the form through Cmd_Cancel_Click.
    ''' </summary>
    Private Sub cmd_close_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_close.Click
        GroupBox2.Enabled = True
        GroupBox3.Visible = False
        Filter = 0
        Call Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs())
    End Sub
    Private Sub Button6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        GroupBox4.Visible = True
        GroupBox7.Visible = False
        cmd_amount.Focus()
    End Sub
    Private Sub Button3_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        GroupBox4.Visible = True
        GroupBox5.Visible = False
        cmd_orderno.Focus()
    End Sub
    Private Sub Rpt_voucher_KeyDown1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Rpt_voucher.KeyDown
        Call sendKeyss(e)
    End Sub
    ''' <summary>
    ''' Trim makes space-only input count as empty, so a voucher-number search needs real text.
    ''' </summary>
    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Trim(Rpt_voucher.Text) = "" Then
            MsgBox("Please enter Voucher No.", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
            Rpt_voucher.Focus()
        Else
            Filter = 1
            Call Display_Records()
        End If
    End Sub
    Private Sub dtp1_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtp1.KeyDown
        Call sendKeyss(e)
    End Sub
    Private Sub DTP2_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DTP2.KeyDown
        Call sendKeyss(e)
    End Sub
    Private Sub DTP2_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTP2.ValueChanged

    End Sub
    Private Sub Button4_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button4.Click
        GroupBox4.Visible = True
        GroupBox6.Visible = False
        cmd_datewise.Focus()
    End Sub
    Private Sub txt_amt_from_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_amt_from.KeyDown
        Call sendKeyss(e)
    End Sub
    Private Sub txt_amt_from_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_amt_from.TextChanged

    End Sub
    Private Sub txt_amt_to_KeyDown1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_amt_to.KeyDown
        Call sendKeyss(e)
    End Sub
    ''' <summary>
    ''' The wired Button5 runs the search with Filter 2 and the wired Button7 with Filter 3.
    ''' </summary>
    Private Sub Button5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Filter = 2
        Call Display_Records()
    End Sub

    Private Sub Button7_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Filter = 3
        Call Display_Records()
    End Sub
    Private Sub cmd_back_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_back.Click
        Grid3.Visible = False
        cmd_back.Visible = False

    End Sub
    ''' <summary>
    ''' The hidden ID in column 6 is passed through Val into lbl_serial before loading, so an empty
    ''' cell becomes "0". Delete and summary rewrites then use the same serial as the record on
    ''' screen.
    ''' </summary>
    Private Sub Grid3_DblClick1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grid3.DblClick
        lbl_serial.Text = Val(Grid3.TextMatrix(Grid3.Row, 6))
        Call Show_Record(lbl_serial.Text)
    End Sub
    ''' <summary>
    ''' The Enter key on a result row does the same as a double-click.
    ''' </summary>
    Private Sub Grid3_KeyDownEvent1(ByVal sender As System.Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent) Handles Grid3.KeyDownEvent
        If e.keyCode = Keys.Enter Then
            lbl_serial.Text = Val(Grid3.TextMatrix(Grid3.Row, 6))
            Call Show_Record(lbl_serial.Text)
        End If
    End Sub
#End Region
#Region " Transaction Proccessing "
    ''' <summary>
    ''' When editing, this removes the SUMMERY_Saving RECEIPT rows whose S_No equals the trimmed
    ''' serial as quoted text; Trans_Summery matches its table's ID numerically instead. It then
    ''' walks the data lines, fetching each account's Super_Group, splitting the amount into Debit
    ''' or Credit and counting lines.
    ''' </summary>
    Private Function Trans_Summery2() As Boolean
        ' Any error shows its description with the error number as the title. The function then
        ' returns its own default value, False; the normal path returns True.
        On Error GoTo Err_Handler
        Dim Credit, Debit As Double
        Dim Row, Count As Integer
        Dim Super_Group As String

        If Adding = False Then
            Call OpenConnection()
            SQL = "Delete From SUMMERY_Saving Where Transaction_Type ='RECEIPT' and S_No = '" & Trim(lbl_serial.Text) & "'"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
        End If

        Super_Group = ""
        Count = 0
        ' Rows - 2 skips header row 0 and the trailing blank entry row. For example, Rows 5 visits
        ' rows 1..3.
        For Row = 1 To Grid1.Rows - 2
            Call OpenConnection()
            SQL = "Select Account_Group,Super_Group From Account_Creation wHere Account_No = '" & QuoteHandler(Trim(Grid1.TextMatrix(Row, 2))) & "'"
            Cmd = New OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            If Reader.Read Then
                Super_Group = Reader.Item("Super_Group") & ""
            End If
            Credit = 0
            Debit = 0
            ' Only the exact text "Debit" reads column 4. Any other nature, including blank, reads
            ' column 5.
            If Grid1.TextMatrix(Row, 1) = "Debit" Then
                Debit = Val(Grid1.TextMatrix(Row, 4))
            Else
                Credit = Val(Grid1.TextMatrix(Row, 5))
            End If
            Count = Count + 1
        Next Row
        Return True
Err_Handler:
        MsgBox(Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Err.Number)
        Return Trans_Summery2
    End Function


    ''' <summary>
    ''' Printing warns when Cmd_Save is still enabled and needs User_Rights(5). It takes the first
    ''' Company_Creation row for the header, fills a CRDataSet through FillDataSetCBSE and shows
    ''' Frm_Reporter modally.
    ''' </summary>
    Private Sub Cmd_Print_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_Print.Click
        Dim BlankRemoved As Boolean
        Dim Pname As String, pNo As String
        Dim pAddress As String, pGST As String
        Dim ds As CRDataSet

        If Cmd_Save.Enabled = True Then
            If MsgBox("You have not saved the records yet." & vbNewLine & "Do you want to continue print anyway?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.No Then
                Cmd_Save.Focus()
                Exit Sub
            End If
        End If
        If User_Rights(5) = False Then Exit Sub

        pName = ""
        pAddress = ""
        pGST = ""
        pNo = ""
        Crpt_Form = Me.Name

        Call OpenConnection()
        SQL = "Select * from Company_Creation"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            pName = Reader.Item("Company_Name") & ""
            pNo = Reader.Item("Company_id") & ""
            pAddress = Reader.Item("Street") & ""
            ' Parts are joined with single spaces and only the ends are trimmed. An empty Street2
            ' between "A" and City "B" yields "A  B" with two inner spaces.
            pAddress = Trim((pAddress & " ") & Reader.Item("Street2") & "" & " " & Reader.Item("City") & "" & " " & Reader.Item("Zip_Code") & "" & " " & Reader.Item("State") & "" & " " & Reader.Item("Country") & "")
        End If
        ' The trailing blank entry row is removed so it is not printed. BlankRemoved lets the code
        ' append a blank row again before the report opens. With Rows 2 there are no data lines,
        ' so nothing is removed.
        If Grid1.Rows > 2 Then Grid1.RemoveItem(Grid1.Rows - 1) : BlankRemoved = True

        ds = New CRDataSet
        Call FillDataSetCBSE("Receipt Voucher", txt_voucher_no.Text, dtp_Date.Value.Date, lbl_qty.Text, lbl_amount.Text, txt_narration.Text, "", "", cmb_currency.Text, pName, pAddress, Label8.Text, Grid1, ds)

        Frm_Reporter.MainTableBindingSource.DataSource = ds
        Frm_Reporter.DetailTableBindingSource.DataSource = ds
        If BlankRemoved Then Grid1.Rows = Grid1.Rows + 1
        Frm_Reporter.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Rewrites SUMMERY_Record for the current voucher. When editing, it first deletes the existing
    ''' RECEIPT rows for the serial so that re-saving does not duplicate them. Each data line is
    ''' then sent to Summery_Saving with its account's group, super group and Under value as
    ''' remarks.
    ''' </summary>
    Private Function Trans_Summery() As Boolean
        On Error GoTo Err_Handler
        Dim Credit, Debit As Double
        Dim Row, Count As Integer
        Dim Super_Group, Account_Group As String
        Dim Remarks As String
        Remarks = ""
        Account_Group = ""
        Super_Group = ""
        Call OpenConnection()
        If Adding = False Then
            SQL = "Delete From SUMMERY_Record Where Transaction_Type ='RECEIPT' and ID = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
        End If


        Super_Group = ""
        Count = 0
        For Row = 1 To Grid1.Rows - 2
            ' These are reset on every line so an account missing from Account_Creation does not
            ' inherit the previous line's groups.
            Account_Group = ""
            Super_Group = ""
            Remarks = ""
            SQL = "Select Account_Group,Super_Group,Under From Account_Creation wHere Account_No = '" & QuoteHandler(Trim(Grid1.TextMatrix(Row, 2))) & "'"
            Cmd = New OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            If Reader.Read Then
                Account_Group = Reader.Item("Account_Group") & ""
                Super_Group = Reader.Item("Super_Group") & ""
                Remarks = Reader.Item("Under") & ""
            End If
            Credit = 0
            Debit = 0
            ' One signed value is kept in Debit. Debit-nature lines are negative from column 4,
            ' and all others are positive from column 5. It is then multiplied by Conv_Rate: a
            ' Debit of 100 at rate 2 becomes -200, and a Credit of 50 becomes 100.
            If Grid1.TextMatrix(Row, 1) = "Debit" Then
                Debit = -Val(Grid1.TextMatrix(Row, 4))
            Else
                Debit = Val(Grid1.TextMatrix(Row, 5))
            End If
            Count = Count + 1

            Call Summery_Saving(lbl_serial.Text, dtp_Date.Value.Date, Trim(Grid1.TextMatrix(Row, 2)), Trim(Grid1.TextMatrix(Row, 3)), "", txt_voucher_no.Text, "RECEIPT", Val(Debit) * Conv_Rate, Account_Group, Super_Group, Remarks, txt_narration.Text)
        Next Row
        Return True
Err_Handler:
        MsgBox(Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Err.Number)
        Return Trans_Summery
    End Function
#End Region
    ''' <summary>
    ''' Returns one more than the highest Voucher_No across all Bank_Master rows, without filtering
    ''' by voucher type. For example, a maximum of 41 gives 42. An empty table yields NULL, read as
    ''' 0, so the result is 1.
    ''' </summary>
    Private Function Get_max_Voucher_No() As Integer
        Dim Val_Max As Integer
        Call OpenConnection()
        SQL = "Select max(Voucher_No) as ver1 from Bank_Master"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            Val_Max = IIf(Reader.IsDBNull(0), 0, Reader.Item("ver1"))
        End If
        Return Val_Max + 1
    End Function

    Private Sub cmb_nature_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_nature.SelectedIndexChanged

    End Sub

    Private Sub txt_grid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_grid.TextChanged

    End Sub

    Private Sub Txt_Grid_text_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Grid_text.TextChanged

    End Sub


    ''' <summary>
    ''' Only digits 0–9 and Backspace reach the text box. Every other key is marked handled and
    ''' dropped.
    ''' </summary>
    Private Sub txt_voucher_no_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_voucher_no.KeyPress
        If e.KeyChar = "1" Or e.KeyChar = "2" Or e.KeyChar = "3" Or e.KeyChar = "4" Or e.KeyChar = "5" Or e.KeyChar = "6" Or e.KeyChar = "7" Or e.KeyChar = "8" Or e.KeyChar = "9" Or e.KeyChar = "0" Or e.KeyChar = vbBack Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txt_voucher_no_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_voucher_no.LostFocus
        ' Val reduces whatever remains to its leading number. For example, "12ab" becomes 12 and
        ' an empty box becomes 0.
        txt_voucher_no.Text = Val(txt_voucher_no.Text)
    End Sub

    Private Sub txt_voucher_no_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_voucher_no.TextChanged

    End Sub
    Private Sub dtp_Date_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp_Date.ValueChanged

    End Sub

End Class
