' Sales return form logic: editing tax rates in Grid2 and recomputing the grand total, saving a
' return as master, detail, tax and stock rows, deleting one across several tables, and a search
' panel whose five filters fill Grid3 with matching return lines. The Txt_Grid2 editor commits a
' cell on Enter or on losing focus; both paths write the cell, move on and call Grand_Total. The
' search buttons set Filter and then call Display_Records, which reads Filter to pick its query.
' All database work goes through the shared SQL, Cmd, Reader and Conn variables after
' OpenConnection, with values concatenated into the SQL text.
Imports System.Data.odbc

Partial Public Class Frm_Sales_Return
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True only while the Enter handler hides the editor and moves focus back to Grid2, so the
    ''' LostFocus fired by that focus change returns early instead of writing the cell and moving to
    ''' the next cell a second time.
    ''' </summary>
    Private Txt_Grid2_Committing As Boolean

    ''' <summary>
    ''' Selects the query in Display_Records: 1 voucher, 2 date range, 3 item within dates, 4
    ''' customer, 5 amount range; cmd_close resets it to 0.
    ''' </summary>
    Dim Filter As Integer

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

    Private Sub Txt_Grid2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txt_Grid2.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Column 2 holds a percentage rate that Grand_Total divides by 100, so 100 and above
            ' is rejected (99.5 passes, 100 does not); the cell is left unchanged and the editor
            ' stays visible.
            If Grid2.Col = 2 And Val(Txt_Grid2.Text) >= 100 Then
                MsgBox("Please enter valid rate amount.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                Grid2.Focus()
                Exit Sub
            End If
            ' The cell stores the formatted text, which Grand_Total later reads back with Val.
            Grid2.TextMatrix(Grid2.Row, Grid2.Col) = Format(Val(Txt_Grid2.Text), Currformat)
            ' The flag must be set before Visible and Focus change, because those steps raise
            ' LostFocus synchronously, and cleared afterwards so later real focus losses still
            ' commit.
            Txt_Grid2_Committing = True
            Txt_Grid2.Visible = False
            Grid2.Focus()
            Txt_Grid2_Committing = False
            ' The cursor moves on before the totals are refreshed, so the recalculation sees the
            ' committed value.
            Call Move_Next_Panal(Grid2)
            Call Grand_Total()
        End If
    End Sub

    Private Sub Txt_Grid2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Grid2.KeyPress
        Call Check_Numeric(Txt_Grid2, e)
    End Sub

    Private Sub txt_shipping_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_shipping.KeyDown
        ' Key code 13 is Enter.
        If e.KeyCode = 13 Then
            Cmd_Save.Focus()
        End If
    End Sub

    Private Sub cmb_Voucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_Voucher.KeyDown
        Call sendKeyss(e)
    End Sub

    Private Sub cmb_Voucher_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_Voucher.SelectedIndexChanged
        Call OpenConnection()
        ' Looks up how the chosen voucher type is numbered; when no row matches, Via stays empty
        ' and the number box is cleared like any non-manual type.
        SQL = "Select * From Voucher_Creation where Voucher_Name='" & QuoteHandler(Trim(cmb_Voucher.Text)) & "'"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Dim Via As String = ""
        If Reader.Read Then
            Via = Reader("Voucher_Numbering") & ""
        End If
        Reader.Close()
        ' Only manually numbered vouchers keep what the user typed in txt_voucher_no.
        If Via = "Manual" Then Exit Sub
        txt_voucher_no.Text = ""
    End Sub

    Private Sub Cmd_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_update.Click
        ' Right 2 gates opening the search panel; it also hides every filter input panel so the
        ' search starts from the choice of filter.
        If User_Rights(2) = False Then Exit Sub  ' This Condition Is For User Rights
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
    ''' Starts from the item amount in lbl_amount and walks the tax rows of Grid2, skipping header
    ''' row 0 and the last row. Percentage rows have their amount recomputed first; then each row is
    ''' added when column 4 is "Additive" and subtracted otherwise.
    ''' </summary>
    Private Sub Grand_Total()
        Dim I As Integer
        Dim TT As Double
        Dim Tax_Type As String
        Dim Tax_Amount As Double
        TT = Val(lbl_amount.Text)
        For I = 1 To Grid2.Rows - 2
            If Grid2.TextMatrix(I, 3) = "Percentage" Then
                ' Column 6 is a percentage of the amount and column 2 the rate on that part:
                ' amount 1000, column 6 = 50, column 2 = 10 gives 1000*50/100 = 500, then
                ' 500*10/100 = 50.
                Tax_Amount = Val((Val(lbl_amount.Text) * Val(Grid2.TextMatrix(I, 6)) / 100)) * Val(Grid2.TextMatrix(I, 2)) / 100
                Grid2.TextMatrix(I, 5) = Format(Tax_Amount, Currformat)
            End If
            Tax_Type = Trim(Grid2.TextMatrix(I, 4))
            ' Any type other than "Additive", blank included, reduces the total; with the 50 above
            ' as additive the total becomes 1050.
            If Tax_Type = "Additive" Then
                TT = TT + Val(Grid2.TextMatrix(I, 5))
            Else
                TT = TT - Val(Grid2.TextMatrix(I, 5))
            End If
        Next
        lbl_total.Text = Format(TT, Currformat)
    End Sub


    Private Sub Txt_Grid2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Grid2.LostFocus
        ' Any runtime error in this handler is ignored and execution continues with the next
        ' statement.
        On Error Resume Next
        ' Skips the commit already done by the Enter handler.
        If Txt_Grid2_Committing Then Exit Sub
        If Grid2.Col = 2 And Val(Txt_Grid2.Text) >= 100 Then
            MsgBox("Please enter valid rate amount.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            Grid2.Focus()
            Exit Sub
        End If
        Grid2.TextMatrix(Grid2.Row, Grid2.Col) = Format(Val(Txt_Grid2.Text), Currformat)
        Txt_Grid2.Visible = False
        Grid2.Focus()
        Call Move_Next_Panal(Grid2)
        Call Grand_Total()
        ' Hides the editor a second time in case moving to the next cell made it visible again.
        Txt_Grid2.Visible = False
    End Sub
    ''' <summary>
    ''' Writes one return: the master row, one detail row per Grid1 line, then tax details and stock
    ''' movements. The serial in lbl_serial keys every table, and no transaction wraps the
    ''' statements, so a failure in a later insert leaves the earlier rows written.
    ''' </summary>
    Private Sub SAVE_Details()
        Dim Font_Name As String = ""
        Dim Forcolor As String = ""
        Dim BAckcolor As String = ""
        ' The barcode font and colour fields are stored only when Isshow is set; otherwise empty
        ' strings go in.
        If Isshow = True Then
            Font_Name = Symbology
            Forcolor = GET_COLOR_VALUE(BARLABEL.ForeColor)
            BAckcolor = GET_COLOR_VALUE(BARLABEL.BackColor)
        Else
            Font_Name = ""
            Forcolor = ""
            BAckcolor = ""
        End If
        Call OpenConnection()
        Dim I As Integer
        ' The escaped slashes in "MM\/dd\/yyyy" keep a literal slash whatever the culture's date
        ' separator. Shipping_Charge is written as the literal 0, and Conv_Rate is concatenated
        ' unquoted as a number.
        SQL = "Insert into Sales_Return_master(S_no,Customer_Code,Customer_Name,Address,Voucher_Type,Voucher_no,Delivery_Date,Expiration_Date,Total_Qty,Total_Amount,Shipping_Charge,Grand_Total,Memo,Sale_Type,Store_Name,Fontname,Forcol,Bakcol,[Currency],Rate) values (" & Val(lbl_serial.Text) & ",'" & QuoteHandler(cmb_customer.Text) & "','" & QuoteHandler(txt_customer_name.Text) & "','" & QuoteHandler(txt_Address.Text) & "', '" & QuoteHandler(cmb_Voucher.Text) & "'," & Val(txt_voucher_no.Text) & ",'" & Format(dtp_Date.Value.Date, "MM\/dd\/yyyy") & "','" & Format(dtp_expiration_date.Value.Date, "MM\/dd\/yyyy") & "'," & Val(lbl_qty.Text) & "," & Val(lbl_amount.Text) & ",0, " & Val(lbl_total.Text) & ",'" & QuoteHandler(txt_narration.Text) & "','" & QuoteHandler(Trim(cmb_Sale_Type.Text)) & "','" & QuoteHandler(cmb_store.Text) & "','" & Font_Name & "','" & Forcolor & "','" & BAckcolor & "','" & QuoteHandler(cmb_currency.Text) & "'," & Conv_Rate & ")"

        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Cmd.ExecuteNonQuery()
        ' Skips header row 0 and the last grid row; Grid1 columns 1, 2, 3, 5 and 6 become code,
        ' name, qty, rate and amount, and column 4 is not saved.
        For I = 1 To Grid1.Rows - 2
            SQL = "Insert into Sales_Return_Details(S_no,Item_COde,Item_Name,Qty,Rate,Amount) values (" & Val(lbl_serial.Text) & ", '" & QuoteHandler(Grid1.TextMatrix(I, 1)) & "', '" & QuoteHandler(Grid1.TextMatrix(I, 2)) & "'," & Val(Grid1.TextMatrix(I, 3)) & "," & Val(Grid1.TextMatrix(I, 5)) & "," & Val(Grid1.TextMatrix(I, 6)) & ")"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteNonQuery()
        Next
        ' Tax and stock rows are written after the master and detail rows, using the same serial.
        Call Save_Tax_Detail()
        Call Go_For_Stock()
    End Sub

    Private Sub cmd_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_close.Click
        ' Re-enables the entry area, hides the search panel, clears the filter, then reuses the
        ' Cancel handler to reset the form.
        GroupBox2.Enabled = True
        GroupBox3.Visible = False
        Filter = 0
        Call Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs)
    End Sub
    ''' <summary>
    ''' Joins each master row with its detail rows on S_no, so Grid3 gets one row per returned item
    ''' line rather than per voucher. When Filter matches no case, SQL keeps whatever text it last
    ''' held.
    ''' </summary>
    Private Sub Display_Records()
        ' Any error jumps to label 1, which closes an open reader and shows the error text.
        On Error GoTo 1
        Grid3.Rows = 1
        Dim I As Integer = 1
        Select Case Filter
            Case 1
                ' Empty or non-numeric input gives Val = 0, so voucher number 0 is searched.
                SQL = "select a.*,b.* from Sales_Return_master as a,Sales_Return_Details as b where a.S_no =b.s_no and a.voucher_no = " & Val(Rpt_voucher.Text) & ""
            Case 2
                ' Dates are sent in # delimiters as date literals; BETWEEN includes both end
                ' dates.
                SQL = "Select A.*,B.* from Sales_Return_master as A,Sales_Return_Details as B where A.S_No = b.S_No and A.Delivery_Date between #" & Format(dtp1.Value.Date, "MM\/dd\/yyyy") & "# and #" & Format(DTP2.Value.Date, "MM\/dd\/yyyy") & "#"
            Case 3
                ' DateTimePicker4 is the start date and DateTimePicker3 the end date of the item
                ' search.
                SQL = "Select A.*,B.* from Sales_Return_master as A,Sales_Return_Details as B where A.S_No = b.S_No and B.Item_Code = '" & QuoteHandler(Trim(TextBox1.Text)) & "' and A.Delivery_Date between #" & Format(DateTimePicker4.Value.Date, "MM\/dd\/yyyy") & "# and #" & Format(DateTimePicker3.Value.Date, "MM\/dd\/yyyy") & "# "
            Case 4
                SQL = "Select A.*,B.* from Sales_Return_master as A,Sales_Return_Details As B where A.s_no = B.S_no and Customer_Code = '" & QuoteHandler(Trim(TextBox2.Text)) & "'"
            Case 5
                ' Both bounds are inclusive; an empty box counts as 0, so two empty boxes match
                ' only a total of exactly 0.
                SQL = "Select A.*,B.* from Sales_Return_master As A,Sales_Return_Details as B where A.S_no = B.S_no and A.Total_amount >= " & Val(txt_amt_from.Text) & " and A.Total_amount <= " & Val(txt_amt_to.Text) & ""
        End Select
        Call OpenConnection()
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader()
        With Grid3
            .Rows = 1
            Do While Reader.Read()
                .Rows = .Rows + 1

                .TextMatrix(I, 0) = I
                .TextMatrix(I, 1) = Reader("Voucher_No") & ""
                .TextMatrix(I, 2) = Reader("Customer_Code") & ""
                .TextMatrix(I, 3) = Reader("Item_Code") & ""
                .TextMatrix(I, 4) = Reader("Item_Name") & ""
                .TextMatrix(I, 5) = Reader("QTY") & ""
                .TextMatrix(I, 7) = Reader("Amount") & ""
                ' Column 6 is the zero-width ID column from Grid3_Setting and holds the return
                ' serial for each line.
                .TextMatrix(I, 6) = Reader("S_no") & ""
                I = I + 1

            Loop
            ' Rows still at 1 means the loop read nothing; AndAlso skips the extra Read when rows
            ' were added. With no records the grid and back button stay hidden.
            If .Rows = 1 AndAlso Reader.Read = False Then
                Reader.Close()
                MsgBox("No Records Found.", vbInformation, "Financial Accounting (Enterprise Edition)")
                Exit Sub
            End If
            Reader.Close()
            ' The back button and grid are shown only when at least one record was listed.
            cmd_back.Visible = True
            .Visible = True
            .Focus()

        End With
        Exit Sub
1:
        ' Closing the reader here lets the next query on the shared Reader run; the error number
        ' is used as the message box title.
        If Not Reader Is Nothing AndAlso Not Reader.IsClosed Then Reader.Close()
        MsgBox(Err.Description, MsgBoxStyle.Information, Err.Number)
    End Sub

    Private Sub txt_narration_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_narration.KeyDown
        ' Key codes 9 and 13 are Tab and Enter; both move focus to the Save button.
        If e.KeyCode = 9 Or e.KeyCode = 13 Then
            Cmd_Save.Focus()
        Else

        End If
    End Sub

    Private Sub txt_narration_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_narration.TextChanged

    End Sub

    Private Sub dtp1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtp1.KeyDown
        Call sendKeyss(e)
    End Sub

    Private Sub dtp1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtp1.ValueChanged

    End Sub

    Private Sub DTP2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DTP2.KeyDown
        Call sendKeyss(e)
    End Sub

    Private Sub DTP2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTP2.ValueChanged

    End Sub

    Private Sub Label20_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label20.Click

    End Sub

    Private Sub Label18_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label18.Click

    End Sub

    Private Sub cmd_orderno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_orderno.Click
        ' Each filter button hides the chooser GroupBox4 and shows its own input panel, focusing
        ' the first input; the matching back buttons below reverse this.
        GroupBox4.Visible = False
        GroupBox5.Visible = True
        Rpt_voucher.Focus()
    End Sub

    Private Sub cmd_datewise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_datewise.Click
        GroupBox4.Visible = False
        GroupBox6.Visible = True
        dtp1.Focus()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Back buttons restore the chooser and focus cmd_orderno, except Button6, which returns
        ' focus to cmd_amount.
        GroupBox4.Visible = True
        GroupBox5.Visible = False
        cmd_orderno.Focus()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        GroupBox4.Visible = True
        GroupBox6.Visible = False
        cmd_orderno.Focus()
    End Sub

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

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        GroupBox4.Visible = True
        GroupBox7.Visible = False
        cmd_amount.Focus()
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        Call sendKeyss(e)
    End Sub

    Private Sub TextBox1_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub DateTimePicker4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePicker4.KeyDown
        Call sendKeyss(e)
    End Sub

    Private Sub DateTimePicker4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker4.ValueChanged

    End Sub

    Private Sub DateTimePicker3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePicker3.KeyDown
        Call sendKeyss(e)
    End Sub

    Private Sub DateTimePicker3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker3.ValueChanged

    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        Call sendKeyss(e)
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub

    Private Sub DateTimePicker2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePicker2.KeyDown
        Call sendKeyss(e)
    End Sub

    Private Sub DateTimePicker2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker2.ValueChanged

    End Sub

    Private Sub DateTimePicker1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePicker1.KeyDown
        Call sendKeyss(e)
    End Sub

    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged

    End Sub

    Private Sub txt_amt_from_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_amt_from.KeyDown
        Call sendKeyss(e)
    End Sub

    Private Sub txt_amt_from_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_amt_from.KeyPress
        Call Check_Numeric(txt_amt_from, e)
    End Sub

    Private Sub txt_amt_from_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_amt_from.TextChanged

    End Sub

    Private Sub txt_amt_to_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_amt_to.KeyDown
        Call sendKeyss(e)
    End Sub

    Private Sub txt_amt_to_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_amt_to.KeyPress
        Call Check_Numeric(txt_amt_to, e)
    End Sub

    Private Sub txt_amt_to_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_amt_to.TextChanged

    End Sub
    ''' <summary>
    ''' Lays out eight columns; column 6 has width 0 so the serial used as ID is carried but hidden.
    ''' Two rows leave one blank data row until Display_Records resets the count to 1.
    ''' </summary>
    Private Sub Grid3_Setting()
        With Grid3
            .Rows = 2
            .Cols = 8
            .TextMatrix(0, 0) = "S.No."
            .ColWidth(0) = 600
            .TextMatrix(0, 1) = "Voucher Number"
            .ColWidth(1) = 1800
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
        Call sendKeyss(e)
    End Sub

    Private Sub Rpt_voucher_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rpt_voucher.TextChanged

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Button2, Button5, Button10, Button8 and Button7 run the search with Filter 1 to 5 in
        ' that order.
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

    Private Sub Cmd_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_delete.Click
        ' Right 4 gates deletion, and a frozen date, where Check_Freez returns False for dtp_Date,
        ' blocks it before the user is asked.
        If User_Rights(4) = False Then Exit Sub  ' This Condition Is For User Rights
        If Check_Freez(dtp_Date.Value.Date) = False Then
            MsgBox("Date has been freeze.", vbInformation, "Financial Accounting (Enterprise Edition)")
            Exit Sub
        End If
        If MsgBox("Are you sure want to Delete ?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.Yes Then
            ' Removes every row keyed by the serial in lbl_serial: master, details, the summary
            ' record of type SALE RETURN, tax details and the SALE RETURN stock rows.
            Call OpenConnection()
            SQL = "Delete from Sales_Return_master where s_no = " & Val(lbl_serial.Text) & ""
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
            SQL = "Delete from Sales_Return_Details where s_no = " & Val(lbl_serial.Text) & ""
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()

            Call OpenConnection()
            SQL = "Delete From SUMMERY_Record Where Transaction_Type ='SALE RETURN' and ID = " & Val(lbl_serial.Text) & ""
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()

            SQL = "Delete from Sales_Return_master where s_no = " & Val(lbl_serial.Text) & ""
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
            SQL = "Delete from Sales_Return_Tax_Detail where s_no = " & Val(lbl_serial.Text) & ""
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
            ' "Delete *" is the Access-style form of DELETE; Transaction and S_No limit it to this
            ' return's stock rows.
            SQL = "Delete * from Stock_Record where Transaction = 'SALE RETURN' and S_No  = " & Val(lbl_serial.Text) & ""
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
            ' Clears the form after deletion through the Cancel handler.
            Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs)
        End If
    End Sub
End Class
