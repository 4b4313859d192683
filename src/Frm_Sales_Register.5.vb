' Code behind part of a sales voucher form: the voucher number box takes digits only and redraws
' the barcode label as it changes, a scanned barcode adds one item row to Grid1, and a stored sale
' order can be loaded back into the form. Loading reads Sale_Order_Master by voucher number, then
' uses that record's S_NO to fill Grid1 from Sale_Order_Details and Grid2 from Sale_Tax_Details.
' The handlers share the connection, Cmd, Reader, SQL and Symbology, so each query is opened after
' the one before it is closed. Every grid keeps one blank row at its end, and Show_Qty_Amount is
' called after rows change to refresh the totals.
Imports System.Data.Odbc
Imports System.Drawing.Printing
Partial Public Class Frm_Sales_Register
    Inherits System.Windows.Forms.Form

    Private Sub txt_voucher_no_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_voucher_no.KeyPress
        ' MaxLength is set again on every keypress, so a change to Symbology applies from the next
        ' key: 10 characters for CODE11 and 15 for any other symbology.
        If Symbology = "CODE11" Then
            txt_voucher_no.MaxLength = 10
        Else
            txt_voucher_no.MaxLength = 15
        End If
        ' Only digits and backspace (Chr(8)) get through; setting Handled to True drops any other
        ' key before it reaches the box.
        If e.KeyChar = "1" Or e.KeyChar = "2" Or e.KeyChar = "3" Or e.KeyChar = "4" Or e.KeyChar = "5" Or e.KeyChar = "6" Or e.KeyChar = "7" Or e.KeyChar = "8" Or e.KeyChar = "9" Or e.KeyChar = "0" Or e.KeyChar = Chr(8) Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txt_voucher_no_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_voucher_no.LostFocus
        ' Val reads the leading number and Format with "#" writes it back without leading zeros,
        ' so "0042" becomes "42".
        txt_voucher_no.Text = Format(Val(txt_voucher_no.Text), "#")
    End Sub

    Private Sub txt_voucher_no_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_voucher_no.TextChanged
        ' The barcode label is drawn again on every change, using the current Symbology, so
        ' BARLABEL always follows the text in the box.
        Call SETBarcode(Symbology, txt_voucher_no, BARLABEL, Me)
    End Sub
    Private Sub Txt_Grid2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Grid2.TextChanged

    End Sub

    Private Sub Grid2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid2.Enter

    End Sub

    Private Sub dtp_Date_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtp_Date.ValueChanged

    End Sub

    Private Sub txt_barread_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_barread.KeyDown
        ' Enter in the scan box runs the same lookup as clicking CMD_READ.
        If e.KeyCode = Keys.Enter Then
            CMD_READ_Click(CMD_READ, e)
        End If
    End Sub

    Private Sub txt_barread_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_barread.TextChanged

    End Sub

    Private Sub CMD_READ_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMD_READ.Click
        If Trim(txt_barread.Text) = "" Then
            Exit Sub
        End If
        Call OpenConnection()
        ' ODBC binds "?" placeholders by position, so the parameter name added below is not used
        ' in the match; only the order of parameters counts.
        SQL = "sELECT * FROM iTEM_cREATION WHERE BARCODE_VALUE   = ?"
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.Parameters.AddWithValue("@BARCODE_VALUE", Trim(txt_barread.Text))
        Reader = Cmd.ExecuteReader()
        If Reader.Read() = True Then

            ' The item goes into the last row, which is the blank row at the end of the grid, and
            ' its serial number is that row's index. With Rows = 2 (header plus one blank row) the
            ' item fills row 1, and Rows then becomes 3.
            Grid1.set_TextMatrix(Grid1.Rows - 1, 0, Grid1.Rows - 1)
            Grid1.set_TextMatrix(Grid1.Rows - 1, 2, Reader("Item_Name") & "")
            Grid1.set_TextMatrix(Grid1.Rows - 1, 1, Reader("Item_Code") & "")
            Grid1.set_TextMatrix(Grid1.Rows - 1, 5, Format(Val(Reader("sale_Price") & ""), Currformat))

            ' A scanned item always starts with a quantity of 1, so the amount in column 6 is the
            ' same as the sale price in column 5.
            Grid1.set_TextMatrix(Grid1.Rows - 1, 3, 1)

            Grid1.set_TextMatrix(Grid1.Rows - 1, 6, Format(Val(Reader("sale_Price") & ""), Currformat))
            Grid1.Rows = Grid1.Rows + 1
            Call Show_Qty_Amount()
            Call Grand_Total()
            ' The scanned text is selected so that the next scan replaces it.
            txt_barread.SelectAll()
        Else
            ' If no item matches, the grid is left as it was and focus goes back to the scan box
            ' for another try.
            MsgBox("Record not found.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_barread.Focus()
        End If

    End Sub

    Private Sub CMD_READ_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CMD_READ.KeyDown
        If e.KeyCode = Keys.Enter Then
            CMD_READ_Click(CMD_READ, e)
        End If
    End Sub

    Private Sub Button11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button11.Click
        ' Setting the combo boxes below runs their handlers, which reuse the shared Reader; this
        ' record is read through a reader of its own.
        Dim Reader As OdbcDataReader
        ' A failing statement stops the load and its error is shown.
        On Error GoTo Load_Error
        Dim i As Integer
        Dim Bar_Array As String = ""
        Dim s_no As Integer
        Dim Tax_Type As String
        cmb_Voucher.Text = ""
        txt_customer_name.Text = ""
        cmb_customer.Text = ""
        txt_Address.Text = ""
        cmb_Sale_Type.Text = ""
        txt_narration.Text = ""
        ' Setting Rows to 1 and then 2 drops every item row and adds back one empty row after the
        ' header. Grid2 is reset below in the same way.
        Grid1.Rows = 1
        Grid1.Rows = 2

        Grid2.Rows = 1
        Grid2.Rows = 2

        lbl_amount.Text = ""
        lbl_qty.Text = ""
        cmb_store.Text = ""
        lbl_total.Text = ""
        ' These stay cleared unless the voucher is found, when they are set to mark that a stored
        ' voucher is loaded.
        Chk_status = False
        Get_Voucher_no = 0


        Call OpenConnection()
        ' Val turns non-numeric text into 0, and the number is joined into the SQL as it is.
        SQL = "Select * from Sale_Order_Master where Voucher_No = " & Val(txt_voucher_no.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader()
        If Reader.Read() = True Then
            s_no = Reader("S_NO") & ""
            cmb_Voucher.Text = Reader("Voucher_Type") & ""
            txt_customer_name.Text = Reader("Customer_Name") & ""
            ' The address is kept aside and written after cmb_customer is set, so the stored
            ' address is what stays in the box even if the customer combo's handlers change it.
            Tax_Type = Reader("Address") & ""
            dtp_Date.Text = Reader("Delivery_Date") & ""
            dtp_expiration_date.Text = Reader("Expiration_Date") & ""
            cmb_Sale_Type.Text = Reader("Sale_Type") & ""
            txt_narration.Text = Reader("Memo") & ""
            cmb_store.Text = Reader("Store_name") & ""
            Symbology = Reader("Fontname") & ""
            CmB_cURRENCY.Text = Reader("Currency") & ""
            BARLABEL.ForeColor = sET_COLOR_VALUE(Reader("Forcol") & "")
            BARLABEL.BackColor = sET_COLOR_VALUE(Reader("bAKcol") & "")
            cmb_customer.Text = Reader("Customer_Code") & ""
            txt_Address.Text = Tax_Type
            Chk_status = True
            Get_Voucher_no = Val(txt_voucher_no.Text)

        Else
            ' If the voucher is not found, s_no stays 0 and the detail and tax queries below still
            ' run with S_No = 0.
            MsgBox("Voucher No. does not exist.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_voucher_no.Focus()

        End If

        If Bar_Array = "" Then
            ' When OPEN_BARVALUE returns text, the font and colours in BFONT, BarFOR and BarBac
            ' replace the ones just read from the record. When it returns nothing, Isshow is set
            ' to False.
            If OPEN_BARVALUE() <> "" Then
                Symbology = BFONT
                Call SETBarcode(Symbology, txt_voucher_no, BARLABEL, Me)
                BARLABEL.ForeColor = BarFOR
                BARLABEL.BackColor = BarBac
                Isshow = True
            Else
                Isshow = False
            End If
        Else
            Call SETBarcode(Symbology, txt_voucher_no, BARLABEL, Me)
            Isshow = True
        End If
        Reader.Close()

        Call OpenConnection()
        ' Detail rows are tied to the master by S_No, not by voucher number.
        SQL = "Select * from Sale_Order_Details where S_No = " & Val(s_no) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader()
        ' Filling starts at row 1 because row 0 is the header. Each record first adds a row, so
        ' one blank row is always left at the end. For example, three details fill rows 1 to 3,
        ' and Rows goes from 2 to 5.
        i = 1
        Do While Reader.Read()
            Grid1.Rows = Grid1.Rows + 1
            Grid1.set_TextMatrix(i, 0, i) ' Counter
            Grid1.set_TextMatrix(i, 1, Reader("Item_Code") & "")
            Grid1.set_TextMatrix(i, 2, Reader("Item_Name") & "")
            ' Quantity is shown with two decimals. Column 4 is left empty.
            Grid1.set_TextMatrix(i, 3, Format(Val(Reader("Qty") & ""), "#.00"))
            Grid1.set_TextMatrix(i, 5, Format(Val(Reader("Rate") & ""), Currformat))
            Grid1.set_TextMatrix(i, 6, Format(Val(Reader("Amount") & ""), Currformat))
            i = i + 1
        Loop
        Reader.Close()

        Call OpenConnection()
        SQL = "Select * From Sale_Tax_Details where S_no =" & Val(s_no) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader()
        i = 1
        Do While Reader.Read()
            Grid2.Rows = Grid2.Rows + 1
            Grid2.set_TextMatrix(i, 0, i)
            Grid2.set_TextMatrix(i, 1, Reader("Tax_Name") & "")
            Grid2.set_TextMatrix(i, 2, Format(Val(Reader("Rate") & ""), Currformat))
            Grid2.set_TextMatrix(i, 3, Reader("Percentage") & "")
            Grid2.set_TextMatrix(i, 4, Reader("Nature") & "")
            Grid2.set_TextMatrix(i, 5, Format(Val(Reader("Amt") & ""), Currformat))
            Grid2.set_TextMatrix(i, 6, Reader("ByRate") & "")
            i = i + 1
        Loop
        ' Only the quantity and amount totals are refreshed here; Grand_Total is not called the
        ' way it is after a scan.
        Call Show_Qty_Amount()
        Exit Sub
' Reached from any failing statement after On Error; the message box is the only handling.
Load_Error:
        MsgBox("Unable to load the voucher: " & Err.Description, MsgBoxStyle.Critical, "Financial Accounting (Enterprise Edition)")
    End Sub
    ''' <summary>
    ''' Loads the same voucher data as Button11 but does not clear the header fields first. It shows
    ''' no message when the voucher is missing, leaves Chk_status and Get_Voucher_no as they are,
    ''' and writes the address straight away instead of after the customer code. Grids are reset
    ''' just before they are filled.
    ''' </summary>
    Private Function show_please() As Boolean
        Dim i As Integer
        Dim Bar_Array As String = ""
        Dim s_no As Integer

        Call OpenConnection()
        SQL = "Select * from Sale_Order_Master where Voucher_No = " & Val(txt_voucher_no.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        ' This first query runs before the Try, so an error while opening it is not caught by the
        ' Catch below.
        Reader = Cmd.ExecuteReader()
        Try
            If Reader.Read() = True Then
                s_no = Reader("S_NO") & ""
                cmb_Voucher.Text = Reader("Voucher_Type") & ""
                txt_customer_name.Text = Reader("Customer_Name") & ""
                cmb_customer.Text = Reader("Customer_Code") & ""
                txt_Address.Text = Reader("Address") & ""
                dtp_Date.Text = Reader("Delivery_Date") & ""
                dtp_expiration_date.Text = Reader("Expiration_Date") & ""
                cmb_Sale_Type.Text = Reader("Sale_Type") & ""
                txt_narration.Text = Reader("Memo") & ""
                cmb_store.Text = Reader("Store_name") & ""
                Symbology = Reader("Fontname") & ""
                BARLABEL.ForeColor = sET_COLOR_VALUE(Reader("Forcol") & "")
                BARLABEL.BackColor = sET_COLOR_VALUE(Reader("bAKcol") & "")

            End If
            If Bar_Array = "" Then
                If OPEN_BARVALUE() <> "" Then
                    Symbology = BFONT
                    Call SETBarcode(Symbology, txt_voucher_no, BARLABEL, Me)
                    BARLABEL.ForeColor = BarFOR
                    BARLABEL.BackColor = BarBac
                    Isshow = True
                Else
                    Isshow = False
                End If
            Else
                Call SETBarcode(Symbology, txt_voucher_no, BARLABEL, Me)
                Isshow = True
            End If
            Reader.Close()

            Call OpenConnection()
            SQL = "Select * from Sale_Order_Details where S_No = " & Val(s_no) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader()
            Grid1.Rows = 1
            Grid1.Rows = 2
            i = 1
            Do While Reader.Read()
                Grid1.Rows = Grid1.Rows + 1
                Grid1.set_TextMatrix(i, 0, i) ' Counter
                Grid1.set_TextMatrix(i, 1, Reader("Item_Code") & "")
                Grid1.set_TextMatrix(i, 2, Reader("Item_Name") & "")
                Grid1.set_TextMatrix(i, 3, Format(Val(Reader("Qty") & ""), "#.00"))
                Grid1.set_TextMatrix(i, 5, Format(Val(Reader("Rate") & ""), Currformat))
                Grid1.set_TextMatrix(i, 6, Format(Val(Reader("Amount") & ""), Currformat))
                i = i + 1
            Loop
            Reader.Close()

            Call OpenConnection()
            SQL = "Select * From Sale_Tax_Details where S_no =" & Val(s_no) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader()
            i = 1
            Grid2.Rows = 1
            Grid2.Rows = 2
            Do While Reader.Read()
                Grid2.Rows = Grid2.Rows + 1
                Grid2.set_TextMatrix(i, 0, i)
                Grid2.set_TextMatrix(i, 1, Reader("Tax_Name") & "")
                Grid2.set_TextMatrix(i, 2, Format(Val(Reader("Rate") & ""), Currformat))
                Grid2.set_TextMatrix(i, 3, Reader("Percentage") & "")
                Grid2.set_TextMatrix(i, 4, Reader("Nature") & "")
                Grid2.set_TextMatrix(i, 5, Format(Val(Reader("Amt") & ""), Currformat))
                Grid2.set_TextMatrix(i, 6, Reader("ByRate") & "")
                i = i + 1
            Loop
            Call Show_Qty_Amount()
        Catch ex As Exception
            ' Any exception after the master read stops the remaining steps of the load and shows
            ' its message.
            MsgBox("Unable to load the voucher: " & ex.Message, MsgBoxStyle.Critical, "Financial Accounting (Enterprise Edition)")
        End Try
    End Function

    Private Sub CmB_cURRENCY_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmB_cURRENCY.KeyDown
        sendKeyss(e)

    End Sub

    Private Sub CmB_cURRENCY_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmB_cURRENCY.SelectedIndexChanged
        ' Conv_Rate is looked up again, with an empty first argument and the selected currency,
        ' every time the currency selection changes.
        Conv_Rate = Get_Relation_Value("", CmB_cURRENCY.Text)
    End Sub
    Private Sub Button13_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button13.Click
        ' Adds an empty tax row at the end for manual entry.
        Grid2.Rows = Grid2.Rows + 1
    End Sub

    Private Sub Button12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button12.Click
        ' The last row is the blank entry row, so it cannot be deleted; choosing it does nothing.
        If Grid2.Row = Grid2.Rows - 1 Then
            Exit Sub
        End If
        Grid2.RemoveItem(Grid2.Row)
        ' Totals are refreshed after the row is removed, and the selection then moves to the blank
        ' last row.
        Call Show_Qty_Amount()
        Grid2.Row = Grid2.Rows - 1
        Grid2.Focus()
    End Sub

    Private Sub lst_item_code_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lst_item_code.SelectedIndexChanged

    End Sub

End Class
