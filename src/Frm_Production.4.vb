' Handles the scanning and entry side of a production form. Each barcode box, on a click or the
' Enter key, looks up the typed barcode in the item table and writes code, name, a quantity of 1
' and the sale price into the last row of its grid. It then adds a new blank row, so the next scan
' fills a fresh line. A scan into Grid1 recalculates with Show_Qty_Amount and Grand_Total, while a
' scan into Grid2 calls only Show_Qty_Amount1. All queries share the form-level Conn, Cmd, Reader
' and SQL variables.
Imports System.Data.Odbc
Partial Public Class Frm_Production
    Inherits System.Windows.Forms.Form

    Friend WithEvents CMD_READ As System.Windows.Forms.Button
    Friend WithEvents txt_barread As System.Windows.Forms.TextBox
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Fills Values_List with the first selected column for each Item_Code group. VAR_WHERE is
    ''' inserted verbatim, so it must carry its own WHERE keyword. Var_field must include a Ver1
    ''' column and be valid alongside Group By Item_Code.
    ''' </summary>
    Public Function Adding_Items_To_List1(ByRef Var_form As Form, ByVal Values_List As ListBox, ByRef Var_Table As String, ByRef Var_field As String, Optional ByRef VAR_WHERE As String = "")

        ' Any failure from here on jumps to err_handler, and the list keeps whatever items it had
        ' gathered by then.
        On Error GoTo err_handler

        OpenConnection()

        Values_List.Items.Clear()

        SQL = "Select " & Var_field & " From " & Var_Table & "  " & IIf(VAR_WHERE = "", "", VAR_WHERE) & " Group By Item_Code" & " Order By " & "Item_Code"

        Cmd = New OdbcCommand(SQL, Conn)

        Reader = Cmd.ExecuteReader()

        While Reader.Read

            ' Appending "" turns a DBNull into an empty string, and Val then gives 0, so rows with
            ' a null or non-positive Ver1 are left out.
            If Val(Reader("Ver1") & "") > 0 Then

                Values_List.Items.Add(Reader(0))

            End If

        End While

        ' Selects the first entry only when something was added, because setting SelectedIndex on
        ' an empty list would raise an error.
        If Values_List.Items.Count > 0 Then
            Values_List.SelectedIndex = 0
        End If


        Exit Function

err_handler:
        ' The error number is passed as the message box title.
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, Err.Number)

    End Function
    Private Sub txt_grid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_grid.TextChanged

    End Sub

    Private Sub Txt_Grid2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Grid2.TextChanged

    End Sub
    Private Sub txt_voucher_no_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_voucher_no.KeyPress
        ' The length limit is set again on every key press, so it follows a change of Symbology:
        ' 10 digits for CODE11 and 15 for any other symbology.
        If Symbology = "CODE11" Then
            txt_voucher_no.MaxLength = 10
        Else
            txt_voucher_no.MaxLength = 15
        End If
        ' Only the digits and backspace get through. Marking any other key as handled stops it
        ' from being typed.
        If e.KeyChar = "1" Or e.KeyChar = "2" Or e.KeyChar = "3" Or e.KeyChar = "4" Or _
              e.KeyChar = "5" Or e.KeyChar = "6" Or e.KeyChar = "7" Or e.KeyChar = "8" Or _
              e.KeyChar = "9" Or e.KeyChar = "0" Or e.KeyChar = vbBack Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txt_voucher_no_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_voucher_no.LostFocus
        ' Val drops leading zeros and turns an empty box into 0. For example, "00123" becomes
        ' "123". The new text fires TextChanged, which redraws the barcode.
        txt_voucher_no.Text = Val(txt_voucher_no.Text)
    End Sub

    Private Sub txt_voucher_no_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_voucher_no.TextChanged
        SETBarcode(Symbology, txt_voucher_no, BARLABEL, Me)
    End Sub

    Private Sub CMD_READ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_READ.Click
        If Trim(txt_barread.Text) = "" Then
            Exit Sub
        End If
        OpenConnection()
        ' The ODBC driver binds the ? placeholder by position, so the parameter name is only a
        ' label.
        SQL = "sELECT * FROM iTEM_cREATION WHERE BARCODE_VALUE   = ?"
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.Parameters.AddWithValue("@BARCODE_VALUE", Trim(txt_barread.Text))
        Reader = Cmd.ExecuteReader()
        If Reader.Read Then
            ' The last grid row is the blank one. For example, with Rows = 3 it fills row 2,
            ' numbers it 2, writes the price into columns 5 and 6 and leaves column 4 alone, then
            ' grows Rows to 4.
            Grid1.Set_TextMatrix(Grid1.Rows - 1, 0, Grid1.Rows - 1)
            Grid1.Set_TextMatrix(Grid1.Rows - 1, 2, Reader("Item_Name") & "")
            Grid1.Set_TextMatrix(Grid1.Rows - 1, 1, Reader("Item_Code") & "")
            Grid1.Set_TextMatrix(Grid1.Rows - 1, 5, Format(Val(Reader("sale_Price") & ""), Currformat))
            Grid1.Set_TextMatrix(Grid1.Rows - 1, 3, 1)
            Grid1.Set_TextMatrix(Grid1.Rows - 1, 6, Format(Val(Reader("sale_Price") & ""), Currformat))
            Grid1.Rows = Grid1.Rows + 1
            ' Selecting the text lets the next scan replace it.
            txt_barread.SelectAll()
        Else
            ' On a miss, no row is added and the totals are not recalculated.
            MsgBox("Record not found.", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Financial Accounting (Enterprise Edition)")
            txt_barread.Focus()
            Exit Sub
        End If
        Show_Qty_Amount()
        Grand_Total()
    End Sub

    Private Sub txt_barread_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_barread.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter reuses the click handler, passing the key arguments as plain EventArgs.
            CMD_READ_Click(Me.CMD_READ, e)
        End If
    End Sub

    Private Sub txt_barread_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_barread.TextChanged

    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub

    ''' <summary>
    ''' Works like CMD_READ_Click but uses TextBox3 and Grid2, and afterwards refreshes only
    ''' Show_Qty_Amount1.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        If Trim(TextBox3.Text) = "" Then
            Exit Sub
        End If
        OpenConnection()
        SQL = "sELECT * FROM iTEM_cREATION WHERE BARCODE_VALUE   = ?"
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.Parameters.AddWithValue("@BARCODE_VALUE", Trim(TextBox3.Text))
        Reader = Cmd.ExecuteReader()
        If Reader.Read Then
            Grid2.Set_TextMatrix(Grid2.Rows - 1, 0, Grid2.Rows - 1)
            Grid2.Set_TextMatrix(Grid2.Rows - 1, 2, Reader("Item_Name") & "")
            Grid2.Set_TextMatrix(Grid2.Rows - 1, 1, Reader("Item_Code") & "")
            Grid2.Set_TextMatrix(Grid2.Rows - 1, 5, Format(Val(Reader("sale_Price") & ""), Currformat))
            Grid2.Set_TextMatrix(Grid2.Rows - 1, 3, 1)
            Grid2.Set_TextMatrix(Grid2.Rows - 1, 6, Format(Val(Reader("sale_Price") & ""), Currformat))
            Grid2.Rows = Grid2.Rows + 1
            TextBox3.SelectAll()
        Else
            MsgBox("Record not found.", MsgBoxStyle.Information + MsgBoxStyle.OKOnly, "Financial Accounting (Enterprise Edition)")
            TextBox3.Focus()
            Exit Sub
        End If
        Show_Qty_Amount1()
    End Sub

    Private Sub TextBox3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Enter Then
            Button13_Click(Me.Button13, e)
        End If
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged

    End Sub

    Private Sub txt_grid_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_grid.TextChanged

    End Sub

    Private Sub txt_grid_TextChanged_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_grid.TextChanged

    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        ' Adds a row and renumbers column 0 from row 1 to Rows - 2, which leaves the newest row
        ' without a number. For example, going from 4 rows to 5 numbers rows 1 to 3.
        Grid2.Rows = Grid2.Rows + 1
        For p = 1 To Grid2.Rows - 2
            Grid2.Set_TextMatrix(p, 0, p)
        Next

    End Sub

    Private Sub cmb_currency_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_currency.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub cmb_currency_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_currency.SelectedIndexChanged

    End Sub

    Private Sub lst_item_code_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst_item_code.SelectedIndexChanged

    End Sub

End Class
