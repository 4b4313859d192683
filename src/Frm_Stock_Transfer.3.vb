' Lets the user search stock transfers by one of five filters, list the matches, and load a chosen
' transfer back into the entry controls for viewing, editing or deleting. Each search button sets
' the shared Filter value and then calls Display_Records, which joins the master and detail tables
' on S_No and fills Grid3. A double-click or Enter on a result row runs Show_Record, which takes
' the serial from the hidden column of Grid3 and loads that transfer's master fields, its item
' lines into Grid1 and its tax lines into Grid2. That same serial, kept in lbl_serial, is the key
' for Cmd_delete_Click and Save_Tax_Detail, so a record must be loaded before either of them is
' used.
Imports System.Data.Odbc
Partial Public Class Frm_Stock_Transfer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one query from the current Filter (1 voucher, 2 date range, 3 item within a date
    ''' range, 4 customer, 5 amount range) and lists one grid row per detail line. Any other Filter
    ''' value leaves SQL as it was last set. Any runtime error jumps to Head, which shows the error
    ''' description with the error number as the box title.
    ''' </summary>
    Private Sub Display_Records()
        On Error GoTo Head

        ' Rows = 1 keeps only the header row, so results from an earlier search are cleared.
        Grid3.Rows = 1
        Dim i As Integer
        i = 1
        Select Case Filter
            Case 1
                ' Val reads only the leading number, so "12A" searches voucher 12 and an empty box
                ' searches voucher 0.
                SQL = "select a.*,b.* from Stock_Transfer_Master as a,Stock_Transfer_Details as b where a.S_no =b.s_no and a.voucher_no = " & Val(Rpt_voucher.Text) & ""
            Case 2
                ' Dates are sent as #-delimited literals in month/day/year order, and the range is
                ' inclusive at both ends.
                SQL = "Select A.*,B.* from Stock_Transfer_Master as A,Stock_Transfer_Details as B where A.S_No = b.S_No and A.Delivery_Date between #" & Format(dtp1.Value.Date, "MM\/dd\/yyyy") & "# and #" & Format(DTP2.Value.Date, "MM\/dd\/yyyy") & "#"
            Case 3
                SQL = "Select A.*,B.* from Stock_Transfer_Master as A,Stock_Transfer_Details as B where A.S_No = b.S_No and B.Item_Code = '" & QuoteHandler(Trim(TextBox1.Text)) & "' and A.Delivery_Date between #" & Format(DateTimePicker4.Value.Date, "MM\/dd\/yyyy") & "# and #" & Format(DateTimePicker3.Value.Date, "MM\/dd\/yyyy") & "# "
            Case 4
                ' Customer_Code is not qualified with A or B, so the database resolves the column
                ' from whichever joined table has it.
                SQL = "Select A.*,B.* from Stock_Transfer_Master as A,Stock_Transfer_Details As B where A.s_no = B.S_no and Customer_Code = '" & QuoteHandler(Trim(TextBox2.Text)) & "'"
            Case 5
                ' Both bounds are inclusive: from 100 to 500 matches totals of 100 and 500. An
                ' empty To box gives 0, so only totals of 0 or less match.
                SQL = "Select A.*,B.* from Stock_Transfer_Master As A,Stock_Transfer_Details as B where A.S_no = B.S_no and A.Total_amount >= " & Val(txt_amt_from.Text) & " and A.Total_amount <= " & Val(txt_amt_to.Text) & ""
        End Select

        OpenConnection()
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader

        Grid3.Rows = 1
        ' Each read first adds a row and then fills row i, so the row always exists: after the
        ' first read Rows is 2 and i is 1.
        Do While Reader.Read
            With Grid3
                .Rows = .Rows + 1
                .set_TextMatrix(i, 0, i)
                .set_TextMatrix(i, 1, (Reader("Voucher_No") & ""))
                .set_TextMatrix(i, 2, (Reader("Trans_From") & ""))
                .set_TextMatrix(i, 3, (Reader("Trans_To") & ""))
                .set_TextMatrix(i, 4, (Reader("Item_Code") & ""))
                .set_TextMatrix(i, 5, (Reader("Item_Name") & ""))
                ' The "#.00" format gives 5 as "5.00" and 0.5 as ".50", because # prints no
                ' leading zero.
                .set_TextMatrix(i, 7, Format(Val(Reader("QTY") & ""), "#.00"))
                .set_TextMatrix(i, 8, Format(Val(Reader("Amount") & ""), "#.00"))
                .set_TextMatrix(i, 9, (Reader("Memo") & ""))
                ' Column 6 holds S_no at zero width. Show_Record reads it back to find the master
                ' record.
                .set_TextMatrix(i, 6, (Reader("S_no") & ""))
                i = i + 1
            End With
        Loop
        ' Rows is still 1 only when the loop read no rows, which means nothing matched.
        If Grid3.Rows = 1 AndAlso Reader.Read() = False Then
            MsgBox("No Records Found.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
        Else : cmd_back.Visible = True
            ' The Back button and the result grid appear only when there is at least one row.
            Grid3.Visible = True
            Grid3.Focus()
        End If
        Exit Sub
' Target of On Error GoTo. The error text is shown, and the sub then ends without listing anything
' further.
Head:
        MsgBox(Err.Description, MsgBoxStyle.Information, Err.Number)
    End Sub

    ''' <summary>
    ''' Tab or Enter jumps straight to Cmd_Save. Other keys are left alone.
    ''' </summary>
    Private Sub txt_narration_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_narration.KeyDown
        If e.KeyCode = Keys.Tab Or e.KeyCode = Keys.Enter Then
            Cmd_Save.Focus()
        Else
            Exit Sub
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
    ''' GroupBox4 holds the buttons for choosing a filter. Each of these buttons hides it, shows its
    ''' own input panel and focuses the panel's first field.
    ''' </summary>
    Private Sub cmd_orderno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_orderno.Click
        GroupBox4.Visible = False : GroupBox5.Visible = True : Rpt_voucher.Focus()
    End Sub

    Private Sub cmd_datewise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_datewise.Click
        GroupBox4.Visible = False : GroupBox6.Visible = True : dtp1.Focus()
    End Sub

    ''' <summary>
    ''' The Back buttons reverse this: they hide the panel, show GroupBox4 again and move focus to a
    ''' filter button.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        GroupBox4.Visible = True : GroupBox5.Visible = False : cmd_orderno.Focus()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        GroupBox4.Visible = True : GroupBox6.Visible = False : cmd_orderno.Focus()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_amount.Click
        GroupBox4.Visible = False : GroupBox7.Visible = True : txt_amt_from.Focus()
    End Sub

    Private Sub cmd_customer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_customer.Click
        GroupBox4.Visible = False : GroupBox8.Visible = True : TextBox2.Focus()
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        GroupBox4.Visible = True : GroupBox8.Visible = False : cmd_orderno.Focus()
    End Sub

    Private Sub Cmd_item_wise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_item_wise.Click
        GroupBox4.Visible = False : GroupBox9.Visible = True : TextBox1.Focus()
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        GroupBox4.Visible = True : GroupBox9.Visible = False : cmd_orderno.Focus()
    End Sub

    ''' <summary>
    ''' This Back button returns focus to cmd_amount, not cmd_orderno like the others.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        GroupBox4.Visible = True : GroupBox7.Visible = False : cmd_amount.Focus()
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

    ''' <summary>
    ''' Every keystroke in the amount boxes passes through Check_Numeric before the text changes.
    ''' </summary>
    Private Sub txt_amt_from_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_amt_from.KeyPress
        Call Check_Numeric(txt_amt_from, e)
    End Sub

    Private Sub txt_amt_from_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_amt_from.TextChanged

    End Sub

    Private Sub txt_amt_to_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_amt_to.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_amt_to_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_amt_to.KeyPress
        Call Check_Numeric(txt_amt_to, e)
    End Sub

    Private Sub txt_amt_to_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_amt_to.TextChanged

    End Sub

    ''' <summary>
    ''' Sets up the results grid with ten columns and widths in twips. Column 6 ("ID") has zero
    ''' width and carries the serial used by Show_Record. The header order (7 Qty, 8 Amount, 9
    ''' Narration) must match the indexes Display_Records writes to.
    ''' </summary>
    Private Sub Grid3_Setting()
        With Grid3
            ' Rows = 2 is a header plus one blank row. Display_Records resets this to 1 before it
            ' fills the grid.
            .Rows = 2 : .Cols = 10
            .set_TextMatrix(0, 0, "S.No.") : .set_ColWidth(0, 600)
            .set_TextMatrix(0, 1, "Voucher Number") : .set_ColWidth(1, 2000)
            .set_TextMatrix(0, 2, "Transfer From") : .set_ColWidth(2, 2000)
            .set_TextMatrix(0, 3, "Transfer To") : .set_ColWidth(3, 2000)
            .set_TextMatrix(0, 4, "Item Code") : .set_ColWidth(4, 2000)
            .set_TextMatrix(0, 5, "Item Description") : .set_ColWidth(5, 2500)

            .set_TextMatrix(0, 7, "Qty") : .set_ColWidth(7, 1800)

            .set_TextMatrix(0, 8, "Net Amount") : .set_ColWidth(8, 2000)
            .set_TextMatrix(0, 9, "Narration") : .set_ColWidth(9, 2500)
            .set_TextMatrix(0, 6, "ID") : .set_ColWidth(6, 0)
        End With
    End Sub

    Private Sub Rpt_voucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Rpt_voucher.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub Rpt_voucher_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rpt_voucher.TextChanged

    End Sub

    ''' <summary>
    ''' The five Show buttons differ only in the Filter number they set. cmd_back_Click also uses
    ''' Filter to decide where focus goes.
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
    ''' Deleting needs right 4 and a date that Check_Freez does not reject. After the user confirms,
    ''' every row with the serial in lbl_serial is removed from the master, detail and tax tables
    ''' and from the stock-transfer entries in Stock_Record. Then Cmd_Cancel_Click resets the form.
    ''' An empty lbl_serial gives serial 0.
    ''' </summary>
    Private Sub Cmd_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_delete.Click
        If User_Rights(4) = False Then
            Exit Sub
        Else
            If Check_Freez(dtp_Date.Value.Date) = False Then
                MsgBox("Date has been freeze.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            Else
                If MsgBox("Are you sure want to Delete ?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.Yes Then

                    ' The statements run one at a time on the shared connection, in the order
                    ' master, details, tax and stock record.
                    OpenConnection() : SQL = "Delete from Stock_Transfer_Master where s_no = " & Val(lbl_serial.Text) & ""
                    Cmd = New OdbcCommand(SQL, Conn)
                    Cmd.ExecuteReader()

                    SQL = "Delete From Stock_Transfer_Details where S_No  = " & Val(lbl_serial.Text) & ""
                    Cmd = New OdbcCommand(SQL, Conn)
                    Cmd.ExecuteReader()

                    SQL = "Delete from Stock_Transfer_Tax_Detail where S_No =  " & Val(lbl_serial.Text) & ""
                    Cmd = New OdbcCommand(SQL, Conn)
                    Cmd.ExecuteReader()

                    ' The filter on Transaction keeps Stock_Record rows of other transaction types
                    ' that share the same S_No.
                    SQL = "Delete * from Stock_Record where Transaction = 'STOCK TRANSFER' and S_No  = " & Val(lbl_serial.Text) & ""
                    Cmd = New OdbcCommand(SQL, Conn)
                    Cmd.ExecuteReader()

                    Call Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs())
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the transfer in the current Grid3 row into the entry form. The master row fills the
    ''' header fields and the barcode label, the detail and tax tables fill Grid1 and Grid2, and
    ''' then the form switches from search view to edit view.
    ''' </summary>
    Private Sub Show_Record()
        Dim Barcode As String
        ' Barcode is never assigned after this, so the check further down always takes its Else
        ' branch.
        Barcode = ""
        lbl_serial.Text = Grid3.get_TextMatrix(Grid3.Row, 6)

        OpenConnection()
        SQL = "Select * from Stock_Transfer_Master where S_no = " & Val(lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read = True Then

            cmb_Voucher.Text = Reader("Voucher_Type") & ""
            txt_voucher_no.Text = Reader("Voucher_No") & ""
            cmb_customer.Text = Reader("Trans_From") & ""

            Trans_To.Text = Reader("Trans_To") & ""
            txt_Address.Text = Reader("Address") & ""
            ' The picker's range is widened before the stored date is assigned. A range pinned to
            ' one day by an earlier frozen record would otherwise not accept a different date.
            dtp_Date.MaxDate = #12/31/9998# : dtp_Date.MinDate = #1/1/1753#
            dtp_Date.Text = Reader("Delivery_Date") & ""
            dtp_expiration_date.Text = Reader("Expiration_Date") & ""
            cmb_Sale_Type.Text = Reader("Sale_Type") & ""
            txt_narration.Text = Reader("Memo") & ""

            '-----------  CURRENCY SECTION --------
            cmb_currency.Text = Reader("Currency") & ""
            ' Conv_Rate comes from the master row's Rate column, which is separate from the
            ' per-line Rate read into Grid1.
            Conv_Rate = Val(Reader("Rate") & "")
            Symbology = Reader("Fontname") & ""

            ' The barcode label is drawn with the symbology stored in Fontname and then coloured
            ' from the stored Forcol and bAKcol values.
            SETBarcode(Symbology, txt_voucher_no, BARLABEL, Me)


            BARLABEL.ForeColor = sET_COLOR_VALUE(Reader("Forcol") & "")
            BARLABEL.BackColor = sET_COLOR_VALUE(Reader("bAKcol") & "")
        End If

        If Not Barcode = "" Then
            If OPEN_BARVALUE() <> "" Then
                Call BARCODE_PROPERTIES(BFONT)
                Symbology = BFONT

                SETBarcode(Symbology, txt_voucher_no, BARLABEL, Me)

                BARLABEL.ForeColor = BarFOR
                BARLABEL.BackColor = BarBac
                Isshow = True
            Else
                Isshow = False

            End If
        Else
            ' The stored symbology is reused here, and Isshow is set to True.
            SETBarcode(Symbology, txt_voucher_no, BARLABEL, Me)

            Isshow = True

        End If

        OpenConnection()
        SQL = "Select * from Stock_Transfer_Details where S_no = " & Val(lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' Setting Rows to 1 and then 2 clears the old lines and leaves a header plus one blank
        ' row. Each read then adds a row, so n item lines give n + 2 rows with the last one blank.
        ' Column 4 is not filled here.
        Grid1.Rows = 1 : Grid1.Rows = 2
        Dim i As Integer = 1
        Do While Reader.Read
            Grid1.Rows = Grid1.Rows + 1
            Grid1.set_TextMatrix(i, 0, i)
            Grid1.set_TextMatrix(i, 1, (Reader("Item_Code") & ""))
            Grid1.set_TextMatrix(i, 2, (Reader("Item_Name") & ""))
            Grid1.set_TextMatrix(i, 3, Format(Val((Reader("Qty")) & ""), "#.00"))
            Grid1.set_TextMatrix(i, 5, Format(Val((Reader("Rate")) & ""), "#.00"))
            Grid1.set_TextMatrix(i, 6, Format(Val((Reader("Amount")) & ""), "#.00"))
            i = i + 1
        Loop

        OpenConnection()
        SQL = "Select * From Stock_Transfer_Tax_Detail where S_no =" & Val(lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' Same layout as Grid1: header, the data rows, then one trailing blank row.
        ' Save_Tax_Detail depends on this when it stops at Rows - 2.
        i = 1 : Grid2.Rows = 1 : Grid2.Rows = 2
        Do While Reader.Read
            Grid2.Rows = Grid2.Rows + 1
            Grid2.set_TextMatrix(i, 0, i)
            Grid2.set_TextMatrix(i, 1, (Reader("Tax_Name") & ""))
            Grid2.set_TextMatrix(i, 2, Format(Val((Reader("Rate")) & ""), "#.00"))
            Grid2.set_TextMatrix(i, 3, (Reader("Percentage") & ""))
            Grid2.set_TextMatrix(i, 4, (Reader("Nature") & ""))
            Grid2.set_TextMatrix(i, 5, Format(Val((Reader("Amt")) & ""), "#.00"))
            Grid2.set_TextMatrix(i, 6, (Reader("ByRate") & ""))
            i = i + 1
        Loop

        ' Hides the search panel, shows the filter buttons, hides the results grid and enables the
        ' entry groups. Adding is cleared so the form is no longer in adding mode.
        GroupBox3.Visible = False : Show_Qty_Amount() : GroupBox4.Visible = True : Grid3.Visible = False
        GroupBox2.Enabled = True : GroupBox1.Enabled = True : Call button_setting(4) : Adding = False
        ' If Check_Freez rejects the record's date, MinDate and MaxDate are both set to that date,
        ' so the picker cannot be moved. Otherwise the full range is restored.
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
    ''' Hides the results and puts focus back on the first input of the panel that matches the last
    ''' search's Filter.
    ''' </summary>
    Private Sub cmd_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_back.Click
        Grid3.Visible = False : cmd_back.Visible = False
        Select Case Filter
            Case 1 : Rpt_voucher.Focus()
            Case 2 : dtp1.Focus()
            Case 3 : TextBox1.Focus()
            Case 4 : TextBox2.Focus()
            Case 5 : txt_amt_from.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' A double-click or Enter on a result row loads that row through Show_Record.
    ''' </summary>
    Private Sub Grid3_DblClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid3.DblClick
        Call Show_Record()
    End Sub

    Private Sub Grid3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grid3.Enter

    End Sub

    Private Sub Grid3_KeyDownEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent) Handles Grid3.KeyDownEvent
        If e.keyCode = Keys.Enter Then
            Call Show_Record()
        End If
    End Sub

    ''' <summary>
    ''' Replaces the tax lines of the record in lbl_serial: it deletes the existing rows and then
    ''' inserts one row for each grid line. The loop covers rows 1 to Rows - 2, which skips the
    ''' header and the trailing blank row. For example, Rows = 5 saves rows 1 to 3. With Rows = 2
    ''' the loop does nothing, so the record is left with no tax rows.
    ''' </summary>
    Private Sub Save_Tax_Detail()
        OpenConnection() : SQL = "Delete from Stock_Transfer_Tax_Detail where S_No =  " & Val(lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.ExecuteReader()
        For i As Integer = 1 To (Grid2.Rows - 2)
            ' Columns 1, 3 and 4 are inserted as quoted text. Columns 2, 5 and 6 go through Val,
            ' so a blank cell is stored as 0.
            SQL = "Insert into Stock_Transfer_Tax_Detail(S_no,Tax_Name,Rate,Percentage,Nature,Amt,ByRate) values (" & Val(lbl_serial.Text) & ",'" & QuoteHandler(Grid2.get_TextMatrix(i, 1)) & "'," & Val(Grid2.get_TextMatrix(i, 2)) & ",'" & QuoteHandler(Grid2.get_TextMatrix(i, 3)) & "','" & QuoteHandler(Grid2.get_TextMatrix(i, 4)) & "'," & Val(Grid2.get_TextMatrix(i, 5)) & "," & Val(Grid2.get_TextMatrix(i, 6)) & ")"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
        Next
    End Sub

    Private Sub cmb_Sale_Type_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cmb_Sale_Type.KeyDown
        sendKeyss(e)
    End Sub

End Class
