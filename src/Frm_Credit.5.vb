' Scans items into Frm_Credit's Grid1: a barcode entered in txt_barread is looked up in the item
' table and, when found, appended as a new grid line. Pressing Enter in the barcode box runs the
' same lookup as the read button.
Imports System.Data.Odbc

Partial Public Class Frm_Credit
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region
    Private Sub txt_grid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_grid.TextChanged

    End Sub


    Private Sub Txt_Grid_text_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Grid_text.TextChanged

    End Sub

    Private Sub dtp_Date_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp_Date.ValueChanged

    End Sub


    Private Sub CMD_READ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_READ.Click
        OpenConnection()
        ' ODBC binds the "?" placeholder by position, so the parameter name given below does not
        ' affect the match.
        SQL = "sELECT * FROM iTEM_cREATION WHERE BARCODE_VALUE   = ?"
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.Parameters.AddWithValue("@BARCODE_VALUE", Trim(txt_barread.Text))
        Reader = Cmd.ExecuteReader
        ' Only the first matching record is used; with no match the grid is left unchanged.
        If Reader.Read Then

            ' The grid's last row is the blank entry row. It is filled here and a new blank row is
            ' appended after, so with Rows = 2 row 1 gets serial 1 and Rows becomes 3.
            Grid1.TextMatrix(Grid1.Rows - 1, 0) = Grid1.Rows - 1
            Grid1.TextMatrix(Grid1.Rows - 1, 2) = Reader("Item_Name") & ""
            Grid1.TextMatrix(Grid1.Rows - 1, 1) = Reader("Item_Code") & ""
            Grid1.TextMatrix(Grid1.Rows - 1, 5) = Reader("sale_Price") & ""
            ' Quantity starts at 1, so columns 5 and 6 both receive the sale price.
            Grid1.TextMatrix(Grid1.Rows - 1, 3) = 1
            Grid1.TextMatrix(Grid1.Rows - 1, 6) = Reader("sale_Price") & ""
            Grid1.Rows = Grid1.Rows + 1
        End If
        Reader.Close()
    End Sub

    Private Sub txt_barread_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_barread.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Reuses the click handler, passing the button as sender and the key arguments as
            ' plain EventArgs.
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

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub
End Class
