' Handles a stock-in voucher form that moves items from one store to another. It prints the
' voucher through a shared report form, writes paired stock records, numbers vouchers and fills
' item rows from barcode scans. Grid1 holds the item lines, with a header in row 0 and a blank
' entry row at the end, so loops stop at Rows - 2 and scans write into the last row before
' appending a new one. Every database call reuses the shared Conn, Cmd, Reader and SQL variables
' after OpenConnection, so each method overwrites what the previous call left there.
Imports System.Data.Odbc
Partial Public Class Frm_stock_in
    Inherits System.Windows.Forms.Form

    Private Sub Cmd_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Print.Click
        ' An enabled Save button counts as unsaved changes. Answering No moves focus back to Save
        ' and cancels printing.
        If Cmd_Save.Enabled = True Then
            If MsgBox("You have not saved the records yet." & vbCrLf & "Do you want to continue print anyway?", vbYesNo + vbInformation, "Financial Accounting (Enterprise Edition)") = vbNo Then
                Cmd_Save.Focus() : Exit Sub
            End If
        End If
        ' When User_Rights(5) is False, printing stops without any message.
        If User_Rights(5) = False Then Exit Sub

        Dim Comp_Name As String = "", Comp_id As String = "", Comp_Cell As String = "", Comp_Address = ""
        Crpt_Form = Me.Name
        OpenConnection()
        SQL = "Select * from Company_Creation"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' Only the first Company_Creation row is used. With no row, the company fields stay empty
        ' strings, and the & "" appends turn DBNull values into empty text.
        If Reader.Read Then
            Comp_Name = Reader.Item("Company_Name") & ""
            Comp_id = Reader.Item("Company_id") & ""
            Comp_Cell = Reader.Item("Street") & ""
            ' The address parts are joined with single spaces, so a missing part leaves extra
            ' spaces rather than raising an error.
            Comp_Address = Reader.Item("Street") & "" & " " & Reader.Item("Street2") & "" & " " & Reader.Item("City") & "" & " " & Reader.Item("Zip_Code") & "" & " " & Reader.Item("State") & "" & " " & Reader.Item("Country") & ""
        End If
        Dim DS As New CRDataSet
        ' BARSTRING takes the label text only while the barcode label is visible; otherwise the
        ' report gets an empty barcode string.
        If BARLABEL.Visible = True Then
            BARSTRING = BARLABEL.Text
        Else
            BARSTRING = ""
        End If
        Call FillDataSet_new(cmb_customer.Text, ComboBox1.Text, txt_voucher_no.Text, dtp_Date.Value.Date, txt_narration.Text, "", Comp_Name, Comp_id, Val(lbl_qty.Text), Comp_Address, Val(lbl_amount.Text), txt_narration.Text, Grid1, DS, Grid2, lbl_total.Text, "Material In", cmb_currency.Text, BARLABEL.Font.Name)

        ' One dataset feeds all three binding sources, and the report opens modally with this form
        ' as its owner.
        Frm_Reporter.MainTableBindingSource.DataSource = DS
        Frm_Reporter.DetailTableBindingSource.DataSource = DS
        Frm_Reporter.DataTable1BindingSource.DataSource = DS
        Frm_Reporter.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Returns one more than the highest stored voucher number. With vouchers up to 17 stored, it
    ''' returns 18. On an empty table MAX gives NULL, which is read as 0, so the first voucher gets
    ''' 1.
    ''' </summary>
    Public Function Get_Max_Voucher_no() As Double
        OpenConnection()
        SQL = "Select Max(Voucher_No) as Ver1 From Stock_in_master"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            Get_Max_Voucher_no = IIf(Reader.IsDBNull(0) = True, 0, Reader.Item("ver1"))
        End If
        Get_Max_Voucher_no += 1
    End Function

    Private Sub ComboBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        sendKeyss(e)
    End Sub
    ''' <summary>
    ''' Rewrites the stock movements for the current serial. It first deletes the existing STOCK IN
    ''' rows for lbl_serial, so saving again replaces those rows instead of duplicating them, and
    ''' then writes two rows for each grid line.
    ''' </summary>
    Private Sub Go_For_Stock()
        OpenConnection()
        SQL = "Delete * from Stock_Record where Transaction = 'STOCK IN' and S_No  = " & Val(lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.ExecuteNonQuery()
        Dim I As Integer
        For I = 1 To Grid1.Rows - 2
            SQL = "Insert into Stock_Record(S_No,Store_Name,Dated,Item_Code,Item_Description,Qty,Rate,Amount,Transaction) values (?,?,?,?,?,?,?,?,?)"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("@S_No", Val(lbl_serial.Text))
            ' The first pass posts each line out of the cmb_customer store with negated quantity
            ' and amount.
            Cmd.Parameters.AddWithValue("@Store_Name", cmb_customer.Text)
            Cmd.Parameters.AddWithValue("@Dated", dtp_Date.Value.Date)
            Cmd.Parameters.AddWithValue("@Item_Code", Grid1.get_TextMatrix(I, 1))
            Cmd.Parameters.AddWithValue("@Item_Description", Grid1.get_TextMatrix(I, 2))
            Cmd.Parameters.AddWithValue("@Qty", -Val(Grid1.get_TextMatrix(I, 3)))
            Cmd.Parameters.AddWithValue("@Rate", Val(Grid1.get_TextMatrix(I, 5)))
            ' The amount is converted by Conv_Rate. With a grid amount of 250 and a Conv_Rate of
            ' 2, the source row gets -500 and the destination row gets +500.
            Cmd.Parameters.AddWithValue("@Amount", -Val(Grid1.get_TextMatrix(I, 6)) * Conv_Rate)
            Cmd.Parameters.AddWithValue("@Transaction", "STOCK IN")
            Cmd.ExecuteNonQuery()
        Next
        For I = 1 To Grid1.Rows - 2
            SQL = "Insert into Stock_Record(S_No,Store_Name,Dated,Item_Code,Item_Description,Qty,Rate,Amount,Transaction) values (?,?,?,?,?,?,?,?,?)"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("@S_No", Val(lbl_serial.Text))
            ' The second pass posts the same lines into the ComboBox1 store with positive values,
            ' so the two rows for each line sum to zero.
            Cmd.Parameters.AddWithValue("@Store_Name", ComboBox1.Text)
            Cmd.Parameters.AddWithValue("@Dated", dtp_Date.Value.Date)
            Cmd.Parameters.AddWithValue("@Item_Code", Grid1.get_TextMatrix(I, 1))
            Cmd.Parameters.AddWithValue("@Item_Description", Grid1.get_TextMatrix(I, 2))
            Cmd.Parameters.AddWithValue("@Qty", Val(Grid1.get_TextMatrix(I, 3)))
            Cmd.Parameters.AddWithValue("@Rate", Val(Grid1.get_TextMatrix(I, 5)))
            Cmd.Parameters.AddWithValue("@Amount", Val(Grid1.get_TextMatrix(I, 6)) * Conv_Rate)
            Cmd.Parameters.AddWithValue("@Transaction", "STOCK IN")
            Cmd.ExecuteNonQuery()
        Next
    End Sub
    ''' <summary>
    ''' Fills the list box with the first column of each grouped row whose Ver1 column is above
    ''' zero. The field list must include a column aliased Ver1, and the table must have an
    ''' Item_Code column, because grouping and ordering by Item_Code are always appended. Any error
    ''' is shown in a message box, and the list stays as it was cleared.
    ''' </summary>
    Public Function Adding_Items_To_List1(ByRef Var_form As Form, ByVal Values_List As System.Windows.Forms.ListBox, ByRef Var_Table As String, ByRef Var_field As String, Optional ByRef VAR_WHERE As String = "")
        On Error GoTo Error_Handler
        OpenConnection()
        Values_List.Items.Clear()
        SQL = "Select " & Var_field & " From " & Var_Table & "  " & IIf(VAR_WHERE = "", "", VAR_WHERE) & " Group By Item_Code" & " Order By " & "Item_Code"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Do While Reader.Read = True
            If Val(Reader.Item("Ver1") & "") > 0 Then
                Values_List.Items.Add(Reader.Item(0))
            End If
        Loop
        ' Selects the first entry only when at least one item was added.
        If Values_List.Items.Count > 0 Then Values_List.SelectedIndex = 0
        Exit Function
Error_Handler:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, Err.Number)
    End Function

    Private Sub txt_grid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_grid.TextChanged

    End Sub

    Private Sub txt_voucher_no_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_voucher_no.KeyPress
        ' The length limit depends on the barcode symbology: 10 characters for CODE11, otherwise
        ' 15.
        If Symbology = "CODE11" Then
            txt_voucher_no.MaxLength = 10
        Else
            txt_voucher_no.MaxLength = 15
        End If
        ' Only digits and Backspace get through; every other key is swallowed.
        If e.KeyChar = "1" Or e.KeyChar = "2" Or e.KeyChar = "3" Or e.KeyChar = "4" Or e.KeyChar = "5" Or e.KeyChar = "6" Or e.KeyChar = "7" Or e.KeyChar = "8" Or e.KeyChar = "9" Or e.KeyChar = "0" Or e.KeyChar = Chr(8) Then
            e.Handled = False
        Else
            e.Handled = True
        End If

    End Sub

    Private Sub txt_voucher_no_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_voucher_no.LostFocus
        Exit Sub
    End Sub

    Private Sub txt_voucher_no_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_voucher_no.TextChanged
        ' Each text change rebuilds the barcode in BARLABEL, which printing later reads.
        SETBarcode(Symbology, txt_voucher_no, BARLABEL, Me)
    End Sub

    ''' <summary>
    ''' Looks up the scanned barcode and fills the blank last grid row with the item, a quantity of
    ''' 1, and its sale price as both rate and amount. It then appends a fresh blank row and
    ''' recomputes the totals.
    ''' </summary>
    Private Sub CMD_READ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_READ.Click
        If Trim(txt_barread.Text) = "" Then Exit Sub
        OpenConnection()
        SQL = "sELECT * FROM iTEM_cREATION WHERE BARCODE_VALUE   = ?"
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.Parameters.AddWithValue("@BARCODE_VALUE", Trim(txt_barread.Text))
        Reader = Cmd.ExecuteReader
        If Reader.Read = True Then
            ' Column 0 gets the row index as the line number. With Rows = 3, the scan fills row 2
            ' and Rows becomes 4.
            Grid1.set_TextMatrix(Grid1.Rows - 1, 0, Grid1.Rows - 1)
            Grid1.set_TextMatrix(Grid1.Rows - 1, 2, Reader.Item("Item_Name") & "")
            Grid1.set_TextMatrix(Grid1.Rows - 1, 1, Reader.Item("Item_Code") & "")
            Grid1.set_TextMatrix(Grid1.Rows - 1, 5, Format(Val(Reader.Item("sale_Price") & ""), Currformat))
            Grid1.set_TextMatrix(Grid1.Rows - 1, 3, 1)
            Grid1.set_TextMatrix(Grid1.Rows - 1, 6, Format(Val(Reader.Item("sale_Price") & ""), Currformat))
            Grid1.Rows = Grid1.Rows + 1
            Show_Qty_Amount()
            Call Grand_Total()
            ' Selecting the scanned text lets the next scan replace it.
            txt_barread.SelectAll()
        Else
            MsgBox("Record not found.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
            txt_barread.Focus()
        End If
    End Sub

    Private Sub txt_barread_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_barread.KeyDown
        ' Pressing Enter in the scan box runs the same lookup as the Read button.
        If e.KeyCode = Keys.Enter Then CMD_READ_Click(CMD_READ, e)
    End Sub

    Private Sub Grid1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.Enter

    End Sub

    Private Sub cmb_currency_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_currency.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub cmb_currency_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_currency.SelectedIndexChanged
    End Sub


    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Grid2.Rows = Grid2.Rows + 1

    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        ' The last Grid2 row is the entry row and is never removed. After a removal, totals are
        ' recomputed and the cursor returns to that entry row.
        If Grid2.Row = Grid2.Rows - 1 Then Exit Sub
        Grid2.RemoveItem(Grid2.Row) : Call Show_Qty_Amount()
        Grid2.Row = Grid2.Rows - 1
        Grid2.Focus()
    End Sub

    Private Sub lst_item_code_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst_item_code.SelectedIndexChanged

    End Sub

    Private Sub Grid2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid2.Enter

    End Sub
End Class
