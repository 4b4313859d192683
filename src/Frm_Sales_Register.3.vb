' Keeps a sales invoice's totals in step with its item grid (Grid1) and its tax and charge grid
' (Grid2). It saves an invoice to Sales_Master, Sales_Details and the tables that follow, deletes
' it again, and lists saved invoice lines in Grid3. Totals flow in one direction. Show_Qty_Amount
' writes lbl_amount and lbl_qty, Grand_Total reads lbl_amount back to produce lbl_total, and
' SAVE_Details takes its figures from those labels, so they must be current before saving. Search
' works through the shared Filter field: a button sets it, then Display_Records builds the
' matching query. GroupBox3 holds the search picker, and GroupBox4 to GroupBox9 are panels that
' the handlers show and hide in pairs.
Imports Microsoft.VisualBasic.Compatibility
Imports System.Data.Odbc
Imports System.Drawing.Printing
Imports System.Windows.Forms.Design
Imports System.Windows.Forms.PrintDialog
Partial Public Class Frm_Sales_Register
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Is set only while Txt_Grid2_KeyDown hides the editor and moves focus. The LostFocus event
    ''' raised by that move then exits at once, so the same value is not validated and committed a
    ''' second time.
    ''' </summary>
    Private Txt_Grid2_Committing As Boolean

    ''' <summary>
    ''' Sums Grid1 rows 1 to Rows - 1, skipping header row 0: column 3 gives quantity and column 6
    ''' gives amount. Val turns a blank or non-numeric cell into 0. Example: rows (qty 2, amount 50)
    ''' and (qty 1, amount 30) give lbl_qty 3 and lbl_amount 80.
    ''' </summary>
    Private Sub Show_Qty_Amount()
        Dim Amount, Qty As Double
        For t = 1 To Grid1.Rows - 1
            Amount = Amount + Val(Grid1.TextMatrix(t, 6))
            Qty = Qty + Val(Grid1.TextMatrix(t, 3))
        Next
        lbl_amount.Text = Format(Amount, Currformat)
        lbl_qty.Text = Qty
        ' Must run after lbl_amount is set, because Grand_Total reads the amount back from that
        ' label.
        Grand_Total()
    End Sub

    ''' <summary>
    ''' On Enter, commits the editor's text into the current Grid2 cell, hides the editor, moves to
    ''' the next cell and recalculates the grand total.
    ''' </summary>
    Private Sub Txt_Grid2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txt_Grid2.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Grand_Total divides column 2 of Grid2 by 100 as a rate, so a value of 100 or more is
            ' refused. The cell keeps its old value and no recalculation happens.
            If Grid2.Col = 2 And Val(Txt_Grid2.Text) >= 100 Then
                MsgBox("Please enter valid rate amount.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                Grid2.Focus()
                Return
            End If

            If Grid1.Col = 3 Then
                Grid2.TextMatrix(Grid2.Row, Grid2.Col) = Format(Val(Txt_Grid2.Text), "#.00")
            Else
                Grid2.TextMatrix(Grid2.Row, Grid2.Col) = Format(Val(Txt_Grid2.Text), Currformat)
            End If
            ' The flag covers only the hide-and-focus steps. LostFocus fires during them and must
            ' skip its own commit.
            Txt_Grid2_Committing = True
            Txt_Grid2.Visible = False
            Grid2.Focus()
            Txt_Grid2_Committing = False
            Call Move_Next_Panal(Grid2)
            ' Runs after the cell is written, so a changed rate in a Percentage row takes effect
            ' in the new total.
            Grand_Total()
        End If
    End Sub

    Private Sub Txt_Grid2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Grid2.KeyPress
        Check_Numeric(Txt_Grid2, e)
    End Sub

    Private Sub txt_shipping_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_shipping.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter here jumps straight to the Save button.
            Cmd_Save.Focus()
        End If
    End Sub

    Private Sub cmb_Voucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_Voucher.KeyDown
        sendKeyss(e)
    End Sub

    ''' <summary>
    ''' Reads Voucher_Numbering for the chosen voucher name. When it is "Manual", the typed voucher
    ''' number is kept. In every other case, including a name with no matching row (which leaves
    ''' Voucher_Type empty), txt_voucher_no is cleared.
    ''' </summary>
    Private Sub cmb_Voucher_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_Voucher.SelectedIndexChanged
        Dim Voucher_Type As String = ""
        Call OpenConnection()
        SQL = "Select * From Voucher_Creation where Voucher_Name=?"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Cmd.Parameters.AddWithValue("@Voucher_Name", Trim(cmb_Voucher.Text))
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            ' Appending "" turns a DBNull column into an empty string.
            Voucher_Type = Reader.Item("Voucher_Numbering") & ""
        End If
        If Voucher_Type = "Manual" Then Exit Sub
        txt_voucher_no.Text = ""
    End Sub

    ''' <summary>
    ''' Needs User_Rights(2). Opens the search picker (GroupBox3) and hides every criteria panel, so
    ''' the picker starts with only its option buttons.
    ''' </summary>
    Private Sub Cmd_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_update.Click
        If User_Rights(2) = False Then Return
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
    ''' Starts from lbl_amount. For each tax row, Percentage rows first get column 5 recomputed,
    ''' then column 5 is added or subtracted according to column 4. The result goes to lbl_total.
    ''' </summary>
    Private Sub Grand_Total()
        Dim value As Double = Val(lbl_amount.Text)
        Dim Additive_Type As String
        Dim Tax_Amount As Double
        ' Covers rows 1 to Rows - 2, so Grid2's last row never affects the total.
        For t = 1 To Grid2.Rows - 2
            If Grid2.TextMatrix(t, 3) = "Percentage" Then
                ' Tax = (amount × column 6 / 100) × column 2 / 100. Example: amount 1000, column 6
                ' = 50 and column 2 = 10 give 1000 × 50 / 100 = 500, then 500 × 10 / 100 = 50.
                Tax_Amount = Val(Val(lbl_amount.Text) * Val(Grid2.TextMatrix(t, 6)) / 100) * Val(Grid2.TextMatrix(t, 2)) / 100
                Grid2.TextMatrix(t, 5) = Format(Tax_Amount, Currformat)
            End If
            Additive_Type = Trim(Grid2.TextMatrix(t, 4))
            ' Only the exact trimmed text "Additive" adds. Any other value, including blank,
            ' subtracts. Example: 1000 with an Additive row of 50 gives 1050, and with any other
            ' row of 50 gives 950.
            If Additive_Type = "Additive" Then
                value = value + Val(Grid2.TextMatrix(t, 5))
            Else
                value = value - Val(Grid2.TextMatrix(t, 5))
            End If
        Next
        lbl_total.Text = Format(value, Currformat)
    End Sub

    ''' <summary>
    ''' Commits the editor when focus leaves it other than by Enter. It uses the same rate check,
    ''' formatting, move and recalculation as Txt_Grid2_KeyDown.
    ''' </summary>
    Private Sub Txt_Grid2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Grid2.LostFocus
        On Error Resume Next
        ' True only during KeyDown's own hide-and-focus, when the value has already been written.
        If Txt_Grid2_Committing Then Exit Sub
        If Grid2.Col = 2 And Val(Txt_Grid2.Text) >= 100 Then
            MsgBox("Please enter valid rate amount.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            Grid2.Focus()
            Return
        End If
        If Grid1.Col = 3 Then
            Grid2.TextMatrix(Grid2.Row, Grid2.Col) = Format(Val(Txt_Grid2.Text), "#.00")
        Else
            Grid2.TextMatrix(Grid2.Row, Grid2.Col) = Format(Val(Txt_Grid2.Text), Currformat)
        End If
        Txt_Grid2.Visible = False
        Grid2.Focus()
        Call Move_Next_Panal(Grid2)
        Grand_Total()
        Txt_Grid2.Visible = False
    End Sub

    ''' <summary>
    ''' Writes the master row keyed by lbl_serial, then one detail row per Grid1 line under the same
    ''' S_no. It then hands off to Save_Tax_Detail and Go_For_Stock, and last, when Chk_status is
    ''' set, marks the linked sale order Delivered.
    ''' </summary>
    Private Sub SAVE_Details()
        Dim Sr_No As String = ""
        Dim FOR_COL As String = ""
        Dim Back_COL As String = ""
        ' When Isshow is set, the Fontname, Forcol and Bakcol columns get Symbology and BARLABEL's
        ' colours. The colours are read after SETBarcode has run. Otherwise all three are stored
        ' as empty strings.
        If Isshow = True Then
            Sr_No = Symbology
            Call SETBarcode(Symbology, txt_voucher_no, BARLABEL, Me)
            FOR_COL = GET_COLOR_VALUE(BARLABEL.ForeColor)
            Back_COL = GET_COLOR_VALUE(BARLABEL.BackColor)
        Else
            Sr_No = ""
            FOR_COL = ""
            Back_COL = ""
        End If
        Call OpenConnection()

        ' Numeric fields are inlined through Val, so non-numeric text becomes 0. Dates use
        ' MM/dd/yyyy with escaped slashes, so a literal slash is written whatever the culture.
        ' Text fields use ? placeholders, and ODBC binds these by position, not by the @ names.
        SQL = "Insert into Sales_Master(S_no,Customer_Code,Customer_Name,Address,Voucher_Type,Voucher_no,Delivery_Date,Expiration_Date,Total_Qty,Total_Amount,Shipping_Charge,Grand_Total,Memo,Sale_Type,Store_name,Fontname,Forcol,Bakcol,[currency],Rate) values (" & Val(lbl_serial.Text) & ",?,?,?, " & Val(cmb_Voucher.Text) & "," & Val(txt_voucher_no.Text) & ",'" & Format(dtp_Date.Value.Date, "MM\/dd\/yyyy") & "','" & Format(dtp_expiration_date.Value.Date, "MM\/dd\/yyyy") & "'," & _
        Val(lbl_qty.Text) & "," & Val(lbl_amount.Text) & ",0, " & Val(lbl_total.Text) & ",?,?,?,?,?,?,?," & Conv_Rate & ")"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        ' These ten AddWithValue calls must stay in the order of the ten ? marks: Customer_Code,
        ' Customer_Name and Address, then Memo through currency. Reordering either side stores
        ' values in the wrong columns.
        Cmd.Parameters.AddWithValue("@Customer_Code", cmb_customer.Text)
        Cmd.Parameters.AddWithValue("@Customer_Name", txt_customer_name.Text)
        Cmd.Parameters.AddWithValue("@Address", txt_Address.Text)
        Cmd.Parameters.AddWithValue("@Memo", txt_narration.Text)
        Cmd.Parameters.AddWithValue("@Sale_Type", Trim(cmb_Sale_Type.Text))
        Cmd.Parameters.AddWithValue("@Store_name", cmb_store.Text)
        Cmd.Parameters.AddWithValue("@Fontname", Sr_No)
        Cmd.Parameters.AddWithValue("@Forcol", FOR_COL)
        Cmd.Parameters.AddWithValue("@Bakcol", Back_COL)
        Cmd.Parameters.AddWithValue("@currency", CmB_cURRENCY.Text)
        Cmd.ExecuteNonQuery()

        ' Loops from 1 to Rows - 2, so Grid1's last row is not stored. Show_Qty_Amount does
        ' include that row in lbl_qty and lbl_amount.
        For t = 1 To Grid1.Rows - 2
            SQL = "Insert into Sales_Details(S_no,Item_COde,Item_Name,Qty,Rate,Amount) values (" & Val(lbl_serial.Text) & ", ?, ?," & Val(Grid1.TextMatrix(t, 3)) & "," & Val(Grid1.TextMatrix(t, 5)) & "," & Val(Grid1.TextMatrix(t, 6)) & ")"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            ' Item code and name are bound by position to the two ? marks; quantity, rate and
            ' amount come from columns 3, 5 and 6.
            Cmd.Parameters.AddWithValue("@Item_Code", Grid1.TextMatrix(t, 1))
            Cmd.Parameters.AddWithValue("@Item_Name", Grid1.TextMatrix(t, 2))
            Cmd.ExecuteNonQuery()
        Next
        ' Runs only after the master and detail rows exist under the same S_no.
        Call Save_Tax_Detail()
        Call Go_For_Stock()

        If Chk_status = True Then
            ' Marks the order whose voucher number is Get_Voucher_no as Delivered.
            ' Cmd_delete_Click sets it back to Pending by matching txt_voucher_no.
            SQL = "Update  Sale_order_master set Status = 'Delivered' where Voucher_no = " & Get_Voucher_no & ""
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
        End If

    End Sub

    ''' <summary>
    ''' Re-enables GroupBox2, hides the search picker and resets Filter to 0. It then clears the
    ''' form by calling the Cancel handler directly.
    ''' </summary>
    Private Sub cmd_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_close.Click
        GroupBox2.Enabled = True
        GroupBox3.Visible = False
        Filter = 0
        Call Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' Each Filter value joins Sales_Master to Sales_Details on S_no, so Grid3 gets one row per
    ''' invoice line. The filters are: 1 = voucher number, 2 = date range dtp1 to DTP2, 3 = item
    ''' code within DateTimePicker4 to DateTimePicker3, 4 = customer code, 5 = inclusive
    ''' Total_Amount range.
    ''' </summary>
    Private Sub Display_Records()
        On Error GoTo L0
        Grid3.Rows = 1
        Dim K As Integer = 1
        Dim Search_Value As String = Nothing
        Select Case Filter
            Case 1
                SQL = "select a.*,b.* from Sales_Master as a,Sales_Details as b where a.S_no =b.s_no and a.voucher_no = " & Val(Rpt_voucher.Text) & ""
            Case 2
                ' Dates are wrapped in # as date literals, and BETWEEN includes both end dates.
                SQL = "Select A.*,B.* from Sales_Master as A,Sales_Details as B where A.S_No = b.S_No and A.Delivery_Date between #" & Format(dtp1.Value.Date, "MM\/dd\/yyyy") & "# and #" & Format(DTP2.Value.Date, "MM\/dd\/yyyy") & "#"
            Case 3
                SQL = "Select A.*,B.* from Sales_Master as A,Sales_Details as B where A.S_No = b.S_No and B.Item_Code = ? and A.Delivery_Date between #" & Format(DateTimePicker4.Value.Date, "MM\/dd\/yyyy") & "# and #" & Format(DateTimePicker3.Value.Date, "MM\/dd\/yyyy") & "# "
                Search_Value = Trim(TextBox1.Text)
            Case 4
                SQL = "Select A.*,B.* from Sales_Master as A,Sales_Details As B where A.s_no = B.S_no and Customer_Code = ?"
                Search_Value = Trim(TextBox2.Text)
            Case 5
                SQL = "Select A.*,B.* from Sales_Master As A,Sales_Details as B where A.S_no = B.S_no and A.Total_amount >= " & Val(txt_amt_from.Text) & " and A.Total_amount <= " & Val(txt_amt_to.Text) & ""
        End Select
        Call OpenConnection()
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        ' Search_Value is set only for filters 3 and 4, the only queries holding a ? mark. The
        ' other filters bind no parameter.
        If Search_Value IsNot Nothing Then
            Cmd.Parameters.AddWithValue("@Search_Value", Search_Value)
        End If
        Reader = Cmd.ExecuteReader
        Grid3.Rows = 1
        Do While Reader.Read
            With Grid3
                ' Adds one row per record. K is the index of the new row, so data starts at row 1
                ' under the header. Column 6 takes the hidden S_no.
                .Rows = .Rows + 1
                .TextMatrix(K, 0) = K
                .TextMatrix(K, 1) = Reader.Item("Voucher_No") & ""
                .TextMatrix(K, 2) = Reader.Item("Customer_Code") & ""
                .TextMatrix(K, 3) = Reader.Item("Item_Code") & ""
                .TextMatrix(K, 4) = Reader.Item("Item_Name") & ""
                .TextMatrix(K, 5) = Reader.Item("QTY") & ""
                .TextMatrix(K, 7) = Reader.Item("Amount") & ""
                .TextMatrix(K, 6) = Reader.Item("S_no") & ""
                K = K + 1
            End With
        Loop
        ' Grid3 still having only its header means no record matched. In that case only the
        ' message is shown, and the grid and back button are left as they were.
        If Grid3.Rows = 1 AndAlso Reader.Read = False Then
            MsgBox("No Records Found.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            Exit Sub
        End If
        ' When results are found, Chk_status is cleared, Button11 is disabled and the back button
        ' and grid are shown.
        Chk_status = False
        Button11.Enabled = False
        cmd_back.Visible = True
        Grid3.Visible = True
        Grid3.Focus()
        Exit Sub
L0:
        ' Any runtime error jumps here. The description is shown, with the error number as the box
        ' title.
        MsgBox(Err.Description, MsgBoxStyle.Information, Err.Number)
    End Sub

    Private Sub txt_narration_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_narration.KeyDown
        If e.KeyCode = Keys.Tab Or e.KeyCode = Keys.Enter Then
            ' Tab or Enter leaves the memo field for the Save button.
            Cmd_Save.Focus()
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
    ''' Each option button hides the picker list (GroupBox4), shows its own criteria panel and
    ''' focuses that panel's first input. The back buttons below reverse this.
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
    ''' Despite its name, this handles cmd_amount and opens the amount-range panel (GroupBox7).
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

    ''' <summary>
    ''' Back button of the customer panel (GroupBox8).
    ''' </summary>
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
    ''' Back from the amount panel returns focus to cmd_amount rather than cmd_orderno.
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
    ''' Sets up the header row and widths for Display_Records' column layout. Column 6 holds S_no at
    ''' width 0, so it stays hidden but can still be read. Display_Records resets Rows to 1 before
    ''' filling, which drops the empty row this leaves.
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
        sendKeyss(e)
    End Sub

    Private Sub Rpt_voucher_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rpt_voucher.TextChanged

    End Sub

    ''' <summary>
    ''' Voucher search needs a non-blank voucher number before Filter 1 is used.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Trim(Rpt_voucher.Text) = "" Then
            MsgBox("Please enter Voucher No.", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
            Rpt_voucher.Focus()
            Exit Sub
        End If
        Filter = 1
        Call Display_Records()
    End Sub

    ''' <summary>
    ''' The date search needs no check, because both pickers always hold a date.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Filter = 2
        Call Display_Records()
    End Sub

    ''' <summary>
    ''' Item search needs an item code, since Filter 3 binds it as the one parameter.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        If Trim(TextBox1.Text) = "" Then
            MsgBox("Please enter Item code.", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
            TextBox1.Focus()
            Exit Sub
        End If
        Filter = 3
        Call Display_Records()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        If Trim(TextBox2.Text) = "" Then
            MsgBox("Please enter Account Number.", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
            TextBox2.Focus()
            Exit Sub
        End If
        Filter = 4
        Call Display_Records()
    End Sub

    ''' <summary>
    ''' No check is made here. Blank bounds become 0 through Val, so leaving both empty matches only
    ''' invoices whose Total_Amount is exactly 0.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Filter = 5
        Call Display_Records()
    End Sub

    ''' <summary>
    ''' Needs User_Rights(4) and a date that Check_Freez accepts, plus a Yes on the confirmation.
    ''' Every delete then uses lbl_serial as the key: SALE summary entries, detail lines, the master
    ''' row, tax details and SALE stock entries. Afterwards the form is cleared through the Cancel
    ''' handler.
    ''' </summary>
    Private Sub Cmd_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_delete.Click
        If User_Rights(4) = False Then Return
        If Check_Freez(dtp_Date.Value.Date) = False Then
            MsgBox("Date has been freeze.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            Exit Sub
        End If
        If MsgBox("Are you sure want to Delete ?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.Yes Then
            Call OpenConnection()
            SQL = "Delete From SUMMERY_Record Where Transaction_Type ='SALE' and ID = " & Val(lbl_serial.Text) & ""
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
            Call OpenConnection()
            SQL = "Delete From Sales_Details Where S_No = " & Val(lbl_serial.Text) & ""
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
            Call OpenConnection()
            SQL = "Delete from Sales_Master where s_no = " & Val(lbl_serial.Text) & ""
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
            Call OpenConnection()
            SQL = "Delete From Sales_Register_Tax_Details where S_No = " & Val(lbl_serial.Text) & ""
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()

            SQL = "Delete * from Stock_Record where Transaction = 'SALE' and S_No  = " & Val(lbl_serial.Text) & ""
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()

            ' A sale order this invoice delivered (same voucher number) is pending again.
            Cmd = New Odbc.OdbcCommand("Update Sale_Order_Master set Status = 'Pending' where Status = 'Delivered' and Voucher_no = ?", Conn)
            ' The voucher number is matched through Val, so a blank box matches voucher 0.
            Cmd.Parameters.AddWithValue("@Voucher_no", Val(txt_voucher_no.Text))
            Cmd.ExecuteReader()

            Call Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs())
        End If
    End Sub

End Class
