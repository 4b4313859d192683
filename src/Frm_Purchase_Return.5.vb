' Handles a purchase-return voucher: loading an existing purchase voucher by number, adding items
' by barcode, editing the tax grid, and writing the return into the stock table. Grid1 holds item
' lines and Grid2 holds tax lines. In both grids row 0 is the header and the last row is kept
' blank for new entries. The methods share module-level SQL, Cmd, Conn, Reader and Symbology, so
' each query overwrites the previous one's command and reader. Button11 fills the grids from the
' master, detail and tax tables that share one S_No. Go_For_Stock later turns Grid1's lines into
' stock rows under the serial shown in lbl_serial.
Imports System.Data.Odbc
Partial Public Class Frm_Purchase_Return
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
#End Region

    Private Sub Go_For_Stock()
        OpenConnection()
        ' Deleting this serial's earlier return rows first means saving the same voucher again
        ' replaces its stock rows instead of adding them twice.
        SQL = "Delete * from Stock_Record where Transaction = 'PURCHASE RETURN' and S_No  = " & Val(Me.lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.ExecuteReader()
        ' Rows 1 to Rows-2 skip the header and the trailing blank row; with only those two rows
        ' the loop doesn't run and only the delete takes effect.
        For ROW As Integer = 1 To Grid1.Rows - 2
            ' Qty and Amount are negated so the return reduces stock, and the amount is converted
            ' by Conv_Rate: qty 3, amount 150, Conv_Rate 2 gives Qty -3 and Amount -300. The
            ' backslash keeps the date's slashes literal whatever the culture's separator is.
            SQL = "Insert into Stock_Record(S_No,Store_Name,Dated,Item_Code,Item_Description,Qty,Rate,Amount,Transaction) values (" & Val(lbl_serial.Text) & ",'" & QuoteHandler(cmb_store.Text) & "',#" & Format(dtp_Date.Value.Date, "MM\/dd\/yyyy") & "#,'" & QuoteHandler(Grid1.TextMatrix(ROW, 1)) & "','" & QuoteHandler(Grid1.TextMatrix(ROW, 2)) & "'," & -Val(Grid1.TextMatrix(ROW, 3)) & "," & Val(Grid1.TextMatrix(ROW, 5)) & "," & -Val(Grid1.TextMatrix(ROW, 6)) * Conv_Rate & ",'PURCHASE RETURN')"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
        Next
    End Sub
    Private Sub txt_grid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_grid.TextChanged
    End Sub

    Private Sub txt_voucher_no_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_voucher_no.KeyPress
        ' The allowed length depends on the symbology: 10 characters for CODE11 and 15 for any
        ' other.
        If Symbology = "CODE11" Then
            txt_voucher_no.MaxLength = 10
        Else
            txt_voucher_no.MaxLength = 15
        End If

        ' Marking a key handled discards it, so only digits and Backspace reach the box.
        If e.KeyChar = "1" Or e.KeyChar = "2" Or e.KeyChar = "3" Or e.KeyChar = "4" Or e.KeyChar = "5" Or e.KeyChar = "6" Or e.KeyChar = "7" Or e.KeyChar = "8" Or e.KeyChar = "9" Or e.KeyChar = "0" Or e.KeyChar = Chr(Keys.Back) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txt_voucher_no_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_voucher_no.LostFocus


    End Sub

    Private Sub txt_voucher_no_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txt_voucher_no.TextChanged
        ' Each edit redraws the barcode label from the current symbology and voucher number.
        SETBarcode(Symbology, txt_voucher_no, BARLABEL, Me)
    End Sub

    Private Sub Grid1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.Enter


    End Sub


    Private Sub Grid2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid2.Enter


    End Sub



    Private Sub dtp_Date_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtp_Date.ValueChanged


    End Sub

    Private Sub CMD_READ_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CMD_READ.Click
        ' A blank or all-space scan returns before any database access.
        If Trim(txt_barread.Text) = "" Then
            Exit Sub
        End If
        OpenConnection()
        SQL = "sELECT * FROM iTEM_cREATION WHERE BARCODE_VALUE   = ?"
        Cmd = New OdbcCommand(SQL, Conn)
        ' ODBC binds "?" placeholders by position, so the parameter's name does not matter.
        Cmd.Parameters.AddWithValue("@BARCODE_VALUE", Trim(txt_barread.Text))
        Reader = Cmd.ExecuteReader()
        If Reader.Read Then
            ' The found item fills the blank last row with quantity 1, and both rate and amount
            ' are set to the sale price. A price of 25 gives a rate and amount of 25 in
            ' Currformat.
            Grid1.TextMatrix(Grid1.Rows - 1, 0) = Grid1.Rows - 1
            Grid1.TextMatrix(Grid1.Rows - 1, 2) = Reader("Item_Name") & ""
            Grid1.TextMatrix(Grid1.Rows - 1, 1) = Reader("Item_Code") & ""
            Grid1.TextMatrix(Grid1.Rows - 1, 5) = Format(Val(Reader("sale_Price") & ""), Currformat)
            Grid1.TextMatrix(Grid1.Rows - 1, 3) = 1
            Grid1.TextMatrix(Grid1.Rows - 1, 6) = Format(Val(Reader("sale_Price") & ""), Currformat)
            ' Adding a row restores the trailing blank row for the next scan.
            Grid1.Rows = Grid1.Rows + 1
            Show_Qty_Amount()
            Grand_Total()
            ' Selecting the text lets the next scan overwrite it.
            txt_barread.SelectAll()
        Else
            MsgBox("Record not found.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            Me.txt_barread.Focus()
        End If
    End Sub
    Private Sub txt_barread_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_barread.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter runs the same lookup as the button, so a scanner that ends its input with
            ' Enter adds the item directly.
            CMD_READ_Click(CMD_READ, e)
        End If
    End Sub
    Private Sub txt_barread_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_barread.TextChanged

    End Sub



    Private Sub Button11_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button11.Click
       On Error GoTo Err
        Dim HAS_RECORD As String = ""
        Me.cmb_Voucher.Text = ""
        Me.txt_customer_name.Text = ""
        Me.cmb_customer.Text = ""
        Me.txt_Address.Text = ""
        Me.cmb_Sale_Type.Text = ""
        Me.txt_narration.Text = ""
        ' Setting Rows to 1 drops every line, and setting it to 2 leaves the header plus one blank
        ' row.
        Me.Grid1.Rows = 1
        Me.Grid1.Rows = 2
        Me.Grid2.Rows = 1
        Me.Grid2.Rows = 2
        Me.lbl_amount.Text = ""
        Me.lbl_qty.Text = ""
        Me.cmb_store.Text = ""
        Me.lbl_total.Text = ""
        OpenConnection()
        ' The voucher number is matched as a number via Val, so leading zeros are ignored.
        SQL = "Select * from Purchase_Master where Voucher_No = " & Val(txt_voucher_no.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Dim Serial As Integer
        Dim Address As String
        If Reader.Read Then

            ' S_NO links this voucher to its detail and tax rows. When no master row matches,
            ' Serial stays 0 and the later queries use S_No 0.
            Serial = Reader("S_NO") & ""
            Me.cmb_Voucher.Text = Reader("Voucher_Type") & ""
            Me.txt_customer_name.Text = Reader("Customer_Name") & ""
            Me.cmb_customer.Text = Reader("Customer_Code") & ""
            Address = Reader("Address") & ""
            Me.dtp_Date.Text = Reader("Delivery_Date") & ""
            Me.dtp_expiration_date.Text = Reader("Expiration_Date") & ""
            Me.cmb_Sale_Type.Text = Reader("Sale_Type") & ""
            Me.txt_narration.Text = Reader("Memo") & ""
            Me.cmb_store.Text = Reader("Store_name") & ""
            Symbology = (Reader("Fontname") & "")
            Me.BARLABEL.ForeColor = sET_COLOR_VALUE(Reader("Forcol") & "")
            Me.BARLABEL.BackColor = sET_COLOR_VALUE(Reader("bAKcol") & "")
            Me.txt_Address.Text = Address
        Else
            MsgBox("Voucher No. does not exist.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            Me.txt_voucher_no.Focus()
        End If
        If HAS_RECORD = "" Then
            ' While HAS_RECORD is empty, a non-empty OPEN_BARVALUE result replaces the voucher's
            ' stored barcode font and colours with BFONT, BarFOR and BarBac. Isshow records
            ' whether those settings were applied.
            If Not OPEN_BARVALUE() = "" Then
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

        ' The reader is closed before Cmd and Reader are reused for the next query.
        Reader.Close()
        OpenConnection()
        SQL = "Select * from Purchase_Details where S_No = " & Val(Serial) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Dim ROW As Integer = 1
        Do While Reader.Read = True
            ' Each record adds one row while filling the row before it, so the blank row stays
            ' last.
            Me.Grid1.Rows = Me.Grid1.Rows + 1
            Grid1.TextMatrix(ROW, 0) = ROW
            Grid1.TextMatrix(ROW, 1) = Reader("Item_Code") & ""
            Grid1.TextMatrix(ROW, 2) = Reader("Item_Name") & ""
            ' Custom format "#.00" gives 5 as "5.00", and a zero quantity becomes ".00".
            Grid1.TextMatrix(ROW, 3) = Format(Val(Reader("Qty") & ""), "#.00")
            Grid1.TextMatrix(ROW, 5) = Format(Val(Reader("Rate") & ""), Currformat)
            Grid1.TextMatrix(ROW, 6) = Format(Val(Reader("Amount") & ""), Currformat)
            ROW = ROW + 1
        Loop
        Reader.Close()
        OpenConnection()
        SQL = "Select * From Purchase_Tax where S_no =" & Val(Serial) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ROW = 1
        Do While Reader.Read
            Me.Grid2.Rows = Me.Grid2.Rows + 1
            ' Tax columns hold, in order: index, name, rate, percentage, nature, amount and
            ' ByRate.
            Grid2.TextMatrix(ROW, 0) = ROW
            Grid2.TextMatrix(ROW, 1) = Reader("Tax_Name") & ""
            Grid2.TextMatrix(ROW, 2) = Format(Val(Reader("Rate") & ""), Currformat)
            Grid2.TextMatrix(ROW, 3) = Reader("Percentage") & ""
            Grid2.TextMatrix(ROW, 4) = Reader("Nature") & ""
            Grid2.TextMatrix(ROW, 5) = Format(Val(Reader("Amt") & ""), Currformat)
            Grid2.TextMatrix(ROW, 6) = Reader("ByRate") & ""
            ROW = ROW + 1
        Loop
        ' Recalculates the quantity and amount labels that were cleared at the start.
        Show_Qty_Amount()
        Exit Sub
Err:
        ' Any error ends loading at that point, so the grids may be left partly filled.
        MsgBox(Err.Description, MsgBoxStyle.Critical, "Financial Accounting (Enterprise Edition)")
    End Sub
    Private Sub cmb_currency_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_currency.KeyDown
        Call sendKeyss(e)
    End Sub

    Private Sub cmb_currency_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_currency.SelectedIndexChanged


    End Sub

    Private Sub Button13_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button13.Click
        ' Adds a blank tax line at the end; grid2 and Grid2 are the same control because names are
        ' case-insensitive.
        Me.grid2.Rows = Me.grid2.Rows + 1
    End Sub

    Private Sub Button12_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button12.Click
        ' The trailing blank row cannot be removed, so the grid always keeps an entry row.
        If Me.grid2.Row = Me.grid2.Rows - 1 Then
            Exit Sub
        Else
            grid2.RemoveItem(grid2.Row)
            Show_Qty_Amount()
            ' After a line is removed and totals are recalculated, the selection moves to the
            ' blank last row.
            grid2.Row = Me.grid2.Rows - 1
            grid2.Focus()
        End If
    End Sub

    Private Sub lst_item_code_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst_item_code.SelectedIndexChanged

    End Sub

    Private Sub Txt_Grid2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Grid2.TextChanged

    End Sub
End Class
