Imports System.Data.SqlTypes
Imports System.Data.SqlClient
Partial Public Class Frm_Sales
    Inherits System.Windows.Forms.Form

    Private Sub Cmb_Currency_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call Get_Currency_Rate(Cmb_Currency.Text)
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Grid2.Rows = Grid2.Rows + 1
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The last grid row is never removed; with it selected, this handler does nothing.
        If Grid2.Row = Grid2.Rows - 1 Then Exit Sub

        Grid2.RemoveItem(Grid2.Row)
        ' Totals are recomputed after the removal, so they exclude the deleted line.
        Show_Qty_Amount()
        ' Selection moves to the last row instead of staying at the removed row's position.
        Grid2.Row = Grid2.Rows - 1
        Grid2.Focus()
    End Sub

    Private Sub Grid1_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles Grid1.Enter
    End Sub

    Private Sub lst_item_code_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst_item_code.SelectedIndexChanged
    End Sub

    Private Sub Grid2_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles Grid2.Enter
    End Sub

    Private Sub Txt_Grid2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Grid2.TextChanged
    End Sub

End Class
