' Looks up a scanned barcode over ODBC and appends the matching item to the grid, triggered by the
' read button or by Enter in the barcode box. It reuses the shared connection, command and reader
' fields that OpenConnection prepares.
Imports System.Data.Odbc
Imports System.Object
Partial Public Class Frm_Bank
    Inherits System.Windows.Forms.Form

    Friend WithEvents Grid1 As AxMSFlexGridLib.AxMSFlexGrid

#Region "Bar code"
    Private Sub CMD_READ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_READ.Click
        OpenConnection()
        SQL = "sELECT * FROM iTEM_cREATION WHERE BARCODE_VALUE   = ?"
        Cmd = New OdbcCommand(SQL, Conn)
        ' The trimmed barcode fills the positional ? placeholder.
        Cmd.Parameters.AddWithValue("BARCODE_VALUE", Trim(txt_barread.Text))
        Reader = Cmd.ExecuteReader
        ' Only the first matching row is used; with no match the grid stays unchanged.
        If Reader.Read Then
            ' The grid's last row is the blank entry row, which is filled and then followed by a
            ' new blank row; with 3 rows, row 2 gets serial 2, quantity 1, and the sale price as
            ' both price and amount.
            Grid1.set_TextMatrix(Grid1.Rows - 1, 0, Grid1.Rows - 1)
            Grid1.set_TextMatrix(Grid1.Rows - 1, 2, Reader("Item_Name") & "")
            Grid1.set_TextMatrix(Grid1.Rows - 1, 1, Reader("Item_Code") & "")
            Grid1.set_TextMatrix(Grid1.Rows - 1, 5, Reader("sale_Price") & "")
            Grid1.set_TextMatrix(Grid1.Rows - 1, 3, 1)
            Grid1.set_TextMatrix(Grid1.Rows - 1, 6, (Reader("sale_Price") & ""))
            Grid1.Rows = Grid1.Rows + 1
        End If

    End Sub

    Private Sub txt_barread_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_barread.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter runs the same lookup as clicking the read button.
            CMD_READ_Click(CMD_READ, e)
        End If
    End Sub


#End Region



    Private Sub txt_barread_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_barread.TextChanged

    End Sub

    Private Sub cmb_currency_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_currency.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub cmb_currency_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_currency.SelectedIndexChanged

    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub

    Private Sub lst_item_code_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst_item_code.SelectedIndexChanged

    End Sub
End Class
