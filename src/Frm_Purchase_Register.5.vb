' Loads and edits a purchase register: a purchase order is read by voucher number into the item
' grid (Grid1) and the tax grid (Grid2), items can be added by barcode lookup, and the stock
' ledger rows for the current serial are rewritten from Grid1. Button11_Click reads the master row
' first and uses its S_NO to fetch the detail and tax rows. CMD_READ_Click appends one item and
' then calls Show_Qty_Amount and Grand_Total to refresh the totals. Both grids keep row 0 as a
' header and their last row as a blank entry row, and Go_For_Stock relies on that layout. The
' shared SQL, Cmd, Reader and Conn fields are reused by every method after OpenConnection.
Partial Public Class Frm_Purchase_Register
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deleting the PURCHASE rows for this serial before inserting means a repeated save replaces
    ''' the stock rows instead of adding duplicates.
    ''' </summary>
    Private Sub Go_For_Stock()
        OpenConnection()
        SQL = "Delete * from Stock_Record where Transaction = 'PURCHASE' and S_No  = " & Val(lbl_serial.Text) & ""
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Cmd.ExecuteNonQuery()
        ' Rows 1 to Rows - 2 skip the header and the trailing blank row; with Rows = 5, rows 1, 2
        ' and 3 are written, and with Rows = 2 the loop does not run.
        For i As Integer = 1 To Grid1.Rows - 2
            ' The escaped slash in the date format writes a literal "/" whatever the culture's
            ' date separator, inside # date delimiters. Only the amount is multiplied by
            ' Conv_Rate, so an amount of 100 with Conv_Rate 2 is stored as 200, while the rate is
            ' stored unchanged. Val turns non-numeric cells into 0.
            SQL = "Insert into Stock_Record(S_No,Store_Name,Dated,Item_Code,Item_Description,Qty,Rate,Amount,Transaction) values (" & Val(lbl_serial.Text) & ",'" & QuoteHandler(cmb_store.Text) & "',#" & Format(dtp_Date.Value.Date, "MM\/dd\/yyyy") & "#,'" & QuoteHandler(Grid1.TextMatrix(i, 1)) & "','" & QuoteHandler(Grid1.TextMatrix(i, 2)) & "'," & Val(Grid1.TextMatrix(i, 3)) & "," & Val(Grid1.TextMatrix(i, 5)) & "," & Val(Grid1.TextMatrix(i, 6)) * Conv_Rate & ",'PURCHASE')"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteNonQuery()
        Next
    End Sub
    Private Sub txt_grid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_grid.TextChanged

    End Sub

    ''' <summary>
    ''' Typed input is limited to 10 characters for CODE11 and 15 otherwise, and only digits and
    ''' backspace are let through.
    ''' </summary>
    Private Sub txt_voucher_no_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_voucher_no.KeyPress
        If Symbology = "CODE11" Then
            txt_voucher_no.MaxLength = 10
        Else
            txt_voucher_no.MaxLength = 15
        End If
        If e.KeyChar = "1" Or e.KeyChar = "2" Or e.KeyChar = "3" Or e.KeyChar = "4" Or e.KeyChar = "5" Or e.KeyChar = "6" Or e.KeyChar = "7" Or e.KeyChar = "8" Or e.KeyChar = "9" Or e.KeyChar = "0" Or e.KeyChar = vbBack Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txt_voucher_no_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_voucher_no.LostFocus
    End Sub

    ''' <summary>
    ''' Each text change redraws the barcode label with the current Symbology.
    ''' </summary>
    Private Sub txt_voucher_no_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_voucher_no.TextChanged
        SETBarcode(Symbology, txt_voucher_no, BARLABEL, Me)
    End Sub
    Private Sub Grid1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.Enter
    End Sub
    Private Sub Grid2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid2.Enter
    End Sub

    Private Sub dtp_Date_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp_Date.ValueChanged

    End Sub
    ''' <summary>
    ''' Blank or whitespace-only input does nothing. A match fills the current blank last row and
    ''' then adds a new blank row, so the grid keeps its trailing entry row.
    ''' </summary>
    Private Sub CMD_READ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_READ.Click
        If Trim(txt_barread.Text) = "" Then

        Else
            OpenConnection()
            SQL = "sELECT * FROM iTEM_cREATION WHERE BARCODE_VALUE   = ?"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("@BARCODE_VALUE", Trim(txt_barread.Text))
            Reader = Cmd.ExecuteReader
            If Reader.Read = True Then
                ' The row's serial number is its index, so with Rows = 3 the new item goes into
                ' row 2 and is numbered 2.
                Grid1.TextMatrix(Grid1.Rows - 1, 0) = Grid1.Rows - 1
                Grid1.TextMatrix(Grid1.Rows - 1, 2) = Reader("Item_Name") & ""
                Grid1.TextMatrix(Grid1.Rows - 1, 1) = Reader("Item_Code") & ""
                Grid1.TextMatrix(Grid1.Rows - 1, 5) = Format(Val(Reader("sale_Price") & ""), Currformat)
                ' A scanned item starts at quantity 1, so its rate and its amount are both the
                ' sale price.
                Grid1.TextMatrix(Grid1.Rows - 1, 3) = 1
                Grid1.TextMatrix(Grid1.Rows - 1, 6) = Format(Val(Reader("sale_Price") & ""), Currformat)
                Grid1.Rows = Grid1.Rows + 1
                Show_Qty_Amount()
                Grand_Total()
                ' Selecting the text lets the next scan overwrite it.
                txt_barread.SelectAll()
            Else
                MsgBox("Record not found.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                txt_barread.Focus()
            End If
        End If
    End Sub

    Private Sub txt_barread_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_barread.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Pressing Enter runs the same lookup as the button, and the key event arguments are
            ' passed through as plain EventArgs.
            Call CMD_READ_Click(CMD_READ, e)
        End If
    End Sub

    Private Sub txt_barread_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_barread.TextChanged

    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        ' Any runtime error jumps to L0, which shows its description and skips the remaining
        ' steps.
        On Error GoTo L0
        Dim sqlstring As String = ""
        Dim s_No As Integer

        cmb_Voucher.Text = ""
        txt_customer_name.Text = "" : cmb_customer.Text = ""
        txt_Address.Text = "" : cmb_Sale_Type.Text = ""
        ' Setting Rows to 1 and then 2 drops all data rows and leaves one blank entry row.
        txt_narration.Text = "" : Grid1.Rows = 1 : Grid1.Rows = 2
        Grid2.Rows = 1 : Grid2.Rows = 2 : lbl_amount.Text = ""
        lbl_qty.Text = "" : cmb_store.Text = "" : lbl_total.Text = ""
        ' Chk_status and Get_Voucher_no are cleared before the query, so a failed lookup leaves
        ' them at False and 0.
        Chk_status = False
        Get_Voucher_no = 0
        OpenConnection()
        SQL = "Select * from Purchase_Order_Master where Voucher_No = " & Val(txt_voucher_no.Text) & ""
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read = True Then
            ' If no master row is found, s_No stays 0, and the detail and tax queries below then
            ' look for S_No = 0.
            s_No = Reader("S_NO") & ""
            cmb_Voucher.Text = Reader("Voucher_Type") & ""
            txt_customer_name.Text = Reader("Customer_Name") & ""
            Dim Address As String = Reader("Address") & ""

            dtp_Date.Text = Reader("Delivery_Date") & ""
            dtp_expiration_date.Text = Reader("Expiration_Date") & ""
            cmb_Sale_Type.Text = Reader("Sale_Type") & ""
            txt_narration.Text = Reader("Memo") & ""
            cmb_store.Text = Reader("Store_name") & ""
            Symbology = Reader("Fontname") & ""
            cmb_currency.Text = Reader("Currency") & ""

            BARLABEL.ForeColor = SET_COLOR_VALUE(Reader("Forcol") & "")
            BARLABEL.BackColor = SET_COLOR_VALUE(Reader("bAKcol") & "")
            cmb_customer.Text = Reader("Customer_Code") & ""
            txt_Address.Text = Address
            Get_Voucher_no = txt_voucher_no.Text
            Chk_status = True
        Else
            MsgBox("Voucher No. does not exist.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_voucher_no.Focus()
        End If


        ' sqlstring is still empty at this point, so when OPEN_BARVALUE returns a value, its
        ' barcode font, size and colours replace the Symbology and colours just read from the
        ' master row.
        If sqlstring = "" Then

            If OPEN_BARVALUE() <> "" Then

                Symbology = BFONT
                SETBarcode(Symbology, txt_voucher_no, BARLABEL, Me)
                txt_voucher_no.MaxLength = BarteXtSize1
                BARLABEL.ForeColor = BarFOR
                BARLABEL.BackColor = BarBac
                ISSHOW = True
            Else
                ISSHOW = False
            End If
        Else
            SETBarcode(Symbology, txt_voucher_no, BARLABEL, Me)
            ISSHOW = True
        End If

        Reader.Close()
        OpenConnection()

        SQL = "Select * from Purchase_Order_Details where S_No = " & Val(s_No) & ""
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Dim Count As Integer = 1
        ' Rows is increased before row Count is filled, so the blank row stays last; starting from
        ' Rows = 2, the first detail row makes Rows = 3, fills row 1 and leaves row 2 blank.
        Do While Reader.Read
            Grid1.Rows = Grid1.Rows + 1
            Grid1.TextMatrix(Count, 0) = Count
            Grid1.TextMatrix(Count, 1) = Reader("Item_Code") & ""
            Grid1.TextMatrix(Count, 2) = Reader("Item_Name") & ""
            ' The "#.00" format shows a zero quantity as ".00".
            Grid1.TextMatrix(Count, 3) = Format(Val(Reader("Qty") & ""), "#.00")
            Grid1.TextMatrix(Count, 5) = Format(Val(Reader("Rate") & ""), Currformat)
            Grid1.TextMatrix(Count, 6) = Format(Val(Reader("Amount") & ""), Currformat)
            Count = Count + 1
        Loop
        Reader.Close()

        OpenConnection()
        SQL = "Select * From Purchase_Tax_Details where S_no =" & Val(s_No) & ""
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Count = 1
        ' Tax rows are loaded the same way, with the counter reset so numbering starts again at 1.
        Do While Reader.Read
            Grid2.Rows = Grid2.Rows + 1
            Grid2.TextMatrix(Count, 0) = Count
            Grid2.TextMatrix(Count, 1) = Reader("Tax_Name") & ""
            Grid2.TextMatrix(Count, 2) = Format(Val(Reader("Rate") & ""), Currformat)
            Grid2.TextMatrix(Count, 3) = Reader("Percentage") & ""
            Grid2.TextMatrix(Count, 4) = Reader("Nature") & ""
            Grid2.TextMatrix(Count, 5) = Format(Val(Reader("Amt") & ""), Currformat)
            Grid2.TextMatrix(Count, 6) = Reader("ByRate") & ""
            Count = Count + 1
        Loop

        Show_Qty_Amount()
        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Financial Accounting (Enterprise Edition)")
    End Sub
    Private Sub cmb_currency_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_currency.KeyDown
        Call sendKeyss(e)
    End Sub

    Private Sub cmb_currency_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_currency.SelectedIndexChanged

    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        ' Appends one more row to the tax grid for manual entry.
        Grid2.Rows = Grid2.Rows + 1

    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click

        ' The blank last row cannot be removed. Any other selected tax row is deleted, the totals
        ' are recalculated, and the selection returns to the entry row.
        If Grid2.Row = Grid2.Rows - 1 Then Exit Sub
        Grid2.RemoveItem(Grid2.Row)
        Call Show_Qty_Amount()
        Grid2.Row = Grid2.Rows - 1
        Grid2.Focus()
    End Sub

    Private Sub lst_item_code_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst_item_code.SelectedIndexChanged

    End Sub

    Private Sub Txt_Grid2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Grid2.TextChanged

    End Sub

End Class
