' Part of the credit-note voucher form: its code searches saved vouchers, shows the matches in
' Grid3, loads a chosen voucher into the edit grid Grid1, and handles cell editing, deletion,
' printing and posting of summary rows. The serial held in lbl_serial.Text is the key that
' loading, deleting and summary posting all share. Adding tells the summary routines whether old
' rows must be removed first, and Filter records which search Display_Records should run. Grid1
' always keeps one blank row at the end, which the loops and printing skip. Every query reuses the
' shared SQL, Cmd and Reader fields after calling OpenConnection.
Option Strict Off
Option Explicit On
Imports System.Data.Odbc
Partial Public Class Frm_Credit
    Inherits System.Windows.Forms.Form

    Private Sub txt_amt_to_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub

    Private Sub txt_amt_to_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_amt_to.KeyPress
        ' Check_Numeric decides which keystrokes the "amount to" search box accepts.
        Call Check_Numeric(txt_amt_to, e)
    End Sub
    Private Sub txt_amt_to_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_amt_to.TextChanged

    End Sub
    ''' <summary>
    ''' Builds the header row of the search-results grid. Column 6 ("ID") has zero width, so it is
    ''' hidden, yet it holds the serial that Show_Record reads back from the selected row.
    ''' </summary>
    Private Sub Grid3_Setting()
        With Me.Grid3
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
            .ColWidth(3) = 3000
            .TextMatrix(0, 4) = "Account Name"
            .ColWidth(4) = 3000
            .TextMatrix(0, 6) = "ID"
            .ColWidth(6) = 0
            ' Voucher number and date are marked for merging, so consecutive rows of the same
            ' voucher can show those values once.
            .MergeCol(1) = True : .MergeCol(2) = True
        End With

    End Sub

    Private Sub Rpt_voucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Call sendKeyss(e)
    End Sub
    Private Sub Rpt_voucher_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Rpt_voucher.TextChanged

    End Sub
    ''' <summary>
    ''' Each of these buttons sets Filter to the search kind and then lets Display_Records build the
    ''' result list.
    ''' </summary>
    Private Sub Button2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Filter = 1
        Call Display_Records()
    End Sub
    Private Sub Button5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Filter = 2
        Call Display_Records()
    End Sub
    Private Sub Button10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Filter = 3
        Call Display_Records()
    End Sub

    Private Sub Button8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Filter = 4
        Call Display_Records()
    End Sub
    Private Sub Button7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Filter = 5
        Call Display_Records()
    End Sub

    ''' <summary>
    ''' Deletion needs right 4, an open (unfrozen) date and the user's confirmation, in that order.
    ''' It then removes the master row, the detail lines and the CREDIT summary rows that share the
    ''' serial.
    ''' </summary>
    Private Sub Cmd_delete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cmd_delete.Click
        If User_Rights(4) = False Then Exit Sub

        If Check_Freez(dtp_Date.Value.Date) = False Then
            MsgBox("Date has been freeze.", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Financial Accounting (Enterprise Edition)")
            Exit Sub
        End If

        If MsgBox("Are you sure want to Delete ?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.Yes Then
            OpenConnection()
            ' Val turns the label text into a number, so a blank serial becomes 0 in the WHERE
            ' clause.
            SQL = "Delete from Credit_Master where s_no = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()

            SQL = "Delete From Credit_Details where S_No  = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()

            SQL = "Delete From SUMMERY_Record Where Transaction_Type ='CREDIT' and ID = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
            ' Reuses the Cancel handler to reset the form once the rows are gone.
            Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs())
        End If

    End Sub
    ''' <summary>
    ''' Loads the voucher whose serial sits in the hidden column 6 of the selected Grid3 row. The
    ''' master fields go into the header controls and the detail lines go into Grid1, and then the
    ''' form switches to edit mode (Adding = False).
    ''' </summary>
    Private Sub Show_Record()
        lbl_serial.Text = Grid3.TextMatrix(Grid3.Row, 6)
        Call OpenConnection()
        SQL = "Select * from Credit_Master where S_no = " & Val(lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read = True Then
            cmb_Voucher.Text = Reader.Item("Voucher_Type") & ""

            txt_voucher_no.Text = Reader.Item("Voucher_No") & ""
            ' The picker range is widened before the stored date is assigned, so a date left
            ' pinned by an earlier frozen voucher does not reject the new value.
            dtp_Date.MaxDate = #12/31/9998#
            dtp_Date.MinDate = #1/1/1753#
            dtp_Date.Text = Reader.Item("Delivery_Date") & ""
            txt_narration.Text = Reader.Item("Narration") & ""
            cmb_currency.Text = Reader.Item("Currency") & ""
            ' Conv_Rate is taken from the stored rate and later scales every amount that
            ' Trans_Summery posts.
            Conv_Rate = Val(Reader.Item("Rate") & "")
        End If
        Call OpenConnection()
        SQL = "Select * from Credit_Details where S_no = " & Val(lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' Setting Rows to 1 and then 2 clears every old line while keeping the header and one
        ' blank row. Each record then adds a row, so with 3 records Rows ends at 5: rows 1 to 3
        ' are filled and row 4 stays blank for new input.
        Grid1.Rows = 1
        Grid1.Rows = 2
        Dim i As Integer = 1
        While Reader.Read = True
            Grid1.Rows = Grid1.Rows + 1
            Grid1.TextMatrix(i, 0) = i
            Grid1.TextMatrix(i, 1) = Reader.Item("Nature") & ""
            Grid1.TextMatrix(i, 2) = Reader.Item("Account_NO") & ""
            Grid1.TextMatrix(i, 3) = Reader.Item("Account_Name") & ""
            Grid1.TextMatrix(i, 4) = Reader.Item("Debit") & ""
            Grid1.TextMatrix(i, 5) = Reader.Item("Credit") & ""
            Grid1.TextMatrix(i, 6) = Reader.Item("Narration") & ""
            i = i + 1
        End While
        Call OpenConnection()
        SQL = "Select * From Sale_Tax_Details where S_no =" & Val(lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader

        GroupBox3.Visible = False
        GroupBox4.Visible = True
        Grid3.Visible = False
        Call Show_Qty_Amount()
        GroupBox2.Enabled = True
        GroupBox1.Enabled = True
        Call button_setting(4)
        Adding = False
        ' For a frozen date both limits are pinned to the loaded date, so the user cannot move the
        ' voucher to another date. Otherwise the full range is restored.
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
    ''' Returns focus to the input of the search that produced the list: 1 goes to the voucher box,
    ''' 2 to the first date and 5 to the "amount from" box.
    ''' </summary>
    Private Sub cmd_back_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Grid3.Visible = False
        cmd_back.Visible = False
        Select Case Filter
            Case = 1
                Rpt_voucher.Focus()
            Case = 2
                dtp1.Focus()
            Case = 5
                txt_amt_from.Focus()
        End Select
    End Sub

    Private Sub Grid3_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        Call Show_Record()
    End Sub
    Private Sub Grid3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid3.Enter

    End Sub
    Private Sub Grid3_KeyDownEvent(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent)
        ' Key code 13 is Enter, which opens the highlighted voucher in the same way as a
        ' double-click.
        If eventArgs.keyCode = 13 Then Call Show_Record()
    End Sub
    Private Sub cmb_Sale_Type_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Call sendKeyss(e)
    End Sub

    ''' <summary>
    ''' Enter commits the floating editor's text into the current Grid1 cell, then recalculates the
    ''' quantity and amount labels and the grand total before it hides the editor and moves to the
    ''' next cell.
    ''' </summary>
    Private Sub Txt_Grid_text_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txt_Grid_text.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Return Then
            Grid1.TextMatrix(Grid1.Row, Grid1.Col) = Txt_Grid_text.Text
            Show_Qty_Amount()
            Txt_Grid_text.Visible = False
            Grand_Total()
            Grid1.Focus()
            Call Move_Next_Panal(Grid1)
        End If
    End Sub
    ''' <summary>
    ''' Commits the edit when focus leaves the editor without Enter. Errors are ignored so that
    ''' leaving focus never raises a message, and the cursor is not advanced here.
    ''' </summary>
    Private Sub Txt_Grid_text_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Grid_text.LostFocus
        On Error Resume Next
        Grid1.TextMatrix(Grid1.Row, Grid1.Col) = Txt_Grid_text.Text
        Show_Qty_Amount()
        Txt_Grid_text.Visible = False
        Grand_Total()
        Txt_Grid_text.Visible = False
    End Sub

    Private Sub cmb_nature_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_nature.KeyDown
        ' A new nature (Debit or Credit) blanks columns 2 to 6 of the line, so the account and
        ' amounts entered under the previous nature are not kept.
        If e.KeyCode = System.Windows.Forms.Keys.Return Then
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
    ''' On leaving the combo, Set_Line_Nature applies the chosen nature to the current Grid1 line
    ''' instead of the Enter path above.
    ''' </summary>
    Private Sub cmb_nature_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_nature.LostFocus
        On Error Resume Next
        Set_Line_Nature(Grid1, cmb_nature.Text)
        cmb_nature.Visible = False
    End Sub
    Private Sub Grid1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.Enter

    End Sub

    ''' <summary>
    ''' GroupBox4 acts as the menu of search options. Each option hides it and shows its own input
    ''' panel: GroupBox5 for voucher number, GroupBox6 for dates and GroupBox7 for amounts.
    ''' </summary>
    Private Sub cmd_orderno_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_orderno.Click
        GroupBox4.Visible = False
        GroupBox5.Visible = True
        Rpt_voucher.Focus()
    End Sub


    Private Sub cmd_datewise_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_datewise.Click
        GroupBox4.Visible = False
        GroupBox6.Visible = True
        dtp1.Focus()
    End Sub

    Private Sub Cmd_item_wise_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        GroupBox4.Visible = False
    End Sub

    Private Sub cmd_customer_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        GroupBox4.Visible = False
    End Sub

    Private Sub cmd_amount_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_amount.Click
        GroupBox4.Visible = False
        GroupBox7.Visible = True
        txt_amt_from.Focus()
    End Sub


    ''' <summary>
    ''' Leaves the search area: it re-enables GroupBox2, hides GroupBox3, clears Filter and resets
    ''' the form through Cancel.
    ''' </summary>
    Private Sub cmd_close_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_close.Click
        GroupBox2.Enabled = True
        GroupBox3.Visible = False
        Filter = 0
        Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' Each back button hides its search panel, shows the GroupBox4 menu again and focuses the
    ''' option that opened the panel.
    ''' </summary>
    Private Sub Button6_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button6.Click
        GroupBox4.Visible = True
        GroupBox7.Visible = False
        cmd_amount.Focus()
    End Sub

    Private Sub Button3_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button3.Click
        GroupBox4.Visible = True
        GroupBox5.Visible = False
        cmd_orderno.Focus()
    End Sub

    Private Sub Rpt_voucher_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Rpt_voucher.KeyDown
        Call sendKeyss(e)
    End Sub

    ''' <summary>
    ''' The voucher search runs only when a voucher number has been typed. A blank box gets a
    ''' warning and focus instead.
    ''' </summary>
    Private Sub Button2_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button2.Click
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

    Private Sub DTP2_ValueChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTP2.ValueChanged

    End Sub

    Private Sub Button4_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button4.Click
        GroupBox4.Visible = True
        GroupBox6.Visible = False
        cmd_datewise.Focus()
    End Sub
    
    Private Sub txt_amt_from_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_amt_from.KeyDown
        Call sendKeyss(e)
    End Sub
    Private Sub txt_amt_from_TextChanged_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_amt_from.TextChanged

    End Sub
    Private Sub txt_amt_to_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_amt_to.KeyDown
        Call sendKeyss(e)
    End Sub

    Private Sub Button5_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button5.Click
        Filter = 2
        Call Display_Records()
    End Sub

    Private Sub Button7_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button7.Click
        Filter = 3
        Call Display_Records()
    End Sub

    Private Sub cmd_back_Click_1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_back.Click
        Grid3.Visible = False
        cmd_back.Visible = False
    End Sub

    ''' <summary>
    ''' The serial is copied from the hidden ID column with Val first. Show_Record then reads the
    ''' same cell again.
    ''' </summary>
    Private Sub Grid3_DblClick1(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Grid3.DblClick
        lbl_serial.Text = Val(Grid3.TextMatrix(Grid3.Row, 6))
        Call Show_Record()
    End Sub

    Private Sub Grid3_KeyDownEvent1(ByVal eventSender As System.Object, ByVal eventArgs As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent) Handles Grid3.KeyDownEvent
        If eventArgs.keyCode = 13 Then
            lbl_serial.Text = Val(Grid3.TextMatrix(Grid3.Row, 6))
            Call Show_Record()
        End If
    End Sub
 
    Private Sub cmb_nature_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_nature.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' When editing (Adding = False), it first deletes the voucher's CREDIT rows in SUMMERY_Saving.
    ''' It then walks the filled Grid1 lines, looks up each account's super group, and sorts the
    ''' line amount into debit or credit by nature. Any runtime error jumps to L0, shows the message
    ''' and returns False, the Boolean default.
    ''' </summary>
    Private Function Trans_Summery2() As Boolean

        On Error GoTo L0

        Dim Ok_Flag As Boolean

        Dim I As Integer

        Dim Credit_Amount As Double
        Dim Debit_Amount As Double

        Dim J As Integer
        Dim Super_Group As String

        Ok_Flag = False
        If Adding = False Then
            Call OpenConnection()
            ' The ODBC provider binds "?" by position, so the parameter name given below does not
            ' take part in matching.
            SQL = "Delete From SUMMERY_Saving Where Transaction_Type ='CREDIT' and S_No = ?"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("@S_No", Trim(lbl_serial.Text))
            Cmd.ExecuteReader()
        End If

        Super_Group = ""
        J = 0
        Call OpenConnection()
        For I = 1 To Grid1.Rows - 2
            SQL = "Select Account_Group,Super_Group From Account_Creation wHere Account_No = '" & QuoteHandler(Trim(Grid1.TextMatrix(I, 2))) & "'"
            Cmd = New OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            If Reader.Read = True Then
                Super_Group = Reader.Item("Super_Group") & ""
            End If
            Credit_Amount = 0
            Debit_Amount = 0
            If Grid1.TextMatrix(I, 1) = "Debit" Then
                Debit_Amount = Val(Grid1.TextMatrix(I, 4))
            Else
                Credit_Amount = Val(Grid1.TextMatrix(I, 5))
            End If
            J = J + 1

        Next
        Return True
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, CStr(Err.Number))
        Exit Function
    End Function
    ''' <summary>
    ''' Warns when Save is still enabled, which means unsaved changes, and then needs right 5. It
    ''' reads the first company row for the report header, fills a CRDataSet from the header
    ''' controls and Grid1, and shows the report modally.
    ''' </summary>
    Private Sub Cmd_Print_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cmd_Print.Click
        Dim BlankRemoved As Boolean
        If Cmd_Save.Enabled Then
            If MsgBox("You have not saved the records yet." & vbCrLf & "Do you want to continue print anyway?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.No Then
                Cmd_Save.Focus()
                Exit Sub
            End If
        End If

        If User_Rights(5) = False Then Exit Sub

        Dim Company_Name As String
        Dim Address As String
        Dim Company_ID As String
        Dim Account_Name As String
        Company_Name = ""
        Address = ""
        Company_ID = ""
        Account_Name = ""
        Crpt_Form = Me.Name
        Call OpenConnection()
        SQL = "Select * from Company_Creation"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read = True Then
            Company_Name = Reader.Item("Company_Name") & ""
            Company_ID = Reader.Item("Company_id") & ""
            Address = Reader.Item("Street") & ""
            ' The address parts are joined with single spaces and trimmed, so missing trailing
            ' parts leave no extra space at the end.
            Address = Trim(Address & " " & Reader.Item("Street2") & "" & " " & Reader.Item("City") & "" & " " & Reader.Item("Zip_Code") & "" & " " & Reader.Item("State") & "" & " " & Reader.Item("Country") & "")
        End If
        ' The trailing blank line is dropped before the dataset is filled, so the report shows
        ' only real lines. It is added back below as an empty row before the report opens.
        If Me.Grid1.Rows > 2 Then Call Grid1.RemoveItem(Grid1.Rows - 1) : BlankRemoved = True
        Dim Ds As CRDataSet = New CRDataSet
        Call FillDataSetCBSE("Credit Note", txt_voucher_no.Text, dtp_Date.Value.Date, lbl_qty.Text, lbl_amount.Text, txt_narration.Text, "", "", cmb_currency.Text, Company_Name, Address, Label8.Text, Grid1, Ds)
        Frm_Reporter.MainTableBindingSource.DataSource = Ds
        Frm_Reporter.DetailTableBindingSource.DataSource = Ds
        If BlankRemoved Then Grid1.Rows = Grid1.Rows + 1
        Frm_Reporter.ShowDialog(Me)
    End Sub
    ''' <summary>
    ''' Rebuilds the CREDIT rows in SUMMERY_Record for this voucher, writing one row per filled
    ''' Grid1 line through Summery_Saving. When editing, the old rows are deleted first so that
    ''' saving again does not duplicate them. Errors show a message and return False.
    ''' </summary>
    Private Function Trans_Summery() As Boolean

        On Error GoTo L0

        Dim Ok_Flag As Boolean

        Dim I As Integer

        Dim Credit_Amount As Double
        Dim Debit_Amount As Double

        Dim Account_Name As String
        Dim J As Integer
        Dim Super_Group As String
        Dim Account_Group As String
        Dim Under As String
        Ok_Flag = False
        Under = ""
        Account_Name = ""
        Account_Group = ""
        Call OpenConnection()
        If Adding = False Then
            SQL = "Delete From SUMMERY_Record Where Transaction_Type ='CREDIT' and ID = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
        End If

        Super_Group = ""
        J = 0

        For I = 1 To Grid1.Rows - 2
            ' The group fields are cleared on every line, so an account missing from
            ' Account_Creation gets empty groups instead of the previous line's values.
            Account_Group = ""
            Super_Group = ""
            Under = ""
            SQL = "Select Account_Group,Super_Group,Under From Account_Creation wHere Account_No = '" & QuoteHandler(Trim(Grid1.TextMatrix(I, 2))) & "'"
            Cmd = New OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            If Reader.Read = True Then
                Account_Group = Reader.Item("Account_Group") & ""
                Super_Group = Reader.Item("Super_Group") & ""
                Under = Reader.Item("Under") & ""
            End If

            Credit_Amount = 0
            Debit_Amount = 0
            ' Debit lines are posted as negative amounts from column 4, and every other line as a
            ' positive amount from column 5. For example, a Debit of 500 becomes -500, and a
            ' Credit of 300 at Conv_Rate 2 is posted as 600.
            If Grid1.TextMatrix(I, 1) = "Debit" Then
                Debit_Amount = (-(Val(Grid1.TextMatrix(I, 4))))
            Else
                Debit_Amount = Val(Grid1.TextMatrix(I, 5))
            End If
            J = J + 1
            Call Summery_Saving(lbl_serial.Text, dtp_Date.Value.Date, Trim(Grid1.TextMatrix(I, 2)), Trim(Grid1.TextMatrix(I, 3)), "", txt_voucher_no.Text, "CREDIT", Val(Debit_Amount) * Conv_Rate, Account_Group, Super_Group, Under, txt_narration.Text)
        Next
        Return True
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, CStr(Err.Number))
        Exit Function
    End Function
    ''' <summary>
    ''' Proposes the next voucher number as the highest stored one plus 1. An empty table gives
    ''' NULL, which is treated as 0, so the first voucher is 1. If the stored maximum is 41, it
    ''' returns 42.
    ''' </summary>
    Private Function Get_max_Voucher_No() As Integer
        Call OpenConnection()
        SQL = "Select max(Voucher_No) as ver1 from Credit_Master"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Dim Temp As Integer
        If Reader.Read = True Then
            Temp = IIf(Reader.IsDBNull(0) = True, 0, Reader.Item("ver1"))
        End If
        Return Temp + 1
    End Function
    Private Sub txt_voucher_no_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_voucher_no.KeyPress
        ' Only the digits 0 to 9 and backspace (Chr(8)) reach the box. Every other key is marked
        ' handled and dropped.
        If CStr(e.KeyChar) = "1" Or CStr(e.KeyChar) = "2" Or CStr(e.KeyChar) = "3" Or CStr(e.KeyChar) = "4" Or CStr(e.KeyChar) = "5" Or CStr(e.KeyChar) = "6" Or CStr(e.KeyChar) = "7" Or CStr(e.KeyChar) = "8" Or CStr(e.KeyChar) = "9" Or CStr(e.KeyChar) = "0" Or CStr(e.KeyChar) = Chr(8) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub
    Private Sub txt_voucher_no_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_voucher_no.LostFocus
        ' Normalises the text through Val, so "007" becomes "7" and an empty box becomes "0".
        txt_voucher_no.Text = Val(txt_voucher_no.Text)
    End Sub
    Private Sub txt_voucher_no_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_voucher_no.TextChanged

    End Sub
End Class
