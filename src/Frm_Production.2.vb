' Runs a production voucher form. It edits item rows in Grid1 and values in Grid2, saves a master
' row plus one detail row per item over ODBC, deletes a voucher's rows across several tables, and
' searches saved vouchers into Grid3. The Filter field, set by each search button, decides which
' query Display_Records builds. The serial in lbl_serial is the S_no key that links master,
' detail, consumed and stock rows for both saving and deleting. Grid2 cells are edited through the
' floating Txt_Grid2 box, and Txt_Grid2_Committing keeps its LostFocus handler from committing a
' second time. Queries share the SQL, Cmd, Reader and Conn variables, with OpenConnection called
' before they are used.
Imports System.Data.Odbc
Partial Public Class Frm_Production
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses the query in Display_Records: 1 is voucher number, 2 is date range, 3 is item code
    ''' within a date range, 4 is store name and 5 is total amount range. cmd_close sets it back to
    ''' 0, and no Case matches 0, so SQL keeps whatever text it last held.
    ''' </summary>
    Dim Filter As Integer
    Dim Identifier As Integer
    ''' <summary>
    ''' When True, SAVE_Details stores Symbology and the BARLABEL colours with the master row; when
    ''' False those three columns get empty strings.
    ''' </summary>
    Dim Isshow As Boolean
    Dim Symbology As String
    ''' <summary>
    ''' True only while Txt_Grid2_KeyDown hides the box and moves focus to Grid2, so the LostFocus
    ''' raised by those steps does not run the commit again.
    ''' </summary>
    Private Txt_Grid2_Committing As Boolean
    ''' <summary>
    ''' Written into the Rate column of Production_Master next to the currency chosen in
    ''' cmb_currency.
    ''' </summary>
    Dim Conv_Rate As Double

    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Cmd_Cancel As System.Windows.Forms.Button
    Friend WithEvents Cmd_Save As System.Windows.Forms.Button
    Friend WithEvents Grid2 As AxMSFlexGridLib.AxMSFlexGrid
    Friend WithEvents Grid1 As AxMSFlexGridLib.AxMSFlexGrid
    Friend WithEvents dtp_Date As System.Windows.Forms.DateTimePicker
    Friend WithEvents txt_voucher_no As System.Windows.Forms.TextBox
    Friend WithEvents cmb_customer As System.Windows.Forms.ComboBox
    Friend WithEvents txt_customer_name As System.Windows.Forms.TextBox
    Friend WithEvents txt_Address As System.Windows.Forms.TextBox
    Friend WithEvents dtp_expiration_date As System.Windows.Forms.DateTimePicker
    Friend WithEvents txt_narration As System.Windows.Forms.TextBox
    Friend WithEvents lbl_amount As System.Windows.Forms.Label
    Friend WithEvents lbl_total As System.Windows.Forms.Label
    Friend WithEvents lbl_qty As System.Windows.Forms.Label
    Friend WithEvents Txt_Grid2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_serial As System.Windows.Forms.Label
    Friend WithEvents cmb_Voucher As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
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
    Friend WithEvents BARLABEL As System.Windows.Forms.Label
    Friend WithEvents cmb_currency As System.Windows.Forms.ComboBox

    Private Sub cmd_insert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_insert.Click
        ' Adds a row at the bottom, then numbers column 0 of rows 1 to Rows-2. With 3 rows growing
        ' to 4, rows 1 and 2 get 1 and 2, and row 3 stays unnumbered as the entry row that
        ' SAVE_Details also skips.
        Grid1.Rows = Grid1.Rows + 1
        For I = 1 To Grid1.Rows - 2
            Grid1.TextMatrix(I, 0) = I
        Next

    End Sub
    Private Sub Qty_multi_Rate()
        ' Amount (column 6) is quantity (column 3) times rate (column 5) for the current row,
        ' formatted with Currformat. Val turns blank or non-numeric text into 0, so quantity 4 and
        ' rate 2.5 give 10, and a blank rate gives 0.
        Grid1.TextMatrix(Grid1.Row, 6) = Format((Val(Grid1.TextMatrix(Grid1.Row, 3)) * Val(Grid1.TextMatrix(Grid1.Row, 5))), Currformat)
    End Sub
    Private Sub Show_Qty_Amount()
        Dim vamount As Double, vqty As Double
        ' Sums rows 1 to Rows-1, so the trailing entry row is counted too; blank cells add 0
        ' through Val.
        For I As Double = 1 To Grid1.Rows - 1
            vamount = vamount + Val(Grid1.TextMatrix(I, 6))
            vqty = vqty + Val(Grid1.TextMatrix(I, 3))
        Next
        lbl_amount.Text = Format((vamount), Currformat)
        ' Quantity is shown as a plain number; only the amount is formatted with Currformat.
        lbl_qty.Text = (vqty)
        Grand_Total()
    End Sub

    Private Sub Txt_Grid2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txt_Grid2.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' In Grid2 column 2 a value of 100 or more is refused: nothing is written to the cell
            ' and the text box keeps its text.
            If Grid2.Col = 2 And Val(Txt_Grid2.Text) >= 100 Then
                MsgBox("Please enter valid rate amount.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
                Grid2.Focus()
                Exit Sub
            Else
                ' Any other value is written into the current Grid2 cell through Currformat; blank
                ' text becomes a formatted 0.
                Grid2.TextMatrix(Grid2.Row, Grid2.Col) = Format(Val(Txt_Grid2.Text), Currformat)
                ' Hiding the box and focusing Grid2 can both raise LostFocus on Txt_Grid2. The
                ' flag makes that handler return at once instead of calling this method again.
                Txt_Grid2_Committing = True
                Txt_Grid2.Visible = False
                Grid2.Focus()
                Txt_Grid2_Committing = False
                ' Move_Next_Panal runs after the value is stored and the box is hidden, so it
                ' works on the committed cell.
                Move_Next_Panal(Grid2)
                Grand_Total()
            End If
        End If
    End Sub
    Private Sub Txt_Grid2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Grid2.KeyPress
        ' Check_Numeric decides which keystrokes the rate box accepts.
        Check_Numeric(Txt_Grid2, e)
    End Sub
    Private Sub txt_shipping_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_shipping.KeyDown
        If e.KeyCode = Keys.Enter Then
            Cmd_Save.Focus()
        End If
    End Sub

    Private Sub cmb_Voucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_Voucher.KeyDown
        ' sendKeyss handles key navigation, as in the other search fields.
        sendKeyss(e)
    End Sub

    Private Sub cmb_Voucher_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_Voucher.SelectedIndexChanged
        OpenConnection()
        ' Reads the numbering mode of the chosen voucher type; QuoteHandler escapes the name
        ' before it goes into the SQL text.
        SQL = "Select * From Voucher_Creation where Voucher_Name='" & QuoteHandler(Trim$(cmb_Voucher.Text)) & "'"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Dim Number As String = ""
        If Reader.Read = True Then
            Number = Reader("Voucher_Numbering") & ""
        End If
        Reader.Close()
        ' "Manual" numbering keeps the typed voucher number. Any other mode, or a voucher type
        ' with no row, clears the box.
        If Number = "Manual" Then Exit Sub
        txt_voucher_no.Text = ""
    End Sub
    Private Sub Cmd_update_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_update.Click
        ' Without right 2 the handler returns quietly and nothing changes.
        If Not (User_Rights(2)) Then Exit Sub
        ' Opens the search area (GroupBox3) with every criteria panel (5 to 9) and the back button
        ' hidden, then focuses the voucher-number mode button.
        cmd_back.Visible = False
        GroupBox3.Visible = True
        GroupBox5.Visible = False
        GroupBox6.Visible = False
        GroupBox7.Visible = False
        GroupBox8.Visible = False
        GroupBox9.Visible = False
        cmd_orderno.Focus()
    End Sub
    Private Sub Grand_Total()
    End Sub
    Private Sub Txt_Grid2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Grid2.LostFocus
        ' Leaving the box without pressing Enter commits the value as if Enter had been pressed,
        ' unless a commit is already running.
        If Txt_Grid2_Committing Then Exit Sub
        Txt_Grid2_KeyDown(Txt_Grid2, New System.Windows.Forms.KeyEventArgs(Keys.Enter))
        Txt_Grid2.Visible = False
    End Sub
    Private Sub SAVE_Details()
        Dim Symbology_Name As String = ""
        Dim ForeColor As String = ""
        Dim BackColor As String = ""
        ' Symbology and colours are saved only when Isshow is set; GET_COLOR_VALUE turns each
        ' BARLABEL colour into the stored text.
        If Isshow = True Then
            Symbology_Name = Symbology
            ForeColor = GET_COLOR_VALUE(BARLABEL.ForeColor)
            BackColor = GET_COLOR_VALUE(BARLABEL.BackColor)
        Else
            Symbology_Name = ""
            ForeColor = ""
            BackColor = ""
        End If
        OpenConnection()
        ' Store_Name takes cmb_customer and Customer_Name takes txt_customer_name. Shipping_Charge
        ' is always 0. Totals are read back from the labels through Val. The date format escapes
        ' its slashes so the culture's date separator cannot replace them. Currency is bracketed
        ' so the SQL reads it as a column name.
        SQL = "Insert into Production_Master(S_no,Store_Name,Customer_Name,Address,Voucher_Type,Voucher_no,Dated,Expiration_Date,Total_Qty,Total_Amount,Shipping_Charge,Grand_Total,Memo,Sale_Type,Fontname,Forcol,Bakcol,[Currency],Rate) values (" & Val(lbl_serial.Text) & ",'" & QuoteHandler(cmb_customer.Text) & "','" & QuoteHandler(txt_customer_name.Text) & "','" & QuoteHandler(txt_Address.Text) & "', '" & QuoteHandler(cmb_Voucher.Text) & "','" & QuoteHandler(txt_voucher_no.Text) & "','" & Format(dtp_Date.Value.Date, "MM\/dd\/yyyy") & "','" & Format(dtp_expiration_date.Value.Date, "MM\/dd\/yyyy") & "'," & Val(lbl_qty.Text) & "," & Val(lbl_amount.Text) & ",0, " & Val(lbl_total.Text) & ",'" & QuoteHandler(txt_narration.Text) & "','" & QuoteHandler(Trim$(cmb_Sale_Type.Text)) & "','" & Symbology_Name & "','" & ForeColor & "','" & BackColor & "','" & QuoteHandler(cmb_currency.Text) & "'," & Conv_Rate & ")"
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.ExecuteNonQuery()
        ' One detail row per grid row from 1 to Rows-2, skipping the header and the trailing entry
        ' row. All share the S_no from lbl_serial. Grid columns 1, 2, 3, 5 and 6 map to code,
        ' name, quantity, rate and amount; column 4 is not saved.
        For Count = 1 To Grid1.Rows - 2
            SQL = "Insert into Production_Details(S_no,Item_COde,Item_Name,Qty,Rate,Amount) values (" & Val(lbl_serial.Text) & ", '" & QuoteHandler(Grid1.TextMatrix(Count, 1)) & "', '" & QuoteHandler(Grid1.TextMatrix(Count, 2)) & "'," & Val(Grid1.TextMatrix(Count, 3)) & "," & Val(Grid1.TextMatrix(Count, 5)) & "," & Val(Grid1.TextMatrix(Count, 6)) & ")"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteNonQuery()
        Next
        ' Tax and stock postings run after the master and detail rows are written, in that order.
        Save_Tax_Detail()
        Call Go_For_Stock()
    End Sub
    Private Sub cmd_close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_close.Click
        ' Closing the search re-enables GroupBox2, resets Filter, then clears the form through the
        ' cancel handler.
        GroupBox2.Enabled = True
        GroupBox3.Visible = False
        Filter = 0
        Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs)
    End Sub
    Private Sub Display_Records()
        ' Any runtime error jumps to Err_Handler, which closes an open Reader and shows the error.
        On Error GoTo Err_Handler
        Grid3.Rows = 1

        Select Case Filter
            Case 1
                ' The voucher number is compared as a number through Val, so typed text like "A12"
                ' becomes 0 and "12abc" becomes 12.
                SQL = "select a.*,b.* from Production_Master as a,Production_Details as b where a.S_no =b.s_no and a.voucher_no = " & Val(Rpt_voucher.Text) & ""
            Case 2
                ' Dates use # delimiters with escaped slashes. BETWEEN includes both ends, and a
                ' From date after the To date returns no rows.
                SQL = "Select A.*,B.* from Production_Master as A,Production_Details as B where A.S_No = b.S_No and A.Dated between #" & Format(dtp1.Value.Date, "MM\/dd\/yyyy") & "# and #" & Format(DTP2.Value.Date, "MM\/dd\/yyyy") & "#"
            Case 3
                ' The item code must match exactly, within DateTimePicker4 (from) to
                ' DateTimePicker3 (to).
                SQL = "Select A.*,B.* from Production_Master as A,Production_Details as B where A.S_No = b.S_No and B.Item_Code = '" & QuoteHandler(TextBox1.Text) & "' and A.Dated between #" & Format(DateTimePicker4.Value.Date, "MM\/dd\/yyyy") & "# and #" & Format(DateTimePicker3.Value.Date, "MM\/dd\/yyyy") & "# "
            Case 4
                ' Matches Store_Name, where the account is saved, against the text typed into the account box.
                SQL = "Select A.*,B.* from Production_Master as A,Production_Details As B where A.s_no = B.S_no and A.Store_Name = '" & QuoteHandler(TextBox2.Text) & "'"
            Case 5
                ' Both bounds are inclusive. A blank box reads as 0 through Val, so leaving both
                ' empty matches only totals of exactly 0.
                SQL = "Select A.*,B.* from Production_Master As A,Production_Details as B where A.S_no = B.S_no and A.Total_amount >= " & Val(txt_amt_from.Text) & " and A.Total_amount <= " & Val(txt_amt_to.Text) & ""
        End Select
        ' Sr is the next grid row to fill; it starts at 1 because row 0 holds the headers, and it
        ' stays equal to Rows-1 as rows are added.
        Dim Sr As Integer = 1
        OpenConnection()
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Grid3.Rows = 1
        ' The join returns one record per item line, so a voucher with three items fills three
        ' grid rows that repeat the same voucher number.
        Do While Reader.Read = True
            With Grid3
                .Rows = .Rows + 1
                .TextMatrix(Sr, 0) = Sr
                .TextMatrix(Sr, 1) = Reader("Voucher_No") & ""
                .TextMatrix(Sr, 2) = Reader("Store_NAme") & ""
                .TextMatrix(Sr, 3) = Reader("Item_Code") & ""
                .TextMatrix(Sr, 4) = Reader("Item_Name") & ""
                .TextMatrix(Sr, 5) = Reader("QTY") & ""
                .TextMatrix(Sr, 7) = Reader("Amount") & ""
                ' S_no goes into column 6, which Grid3_Setting gives zero width, so each visible
                ' row keeps its master key out of sight.
                .TextMatrix(Sr, 6) = Reader("S_no") & ""
                Sr = Sr + 1
            End With
        Loop
        ' If no record was added, the reader is closed and a message shown; Grid3 and the back
        ' button keep their previous visibility.
        If Grid3.Rows = 1 Then
            If Not Reader.Read Then
                Reader.Close()
                MsgBox("No Records Found.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
                Exit Sub
            End If
        End If
        Reader.Close()
        ' The back button and result grid appear only when at least one record was read.
        cmd_back.Visible = True
        Grid3.Visible = True
        Grid3.Focus()
        Exit Sub
Err_Handler:
        If Not Reader Is Nothing Then Reader.Close()
        ' The error number is used as the message box title.
        MsgBox(Err.Description, MsgBoxStyle.Information, Err.Number)
    End Sub
    Private Sub txt_narration_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_narration.KeyDown
        ' Both Tab and Enter move straight to Save; other keys do nothing here.
        If e.KeyCode = Keys.Tab Or e.KeyCode = Keys.Enter Then
            Cmd_Save.Focus()
        Else
        End If
    End Sub
    Private Sub txt_narration_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_narration.TextChanged
    End Sub
    Private Sub dtp1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtp1.KeyDown
        ' The date pickers and search boxes below hand key handling to sendKeyss in the same way.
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
    Private Sub cmd_orderno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_orderno.Click
        ' Each mode button hides the mode panel (GroupBox4), shows its own criteria panel and
        ' focuses that panel's first input.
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
        ' Each back button does the reverse: it shows GroupBox4 again, hides its criteria panel
        ' and focuses a mode button.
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
        ' Unlike the other back buttons, this one focuses the amount-mode button.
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
        ' Both amount boxes pass keystrokes through Check_Numeric, since Display_Records reads
        ' them with Val.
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
    Private Sub Grid3_Setting()
        With Grid3
            ' Starts with the header row plus one blank row. Eight columns are needed because
            ' Display_Records fills index 7 for Net Amount.
            .Rows = 2
            .Cols = 8
            .TextMatrix(0, 0) = "S.No."
            .ColWidth(0) = 600
            .TextMatrix(0, 1) = "Voucher Number"
            .ColWidth(1) = 2000
            .TextMatrix(0, 2) = "Store Name"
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
            ' Zero width hides the ID (S_no) column while keeping its values in the grid.
            .ColWidth(6) = 0
        End With
    End Sub
    Private Sub Rpt_voucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Rpt_voucher.KeyDown
        sendKeyss(e)
    End Sub
    Private Sub Rpt_voucher_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rpt_voucher.TextChanged
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' A blank or all-space voucher number stops the search before Filter is set.
        If Trim(Rpt_voucher.Text) = "" Then
            MsgBox("Please enter Voucher No.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
            Rpt_voucher.Focus()
            Exit Sub
        End If
        Filter = 1
        Display_Records()
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' The date search runs with no check on the range; a reversed range gives "No Records
        ' Found."
        Filter = 2
        Display_Records()
    End Sub
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        If Trim(TextBox1.Text) = "" Then
            MsgBox("Please enter item code.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
            TextBox1.Focus()
            Exit Sub
        End If
        ' The item-code search requires a code, but its dates are not checked.
        Filter = 3
        Display_Records()
    End Sub
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        If Trim(TextBox2.Text) = "" Then
            MsgBox("Please enter Account Number.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
            TextBox2.Focus()
            Exit Sub
        End If
        Filter = 4
        Display_Records()
    End Sub
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' The amount search runs with whatever is in the boxes; blanks read as 0.
        Filter = 5
        Display_Records()
    End Sub
    Private Sub Cmd_delete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_delete.Click
        ' Deleting needs right 4. Check_Freez on the voucher date must also return True, or a
        ' message is shown and nothing is deleted.
        If Not (User_Rights(4)) Then Exit Sub

        If Not (Check_Freez(dtp_Date.Value.Date)) Then MsgBox("Date has been freeze.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)") : Exit Sub

        If MsgBox("Are you sure want to Delete ?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.Yes Then
            OpenConnection()
            ' Master, detail and consumed rows are removed by the S_no shown in lbl_serial, one
            ' statement after another.
            SQL = "Delete from Production_Master where s_no = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteNonQuery()
            OpenConnection()
            SQL = "Delete from Production_Details where s_no = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteNonQuery()
            OpenConnection()
            SQL = "Delete from Production_Consumed where s_no = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteNonQuery()
            ' The stock delete is limited to PRODUCTION transactions, so stock rows of other
            ' transaction types that share this S_no value remain.
            SQL = "Delete * from Stock_Record where Transaction = 'PRODUCTION' and S_No  = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteNonQuery()
            ' After all four deletes the form is cleared through the cancel handler.
            Call Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs)
        End If
    End Sub
End Class
