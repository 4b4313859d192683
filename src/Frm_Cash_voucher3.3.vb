' Backs a cash voucher form: loading a saved voucher, deleting it, printing it, posting its lines
' to a summary ledger, and searching saved vouchers. A search panel sets the shared Filter code
' and calls Display_Records, which fills Grid3. Grid3's hidden column 6 carries the voucher
' serial. Double-click or Enter copies that serial into lbl_serial and passes it to Show_Record.
' Show_Record fills the form and Grid1 from Cash_Master and Cash_Details, and it clears Adding,
' which tells Trans_Summery to delete the voucher's earlier summary rows before posting again. All
' database work shares the class-level Conn, Cmd, Reader and SQL, so each query replaces the
' previous command and reader.
Imports System
Imports System.Data
Imports System.Data.Odbc
Imports VB = Microsoft.VisualBasic
Partial Public Class Frm_Cash_voucher3
    Inherits System.Windows.Forms.Form

    Private Sub txt_amt_to_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_amt_to.KeyPress
        ' Passes the amount-to box and each keystroke to Check_Numeric, which decides whether the
        ' key is accepted.
        Call Check_Numeric(txt_amt_to, e)
    End Sub
    Private Sub txt_amt_to_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_amt_to.TextChanged

    End Sub
    ''' <summary>
    ''' Lays out the search result grid as a header row plus one empty data row. Column 6 has width
    ''' 0, so the voucher serial it holds is hidden but can still be read by the double-click and
    ''' Enter handlers. Columns 1 and 2 are marked mergeable, so repeated voucher numbers and dates
    ''' on adjacent lines can show as one cell.
    ''' </summary>
    Private Sub Grid3_Setting()
        With Grid3
            .Rows = 2
            .Cols = 7
            .set_TextMatrix(0, 0, "S.No.")
            .set_ColWidth(0, 600)
            .set_TextMatrix(0, 1, "Voucher No.")
            .set_ColWidth(1, 2000)
            .set_TextMatrix(0, 2, "Date")
            .set_ColWidth(2, 1800)
            .set_TextMatrix(0, 5, "Amount")
            .set_ColWidth(5, 2200)
            .set_TextMatrix(0, 3, "Account No.")
            .set_ColWidth(3, 3000)
            .set_TextMatrix(0, 4, "Account Name")
            .set_ColWidth(4, 3000)
            .set_TextMatrix(0, 6, "ID")
            .set_ColWidth(6, 0)
            .set_MergeCol(1, True)
            .set_MergeCol(2, True)
        End With
    End Sub
    Private Sub Rpt_voucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Call sendKeyss(e)
    End Sub
    Private Sub Rpt_voucher_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rpt_voucher.TextChanged

    End Sub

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
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Filter = 5
        Call Display_Records()
    End Sub
    ''' <summary>
    ''' Requires right 4 and an unfrozen voucher date, then asks for confirmation. It removes the
    ''' master row, the detail lines and the CASH summary rows for the serial in lbl_serial, and
    ''' finally runs Cancel to reset the form.
    ''' </summary>
    Private Sub Cmd_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_delete.Click
        If User_Rights(4) = False Then Exit Sub
        If Check_Freez(dtp_Date.Value.Date) = False Then
            MsgBox("Date has been freeze.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            Exit Sub
        End If
        If MsgBox("Are you sure want to Delete ?", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.Yes Then
            Call OpenConnection()
            SQL = "Delete from Cash_Master where s_no = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
            SQL = "Delete From Cash_Details where S_No  = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
            ' Summary rows are found by the same ID and 'CASH' type that Trans_Summery deletes by
            ' before it re-posts.
            SQL = "Delete From SUMMERY_Record Where Transaction_Type ='CASH' and ID = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
            Call Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs())
        End If
    End Sub
    ''' <summary>
    ''' Fills the header fields and Grid1 for the voucher whose serial is Str_id. It then switches
    ''' the form from search mode to edit mode and locks the date when that date is frozen.
    ''' </summary>
    Sub Show_Record(ByVal Str_id As String)
        Dim I As Integer
        Call OpenConnection()
        SQL = "Select * from Cash_Master where S_no = " & Val(Str_id) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader()
        If Reader.Read() Then
            cmb_Voucher.Text = Reader("Voucher_Type") & ""
            txt_voucher_no.Text = Reader("Voucher_No") & ""
            ' Widens the picker range before the date is assigned. A voucher shown earlier may
            ' have pinned MinDate and MaxDate to a single frozen day, and a DateTimePicker rejects
            ' a value outside its range.
            dtp_Date.MaxDate = #12/31/9998#
            dtp_Date.MinDate = #1/1/1753#
            dtp_Date.Text = Reader("Delivery_Date") & ""
            txt_narration.Text = Reader("Narration") & ""
            cmb_currency.Text = Reader("Currency") & ""
            ' The currency rate is kept in Conv_Rate because Trans_Summery multiplies every posted
            ' amount by it.
            Conv_Rate = Val(Reader("Rate") & "")
        End If
        Call OpenConnection()
        SQL = "Select * from Cash_Details where S_no = " & Val(Str_id) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader()
        Grid1.Rows = 1
        Grid1.Rows = 2
        I = 1
        Do While Reader.Read()
            Grid1.Rows = Grid1.Rows + 1
            Grid1.set_TextMatrix(I, 0, I)
            Grid1.set_TextMatrix(I, 1, Reader("Nature") & "")
            Grid1.set_TextMatrix(I, 2, Reader("Account_NO") & "")
            Grid1.set_TextMatrix(I, 3, Reader("Account_Name") & "")
            Grid1.set_TextMatrix(I, 4, Reader("Debit") & "")
            Grid1.set_TextMatrix(I, 5, Reader("Credit") & "")
            Grid1.set_TextMatrix(I, 6, Reader("Narration") & "")
            I = I + 1
        Loop
        I = I
        ' Hides the search panels and result grid and shows the search-mode menu again, with the
        ' entry areas enabled.
        GroupBox3.Visible = False
        GroupBox4.Visible = True
        Grid3.Visible = False
        Call Show_Qty_Amount()
        GroupBox2.Enabled = True
        GroupBox1.Enabled = True
        Call button_setting(4)
        ' Adding = False marks the form as editing an existing voucher. Save-time posting then
        ' deletes this voucher's old summary rows first.
        Adding = False
        ' A False result from Check_Freez means the date is frozen. Pinning both limits to that
        ' day keeps the voucher from being moved to another date; otherwise the full range is
        ' restored.
        If Check_Freez(dtp_Date.Value.Date) = False Then
            dtp_Date.MaxDate = dtp_Date.Value.Date
            dtp_Date.MinDate = dtp_Date.Value.Date
        Else
            dtp_Date.MaxDate = #12/31/9998#
            dtp_Date.MinDate = #1/1/1753#
        End If
        cmb_Voucher.Focus()
    End Sub
    Private Sub cmd_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Grid3.Visible = False
        cmd_back.Visible = False
        Select Case (Filter)
            Case 1 : Rpt_voucher.Focus()
            Case 2 : dtp1.Focus()
            Case 5 : txt_amt_from.Focus()
        End Select
    End Sub
    Private Sub Grid3_DblClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call Show_Record(lbl_serial.Text)
    End Sub
    Private Sub Grid3_Enter(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub Grid3_KeyDownEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent)
        If e.keyCode = 13 Then Call Show_Record(lbl_serial.Text)
    End Sub

    Private Sub cmb_Sale_Type_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Call sendKeyss(e)
    End Sub
    ''' <summary>
    ''' Enter commits the overlay editor's text into the current Grid1 cell, recalculates the line
    ''' figures and the grand total, hides the editor and advances to the next cell.
    ''' </summary>
    Private Sub Txt_Grid_text_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txt_Grid_text.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            Grid1.set_TextMatrix(Grid1.Row, Grid1.Col, Txt_Grid_text.Text)
            Call Show_Qty_Amount()
            Txt_Grid_text.Visible = False
            Call Grand_Total()
            Grid1.Focus()
            Call Move_Next_Panal(Grid1)
        End If
    End Sub
    ''' <summary>
    ''' Losing focus commits the text the same way but does not advance. On Error Resume Next keeps
    ''' an error here from interrupting the focus change.
    ''' </summary>
    Private Sub Txt_Grid_text_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Grid_text.LostFocus
        On Error Resume Next
        Grid1.set_TextMatrix(Grid1.Row, Grid1.Col, Txt_Grid_text.Text)
        Call Show_Qty_Amount()
        Call Grand_Total()
        Txt_Grid_text.Visible = False
    End Sub
    ''' <summary>
    ''' Changing a line's nature empties its account number, name, debit, credit and narration.
    ''' Otherwise an amount typed for the old side would stay in the column the new nature no longer
    ''' reads.
    ''' </summary>
    Private Sub cmb_nature_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_nature.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Then
            Grid1.set_TextMatrix(Grid1.Row, Grid1.Col, cmb_nature.Text)
            Grid1.set_TextMatrix(Grid1.Row, 2, "")
            Grid1.set_TextMatrix(Grid1.Row, 3, "")
            Grid1.set_TextMatrix(Grid1.Row, 4, "")
            Grid1.set_TextMatrix(Grid1.Row, 5, "")
            Grid1.set_TextMatrix(Grid1.Row, 6, "")
            cmb_nature.Visible = False
            Grid1.Focus()
            Call Move_Next_Panal(Grid1)
        End If
    End Sub
    ''' <summary>
    ''' The focus-loss path hands the chosen nature to Set_Line_Nature instead of clearing the cells
    ''' itself.
    ''' </summary>
    Private Sub cmb_nature_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_nature.LostFocus
        On Error Resume Next
        Set_Line_Nature(Grid1, cmb_nature.Text)
        cmb_nature.Visible = False
    End Sub
    Private Sub Grid1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.Enter

    End Sub
    ''' <summary>
    ''' GroupBox4 is the menu of search modes. Each mode hides the menu and shows its own panel: 5
    ''' for voucher number, 6 for date range, 7 for amount range.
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
    Private Sub Cmd_item_wise_Click_1(ByVal sender As Object, ByVal e As System.EventArgs)
        GroupBox4.Visible = False
    End Sub
    Private Sub cmd_customer_Click_1(ByVal sender As Object, ByVal e As System.EventArgs)
        GroupBox4.Visible = False
    End Sub
    Private Sub cmd_amount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_amount.Click
        GroupBox4.Visible = False
        GroupBox7.Visible = True
        txt_amt_from.Focus()
    End Sub
    ''' <summary>
    ''' Closing the search leaves Filter at 0 and runs Cancel, so the form returns to its reset
    ''' state.
    ''' </summary>
    Private Sub cmd_close_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_close.Click
        GroupBox2.Enabled = True
        GroupBox3.Visible = False
        Filter = 0
        Call Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs())
    End Sub
    ''' <summary>
    ''' Back buttons reverse a mode choice: they hide that mode's panel, show the menu again and
    ''' focus the button that opened the panel.
    ''' </summary>
    Private Sub Button6_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button6.Click
        GroupBox4.Visible = True
        GroupBox7.Visible = False
        cmd_amount.Focus()
    End Sub
    Private Sub Button3_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.Click
        GroupBox4.Visible = True
        GroupBox5.Visible = False
        cmd_orderno.Focus()
    End Sub
    Private Sub Rpt_voucher_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Rpt_voucher.KeyDown
        Call sendKeyss(e)
    End Sub

    ''' <summary>
    ''' A voucher-number search needs non-blank text. Filter codes 1, 2 and 3 tell Display_Records
    ''' which query to run.
    ''' </summary>
    Private Sub Button2_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Trim(Rpt_voucher.Text) = "" Then
            MsgBox("Please enter Voucher No.", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
            Rpt_voucher.Focus()
            Exit Sub
        End If
        Filter = 1
        Call Display_Records()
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
    Private Sub txt_amt_to_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_amt_to.KeyDown
        Call sendKeyss(e)
    End Sub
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
    Private Sub Grid3_DblClick1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid3.DblClick
        ' Val turns the hidden column-6 serial into plain numeric text before it is stored in
        ' lbl_serial. Delete and posting read the serial from lbl_serial.
        lbl_serial.Text = Val(Grid3.get_TextMatrix(Grid3.Row, 6))
        Call Show_Record(lbl_serial.Text)
    End Sub
    Private Sub Grid3_Enter_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid3.Enter

    End Sub

    Private Sub Grid3_KeyDownEvent1(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent) Handles Grid3.KeyDownEvent
        ' Only key code 13 (Enter) opens the selected voucher; every other key is ignored.
        If e.keyCode <> 13 Then Exit Sub
        lbl_serial.Text = Val(Grid3.get_TextMatrix(Grid3.Row, 6))
        Call Show_Record(lbl_serial.Text)
    End Sub

    Private Sub cmb_nature_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_nature.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' When editing, removes this voucher's CASH rows from SUMMERY_Saving using a parameterised
    ''' serial. It then walks each Grid1 line, looking up the account's groups and reading its debit
    ''' or credit amount.
    ''' </summary>
    Private Function Trans_Summery2() As Boolean
        On Error GoTo L0
        Dim Narration As String
        Dim Gr_Cr, Gr_Dr As Double
        Dim i, Len As Integer
        Dim A_Group, S_Group As String
        Dim Cash_Party_Name As String
        Trans_Summery2 = False
        If Adding = False Then
            Call OpenConnection()
            SQL = "Delete From SUMMERY_Saving Where Transaction_Type ='CASH' and S_No = ?"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("@S_No", Trim(lbl_serial.Text))
            Cmd.ExecuteReader()
        End If

        Cash_Party_Name = ""
        Len = 0
        ' Rows 1 to Rows - 2 are the filled lines; the loop skips header row 0 and the trailing
        ' blank row.
        For i = 1 To Grid1.Rows - 2

            Call OpenConnection()
            SQL = "Select Account_Group,Super_Group From Account_Creation wHere Account_No = ?"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("@Account_No", Trim(Grid1.get_TextMatrix(i, 2)))
            Reader = Cmd.ExecuteReader()
            If Reader.Read() Then
                Cash_Party_Name = Reader("Super_Group") & ""
            End If

            Gr_Cr = 0
            Gr_Dr = 0
            If Grid1.get_TextMatrix(i, 1) = "Debit" Then
                Gr_Dr = Val(Grid1.get_TextMatrix(i, 4))
            Else
                Gr_Cr = Val(Grid1.get_TextMatrix(i, 5))
            End If
            Len = Len + 1
        Next i
        Return True
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, CStr(Err.Number))
        Return False
    End Function

    ''' <summary>
    ''' If Save is still enabled, the user is warned that the voucher is unsaved and may cancel.
    ''' Printing also requires right 5. Company details and the grid lines are packed into a
    ''' CRDataSet and shown through Frm_Reporter.
    ''' </summary>
    Private Sub Cmd_Print_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_Print.Click
        Dim BlankRemoved As Boolean
        Dim pname, Compid, sstreet, scity As String
        If Cmd_Save.Enabled = True Then
            If MsgBox("You have not saved the records yet." & vbCrLf & "Do you want to continue print anyway?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.No Then
                Cmd_Save.Focus()
                Exit Sub
            End If
        End If

        If User_Rights(5) = False Then Exit Sub
        pname = ""
        Compid = ""
        sstreet = ""
        scity = ""
        Crpt_Form = Me.Name
        Call OpenConnection()

        SQL = "Select * from Company_Creation"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader()
        If Reader.Read Then
            pname = Reader("Company_Name") & ""
            Compid = Reader("Company_id") & ""
            sstreet = Reader("Street") & ""
            ' Joins the street, second street, city, state, zip and country with single spaces,
            ' then trims the ends. An empty middle part still leaves two spaces inside the line.
            sstreet = Trim(sstreet & " " & Reader("Street2") & "" & " " & Reader("City") & "" & " " & Reader("State") & "" & " " & Reader("Zip_Code") & "" & " " & Reader("Country") & "")
        End If
        ' With at least one line present, the trailing blank row is removed so the report gets no
        ' empty line. It is added back after the dataset is filled and before the dialog opens.
        If Grid1.Rows > 2 Then
            Grid1.RemoveItem(Grid1.Rows - 1)
            BlankRemoved = True
        End If

        Dim vcash As New CRDataSet
        Call FillDataSetCBSE("Payment Voucher", txt_voucher_no.Text, dtp_Date.Value.Date, lbl_qty.Text, lbl_amount.Text, txt_narration.Text, "", cmb_currency.Text, cmb_currency.Text, pname, sstreet, Label8.Text, Grid1, vcash)

        Frm_Reporter.MainTableBindingSource.DataSource = vcash
        Frm_Reporter.DetailTableBindingSource.DataSource = vcash
        If BlankRemoved Then Grid1.Rows = Grid1.Rows + 1
        Frm_Reporter.ShowDialog(Me)

    End Sub
    ''' <summary>
    ''' Posts every Grid1 line to the summary ledger through Summery_Saving under type "CASH" and
    ''' this voucher's serial. Each line is tagged with its account's group, super group and Under
    ''' value from Account_Creation.
    ''' </summary>
    Private Function Trans_Summery() As Boolean
        On Error GoTo L0
        Dim Narration As String
        Dim Gr_Cr, Gr_Dr As Double
        Dim i As Integer
        Dim A_Group, S_Group, A_Under As String
        Trans_Summery = False
        A_Under = ""
        S_Group = ""
        A_Group = ""
        Call OpenConnection()
        ' On an edit, the voucher's old summary rows are deleted first, so re-posting replaces
        ' them instead of adding duplicates.
        If Adding = False Then
            SQL = "Delete From SUMMERY_Record Where Transaction_Type ='CASH' and ID = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
        End If
        Dim A_Nature As String
        Dim Len As Integer
        A_Nature = ""
        Len = 0

        For i = 1 To Grid1.Rows - 2
            A_Group = ""
            A_Nature = ""
            A_Under = ""
            SQL = "Select Account_Group,Super_Group,Under From Account_Creation wHere Account_No = ?"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("@Account_No", Trim(Grid1.get_TextMatrix(i, 2)))
            Reader = Cmd.ExecuteReader()
            ' An account missing from Account_Creation posts with empty groups.
            If Reader.Read() Then
                A_Group = Reader("Account_Group") & ""
                A_Nature = Reader("Super_Group") & ""
                A_Under = Reader("Under") & ""
            End If

            Gr_Cr = 0
            Gr_Dr = 0
            ' Both sides go through the single amount argument. Debit lines are negated and credit
            ' lines stay positive: with rate 1, a 500 debit posts -500 and a 500 credit posts
            ' +500, so a balanced voucher sums to 0. With rate 2 the debit posts -1000.
            If Grid1.get_TextMatrix(i, 1) = "Debit" Then
                Gr_Dr = (-1) * Val(Grid1.get_TextMatrix(i, 4))
            Else
                Gr_Dr = Val(Grid1.get_TextMatrix(i, 5))
            End If
            Len = Len + 1
            Call Summery_Saving(lbl_serial.Text, dtp_Date.Value.Date, Trim(Grid1.get_TextMatrix(i, 2)), Trim(Grid1.get_TextMatrix(i, 3)), "", txt_voucher_no.Text, "CASH", (Val(Gr_Dr) * Conv_Rate), A_Group, A_Nature, A_Under, txt_narration.Text)

        Next i
        Return True
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, CStr(Err.Number))
        Return False
    End Function

    ''' <summary>
    ''' Proposes the next voucher number as the highest stored Voucher_No plus 1. When the table has
    ''' no rows, MAX returns null, which is treated as 0, giving 1; a stored maximum of 41 gives 42.
    ''' </summary>
    Private Function Get_max_Voucher_No() As Integer
        Dim Max_Voucher As Integer

        Call OpenConnection()
        SQL = "Select max(Voucher_No) as ver1 from Cash_Master"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader()
        If Reader.Read() Then
            Max_Voucher = IIf(Reader.IsDBNull(0), 0, Reader("ver1"))
        End If
        Return Max_Voucher + 1

    End Function
    Private Sub Txt_Grid_text_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Grid_text.TextChanged

    End Sub

    Private Sub txt_grid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_grid.TextChanged

    End Sub

    Private Sub txt_voucher_no_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_voucher_no.KeyPress
        ' Accepts only digits 0 to 9 and Backspace from the keyboard; marking any other key as
        ' handled drops it.
        If e.KeyChar = "1" Or e.KeyChar = "2" Or e.KeyChar = "3" Or e.KeyChar = "4" Or e.KeyChar = "5" Or e.KeyChar = "6" Or e.KeyChar = "7" Or e.KeyChar = "8" Or e.KeyChar = "9" Or e.KeyChar = "0" Or e.KeyChar = vbBack Then e.Handled = False Else e.Handled = True
    End Sub

    Private Sub txt_voucher_no_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_voucher_no.LostFocus

    End Sub


    Private Sub txt_voucher_no_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_voucher_no.TextChanged

    End Sub

    Private Sub dtp_Date_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp_Date.ValueChanged

    End Sub

End Class
