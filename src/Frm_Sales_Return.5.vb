' Runs the sales-return form. It loads a saved sales voucher with its item and tax lines into two
' grids, adds items by barcode lookup, and writes the return's item lines to the stock record.
' Grid1 and Grid2 keep row 0 as a header and their last row as an empty entry row, so loops and
' removals skip both. Conn, Cmd, SQL and Reader are shared with other form code and reused by each
' query here. Conv_Rate is set when a currency is picked and later scales the amounts that
' Go_For_Stock stores.
Partial Public Class Frm_Sales_Return
    Inherits System.Windows.Forms.Form

    Private Sub Go_For_Stock()
        OpenConnection()
        ' Every existing SALE RETURN row for this serial is deleted first, so saving the same
        ' return again replaces its stock lines instead of duplicating them.
        SQL = "Delete * from Stock_Record where Transaction = 'SALE RETURN' and S_No  = " & Val(lbl_serial.Text) & ""
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Cmd.ExecuteNonQuery()
        ' The loop runs over rows 1 to Rows-2, skipping the header and the trailing empty entry
        ' row. For example, with Rows = 5 it writes rows 1 to 3.
        For ix As Integer = 1 To Grid1.Rows - 2
            SQL = "Insert into Stock_Record(S_No,Store_Name,Dated,Item_Code,Item_Description,Qty,Rate,Amount,Transaction) values (?,?,?,?,?,?,?,?,'SALE RETURN')"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("@S_No", Val(lbl_serial.Text))
            Cmd.Parameters.AddWithValue("@Store_Name", cmb_store.Text)
            Cmd.Parameters.AddWithValue("@Dated", dtp_Date.Value.Date)
            Cmd.Parameters.AddWithValue("@Item_Code", Grid1.TextMatrix(ix, 1))
            Cmd.Parameters.AddWithValue("@Item_Description", Grid1.TextMatrix(ix, 2))
            Cmd.Parameters.AddWithValue("@Qty", Val(Grid1.TextMatrix(ix, 3)))
            Cmd.Parameters.AddWithValue("@Rate", Val(Grid1.TextMatrix(ix, 5)))
            ' Only the amount is multiplied by Conv_Rate, and Rate is stored unconverted. For
            ' example, an amount of 100 with Conv_Rate 3 is stored as 300. Val turns non-numeric
            ' cell text into 0.
            Cmd.Parameters.AddWithValue("@Amount", Val(Grid1.TextMatrix(ix, 6)) * Conv_Rate)
            Cmd.ExecuteNonQuery()
        Next
    End Sub

    Private Sub txt_grid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_grid.TextChanged

    End Sub


    Private Sub Txt_Grid2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Grid2.TextChanged

    End Sub

    Private Sub Grid1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.Enter

    End Sub

    Private Sub Grid2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid2.Enter

    End Sub

    Private Sub dtp_Date_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp_Date.ValueChanged

    End Sub

    Private Sub txt_voucher_no_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_voucher_no.KeyPress

        ' The length limit follows the current symbology: 10 characters for CODE11, 15 for any
        ' other.
        If Symbology = "CODE11" Then txt_voucher_no.MaxLength = 10 Else txt_voucher_no.MaxLength = 15
        ' Only digits and backspace get through. Setting Handled to True discards every other key
        ' before it reaches the box.
        If e.KeyChar = "1" Or e.KeyChar = "2" Or e.KeyChar = "3" Or e.KeyChar = "4" Or e.KeyChar = "5" Or e.KeyChar = "6" Or e.KeyChar = "7" Or e.KeyChar = "8" Or e.KeyChar = "9" Or e.KeyChar = "0" Or e.KeyChar = vbBack Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txt_voucher_no_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_voucher_no.TextChanged
        ' The barcode label is redrawn on every change, so it always matches the voucher number
        ' typed.
        SETBarcode(Symbology, txt_voucher_no, BARLABEL, Me)
    End Sub

    Private Sub CMD_READ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_READ.Click
        ' A blank or all-space barcode does nothing and runs no query.
        If Trim(txt_barread.Text) = "" Then Exit Sub
        OpenConnection() : SQL = "sELECT * FROM iTEM_cREATION WHERE BARCODE_VALUE   = ?" : Cmd = New Odbc.OdbcCommand(SQL, Conn) : Cmd.Parameters.AddWithValue("@BARCODE_VALUE", Trim(txt_barread.Text)) : Reader = Cmd.ExecuteReader
        ' Only the first matching item is used. It fills the current entry row with its row
        ' number, quantity 1 and the sale price as both rate and amount.
        If Reader.Read Then
            Grid1.TextMatrix(Grid1.Rows - 1, 0) = Grid1.Rows - 1
            Grid1.TextMatrix(Grid1.Rows - 1, 2) = Reader("Item_Name") & ""
            Grid1.TextMatrix(Grid1.Rows - 1, 1) = Reader("Item_Code") & ""
            Grid1.TextMatrix(Grid1.Rows - 1, 5) = Format(Val(Reader("sale_Price") & ""), Currformat)
            Grid1.TextMatrix(Grid1.Rows - 1, 3) = 1
            Grid1.TextMatrix(Grid1.Rows - 1, 6) = Format(Val(Reader("sale_Price") & ""), Currformat)
            ' A fresh empty row is added so that the entry row stays last for the next scan.
            Grid1.Rows = Grid1.Rows + 1
            Show_Qty_Amount()
            Grand_Total()
            ' The text stays selected so the next scan overwrites it.
            txt_barread.SelectAll()
        Else
            MsgBox("Record not found.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_barread.Focus()
        End If
        Reader.Close()
    End Sub

    Private Sub CMD_READ_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CMD_READ.KeyDown
        ' Pressing Enter on the button runs the same lookup as a click. The key arguments are
        ' passed along as the click's EventArgs.
        If e.KeyCode = Keys.Enter Then CMD_READ_Click(CMD_READ, e)
    End Sub

    Private Sub txt_barread_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_barread.KeyDown
        ' Pressing Enter in the barcode box runs the lookup directly, the same as a scanner
        ' sending Enter.
        If e.KeyCode = Keys.Enter Then CMD_READ_Click(CMD_READ, e)
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        ' Setting the combo boxes below runs their handlers, which reuse the shared Reader; this
        ' record is read through a reader of its own.
        Dim Reader As Odbc.OdbcDataReader
        On Error GoTo Hell
        Dim Ex As String = ""
        Dim Id1 As Integer
        cmb_Voucher.Text = ""
        txt_customer_name.Text = ""
        cmb_customer.Text = ""
        txt_Address.Text = ""
        cmb_Sale_Type.Text = ""
        txt_narration.Text = ""
        ' Setting Rows to 1 and then 2 drops every data row and leaves the header plus one empty
        ' entry row.
        Grid1.Rows = 1
        Grid1.Rows = 2
        Grid2.Rows = 1
        Grid2.Rows = 2
        lbl_amount.Text = ""
        lbl_qty.Text = ""
        cmb_store.Text = ""
        lbl_total.Text = ""
        OpenConnection()
        SQL = "Select * from Sales_Master where Voucher_No = " & Val(txt_voucher_no.Text) & ""
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader()
        Dim Addresss As String
        If Reader.Read Then
            ' S_NO is held in Id1 as the key for the detail and tax queries. If no voucher is
            ' found it stays 0.
            Id1 = Reader("S_NO") & ""
            cmb_Voucher.Text = Reader("Voucher_Type") & ""
            txt_customer_name.Text = Reader("Customer_Name") & ""
            Addresss = Reader("Address") & ""
            dtp_Date.Text = Reader("Delivery_Date") & ""
            dtp_expiration_date.Text = Reader("Expiration_Date") & ""
            cmb_Sale_Type.Text = Reader("Sale_Type") & ""
            txt_narration.Text = Reader("Memo") & ""
            cmb_store.Text = Reader("Store_name") & ""
            Symbology = Reader("Fontname") & ""
            cmb_currency.Text = Reader("Currency") & ""

            ' The label colours come from the values stored with the voucher, converted by
            ' sET_COLOR_VALUE.
            BARLABEL.ForeColor = sET_COLOR_VALUE(Reader("Forcol") & "")
            BARLABEL.BackColor = sET_COLOR_VALUE(Reader("bAKcol") & "")
            cmb_customer.Text = Reader("Customer_Code") & ""
            ' The address is read before cmb_customer is set and written after it. That way,
            ' whatever the customer combo's handler puts in the address box is replaced by the
            ' stored address.
            txt_Address.Text = Addresss
        Else
            MsgBox("Voucher No. does not exist.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_voucher_no.Focus()
        End If
        If Ex = "" Then
            ' When OPEN_BARVALUE returns text, the barcode font and colours from BFONT, BarFOR and
            ' BarBac replace those read from the voucher. Isshow records which case applied.
            If OPEN_BARVALUE() <> "" Then
                Symbology = BFONT
                SETBarcode(Symbology, txt_voucher_no, BARLABEL, Me)
                BARLABEL.ForeColor = BarFOR
                BARLABEL.BackColor = BarBac
                Isshow = True
            Else
                Isshow = False
            End If
        Else
            SETBarcode(Symbology, txt_voucher_no, BARLABEL, Me)
            Isshow = True
        End If
        Reader.Close()

        OpenConnection()
        SQL = "Select * from Sales_Details where S_No = " & Val(Id1) & ""
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader()
        ' Each detail row grows the grid before row Cnt is filled, so the empty entry row stays
        ' last. For example, with three details Rows goes from 2 to 5, rows 1 to 3 are filled and
        ' row 4 stays empty.
        Dim Cnt As Integer = 1
        While Reader.Read
            Grid1.Rows = Grid1.Rows + 1
            Grid1.TextMatrix(Cnt, 0) = Cnt
            Grid1.TextMatrix(Cnt, 1) = Reader("Item_Code") & ""
            Grid1.TextMatrix(Cnt, 2) = Reader("Item_Name") & ""
            Grid1.TextMatrix(Cnt, 3) = Format(Val(Reader("Qty") & ""), "#.00")
            Grid1.TextMatrix(Cnt, 5) = Format(Val(Reader("Rate") & ""), Currformat)
            Grid1.TextMatrix(Cnt, 6) = Format(Val(Reader("Amount") & ""), Currformat)
            Cnt = Cnt + 1
        End While
        Reader.Close()

        OpenConnection()
        SQL = "Select * From Sales_Register_Tax_Details where S_no =" & Val(Id1) & ""
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader()
        ' The tax lines fill Grid2 the same way, with the counter restarted at 1.
        Cnt = 1
        While Reader.Read
            Grid2.Rows = Grid2.Rows + 1
            Grid2.TextMatrix(Cnt, 0) = Cnt
            Grid2.TextMatrix(Cnt, 1) = Reader("Tax_Name") & ""
            Grid2.TextMatrix(Cnt, 2) = Format(Val(Reader("Rate") & ""), Currformat)
            Grid2.TextMatrix(Cnt, 3) = Reader("Percentage") & ""
            Grid2.TextMatrix(Cnt, 4) = Reader("Nature") & ""
            Grid2.TextMatrix(Cnt, 5) = Format(Val(Reader("Amt") & ""), Currformat)
            Grid2.TextMatrix(Cnt, 6) = Reader("ByRate") & ""
            Cnt = Cnt + 1

        End While
        Reader.Close()
        ' The totals are recomputed from the grids that were just loaded.
        Show_Qty_Amount()
        Exit Sub
' Any runtime error stops the load and reports the error.
Hell:
        ' On the error path the reader is closed only if it was opened and is still open, so the
        ' shared connection is not left with a reader still open.
        If Reader IsNot Nothing AndAlso Not Reader.IsClosed Then Reader.Close()
        MsgBox(Err.Description, MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
    End Sub

    Private Sub cmb_currency_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_currency.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub cmb_currency_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_currency.SelectedIndexChanged
        ' Conv_Rate is looked up for the chosen currency and is later used by Go_For_Stock to
        ' scale stored amounts.
        Conv_Rate = Get_Relation_Value("", cmb_currency.Text)
    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        ' Adds one blank row at the bottom of Grid2.
        Grid2.Rows = Grid2.Rows + 1
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        ' The trailing entry row cannot be removed. After a removal, the totals are recomputed and
        ' the selection moves to the new last row.
        If Grid2.Row = Grid2.Rows - 1 Then Exit Sub
        Grid2.RemoveItem(Grid2.Row) : Show_Qty_Amount() : Grid2.Row = Grid2.Rows - 1 : Grid2.Focus()
    End Sub

    Private Sub lst_item_code_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst_item_code.SelectedIndexChanged

    End Sub

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub
End Class
