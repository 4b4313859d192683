' Handles the purchase register form's charge grid, saving, searching and deletion over the shared
' ODBC connection. Charges are edited through the overlay box Txt_Grid2, which writes a formatted
' value into the current Grid2 cell and then calls Grand_Total to recompute lbl_total.
' SAVE_Details writes one Purchase_Master row and one Purchase_Details row per Grid1 line under
' the serial in lbl_serial, then hands off to the tax, stock and order-status steps. The search
' panel has five filter buttons; each one sets Filter and then calls Display_Records, which fills
' Grid3 from a master/detail join. The shared SQL, Cmd, Conn and Reader objects are reused by
' every step in turn.
Imports System.Data.Odbc
Partial Public Class Frm_Purchase_Register
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses the query Display_Records builds: 1 voucher number, 2 date range, 3 item code within
    ''' a date range, 4 customer code, 5 total-amount range. cmd_close sets it to Nothing, which is
    ''' 0 and matches no Case.
    ''' </summary>
    Dim Filter As Integer
    ''' <summary>
    ''' Set True only while the Enter handler hides the editor and moves focus to Grid2. The
    ''' LostFocus that this raises then returns at once instead of validating and committing the
    ''' same value again.
    ''' </summary>
    Private Txt_Grid2_Committing As Boolean

    Friend WithEvents cmd_orderno As System.Windows.Forms.Button
    Friend WithEvents cmd_amount As System.Windows.Forms.Button
    Friend WithEvents Rpt_voucher As System.Windows.Forms.TextBox
    Friend WithEvents DTP2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtp1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents txt_amt_to As System.Windows.Forms.TextBox
    Friend WithEvents txt_amt_from As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents DateTimePicker3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents cmd_back As System.Windows.Forms.Button

    ''' <summary>
    ''' Enter commits the editor's value into the current Grid2 cell. In column 2 any value of 100
    ''' or more is refused, so a rate of 12.5 is accepted and 100 is rejected with a message while
    ''' the editor stays visible.
    ''' </summary>
    Private Sub Txt_Grid2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txt_Grid2.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Grid2.Col = 2 And Val(Txt_Grid2.Text) >= 100 Then
                MsgBox("Please enter valid rate amount.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                Grid2.Focus()
            Else
                ' Val drops non-numeric text, so an empty editor is stored as 0 in Currformat.
                Grid2.TextMatrix(Grid2.Row, Grid2.Col) = Format(Val(Txt_Grid2.Text), Currformat)
                ' The flag must be raised before the focus change below and lowered after it, or
                ' Txt_Grid2_LostFocus would commit and recompute a second time.
                Txt_Grid2_Committing = True
                Txt_Grid2.Visible = False
                Grid2.Focus()
                Txt_Grid2_Committing = False
                ' Moving to the next cell comes before Grand_Total, and the total is recomputed
                ' only after the new cell value is in place.
                Move_Next_Panal(Grid2)
                Grand_Total()
            End If
        End If
    End Sub
    Private Sub Txt_Grid2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Grid2.KeyPress
        Check_Numeric(Txt_Grid2, e)
    End Sub
    ''' <summary>
    ''' Enter in the shipping box jumps straight to the Save button.
    ''' </summary>
    Private Sub txt_shipping_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_shipping.KeyDown
        If e.KeyCode = Keys.Enter Then Cmd_Save.Focus()
    End Sub
    Private Sub cmb_Voucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_Voucher.KeyDown
        sendKeyss(e)
    End Sub
    ''' <summary>
    ''' Looks up the selected voucher name's Voucher_Numbering. Only "Manual" keeps whatever is
    ''' typed in txt_voucher_no; any other value, or no matching row (Voucher_Type stays ""), clears
    ''' the box.
    ''' </summary>
    Private Sub cmb_Voucher_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_Voucher.SelectedIndexChanged
        Dim Voucher_Type As String

        OpenConnection()
        SQL = "Select * From Voucher_Creation where Voucher_Name='" & QuoteHandler(Trim(cmb_Voucher.Text)) & "'"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader

        Voucher_Type = ""
        If Reader.Read Then
            Voucher_Type = Reader("Voucher_Numbering") & ""
        End If
        If Voucher_Type = "Manual" Then
        Else
            txt_voucher_no.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Needs right 2. It opens the search panel GroupBox3 with the five filter input boxes
    ''' (GroupBox5 to GroupBox9) and the back button hidden, so the user starts from the filter
    ''' choice buttons.
    ''' </summary>
    Private Sub Cmd_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_update.Click
        If User_Rights(2) = False Then Exit Sub
        cmd_back.Visible = False
        GroupBox3.Visible = True
        GroupBox5.Visible = False
        GroupBox6.Visible = False
        GroupBox7.Visible = False
        GroupBox8.Visible = False
        GroupBox9.Visible = False
        cmd_orderno.Focus()
    End Sub

    ''' <summary>
    ''' Starts from lbl_amount and walks Grid2 from row 1 to Rows-2, so the header and the last row
    ''' are skipped. A "Percentage" row first rewrites its column 5 as amount × col6/100 × col2/100.
    ''' For example, amount 1000, col6 50 and col2 10 give 500, then 50. Column 5 is then added when
    ''' column 4 reads "Additive" and subtracted otherwise. With an additive 50 and another row of
    ''' 20, the total is 1000 + 50 − 20 = 1030.
    ''' </summary>
    Private Sub Grand_Total()
        Dim i As Integer
        Dim strAdditive As String

        Dim Grand_amount As Double
        Dim nvat_percent As Double

        Grand_amount = Val(lbl_amount.Text)
        For i = 1 To Grid2.Rows - 2
            If Grid2.TextMatrix(i, 3) = "Percentage" Then
                nvat_percent = Val((Val(lbl_amount.Text) * Val(Grid2.TextMatrix(i, 6)) / 100)) * Val(Grid2.TextMatrix(i, 2)) / 100
                Grid2.TextMatrix(i, 5) = Format(nvat_percent, Currformat)
            End If
            ' Any text other than exactly "Additive" after trimming, including an empty cell,
            ' counts as a deduction.
            strAdditive = Trim(Grid2.TextMatrix(i, 4))
            If strAdditive = "Additive" Then
                Grand_amount += Val(Grid2.TextMatrix(i, 5))
            Else
                Grand_amount -= Val(Grid2.TextMatrix(i, 5))
            End If
        Next i
        lbl_total.Text = Format(Grand_amount, Currformat)
    End Sub
    ''' <summary>
    ''' Commits the editor when focus leaves it other than through Enter, using the same rate check
    ''' as the Enter path. On Error Resume Next lets any failing step be skipped without a message.
    ''' </summary>
    Private Sub Txt_Grid2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Grid2.LostFocus
        On Error Resume Next
        If Txt_Grid2_Committing Then Exit Sub
        If Grid2.Col = 2 And Val(Txt_Grid2.Text) >= 100 Then
            MsgBox("Please enter valid rate amount.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            Grid2.Focus()
        Else
            Grid2.TextMatrix(Grid2.Row, Grid2.Col) = Format(Val(Txt_Grid2.Text), Currformat)
            Txt_Grid2.Visible = False
            Grid2.Focus()
            Move_Next_Panal(Grid2)
            Grand_Total()
            Txt_Grid2.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Writes the purchase being edited. When ISSHOW is set, the barcode symbology and BARLABEL
    ''' colours are stored with it; otherwise those three columns get empty strings.
    ''' </summary>
    Private Sub SAVE_Details()
        Dim i As Integer
        Dim backcol As String
        Dim forcol As String
        Dim cellFont As String
        If ISSHOW = True Then
            cellFont = Symbology
            backcol = GET_COLOR_VALUE(BARLABEL.BackColor)
            forcol = GET_COLOR_VALUE(BARLABEL.ForeColor)
        Else
            cellFont = ""
            backcol = ""
            forcol = ""
        End If
        OpenConnection()
        ' Dates use the escaped "\/" so the separator is a literal slash whatever the culture's
        ' date separator is. Shipping_Charge is always written as 0, and Grand_Total comes from
        ' lbl_total as last computed by Grand_Total.
        SQL = "Insert into Purchase_Master(S_no,Customer_Code,Customer_Name,Address,Voucher_Type,Voucher_no,Delivery_Date,Expiration_Date,Total_Qty,Total_Amount,Shipping_Charge,Grand_Total,Memo,Sale_Type,Store_Name,Fontname,Forcol,Bakcol,[currency],Rate) values (" & Val(lbl_serial.Text) & ",'" & QuoteHandler(cmb_customer.Text) & "','" & QuoteHandler(txt_customer_name.Text) & "','" & QuoteHandler(txt_Address.Text) & "', '" & QuoteHandler(cmb_Voucher.Text) & "','" & QuoteHandler(txt_voucher_no.Text) & "','" & Format(dtp_Date.Value.Date, "MM\/dd\/yyyy") & "','" & Format(dtp_expiration_date.Value.Date, "MM\/dd\/yyyy") & "'," & Val(lbl_qty.Text) & "," & Val(lbl_amount.Text) & ",0, " & Val(lbl_total.Text) & ",'" & QuoteHandler(txt_narration.Text) & "','" & QuoteHandler(Trim(cmb_Sale_Type.Text)) & "','" & QuoteHandler(cmb_store.Text) & "', '" & cellFont & "','" & forcol & "','" & backcol & "','" & QuoteHandler(cmb_currency.Text) & "'," & Conv_Rate & ")"
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.ExecuteReader()
        ' Uses the same Rows-2 bound as Grand_Total, so the last Grid1 row is never saved. Column
        ' 4 is not stored; quantity, rate and amount come from columns 3, 5 and 6.
        For i = 1 To Grid1.Rows - 2
            SQL = "Insert into Purchase_Details(S_no,Item_COde,Item_Name,Qty,Rate,Amount) values (" & Val(lbl_serial.Text) & ", '" & QuoteHandler(Grid1.TextMatrix(i, 1)) & "', '" & QuoteHandler(Grid1.TextMatrix(i, 2)) & "'," & Val(Grid1.TextMatrix(i, 3)) & "," & Val(Grid1.TextMatrix(i, 5)) & "," & Val(Grid1.TextMatrix(i, 6)) & ")"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
        Next i
        ' Tax and stock rows are written after the master and details, under the same serial
        ' number.
        Save_Tax_Detail()
        Go_For_Stock()
        ' When Chk_status is set, the linked purchase order is marked Delivered. Its voucher
        ' number from Get_Voucher_no is placed unquoted, so it is compared as a number.
        If Chk_status = True Then
            SQL = "Update purchase_order_master set Status = 'Delivered' where Voucher_no = " & Get_Voucher_no & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
        End If
    End Sub

    ''' <summary>
    ''' Leaves the search panel: re-enables the main entry group, clears Filter and then resets the
    ''' form through the Cancel handler.
    ''' </summary>
    Private Sub cmd_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_close.Click
        GroupBox2.Enabled = True
        GroupBox3.Visible = False
        Filter = Nothing
        Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs())
    End Sub
    ''' <summary>
    ''' Rebuilds Grid3 from scratch for the current Filter. Each query joins master to details on
    ''' S_no, so one purchase with three items produces three grid rows. Filters 2 and 3 use
    ''' #-delimited MM/dd/yyyy date literals with inclusive BETWEEN bounds. Filter 1 compares the
    ''' voucher number through Val, so non-numeric input searches for voucher 0.
    ''' </summary>
    Private Sub Display_Records()
        Dim i As Integer
        On Error GoTo Err1
        Grid3.Rows = 1
        i = 1
        Select Case Filter
            Case 1
                SQL = "select a.*,b.* from Purchase_Master as a,Purchase_Details as b where a.S_no =b.s_no and a.voucher_no = " & Val(Rpt_voucher.Text) & ""
            Case 2
                SQL = "Select A.*,B.* from Purchase_Master as A,Purchase_Details as B where A.S_No = b.S_No and A.Delivery_Date between #" & Format(dtp1.Value.Date, "MM\/dd\/yyyy") & "# and #" & Format(DTP2.Value.Date, "MM\/dd\/yyyy") & "#"
            Case 3
                SQL = "Select A.*,B.* from Purchase_Master as A,Purchase_Details as B where A.S_No = b.S_No and B.Item_Code = '" & QuoteHandler(Trim(TextBox1.Text)) & "' and A.Delivery_Date between #" & Format(DateTimePicker4.Value.Date, "MM\/dd\/yyyy") & "# and #" & Format(DateTimePicker3.Value.Date, "MM\/dd\/yyyy") & "# "
            Case 4
                ' Customer_Code is left unqualified here; it is matched against the customer code
                ' typed in TextBox2.
                SQL = "Select A.*,B.* from Purchase_Master as A,Purchase_Details As B where A.s_no = B.S_no and Customer_Code = '" & QuoteHandler(Trim(TextBox2.Text)) & "'"
            Case 5
                ' Amount bounds are inclusive at both ends, and an empty box counts as 0 through
                ' Val.
                SQL = "Select A.*,B.* from Purchase_Master As A,Purchase_Details as B where A.S_no = B.S_no and A.Total_amount >= " & Val(txt_amt_from.Text) & " and A.Total_amount <= " & Val(txt_amt_to.Text) & ""
        End Select
        OpenConnection()
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader()
        Grid3.Rows = 1
        Do While Reader.Read
            With Grid3
                .Rows = .Rows + 1
                ' Column 0 is a running counter that starts at 1, not a stored value. Column 6
                ' receives S_no, which Grid3_Setting hides with width 0.
                .TextMatrix(i, 0) = i
                .TextMatrix(i, 1) = Reader("Voucher_No") & ""
                .TextMatrix(i, 2) = Reader("Customer_Code") & ""
                .TextMatrix(i, 3) = Reader("Item_Code") & ""
                .TextMatrix(i, 4) = Reader("Item_Name") & ""
                .TextMatrix(i, 5) = Reader("QTY") & ""
                .TextMatrix(i, 7) = Reader("Amount") & ""
                .TextMatrix(i, 6) = Reader("S_no") & ""
                i = i + 1
            End With
        Loop
        ' With no rows the user gets a message, and the grid and back button stay hidden.
        If Grid3.Rows = 1 Then
            If Reader.Read = False Then
                MsgBox("No Records Found.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                Exit Sub
            End If
        End If
        cmd_back.Visible = True
        Grid3.Visible = True
        Grid3.Focus()
        Exit Sub
' Any error in the query or fill is shown with its number as the dialog title, and the grid is
' left as filled so far.
Err1:
        MsgBox(Err.Description, MsgBoxStyle.Information, Err.Number)
    End Sub

    ''' <summary>
    ''' Tab and Enter both move focus from the narration box to Save; other keys are left alone.
    ''' </summary>
    Private Sub txt_narration_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_narration.KeyDown
        If e.KeyCode = Keys.Tab Or e.KeyCode = Keys.Enter Then
            Cmd_Save.Focus()
        Else
        End If
    End Sub

    Private Sub txt_narration_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_narration.TextChanged

    End Sub

    Private Sub dtp1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtp1.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub dtp1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp1.ValueChanged

    End Sub

    Private Sub DTP2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DTP2.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub DTP2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTP2.ValueChanged

    End Sub

    Private Sub Label20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label20.Click

    End Sub

    Private Sub Label18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label18.Click

    End Sub

    ''' <summary>
    ''' GroupBox4 holds the filter choice buttons. Each choice hides it, shows its own input box and
    ''' focuses that box's first field.
    ''' </summary>
    Private Sub cmd_orderno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_orderno.Click
        GroupBox4.Visible = False
        GroupBox5.Visible = True
        Rpt_voucher.Focus()
    End Sub

    Private Sub cmd_datewise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_datewise.Click
        GroupBox4.Visible = False
        GroupBox6.Visible = True
        dtp1.Focus()
    End Sub

    ''' <summary>
    ''' Each back button reverses one choice: it shows GroupBox4 again, hides that filter's box and
    ''' returns focus to a choice button.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        GroupBox4.Visible = True
        GroupBox5.Visible = False
        cmd_orderno.Focus()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        GroupBox4.Visible = True
        GroupBox6.Visible = False
        cmd_orderno.Focus()
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is wired to cmd_amount and opens the amount-range box
    ''' GroupBox7.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_amount.Click
        GroupBox4.Visible = False
        GroupBox7.Visible = True
        txt_amt_from.Focus()
    End Sub

    Private Sub cmd_customer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_customer.Click
        GroupBox4.Visible = False
        GroupBox8.Visible = True
        TextBox2.Focus()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        GroupBox4.Visible = True
        GroupBox8.Visible = False
        cmd_orderno.Focus()
    End Sub

    Private Sub Cmd_item_wise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_item_wise.Click
        GroupBox4.Visible = False
        GroupBox9.Visible = True
        TextBox1.Focus()
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        GroupBox4.Visible = True
        GroupBox9.Visible = False
        cmd_orderno.Focus()
    End Sub

    ''' <summary>
    ''' Unlike the other back buttons, this one returns focus to cmd_amount, the button that opened
    ''' this box.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        GroupBox4.Visible = True
        GroupBox7.Visible = False
        cmd_amount.Focus()
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub TextBox1_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub DateTimePicker4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePicker4.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub DateTimePicker4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker4.ValueChanged

    End Sub

    Private Sub DateTimePicker3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePicker3.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub DateTimePicker3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker3.ValueChanged

    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub

    Private Sub DateTimePicker2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePicker2.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub DateTimePicker2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker2.ValueChanged

    End Sub

    Private Sub DateTimePicker1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePicker1.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged

    End Sub

    Private Sub txt_amt_from_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_amt_from.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_amt_from_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_amt_from.KeyPress
        Check_Numeric(txt_amt_from, e)
    End Sub

    Private Sub txt_amt_from_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_amt_from.TextChanged

    End Sub

    Private Sub txt_amt_to_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_amt_to.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_amt_to_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_amt_to.KeyPress
        Check_Numeric(txt_amt_to, e)
    End Sub

    Private Sub txt_amt_to_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_amt_to.TextChanged

    End Sub
    ''' <summary>
    ''' Lays out Grid3's eight columns in the order Display_Records fills them. Column 6 ("ID") has
    ''' width 0 so the S_no stays available but unseen. The initial two rows are cut back to one by
    ''' Display_Records before filling.
    ''' </summary>
    Private Sub Grid3_Setting()
        With Grid3
            .Rows = 2
            .Cols = 8

            .TextMatrix(0, 0) = "S.No."
            .ColWidth(0) = 600

            .TextMatrix(0, 1) = "Voucher Number"

            .ColWidth(1) = 2000
            .TextMatrix(0, 2) = "Account Number"
            .ColWidth(2) = 2000
            .TextMatrix(0, 3) = "Item Code"
            .ColWidth(3) = 2000
            .TextMatrix(0, 4) = "Item Description"
            .ColWidth(4) = 3500
            .TextMatrix(0, 5) = "Qty"
            .ColWidth(5) = 2000

            .TextMatrix(0, 7) = "Net Amount"
            .ColWidth(7) = 3000
            .TextMatrix(0, 6) = "ID"
            .ColWidth(6) = 0
        End With

    End Sub

    Private Sub Rpt_voucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Rpt_voucher.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub Rpt_voucher_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rpt_voucher.TextChanged

    End Sub

    ''' <summary>
    ''' The five search buttons differ only in the Filter value they set before Display_Records
    ''' runs. This one is voucher number 1; Button5 is date 2, Button10 is item 3, Button8 is
    ''' customer 4 and Button7 is amount 5.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Filter = 1
        Display_Records()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Filter = 2
        Display_Records()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Filter = 3
        Display_Records()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Filter = 4
        Display_Records()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Filter = 5
        Display_Records()
    End Sub

    ''' <summary>
    ''' Needs right 4, and refuses when Check_Freez reports the purchase date as frozen. After a
    ''' Yes, it removes everything stored under lbl_serial from master, details, tax, summary and
    ''' stock, then resets the form through Cancel.
    ''' </summary>
    Private Sub Cmd_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_delete.Click
        If User_Rights(4) = False Then Exit Sub

        If Check_Freez(dtp_Date.Value.Date) = False Then
            MsgBox("Date has been freeze.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
        Else
            If MsgBox("Are you sure want to Delete ?", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.Yes Then
                ' Each delete runs as its own statement, so a failure partway leaves the earlier
                ' deletions in place.
                OpenConnection()
                SQL = "Delete from Purchase_Master where s_no = " & Val(lbl_serial.Text) & ""
                Cmd = New OdbcCommand(SQL, Conn)
                Cmd.ExecuteReader()
                OpenConnection()
                SQL = "Delete from Purchase_Details where s_no = " & Val(lbl_serial.Text) & ""
                Cmd = New OdbcCommand(SQL, Conn)
                Cmd.ExecuteReader()
                OpenConnection()
                SQL = "Delete from Purchase_Tax where s_no = " & Val(lbl_serial.Text) & ""
                Cmd = New OdbcCommand(SQL, Conn)
                Cmd.ExecuteReader()

                ' Summary and stock rows are also limited to the PURCHASE transaction type,
                ' because other transaction kinds can share the same number.
                SQL = "Delete from Summery_Record where ID = " & Val(lbl_serial.Text) & " and Transaction_Type  = 'PURCHASE'"
                Cmd = New OdbcCommand(SQL, Conn)
                Cmd.ExecuteReader()
                SQL = "Delete * from Stock_Record where Transaction = 'PURCHASE' and S_No  = " & Val(lbl_serial.Text) & ""
                Cmd = New OdbcCommand(SQL, Conn)
                Cmd.ExecuteReader()

                Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs)
            Else
                Exit Sub
            End If
        End If
    End Sub

End Class
