' Backs a purchase-order voucher form: printing, barcode item lookup, Grid2 row add/remove and
' next voucher number. Print reads the first Company_Creation row, passes the form fields and both
' grids into a CRDataSet through FillDataSet_new, binds that dataset to Frm_Reporter and shows it
' modally. Barcode lookup fills Grid1's last row from Item_Creation and then appends a blank row,
' so the last row is always the entry row. Each query reuses the shared SQL, Cmd, Reader and Conn
' after calling OpenConnection. Editing the voucher number rebuilds Barlabel, and Barlabel's
' visibility decides whether Print sends a barcode string.
Partial Public Class Frm_Purchase
    Inherits System.Windows.Forms.Form

    Dim Symbology As String
    Friend WithEvents Cmd_Save As System.Windows.Forms.Button
    Friend WithEvents Grid2 As AxMSFlexGridLib.AxMSFlexGrid
    Friend WithEvents Grid1 As AxMSFlexGridLib.AxMSFlexGrid
    Friend WithEvents dtp_Date As System.Windows.Forms.DateTimePicker
    Friend WithEvents txt_voucher_no As System.Windows.Forms.TextBox
    Friend WithEvents cmb_customer As System.Windows.Forms.ComboBox
    Friend WithEvents txt_customer_name As System.Windows.Forms.TextBox
    Friend WithEvents txt_Address As System.Windows.Forms.TextBox
    Friend WithEvents txt_narration As System.Windows.Forms.TextBox
    Friend WithEvents lbl_amount As System.Windows.Forms.Label
    Friend WithEvents lbl_total As System.Windows.Forms.Label
    Friend WithEvents lbl_qty As System.Windows.Forms.Label
    Friend WithEvents cmb_Sale_Type As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_store As System.Windows.Forms.ComboBox
    Friend WithEvents Barlabel As System.Windows.Forms.Label
    Friend WithEvents CMD_READ As System.Windows.Forms.Button
    Friend WithEvents txt_barread As System.Windows.Forms.TextBox
    Friend WithEvents cmb_currency As System.Windows.Forms.ComboBox

    Private Sub Cmd_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Print.Click
        ' An enabled Save button counts as unsaved work; answering No cancels the print and puts
        ' focus on Save.
        If Cmd_Save.Enabled = True Then
            If MsgBox("You have not saved the records yet." & vbCrLf & _
                      "Do you want to continue print anyway?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Financial Accounting (Enterprise Edition)") = vbNo Then
                Cmd_Save.Focus()
                Exit Sub
            End If
        End If
        ' The rights check runs after the unsaved prompt and exits without any message.
        If User_Rights(5) = False Then Exit Sub
        ' Empty defaults mean the report still gets strings when Company_Creation returns no row.
        Dim S_COM_NAME As String = "" : Dim S_COM_ID As String = "" : Dim Com_Address As String = "" : Dim Com_Country As String = ""
        Crpt_Form = Me.Name
        Call OpenConnection()
        SQL = "Select * from Company_Creation"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' Only the first row returned is used.
        If Reader.Read Then

            ' Appending "" turns a DBNull field into an empty string rather than failing on
            ' conversion.
            S_COM_NAME = Reader("Company_Name") & ""
            S_COM_ID = Reader("Company_id") & ""
            Com_Address = Reader("Street") & ""
            Com_Country = Reader("Country") & ""
            Com_Address = Reader("Street") & ""
            ' Street2 follows Street after a space. Trim strips the outer spaces left
            ' when trailing fields are empty.
            Com_Address = Trim(Com_Address & " " & Reader("Street2") & "" & " " & Reader("City") & "" & " " & Reader("Zip_Code") & " " & Reader("State") & "" & " " & Reader("Country") & "")
        End If
        Dim cr As New CRDataSet
        ' BARSTRING is shared state read elsewhere; it is cleared whenever the barcode label is
        ' hidden.
        If Barlabel.Visible = True Then BARSTRING = Barlabel.Text Else BARSTRING = ""
        ' The date goes in as text, so its format follows the current culture's date-to-string
        ' conversion.
        Call FillDataSet_new(txt_voucher_no.Text, cmb_customer.Text, txt_customer_name.Text, txt_Address.Text, cmb_Sale_Type.Text, dtp_Date.Value.Date & "", cmb_store.Text, S_COM_NAME, lbl_qty.Text, Com_Address, lbl_amount.Text, txt_narration.Text, Grid1, cr, Grid2, lbl_total.Text, "Purchase Order", cmb_currency.Text, Barlabel.Font.Name)
        ' All three binding sources point at the same CRDataSet, and ShowDialog blocks until the
        ' report window closes.
        Frm_Reporter.MainTableBindingSource.DataSource = cr
        Frm_Reporter.DetailTableBindingSource.DataSource = cr
        Frm_Reporter.DataTable1BindingSource.DataSource = cr
        Frm_Reporter.ShowDialog(Me)
    End Sub
    Private Sub cmb_store_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_store.KeyDown
        Call sendKeyss(e)
    End Sub
    ''' <summary>
    ''' The result is the highest stored voucher number plus one. An empty table gives a NULL Max,
    ''' which becomes 0 and yields 1, and a maximum of 41 yields 42.
    ''' </summary>
    Function Get_Max_Sno() As Double
        Call OpenConnection()
        SQL = "Select Max(Voucher_no) as var1 from Purchase_Order_Master"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            Get_Max_Sno = IIf(Reader.IsDBNull(0), 0, Reader("var1"))
        End If
        Get_Max_Sno = Get_Max_Sno + 1
    End Function

    Private Sub txt_grid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_grid.TextChanged

    End Sub


    Private Sub lbl_serial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbl_serial.Click

    End Sub

    Private Sub Grid1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.Enter

    End Sub

    Private Sub txt_voucher_no_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_voucher_no.KeyPress
            ' MaxLength is reset on every keypress from Symbology: 10 for CODE11 and 15 otherwise.
            If Symbology = "CODE11" Then txt_voucher_no.MaxLength = 10 Else txt_voucher_no.MaxLength = 15
            ' Only the digits 0 to 9 and backspace get through; any other key is marked handled
            ' and dropped.
            If e.KeyChar = "1" Or e.KeyChar = "2" Or e.KeyChar = "3" Or e.KeyChar = "4" Or e.KeyChar = "5" Or e.KeyChar = "6" Or e.KeyChar = "7" Or e.KeyChar = "8" Or e.KeyChar = "9" Or e.KeyChar = "0" Or e.KeyChar = vbBack Then e.Handled = False Else e.Handled = True

    End Sub

    Private Sub txt_voucher_no_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_voucher_no.LostFocus

    End Sub

    Private Sub txt_voucher_no_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_voucher_no.TextChanged
        ' Every change to the voucher text regenerates the barcode label.
        Call SETBarcode(Symbology, txt_voucher_no, Barlabel, Me)
    End Sub

    Private Sub Grid2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid2.Enter

    End Sub

    Private Sub dtp_Date_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp_Date.ValueChanged

    End Sub

    Private Sub CMD_READ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_READ.Click
        ' Blank or whitespace-only input is ignored without a message.
        If Trim(txt_barread.Text) = "" Then Exit Sub
        Call OpenConnection()
        ' ODBC binds ? placeholders by position, so the name given to AddWithValue does not affect
        ' matching.
        SQL = "sELECT * FROM iTEM_cREATION WHERE BARCODE_VALUE   = ?"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Cmd.Parameters.AddWithValue("@BARCODE_VALUE", Trim(txt_barread.Text))
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            ' The item fills the current last row, and column 0 gets that row index as its serial.
            ' With Rows = 3, row 2 is filled with serial 2.
            Grid1.TextMatrix(Grid1.Rows - 1, 0) = Grid1.Rows - 1
            Grid1.TextMatrix(Grid1.Rows - 1, 2) = Reader("Item_Name") & ""
            Grid1.TextMatrix(Grid1.Rows - 1, 1) = Reader("Item_Code") & ""
            Grid1.TextMatrix(Grid1.Rows - 1, 5) = Format(Val(Reader("sale_Price") & ""), Currformat)
            ' Quantity starts at 1, so columns 5 and 6 both hold the sale price.
            Grid1.TextMatrix(Grid1.Rows - 1, 3) = 1
            Grid1.TextMatrix(Grid1.Rows - 1, 6) = Format(Val(Reader("sale_Price") & ""), Currformat)
            ' A fresh blank row becomes the entry row for the next scan before the totals are
            ' recomputed.
            Grid1.Rows = Grid1.Rows + 1
            Call Show_Qty_Amount()
            Call Grand_Total()
            ' Selecting the text lets the next scan overwrite it.
            txt_barread.SelectAll()
        Else
            Call MsgBox("Record not found.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_barread.Focus()
        End If
    End Sub

    Private Sub CMD_READ_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CMD_READ.KeyDown
        ' Enter runs the same lookup as a click and passes the key arguments as the event
        ' arguments.
        If e.KeyCode = Keys.Enter Then CMD_READ_Click(CMD_READ, e)
    End Sub

    Private Sub txt_barread_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_barread.KeyDown
        If e.KeyCode = Keys.Enter Then Call CMD_READ_Click(CMD_READ, e)
    End Sub

    Private Sub txt_barread_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_barread.TextChanged

    End Sub

    Private Sub cmb_currency_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_currency.KeyDown
        Call sendKeyss(e)
    End Sub

    Private Sub cmb_currency_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_currency.SelectedIndexChanged

    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        ' Appends an empty row to Grid2.
        Grid2.Rows = Grid2.Rows + 1
    End Sub


    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        ' The last row is never removed, so nothing happens while it is current.
        If Grid2.Row = Grid2.Rows - 1 Then Exit Sub
        Grid2.RemoveItem(Grid2.Row)
        Call Show_Qty_Amount()
        ' After a removal the cursor goes back to the last row.
        Grid2.Row = Grid2.Rows - 1
        Grid2.Focus()
    End Sub

    Private Sub lst_item_code_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst_item_code.SelectedIndexChanged

    End Sub

    Private Sub Txt_Grid2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Grid2.TextChanged

    End Sub
End Class
