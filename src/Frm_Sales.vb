' Enters sale orders, saves them to Sale_Order_Master, Sale_Order_Details and a tax table over
' ODBC, and searches, deletes and lists existing orders. Item lines in Grid1 feed Show_Qty_Amount,
' which fills the quantity and amount labels and then calls Grand_Total to apply the charge rows
' of Grid2. SAVE_Details reads those labels back when it inserts an order. In the search area,
' each filter button opens its own GroupBox, and each search button sets the Filter field and
' calls Display_Records, which builds the matching query and fills Grid3. Cmd_Cancel_Click is the
' common reset after closing the search or deleting, and every query reassigns the shared SQL, Cmd
' and Reader variables.
Imports System.Data.Odbc
Partial Public Class Frm_Sales
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' SAVE_Details sets this to True whenever BARLABEL is visible. Nothing here sets it back to
    ''' False, so once it is True every later save also writes the font and colour columns.
    ''' </summary>
    Dim Isshow As Boolean
    ''' <summary>
    ''' Chooses the query in Display_Records: 1 is order number, 2 is delivery-date range, 3 is item
    ''' code within a date range, 4 is customer code and 5 is total-amount range. cmd_close_Click
    ''' sets it to 0, which matches no Case.
    ''' </summary>
    Dim Filter As Integer
    ''' <summary>
    ''' Written as the rate column of the master row in SAVE_Details.
    ''' </summary>
    Dim Conv_Rate As Double
    ''' <summary>
    ''' Saved as the Fontname column, but only when the barcode label settings are stored.
    ''' </summary>
    Dim Symbology As String

    ''' <summary>
    ''' When True, Cmd_delete_Click refuses the delete with the already-delivered message, even
    ''' after the user has confirmed.
    ''' </summary>
    Dim Chk_Delete As Boolean
    ''' <summary>
    ''' True only while Txt_Grid2_KeyDown hides the editor and returns focus to Grid2, so
    ''' Txt_Grid2_LostFocus, raised by that focus change, returns at once instead of committing the
    ''' cell a second time.
    ''' </summary>
    Dim Grid2_Enter_Handled As Boolean
    Public Adding As Boolean

    ''' <summary>
    ''' These controls are declared WithEvents so that the Handles clauses of the handlers below can
    ''' attach to their events.
    ''' </summary>
    Friend WithEvents cmd_orderno As System.Windows.Forms.Button
    Friend WithEvents cmd_amount As System.Windows.Forms.Button
    Friend WithEvents Rpt_voucher As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents DTP2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtp1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_amt_to As System.Windows.Forms.TextBox
    Friend WithEvents txt_amt_from As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents DateTimePicker3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Grid3 As AxMSFlexGridLib.AxMSFlexGrid
    Friend WithEvents cmd_back As System.Windows.Forms.Button
    Friend WithEvents cmb_Sale_Type As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_store As System.Windows.Forms.ComboBox
    Friend WithEvents BARLABEL As System.Windows.Forms.Label
    Friend WithEvents Cmb_Currency As System.Windows.Forms.ComboBox
    Friend WithEvents CMD_READ As System.Windows.Forms.Button
    Friend WithEvents txt_barread As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Sums Grid1 column 6 (amount) and column 3 (quantity) over every row after header row 0,
    ''' including the last row, with blank cells counting as 0 through Val. For example, quantities
    ''' 2 and 3 with amounts 10 and 15 give a quantity of 5 and an amount of 25.
    ''' </summary>
    Private Sub Show_Qty_Amount()
        Dim Amt, Qty As Double
        Dim Ctr As Double

        For Ctr = 1 To Grid1.Rows - 1
            Amt = Amt + Val(Grid1.TextMatrix(Ctr, 6))
            Qty = Qty + Val(Grid1.TextMatrix(Ctr, 3))
        Next

        lbl_amount.Text = Format(Amt, Currformat)
        lbl_qty.Text = Qty

        ' Grand_Total reads lbl_amount back, so it has to run after the label above is written, or
        ' the total would use the old amount.
        Grand_Total()
    End Sub
    ''' <summary>
    ''' On Enter, commits the editor text to the current Grid2 cell in Currformat, hides the editor,
    ''' moves on with Move_Next_Panal and recomputes the total. Grand_Total divides column 2 by 100
    ''' as a percentage, so a value of 100 or more is refused: focus returns to Grid2 and the cell
    ''' and the editor are left unchanged.
    ''' </summary>
    Private Sub Txt_Grid2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txt_Grid2.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Grid2.Col = 2 And Val(Txt_Grid2.Text) >= 100 Then
                MsgBox("Please enter valid rate amount.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                Grid2.Focus()
                Exit Sub
            End If
            Grid2.TextMatrix(Grid2.Row, Grid2.Col) = Format(Val(Txt_Grid2.Text), Currformat)
            ' Raised before the editor is hidden and Grid2 is focused, so the LostFocus event
            ' these two steps cause is ignored. It is cleared right afterwards, so a later loss of
            ' focus, for example from a mouse click, still commits the cell.
            Grid2_Enter_Handled = True
            Txt_Grid2.Visible = False
            Grid2.Focus()
            Grid2_Enter_Handled = False
            Move_Next_Panal(Grid2)
            Grand_Total()
        End If
    End Sub

    ''' <summary>
    ''' Passes each keypress in the Grid2 editor to Check_Numeric together with the editor box.
    ''' </summary>
    Private Sub Txt_Grid2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Grid2.KeyPress
        Check_Numeric(Txt_Grid2, e)
    End Sub
    ''' <summary>
    ''' Enter in the shipping box moves focus straight to the Save button.
    ''' </summary>
    Private Sub txt_shipping_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_shipping.KeyDown
        If e.KeyCode = Keys.Enter Then
            Cmd_Save.Focus()
        End If
    End Sub

    Private Sub cmb_Voucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_Voucher.KeyDown
        sendKeyss(e)
    End Sub
    ''' <summary>
    ''' Looks up the selected voucher type in Voucher_Creation. "Manual" numbering clears the number
    ''' box and makes it editable, and any other value makes the box read-only and fills in a
    ''' generated number. If no row matches, the box is left as it was.
    ''' </summary>
    Private Sub cmb_Voucher_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_Voucher.SelectedIndexChanged
        OpenConnection()
        SQL = "Select * From Voucher_Creation where Voucher_Name='" & QuoteHandler(Trim(cmb_Voucher.Text)) & "'"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Dim Voucher_Numbering As String = ""
        If Reader.Read Then
            Voucher_Numbering = Reader.Item("Voucher_Numbering") & ""
            If Voucher_Numbering = "Manual" Then
                txt_voucher_no.Text = ""
                txt_voucher_no.ReadOnly = False
            Else
                Dim Precode As String = Reader.Item("Prefix") & ""
                ' Val turns a blank or non-numeric Start_From into 0.
                Dim Number As Integer = Val(Reader.Item("Start_From") & "")
                Dim Postfix As String = Reader.Item("Postfix") & ""
                txt_voucher_no.ReadOnly = True
                ' The values of the first Reader were copied into locals above, because the next
                ' query replaces Reader.
                OpenConnection()
                ' Orders of every voucher type are scanned, because the query has no Where clause.
                SQL = "Select Voucher_NO From Sale_Order_Master"
                Cmd = New Odbc.OdbcCommand(SQL, Conn)
                Reader = Cmd.ExecuteReader
                ' The next number is Start_From, or one past the highest order number when that is
                ' higher, between the prefix and the postfix.
                While Reader.Read
                    If Val(Reader.Item("Voucher_NO") & "") >= Number Then Number = Val(Reader.Item("Voucher_NO") & "") + 1
                End While
                ' Example: with Start_From 1, no prefix or postfix, and stored numbers 1, 5 and 3,
                ' Number goes to 2, then to 6, and 3 does not raise it, so the box shows 6. Any
                ' row order gives the highest stored number plus one, provided that number is at
                ' least Start_From.
                txt_voucher_no.Text = Precode & Number & Postfix
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs only when User_Rights(2) returns True. It opens the search area GroupBox3 with the back
    ''' button and all five filter panels hidden, so the search starts from the filter buttons in
    ''' GroupBox4.
    ''' </summary>
    Private Sub Cmd_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_update.Click
        If Not User_Rights(2) Then Exit Sub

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
    ''' Starts from lbl_amount and goes through Grid2 rows 1 to Rows-2, so the last row is never
    ''' counted; with Rows = 2 the loop does nothing and the total equals the amount. A row whose
    ''' column 4 is "Additive" adds its column 5, and any other text, blank included, subtracts it.
    ''' </summary>
    Private Sub Grand_Total()
        Dim R As Integer, Amt, T As Double
        Dim D As String

        Amt = Val(lbl_amount.Text)

        For R = 1 To Grid2.Rows - 2
            ' For "Percentage" rows, column 5 is recomputed before it is used. Example: amount
            ' 1000, column 6 = 50 and column 2 = 10 give T = 1000×50/100 = 500, then 500×10/100 =
            ' 50. That makes 1050 for Additive and 950 otherwise.
            If Grid2.TextMatrix(R, 3) = "Percentage" Then
                T = (Val(lbl_amount.Text) * Val(Grid2.TextMatrix(R, 6))) / 100
                T = Val(T) * Val(Grid2.TextMatrix(R, 2)) / 100
                Grid2.TextMatrix(R, 5) = Format(T, Currformat)
            End If
            D = Trim(Grid2.TextMatrix(R, 4))
            If D = "Additive" Then
                Amt = Amt + Val(Grid2.TextMatrix(R, 5))
            Else
                Amt = Amt - Val(Grid2.TextMatrix(R, 5))
            End If
        Next
        lbl_total.Text = Format(Amt, Currformat)
    End Sub
    ''' <summary>
    ''' The same commit as the Enter path, for when the editor loses focus some other way. It
    ''' returns at once while the Enter handler is mid-commit. On Error Resume Next skips any step
    ''' that fails and runs the rest.
    ''' </summary>
    Private Sub Txt_Grid2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Grid2.LostFocus
        On Error Resume Next
        If Grid2_Enter_Handled Then Exit Sub
        If Grid2.Col = 2 And Val(Txt_Grid2.Text) >= 100 Then
            MsgBox("Please enter valid rate amount.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            Grid2.Focus()
            Exit Sub
        End If


        Grid2.TextMatrix(Grid2.Row, Grid2.Col) = Format(Val(Txt_Grid2.Text), Currformat)
        Txt_Grid2.Visible = False
        Grid2.Focus()
        Move_Next_Panal(Grid2)
        Grand_Total()
        Txt_Grid2.Visible = False


    End Sub

    ''' <summary>
    ''' Inserts one master row, keyed by the S_no in lbl_serial, with Status 'Pending' and a
    ''' shipping charge of 0. It then inserts one detail row for each Grid1 row from 1 to Rows-2, so
    ''' the last row is not saved, and finally calls Save_Tax_Detail. The totals come from the
    ''' labels, so Show_Qty_Amount and Grand_Total must have run first.
    ''' </summary>
    Private Sub SAVE_Details()
        Dim R As Integer
        Dim ForCol, BackCol, FontName As String

        ' The foreground and background colours of the barcode label are stored through
        ' GET_COLOR_VALUE. When Isshow is False, the font and both colours are saved as empty
        ' text.
        If BARLABEL.Visible = True Then
            Isshow = True
        End If
        If Isshow = True Then
            FontName = Symbology
            ForCol = GET_COLOR_VALUE(BARLABEL.ForeColor)
            BackCol = GET_COLOR_VALUE(BARLABEL.BackColor)
        Else
            ForCol = "" : BackCol = "" : FontName = ""
        End If

        OpenConnection()
        ' In "MM\/dd\/yyyy" the backslash makes the slash literal, so dates are always written as
        ' month/day/year whatever the culture's date separator is.
        SQL = "Insert into Sale_Order_Master(S_no,Customer_Code,Customer_Name,Address,Voucher_Type,Voucher_no,Delivery_Date,Expiration_Date,Total_Qty,Total_Amount,Shipping_Charge,Grand_Total,Memo,Sale_Type,Store_Name,Fontname,ForCol,BAKCOl,[currency],rate,STATUS) values (" & Val(lbl_serial.Text) & ",'" & QuoteHandler(cmb_customer.Text) & "','" & QuoteHandler(txt_customer_name.Text) & "','" & QuoteHandler(txt_Address.Text) & "', '" & QuoteHandler(cmb_Voucher.Text) & "','" & QuoteHandler(txt_voucher_no.Text) & "','" & Format(dtp_Date.Value.Date, "MM\/dd\/yyyy") & "','" & Format(dtp_expiration_date.Value.Date, "MM\/dd\/yyyy") & "'," & Val(lbl_qty.Text) & "," & Val(lbl_amount.Text) & ",0, " & Val(lbl_total.Text) & ",'" & QuoteHandler(txt_narration.Text) & "','" & QuoteHandler(Trim(cmb_Sale_Type.Text)) & "','" & QuoteHandler(cmb_store.Text) & "','" & FontName & "','" & ForCol & "','" & BackCol & "','" & QuoteHandler(Cmb_Currency.Text) & "'," & Conv_Rate & ",'Pending')"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Cmd.ExecuteReader()

        For R = 1 To Grid1.Rows - 2
            OpenConnection()
            ' Column 1 is saved as the code, 2 as the name, 3 as the quantity, 5 as the rate and 6
            ' as the amount. Column 4 is not stored.
            SQL = "Insert into Sale_Order_Details(S_no,Item_COde,Item_Name,Qty,Rate,Amount) values (" & Val(lbl_serial.Text) & ", '" & QuoteHandler(Grid1.TextMatrix(R, 1)) & "', '" & QuoteHandler(Grid1.TextMatrix(R, 2)) & "'," & Val(Grid1.TextMatrix(R, 3)) & "," & Val(Grid1.TextMatrix(R, 5)) & "," & Val(Grid1.TextMatrix(R, 6)) & ")"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
        Next
        Save_Tax_Detail()

    End Sub

    ''' <summary>
    ''' Leaves the search: it re-enables GroupBox2, hides the search area, sets Filter to 0 and then
    ''' runs the Cancel reset.
    ''' </summary>
    Private Sub cmd_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_close.Click

        GroupBox2.Enabled = True
        GroupBox3.Visible = False

        Filter = 0


        Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs)

    End Sub

    ''' <summary>
    ''' Joins master and detail rows on S_no, so an order with three items fills three rows of Grid3
    ''' in the columns laid out by Grid3_Setting. Any error jumps to err_handle, which shows
    ''' Err.Description with the error number as the title. With Filter 0 no Case matches, and SQL
    ''' keeps whatever text it last held.
    ''' </summary>
    Private Sub Display_Records()

        On Error GoTo err_handle
        Grid3.Rows = 1
        Dim ctr As Integer = 1

        Select Case Filter
            Case 1   'order
                ' The order number is compared as a number through Val, without quotes.
                SQL = "select a.*,b.* from Sale_order_master as a,sale_Order_Details as b where a.S_no =b.s_no and a.voucher_no = " & Val(Rpt_voucher.Text) & ""

            Case 2  'datewise
                ' The # delimiters make date literals, filled in month/day/year order. Both ends
                ' are inclusive.
                SQL = "Select A.*,B.* from Sale_Order_Master as A,Sale_Order_Details as B where A.S_No = b.S_No and A.Delivery_Date between #" & Format(dtp1.Value.Date, "MM\/dd\/yyyy") & "# and #" & Format(DTP2.Value.Date, "MM\/dd\/yyyy") & "#"

            Case 3 'item_code

                ' The range runs from DateTimePicker4 as the start to DateTimePicker3 as the end.
                SQL = "Select A.*,B.* from Sale_Order_Master as A,Sale_Order_Details as B where A.S_No = b.S_No and B.Item_Code = '" & QuoteHandler(Trim(TextBox1.Text)) & "' and A.Delivery_Date between #" & Format(DateTimePicker4.Value.Date, "MM\/dd\/yyyy") & "# and #" & Format(DateTimePicker3.Value.Date, "MM\/dd\/yyyy") & "# "

            Case 4 'customer_code
                SQL = "Select A.*,B.* from Sale_Order_Master as A,Sale_Order_Details As B where A.s_no = B.S_no and Customer_Code = '" & QuoteHandler(Trim(TextBox2.Text)) & "'"
            Case 5  'amount 
                ' Both bounds are inclusive. A blank box becomes 0 through Val, so a blank upper
                ' bound matches only totals of 0 or less.
                SQL = "Select A.*,B.* from Sale_Order_Master As A,Sale_ORder_Details as B where A.S_no = B.S_no and A.Total_amount >= " & Val(txt_amt_from.Text) & " and A.Total_amount <= " & Val(txt_amt_to.Text) & ""

        End Select
        OpenConnection()
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader

        Grid3.Rows = 1
        While Reader.Read


            With Grid3
                .Rows = .Rows + 1
                ' ctr is the Grid3 row being filled and also the running number shown in column 0,
                ' starting at 1.
                .TextMatrix(ctr, 0) = ctr
                .TextMatrix(ctr, 1) = Reader.Item("Voucher_No") & ""
                .TextMatrix(ctr, 2) = Reader.Item("Customer_Code") & ""
                .TextMatrix(ctr, 3) = Reader.Item("Item_Code") & ""
                .TextMatrix(ctr, 4) = Reader.Item("Item_Name") & ""
                .TextMatrix(ctr, 5) = Reader.Item("QTY") & ""
                .TextMatrix(ctr, 6) = Reader.Item("Amount") & ""
                ' Column 7 holds S_no and has zero width in Grid3_Setting, so it is kept but not
                ' shown.
                .TextMatrix(ctr, 7) = Reader.Item("S_no") & ""
                .TextMatrix(ctr, 8) = Reader.Item("Status") & ""
                ctr += 1
            End With
        End While

        ' Once the loop has ended, Reader.Read returns False, so an empty result always shows the
        ' message and exits without showing Grid3.
        If Grid3.Rows = 1 Then
            If Not Reader.Read Then
                MsgBox("No Records Found.", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
                Exit Sub
            End If
        End If

        cmd_back.Visible = True
        Grid3.Visible = True
        Grid3.Focus()
        Exit Sub

err_handle:
        MsgBox(Err.Description, MsgBoxStyle.Information, Err.Number)

    End Sub
    ''' <summary>
    ''' Tab or Enter in the narration box moves focus to the Save button.
    ''' </summary>
    Private Sub txt_narration_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_narration.KeyDown
        If e.KeyCode = Keys.Tab Or e.KeyCode = Keys.Enter Then
            Cmd_Save.Focus()
        End If
    End Sub
    Private Sub txt_narration_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_narration.TextChanged
    End Sub
    ''' <summary>
    ''' Like the other search-field KeyDown handlers, it passes the key event to sendKeyss.
    ''' </summary>
    Private Sub dtp1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtp1.KeyDown
        sendKeyss(e)
    End Sub
    Private Sub dtp1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtp1.ValueChanged

    End Sub
    Private Sub DTP2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DTP2.KeyDown
        sendKeyss(e)

    End Sub
    Private Sub DTP2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTP2.ValueChanged

    End Sub
    Private Sub Label20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label20.Click

    End Sub
    Private Sub Label18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label18.Click

    End Sub
    ''' <summary>
    ''' Each filter button hides GroupBox4 and shows its own panel: GroupBox5 for order number, 6
    ''' for date, 7 for amount, 8 for customer and 9 for item. Button3, Button4, Button6, Button1
    ''' and Button9 reverse this for panels 5, 6, 7, 8 and 9.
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
    ''' Despite its name, this handles cmd_amount. Button1 itself is handled by Button1_Click_1.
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
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        GroupBox4.Visible = True
        GroupBox7.Visible = False
        ' Unlike the other back buttons, this one returns focus to cmd_amount rather than
        ' cmd_orderno.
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
    ''' Lays out nine headed columns and gives the ID column (S_no) a width of 0 to hide it.
    ''' Display_Records resets Rows to 1 before filling, so the blank row left here does not stay.
    ''' </summary>
    Private Sub Grid3_Setting()
        With Grid3
            .Rows = 2
            .Cols = 9
            .TextMatrix(0, 0) = "S.No."
            .ColWidth(0) = 600
            .TextMatrix(0, 1) = "Voucher Number"
            .ColWidth(1) = 2000
            .TextMatrix(0, 2) = "Account Number"
            .ColWidth(2) = 2000
            .TextMatrix(0, 3) = "Item Code"
            .ColWidth(3) = 2000
            .TextMatrix(0, 4) = "Item Description"
            .ColWidth(4) = 3000
            .TextMatrix(0, 5) = "Qty"
            .ColWidth(5) = 1800
            .TextMatrix(0, 6) = "Net Amount"
            .ColWidth(6) = 3000
            .TextMatrix(0, 7) = "ID"
            .ColWidth(7) = 0
            .TextMatrix(0, 8) = "Status"
            .ColWidth(8) = 1800
        End With

    End Sub
    Private Sub Rpt_voucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Rpt_voucher.KeyDown
        sendKeyss(e)
    End Sub
    Private Sub Rpt_voucher_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rpt_voucher.TextChanged


    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' A box that is empty, 0, or does not start with a number has a Val of 0 and is refused
        ' before any query runs.
        If Val(Rpt_voucher.Text) = 0 Then
            MsgBox("Please enter Voucher No.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            Rpt_voucher.Focus()
            Exit Sub
        End If

        Filter = 1
        Display_Records()
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click


        ' The date search runs without any check on the two pickers.
        Filter = 2

        Display_Records()

    End Sub
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' The item-code search needs a non-blank code. Its date range comes from DateTimePicker4
        ' and DateTimePicker3.
        If Trim(TextBox1.Text) = "" Then
            MsgBox("Please enter Item code.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            TextBox1.Focus()
            Exit Sub
        End If

        Filter = 3
        Display_Records()
    End Sub
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' The customer search needs a non-blank account number, compared with Customer_Code.
        If Trim(TextBox2.Text) = "" Then
            MsgBox("Please enter Account Number.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            TextBox2.Focus()
            Exit Sub
        End If

        Filter = 4
        Display_Records()
    End Sub
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' The amount search runs without any check, so blank boxes search from 0 to 0.
        Filter = 5
        Display_Records()
    End Sub
    ''' <summary>
    ''' The checks run in order: User_Rights(4), then Check_Freez on the order date, then the
    ''' confirmation, and only then the delivered flag. A delivered order is therefore refused after
    ''' the user has already said Yes.
    ''' </summary>
    Private Sub Cmd_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_delete.Click
        If Not User_Rights(4) Then Exit Sub

        If Not Check_Freez(dtp_Date.Value.Date) Then
            MsgBox("Date has been freeze.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            Exit Sub
        End If
        If MsgBox("Are you sure want to Delete ?", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.Yes Then
            If Chk_Delete Then
                MsgBox("You can’t delete. Order is already delivered.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                Exit Sub
            End If

            OpenConnection()
            ' The order whose S_no is in lbl_serial is deleted with its lines and tax rows. The
            ' form is then cleared through Cmd_Cancel_Click.
            SQL = "Delete from Sale_Order_Master where s_no = " & Val(lbl_serial.Text) & ""
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
            For Each Table As String In New String() {"Sale_Order_Details", "Sale_Tax_Details"}
                ' ODBC parameters are positional "?" markers, so the name "@S_No" is not matched
                ' against the text, and the one value fills the one marker.
                Cmd = New Odbc.OdbcCommand("Delete From " & Table & " where S_No = ?", Conn)
                Cmd.Parameters.AddWithValue("@S_No", Val(lbl_serial.Text))
                Cmd.ExecuteReader()
            Next
            ' Clears the form and resets the buttons, as Cancel does.
            Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs)

        End If

    End Sub

    ''' <summary>
    ''' button_setting(3) leaves only Add and Update enabled. The form is then cleared, GroupBox1 is
    ''' disabled and focus goes to Add.
    ''' </summary>
    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        Frm_list.Visible = False
        button_setting(3)
        GroupBox3.Visible = False
        Clear_All()
        GroupBox1.Enabled = False
        Cmd_Add.Focus()
    End Sub
    Private Sub Clear_All()
        cmb_Voucher.Text = ""
        txt_customer_name.Text = ""
        cmb_customer.Text = ""
        txt_Address.Text = ""
        cmb_Sale_Type.Text = ""
        txt_voucher_no.Text = ""
        ' The picker range is widened before Value is assigned, because a DateTimePicker throws
        ' when Value falls outside MinDate to MaxDate. These are the control's own outer limits,
        ' so no earlier limit can block today's date.
        dtp_Date.MaxDate = #12/31/9998#
        dtp_Date.MinDate = #1/1/1753#
        dtp_Date.Value = Get_Todays_date()
        dtp_expiration_date.Value = Get_Todays_date()
        txt_narration.Text = ""
        ' Setting Rows to 1 drops every data row, and setting it to 2 adds back one empty row.
        ' Grand_Total and SAVE_Details skip that row, because their loops end at Rows-2.
        Grid1.Rows = 1
        Grid1.Rows = 2
        Grid2.Rows = 1
        Grid2.Rows = 2
        lbl_amount.Text = ""
        lbl_serial.Text = ""
        lbl_qty.Text = ""
        cmb_store.Text = ""
        lbl_total.Text = ""
    End Sub
    ''' <summary>
    ''' Modes 1 to 5 set the five action buttons as Frm_Sales_Register does.
    ''' </summary>
    Sub button_setting(ByVal button_n0 As Int32)
        ' Mode 1 enables only Save and Cancel, and mode 3 enables only Add and Update. Any value
        ' outside 1 to 5 leaves all five buttons as they were.
        Select Case button_n0
            Case 1
                Cmd_Add.Enabled = False : Cmd_Save.Enabled = True : Cmd_Cancel.Enabled = True : Cmd_update.Enabled = False : Cmd_delete.Enabled = False
            Case 2
                Cmd_Add.Enabled = True : Cmd_Save.Enabled = False : Cmd_Cancel.Enabled = True : Cmd_update.Enabled = True : Cmd_delete.Enabled = True
            Case 3
                Cmd_Add.Enabled = True : Cmd_Save.Enabled = False : Cmd_Cancel.Enabled = False : Cmd_update.Enabled = True : Cmd_delete.Enabled = False
            Case 4
                Cmd_Add.Enabled = False : Cmd_Save.Enabled = True : Cmd_Cancel.Enabled = True : Cmd_update.Enabled = False : Cmd_delete.Enabled = True
            Case 5
                Cmd_Add.Enabled = True : Cmd_Save.Enabled = False : Cmd_Cancel.Enabled = True : Cmd_update.Enabled = True : Cmd_delete.Enabled = False
        End Select
    End Sub

End Class
