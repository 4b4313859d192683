' Looks up a scanned barcode in ITEM_CREATION and appends the matching item to Grid1 as a new line
' with quantity 1. Pressing Enter in the barcode box runs the same lookup as the read button. Each
' lookup reuses the shared SQL, Cmd, Conn and Reader members.
Imports System.Data.Odbc
Partial Public Class Frm_Debit
    Inherits System.Windows.Forms.Form

    Private Sub CMD_READ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_READ.Click
        OpenConnection()
        SQL = "sELECT * FROM iTEM_cREATION WHERE BARCODE_VALUE   = ?"
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.Parameters.AddWithValue("@BARCODE_VALUE", Trim(txt_barread.Text))
        Reader = Cmd.ExecuteReader
        ' When no item has this barcode, the grid is left unchanged and no message is shown.
        If Reader.Read Then

            ' The last grid row is the blank entry row, so its index also serves as the line's
            ' serial number; e.g. with 3 rows the item fills row 2 and gets serial 2.
            Grid1.set_TextMatrix(Grid1.Rows - 1, 0, Grid1.Rows - 1)
            Grid1.set_TextMatrix(Grid1.Rows - 1, 2, Reader.Item("Item_Name") & "")
            Grid1.set_TextMatrix(Grid1.Rows - 1, 1, Reader.Item("Item_Code") & "")
            Grid1.set_TextMatrix(Grid1.Rows - 1, 5, Reader.Item("sale_Price") & "")
            ' The quantity starts at 1, so column 6 (the line amount) equals the sale price.
            Grid1.set_TextMatrix(Grid1.Rows - 1, 3, 1)
            Grid1.set_TextMatrix(Grid1.Rows - 1, 6, Reader.Item("sale_Price") & "")
            ' Adding a row keeps a blank row at the bottom for the next scan.
            Grid1.Rows = Grid1.Rows + 1


        End If
    End Sub


    Private Sub txt_barread_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_barread.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The key event args are passed on as the click's EventArgs; the click handler does
            ' not read them.
            Call CMD_READ_Click(CMD_READ, e)

        End If
    End Sub

    Private Sub txt_barread_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_barread.TextChanged

    End Sub

    Private Sub lst_item_code_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst_item_code.SelectedIndexChanged

    End Sub
End Class
