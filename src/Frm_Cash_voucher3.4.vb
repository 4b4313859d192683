Imports System.Data.Odbc
Partial Public Class Frm_Cash_voucher3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid of scanned items. The shown code treats its last row as the blank entry row: each
    ''' successful scan fills that row and then adds a new blank row below it.
    ''' </summary>
    Friend WithEvents Grid1 As AxMSFlexGridLib.AxMSFlexGrid

    ''' <summary>
    ''' Looks up one item by its trimmed barcode. ODBC parameters bind by position, so the "?" name
    ''' passed to AddWithValue has no effect. If no row matches, the grid is left unchanged.
    ''' </summary>
    Private Sub CMD_READ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_READ.Click
        OpenConnection()

        SQL = "sELECT * FROM iTEM_cREATION WHERE BARCODE_VALUE   = ?"
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.Parameters.AddWithValue("?", Trim(txt_barread.Text))
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            ' Column 0 gets the row index as a serial number. For example, when Rows is 3 the item
            ' is written to row 2 and column 0 shows 2.
            Grid1.set_TextMatrix(Grid1.Rows - 1, 0, Grid1.Rows - 1)
            Grid1.set_TextMatrix(Grid1.Rows - 1, 2, Reader("Item_Name") & "")
            Grid1.set_TextMatrix(Grid1.Rows - 1, 1, Reader("Item_Code") & "")
            Grid1.set_TextMatrix(Grid1.Rows - 1, 5, Reader("sale_Price") & "")
            ' Quantity (column 3) starts at 1, so the amount in column 6 is just the sale price
            ' copied from column 5.
            Grid1.set_TextMatrix(Grid1.Rows - 1, 3, 1)
            Grid1.set_TextMatrix(Grid1.Rows - 1, 6, Reader("sale_Price") & "")
            ' The grid grows only after the row is filled, so the next scan writes to the new
            ' blank row.
            Grid1.Rows = Grid1.Rows + 1
        End If
    End Sub

    Private Sub txt_barread_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_barread.KeyDown
        ' Pressing Enter in the barcode box runs the same lookup as the button, which suits a
        ' scanner that ends each code with Enter.
        If e.KeyCode = Keys.Enter Then
            CMD_READ_Click(CMD_READ, e)
        End If
    End Sub

    Private Sub txt_barread_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_barread.TextChanged

    End Sub

    Private Sub Grid1_KeyDownEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent) Handles Grid1.KeyDownEvent

    End Sub

    Private Sub cmb_currency_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_currency.KeyDown
        ' Key handling is passed to sendKeyss, the same routine the password form's text boxes
        ' use.
        Call sendKeyss(e)
    End Sub

    Private Sub cmb_currency_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_currency.SelectedIndexChanged

    End Sub

    Private Sub lst_item_code_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst_item_code.SelectedIndexChanged

    End Sub
End Class
