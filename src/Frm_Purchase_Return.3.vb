' Handles the purchase return screen. It keeps a grid of extra charges whose cells are edited
' through an overlay text box, and it saves a return as one master row plus one detail row per
' item line before calling the tax and stock helpers. It also runs a search panel whose criterion
' buttons set Filter, which Display_Records turns into a master/detail join that fills Grid3, and
' it deletes a return from five tables keyed by lbl_serial. The handlers share the module-level
' SQL, Cmd, Reader and Conn objects, so each query replaces the one before it.
Imports System.Data.Odbc
Partial Public Class Frm_Purchase_Return
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set only while the Enter path hands focus back to Grid2. The LostFocus handler raised by
    ''' that focus change then returns at once instead of writing the cell, moving to the next cell
    ''' and recalculating a second time.
    ''' </summary>
    Private Txt_Grid2_Committing As Boolean

    ''' <summary>
    ''' Chooses the query Display_Records builds: 1 voucher number, 2 date range, 3 item code within
    ''' a date range, 4 customer code, 5 total amount range. It is reset to 0 on close, and no Case
    ''' matches 0, so SQL keeps whatever text it last held.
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

    ''' <summary>
    ''' Enter commits the overlay editor's value into the current Grid2 cell. A value of 100 or more
    ''' in column 2 is refused and the editor stays open, so 12.5 is accepted but 100 is not. Text
    ''' that Val cannot read becomes 0 and passes the check.
    ''' </summary>
    Private Sub Txt_Grid2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txt_Grid2.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Grid2.Col = 2 And Val(Txt_Grid2.Text) >= 100 Then
                MsgBox("Please enter valid rate amount.", vbOKOnly + MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                Grid2.Focus()
                Exit Sub
            End If
            ' The number is stored already formatted with Currformat, which is what Grand_Total
            ' later reads back with Val.
            Grid2.set_TextMatrix(Grid2.Row, Grid2.Col, Format((Val(Txt_Grid2.Text)), Currformat))
            Txt_Grid2_Committing = True
            Txt_Grid2.Visible = False
            Grid2.Focus()
            Txt_Grid2_Committing = False
            ' The next cell is selected before the totals are rebuilt, so Grand_Total sees the
            ' value just committed.
            Move_Next_Panal(Grid2)
            Grand_Total()
        End If
    End Sub
    Private Sub Txt_Grid2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Grid2.KeyPress
        Check_Numeric(Txt_Grid2, e)
    End Sub
    ''' <summary>
    ''' Enter in the shipping box jumps straight to the save button.
    ''' </summary>
    Private Sub txt_shipping_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_shipping.KeyDown

        If e.KeyCode = Keys.Enter Then Cmd_Save.Focus()
    End Sub

    ''' <summary>
    ''' Looks up how the chosen voucher type is numbered. Only "Manual" keeps the typed voucher
    ''' number. Any other value clears it, and so does a name with no matching row, since vou_no
    ''' then stays empty. Appending "" turns a DBNull field into an empty string.
    ''' </summary>
    Private Sub cmb_Voucher_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_Voucher.SelectedIndexChanged
        Dim vou_no As String

        OpenConnection()

        SQL = "Select * From Voucher_Creation where Voucher_Name='" & QuoteHandler(Trim(cmb_Voucher.Text)) & "'"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader()
        vou_no = ""
        If Reader.Read = True Then vou_no = Reader("Voucher_Numbering") & ""
        If vou_no = "Manual" Then
            Exit Sub
        End If
        txt_voucher_no.Text = ""

    End Sub

    Private Sub cmb_Voucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_Voucher.KeyDown
        sendKeyss(e)
    End Sub

    ''' <summary>
    ''' Needs right 2. It opens the search panel with every criterion box and the back button
    ''' hidden, so the user starts from the list of filter choices.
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
    ''' Rebuilds lbl_total from lbl_amount and the charge rows. Rows 1 to Rows-2 are read, skipping
    ''' header row 0 and the last row. Column 4 says whether a charge is added ("Additive") or
    ''' subtracted (anything else), and column 5 holds its amount.
    ''' </summary>
    Private Sub Grand_Total()
        Dim k As Integer
        Dim item_description As String
        Dim disc As Double
        Dim total As Double
        total = Val(lbl_amount.Text)
        For k = 1 To Grid2.Rows - 2
            ' For "Percentage" rows the amount in column 5 is recalculated as lbl_amount times
            ' column 6 / 100, times column 2 / 100. With an amount of 1000, a column 6 of 50 and a
            ' rate of 10, that is 500 * 10 / 100 = 50.
            If Grid2.get_TextMatrix(k, 3) = "Percentage" Then
                disc = (Val(Val(lbl_amount.Text) * Val(Grid2.get_TextMatrix(k, 6)) / 100)) * Val(Grid2.get_TextMatrix(k, 2)) / 100
                Grid2.set_TextMatrix(k, 5, Format(disc, Currformat))
            End If
            item_description = Trim(Grid2.get_TextMatrix(k, 4))
            ' The trimmed text must match exactly. With a base of 1000, an Additive 50 and any
            ' other 20, the total is 1000 + 50 - 20 = 1030.
            If item_description = "Additive" Then
                total = total + Val(Grid2.get_TextMatrix(k, 5))
            Else
                total = total - Val(Grid2.get_TextMatrix(k, 5))
            End If
        Next
        lbl_total.Text = Format(total, Currformat)

    End Sub
    ''' <summary>
    ''' Commits the editor when focus leaves it by some other route than Enter, using the same range
    ''' check as the Enter path. On Error Resume Next lets any failing step be skipped while the
    ''' rest still run.
    ''' </summary>
    Private Sub Txt_Grid2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Grid2.LostFocus
        On Error Resume Next
        ' Returns at once while the Enter path is committing, so that path's focus change does not
        ' commit the value twice.
        If Txt_Grid2_Committing Then Exit Sub
        If Grid2.Col = 2 And Val(Txt_Grid2.Text) >= 100 Then
            MsgBox("Please enter valid rate amount.", vbOKOnly + MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            Grid2.Focus()
            Exit Sub
        End If
        Grid2.set_TextMatrix(Grid2.Row, Grid2.Col, Format((Val(Txt_Grid2.Text)), Currformat))
        Txt_Grid2.Visible = False
        Grid2.Focus()
        Move_Next_Panal(Grid2)
        Grand_Total()
        Txt_Grid2.Visible = False

    End Sub

    ''' <summary>
    ''' Writes the current return. The master row goes first, then the detail rows from Grid1, then
    ''' the tax and stock helpers. Every row uses Val(lbl_serial.Text) as S_no, which is the key the
    ''' delete and search code join on.
    ''' </summary>
    Private Sub SAVE_Details()
        Dim I As Integer

        Dim Code_Detail As String = ""
        Dim Color_Detail As String = ""
        Dim Back_Detail As String = ""

        ' When Isshow is set, the barcode symbology and the label's fore and back colours are
        ' stored in the Fontname, Forcol and Bakcol columns. Otherwise those columns get empty
        ' strings.
        If Isshow = True Then
            Code_Detail = Symbology
            Color_Detail = GET_COLOR_VALUE(BARLABEL.ForeColor)
            Back_Detail = GET_COLOR_VALUE(BARLABEL.BackColor)
        Else
            Code_Detail = ""
            Color_Detail = ""
            Back_Detail = ""
        End If

        OpenConnection()
        ' The dates use "MM\/dd\/yyyy"; the escaped slash gives a literal '/' whatever the
        ' culture's date separator. Shipping_Charge is always written as 0, and Grand_Total takes
        ' lbl_total as computed by Grand_Total. Numbers go in unquoted through Val, text through
        ' QuoteHandler.
        SQL = "Insert into Purchase_Return_Master(S_no,Customer_Code,Customer_Name,Address,Voucher_Type,Voucher_no,Delivery_Date,Expiration_Date,Total_Qty,Total_Amount,Shipping_Charge,Grand_Total,Memo,Sale_Type,Store_Name,Fontname,Forcol,Bakcol,[Currency],Rate) values (" & Val(lbl_serial.Text) & ",'" & QuoteHandler(cmb_customer.Text) & "','" & QuoteHandler(txt_customer_name.Text) & "','" & QuoteHandler(txt_Address.Text) & "', '" & QuoteHandler(cmb_Voucher.Text) & "','" & QuoteHandler(txt_voucher_no.Text) & "','" & Format(dtp_Date.Value.Date, "MM\/dd\/yyyy") & "','" & Format(dtp_expiration_date.Value.Date, "MM\/dd\/yyyy") & "'," & Val(lbl_qty.Text) & "," & Val(lbl_amount.Text) & ",0, " & Val(lbl_total.Text) & ",'" & QuoteHandler(txt_narration.Text) & "','" & QuoteHandler(Trim(cmb_Sale_Type.Text)) & "','" & QuoteHandler(cmb_store.Text) & "' ,'" & Code_Detail & "', '" & Color_Detail & "', '" & Back_Detail & "','" & QuoteHandler(cmb_currency.Text) & "'," & Conv_Rate & ")"
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.ExecuteReader()

        ' Rows 1 to Rows-2 of Grid1 are saved, skipping the header and the last row. Columns 1, 2,
        ' 3, 5 and 6 map to code, name, quantity, rate and amount. Column 4 is not stored.
        For I = 1 To Grid1.Rows - 2
            SQL = "Insert into Purchase_Return_Details(S_no,Item_COde,Item_Name,Qty,Rate,Amount) values (" & Val(lbl_serial.Text) & ", '" & QuoteHandler(Grid1.get_TextMatrix(I, 1)) & "', '" & QuoteHandler(Grid1.get_TextMatrix(I, 2)) & "'," & Val(Grid1.get_TextMatrix(I, 3)) & "," & Val(Grid1.get_TextMatrix(I, 5)) & "," & Val(Grid1.get_TextMatrix(I, 6)) & ")"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()

        Next
        ' Runs only after the master and detail inserts, so both helpers are called once those
        ' rows have been written.
        Save_Tax_Detail()
        Go_For_Stock()
    End Sub

    ''' <summary>
    ''' Closes the search panel, re-enables the entry group and resets Filter to 0, then runs the
    ''' cancel handler to reset the form.
    ''' </summary>
    Private Sub cmd_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_close.Click
        GroupBox2.Enabled = True
        GroupBox3.Visible = False
        Filter = 0
        Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs())
    End Sub
    ''' <summary>
    ''' Runs the query chosen by Filter and lists one Grid3 row per detail line, so a return with
    ''' three items shows three rows. Any runtime error jumps to Display_error and shows its
    ''' message, with the error number as the title.
    ''' </summary>
    Private Sub Display_Records()
        On Error GoTo Display_error
        Dim I As Integer
        Grid3.Rows = 1
        I = 1
        Select Case Filter
            Case 1
                ' The voucher number is compared as an unquoted number from Val, so a non-numeric
                ' entry searches for voucher 0.
                SQL = "select a.*,b.* from Purchase_Return_Master as a,Purchase_Return_Details as b where a.S_no =b.s_no and a.voucher_no = " & Val(Rpt_voucher.Text) & ""
            Case 2
                ' The # delimiters mark date literals, and BETWEEN includes both ends of the
                ' range.
                SQL = "Select A.*,B.* from Purchase_Return_Master as A,Purchase_Return_Details as B where A.S_No = b.S_No and A.Delivery_Date between #" & Format(dtp1.Value.Date, "MM\/dd\/yyyy") & "# and #" & Format(DTP2.Value.Date, "MM\/dd\/yyyy") & "#"
            Case 3
                ' DateTimePicker4 is the start of the range and DateTimePicker3 the end.
                SQL = "Select A.*,B.* from Purchase_Return_Master as A,Purchase_Return_Details as B where A.S_No = b.S_No and B.Item_Code = '" & QuoteHandler(Trim(TextBox1.Text)) & "' and A.Delivery_Date between #" & Format(DateTimePicker4.Value.Date, "MM\/dd\/yyyy") & "# and #" & Format(DateTimePicker3.Value.Date, "MM\/dd\/yyyy") & "# "
            Case 4
                SQL = "Select A.*,B.* from Purchase_Return_Master as A,Purchase_Return_Details As B where A.s_no = B.S_no and Customer_Code = '" & QuoteHandler(Trim(TextBox2.Text)) & "'"
            Case 5
                SQL = "Select A.*,B.* from Purchase_Return_Master As A,Purchase_Return_Details as B where A.S_no = B.S_no and A.Total_amount >= " & Val(txt_amt_from.Text) & " and A.Total_amount <= " & Val(txt_amt_to.Text) & ""
        End Select

        OpenConnection()
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader()
        Grid3.Rows = 1
        Do While Reader.Read = True
            With Grid3
                .Rows = .Rows + 1
                .set_TextMatrix(I, 0, I)
                .set_TextMatrix(I, 1, Reader("Voucher_No") & "")
                .set_TextMatrix(I, 2, Reader("Customer_Code") & "")
                .set_TextMatrix(I, 3, Reader("Item_Code") & "")
                .set_TextMatrix(I, 4, Reader("Item_Name") & "")
                .set_TextMatrix(I, 5, Reader("QTY") & "")

                .set_TextMatrix(I, 7, Reader("Amount") & "")
                ' S_no goes into column 6, which Grid3_Setting gives a width of 0, so each row
                ' carries its return's key without showing it.
                .set_TextMatrix(I, 6, Reader("S_no") & "")
                I = I + 1
            End With
        Loop

        ' The loop only ends when Read returns False, so this message appears whenever no row
        ' matched. The grid and the back button then stay hidden.
        If Grid3.Rows = 1 Then
            If Reader.Read = False Then
                MsgBox("No Records Found.", vbOKOnly + MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                Exit Sub
            End If
        End If

        cmd_back.Visible = True
        Grid3.Visible = True
        Grid3.Focus()
        Exit Sub

Display_error:
        MsgBox(Err.Description, vbOKOnly + MsgBoxStyle.Information, Err.Number)
    End Sub

    Private Sub txt_narration_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_narration.KeyDown
        If e.KeyCode = Keys.Tab Or e.KeyCode = Keys.Enter Then Cmd_Save.Focus()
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
    ''' Each criterion button hides the filter list (GroupBox4), shows its own input box and focuses
    ''' that box's first field.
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
    ''' Each back button reverses one criterion button: it shows the filter list again, hides the
    ''' input box and focuses a filter button.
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
    ''' Lays out the eight columns of the results grid that Display_Records fills. Column 6 ("ID")
    ''' has a width of 0 and holds S_no. Rows is set to 2 here, but Display_Records resets it to 1
    ''' before loading.
    ''' </summary>
    Private Sub Grid3_Setting()
        With Grid3
            .Rows = 2
            .Cols = 8
            .set_TextMatrix(0, 0, "S.No.")
            .set_ColWidth(0, 600)
            .set_TextMatrix(0, 1, "Voucher Number")
            .set_ColWidth(1, 2000)
            .set_TextMatrix(0, 2, "Account Number")
            .set_ColWidth(2, 2000)
            .set_TextMatrix(0, 3, "Item Code")
            .set_ColWidth(3, 2000)
            .set_TextMatrix(0, 4, "Item Description")
            .set_ColWidth(4, 3500)
            .set_TextMatrix(0, 5, "Qty.")
            .set_ColWidth(5, 2000)


            .set_TextMatrix(0, 7, "Net Amount")
            .set_ColWidth(7, 3000)
            .set_TextMatrix(0, 6, "ID")
            .set_ColWidth(6, 0)
        End With
    End Sub

    Private Sub Rpt_voucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Rpt_voucher.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub Rpt_voucher_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rpt_voucher.TextChanged

    End Sub

    ''' <summary>
    ''' Button2, Button5, Button10, Button8 and Button7 set Filter to 1, 2, 3, 4 and 5 and run the
    ''' search.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Filter = 1
        Call Display_Records()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Filter = 2
        Call Display_Records()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Filter = 3
        Call Display_Records()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Filter = 4
        Call Display_Records()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Filter = 5
        Call Display_Records()
    End Sub

    ''' <summary>
    ''' Needs right 4 and a date that Check_Freez accepts, then asks for confirmation. It removes
    ''' the master, detail, tax, summary and stock rows that share the serial in lbl_serial.
    ''' </summary>
    Private Sub Cmd_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_delete.Click

        If User_Rights(4) = False Then Exit Sub
        If Check_Freez(Me.dtp_Date.Value.Date) = False Then
            MsgBox("Date has been freeze.", vbOKOnly + MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            Exit Sub
        End If

        If MsgBox("Are you sure want to Delete ?", vbYesNo + MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.Yes Then
            OpenConnection()
            SQL = "Delete from Purchase_Return_Master where s_no = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()

            SQL = "Delete from Purchase_Return_Details where s_no = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()

            SQL = "Delete from Purchase_Return_Tax where s_no = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()

            ' Summary and stock rows are also matched by transaction type, so only the
            ' purchase-return entries with this number are removed.
            SQL = "Delete from Summery_Record where ID = " & Val(lbl_serial.Text) & " and Transaction_Type = 'PURCHASE RETURN'"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()

            SQL = "Delete * from Stock_Record where Transaction = 'PURCHASE RETURN' and S_No  = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()


            ' Resets the form through the cancel handler after the five deletes.
            Call Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs())
        Else
            Exit Sub
        End If
    End Sub

End Class
