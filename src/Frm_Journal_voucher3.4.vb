' Adds scanned items to a flex grid, one row per barcode. Pressing Enter in the barcode box runs
' the same handler as the read button. That handler looks up the trimmed barcode in the item table
' through the shared ODBC connection, command and reader. It then fills the grid's bottom row and
' appends a new empty row. Key presses in the currency box go to the shared sendKeyss helper.
Partial Public Class Frm_Journal_voucher3
    Inherits System.Windows.Forms.Form

    Friend WithEvents Grid1 As AxMSFlexGridLib.AxMSFlexGrid

    Private Sub CMD_READ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_READ.Click
        OpenConnection()
        SQL = "sELECT * FROM iTEM_cREATION WHERE BARCODE_VALUE   = ?"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Cmd.Parameters.AddWithValue("@BARCODE_VALUE", Trim(txt_barread.Text))
        Reader = Cmd.ExecuteReader
        ' Only the first matching record is used; an unknown barcode leaves the grid unchanged,
        ' and the reader is closed either way.
        If Reader.Read Then
            ' The bottom row is always the blank one being filled, and its index doubles as the
            ' line number: with 3 rows the item lands in row 2 and is numbered 2.
            Grid1.TextMatrix(Grid1.Rows - 1, 0) = Grid1.Rows - 1
            Grid1.TextMatrix(Grid1.Rows - 1, 2) = Reader.Item("Item_Name") & ""
            Grid1.TextMatrix(Grid1.Rows - 1, 1) = Reader.Item("Item_Code") & ""
            Grid1.TextMatrix(Grid1.Rows - 1, 5) = Reader.Item("sale_Price") & ""
            ' Quantity starts at 1, which is why columns 5 and 6 both receive the unit sale price.
            Grid1.TextMatrix(Grid1.Rows - 1, 3) = 1
            Grid1.TextMatrix(Grid1.Rows - 1, 6) = Reader.Item("sale_Price") & ""
            ' Growing the grid after filling keeps a blank row at the bottom for the next scan.
            Grid1.Rows = Grid1.Rows + 1
        End If
        Reader.Close()

    End Sub

    Private Sub txt_barread_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_barread.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter reuses the button handler so scanning and clicking behave the same.
            CMD_READ_Click(CMD_READ, e)
        End If
    End Sub

    Private Sub txt_barread_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_barread.TextChanged

    End Sub

    Private Sub cmb_currency_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_currency.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub cmb_currency_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_currency.SelectedIndexChanged

    End Sub

    Private Sub lst_item_code_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst_item_code.SelectedIndexChanged

    End Sub
End Class
