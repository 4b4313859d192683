' Records a stock transfer between two stores on a voucher form. Barcode scans fill item lines in
' Grid1. Go_For_Stock writes each line to Stock_Record twice, once as an outgoing and once as an
' incoming movement. Cmd_Print_Click gathers company details and the grid contents into a report
' dataset. Both grids keep a header at row 0 and a blank entry row last, so loops walk rows 1 to
' Rows - 2. Database calls reuse the same SQL, Cmd and Reader variables, so each query replaces
' the previous command.
Imports System.Data.OleDb
Partial Public Class Frm_Stock_Transfer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Read by Trans_Summery: when False, the summary rows already stored for this serial are
    ''' deleted before the account lookup.
    ''' </summary>
    Dim Adding As Boolean

    Private Function Trans_Summery() As Boolean
        On Error GoTo errhandle
        Dim MAX_ZZZ As Integer
        Dim Account_Group1, Account_Group2 As String
        Dim Row As Integer
        Dim Super_Group As String

        Trans_Summery = False
        ' When editing, the old STOCK TRANSFER summary rows for this serial are removed first, so
        ' they are not duplicated.
        If Not Adding Then
            Call OpenConnection()
            SQL = "Delete From SUMMERY_Saving Where Transaction_Type ='STOCK TRANSFER' and S_No = ?"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            ' ODBC matches ? placeholders by position, not by parameter name, so the order of
            ' AddWithValue calls must follow the order of the placeholders.
            Cmd.Parameters.AddWithValue("@S_No", Trim(lbl_serial.Text))
            Cmd.ExecuteNonQuery()
        End If

        Call OpenConnection()
        SQL = "Select Account_Group,Super_Group From Account_Creation wHere Account_No = ?"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Cmd.Parameters.AddWithValue("@Account_No", Trim(cmb_customer.Text))
        Reader = Cmd.ExecuteReader()
        If Reader.Read Then
            Account_Group1 = Reader!Account_Group & ""
            Super_Group = Reader!Super_Group & ""
        Else
            ' With no matching account the function exits early and keeps the False assigned
            ' above.
            MsgBox("Check Account Group....", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
            Exit Function
        End If

        MAX_ZZZ = 1

        ' The counter starts at 2 and gains one for each item row of Grid2; with Grid2.Rows = 5 it
        ' ends at 2 + 3 = 5.
        MAX_ZZZ = MAX_ZZZ + 1
        For Row = 1 To Grid2.Rows - 2
            MAX_ZZZ = MAX_ZZZ + 1
        Next

        ' Returning here keeps normal execution from falling through into the error handler below.
        Return True
errhandle:
        MsgBox(Err.Description, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, CStr(Err.Number))
        Return False
    End Function

    Private Sub Cmd_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Print.Click
        If Cmd_Save.Enabled = True Then
            ' Answering No moves focus to Save and cancels printing; answering Yes prints the
            ' unsaved screen data.
            If MsgBox("You have not saved the records yet." & vbCrLf & "Do you want to continue print anyway?", CType(MsgBoxStyle.Information + MsgBoxStyle.YesNo, MsgBoxStyle), "Financial Accounting (Enterprise Edition)") = MsgBoxResult.No Then Cmd_Save.Focus() : Exit Sub
        End If
        If Not User_Rights(5) Then Exit Sub

        Dim CompanyName As String = ""
        Dim CompanyID As String = ""
        Dim CompanyAddress As String = ""
        Dim CompanyCountry As String = ""
        Crpt_Form = Me.Name

        Call OpenConnection()
        SQL = "Select * from Company_Creation"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader()
        ' Only the first Company_Creation row is read; appending "" turns DBNull fields into empty
        ' strings.
        If Reader.Read Then
            CompanyName = Reader!Company_Name & ""
            CompanyID = Reader!Company_id & ""
            CompanyCountry = Reader!Country & ""
            CompanyAddress = Reader!Street & ""
            ' Trim removes only the outer spaces, so an empty field in the middle still leaves a
            ' double space.
            CompanyAddress = Trim(CompanyAddress & " " & Reader.Item("Street2") & "" & " " & Reader.Item("City") & "" & " " & Reader.Item("Zip_Code") & " " & Reader.Item("State") & "" & " " & Reader.Item("Country") & "")
        End If

        Dim DS = New CRDataSet
        ' The barcode text goes to the report only while the barcode label is shown.
        If BARLABEL.Visible = True Then
            BARSTRING = BARLABEL.Text
        Else
            BARSTRING = ""
        End If
        Call FillDataSet_new(cmb_customer.Text, Trans_To.Text, txt_voucher_no.Text, dtp_Date.Value.Date, txt_narration.Text, "", CompanyName, CompanyID, Val(lbl_qty.Text), CompanyCountry, Val(lbl_amount.Text), txt_narration.Text, Grid1, DS, Grid2, lbl_total.Text, "Stock Transfer", cmb_currency.Text, BARLABEL.Font.Name)
        ' The same filled dataset feeds all three binding sources before the report opens modally
        ' over this form.
        Frm_Reporter.MainTableBindingSource.DataSource = DS
        Frm_Reporter.DetailTableBindingSource.DataSource = DS
        Frm_Reporter.DataTable1BindingSource.DataSource = DS

        Frm_Reporter.ShowDialog(Me)
    End Sub

    Function Get_Max_Voucher_no() As Double
        Call OpenConnection()
        SQL = "Select Max(Voucher_No) as Ver1 From Stock_Transfer_master"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)


        Reader = Cmd.ExecuteReader

        If Reader.Read = True Then
            ' With no rows, or a NULL maximum, the value stays 0, so the first voucher gets number
            ' 1; if the maximum is 41, this returns 42.
            Get_Max_Voucher_no = IIf(Reader.IsDBNull(0) = True, 0, Reader!ver1 & "")
        End If
        Get_Max_Voucher_no = Get_Max_Voucher_no + 1
    End Function

    Private Sub Trans_To_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Trans_To.KeyDown
        Call sendKeyss(e)
    End Sub

    Private Sub Trans_To_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Trans_To.SelectedIndexChanged

    End Sub

    Private Sub Go_For_Stock()
        Call OpenConnection()
        ' Existing stock rows for this serial are deleted first, so saving the same transfer again
        ' replaces its movements instead of adding to them.
        SQL = "Delete * from Stock_Record where Transaction = 'STOCK TRANSFER' and S_No  = " & Val(lbl_serial.Text) & ""
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Cmd.ExecuteNonQuery()

        Dim i As Integer
        For i = 1 To Grid1.Rows - 2
            ' Outgoing movement for the source store in cmb_customer: quantity and amount are
            ' negated. Amount is grid column 6 times Conv_Rate, so with quantity 5, amount 100 and
            ' Conv_Rate 2 the row gets -5 and -200. The MM\/dd\/yyyy format escapes the slashes,
            ' so the # date literal stays month/day/year under any culture.
            SQL = "Insert into Stock_Record(S_No,Store_Name,Dated,Item_Code,Item_Description,Qty,Rate,Amount,Transaction) values (" & Val(lbl_serial.Text) & ",?,#" & Format(dtp_Date.Value.Date, "MM\/dd\/yyyy") & "#,?,?," & Val(Grid1.TextMatrix(i, 3)) * (-1) & "," & Val(Grid1.TextMatrix(i, 5)) & "," & Val(Grid1.TextMatrix(i, 6)) * Conv_Rate * (-1) & ",'STOCK TRANSFER')"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("@Store_Name", cmb_customer.Text)
            Cmd.Parameters.AddWithValue("@Item_Code", Grid1.TextMatrix(i, 1))
            Cmd.Parameters.AddWithValue("@Item_Description", Grid1.TextMatrix(i, 2))
            Cmd.ExecuteNonQuery()
        Next

        For i = 1 To Grid1.Rows - 2
            ' Matching incoming movement for the store in Trans_To, with the same figures but
            ' positive (5 and 200 in the example above).
            SQL = "Insert into Stock_Record(S_No,Store_Name,Dated,Item_Code,Item_Description,Qty,Rate,Amount,Transaction) values (" & Val(lbl_serial.Text) & ",?,#" & Format(dtp_Date.Value.Date, "MM\/dd\/yyyy") & "#,?,?," & Val(Grid1.TextMatrix(i, 3)) & "," & Val(Grid1.TextMatrix(i, 5)) & "," & Val(Grid1.TextMatrix(i, 6)) * Conv_Rate & ",'STOCK TRANSFER')"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("@Store_Name", Trans_To.Text)
            Cmd.Parameters.AddWithValue("@Item_Code", Grid1.TextMatrix(i, 1))
            Cmd.Parameters.AddWithValue("@Item_Description", Grid1.TextMatrix(i, 2))
            Cmd.ExecuteNonQuery()


        Next
    End Sub
    Function Adding_Items_To_List1(ByRef Var_form As Form, ByVal Values_List As ListBox, ByRef Var_Table As String, ByRef Var_field As String, Optional ByRef VAR_WHERE As String = "")
        On Error GoTo Err1
        Call OpenConnection()
        Values_List.Items.Clear()
        ' Var_field must return a column named Ver1 for the filter below, and must work with GROUP
        ' BY Item_Code. VAR_WHERE is inserted as written, so it must include its own WHERE
        ' keyword.
        SQL = "Select " & Var_field & " From " & Var_Table & "  " & IIf(VAR_WHERE = "", "", VAR_WHERE) & " Group By Item_Code" & " Order By " & "Item_Code"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)

        Reader = Cmd.ExecuteReader()
        While Reader.Read
            ' Rows whose Ver1 is zero, negative or non-numeric are left out; the list shows the
            ' first selected column.
            If Val(Reader!Ver1 & "") > 0 Then
                Values_List.Items.Add(Reader(0))
            End If
        End While
        If Values_List.Items.Count > 0 Then
            Values_List.SelectedIndex = 0
        End If
        Exit Function
Err1:  'MESSAGE IN CASE OF WRONG INPUT
        MsgBox(Err.Description, vbExclamation, Err.Number)
    End Function

    Private Sub txt_grid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_grid.TextChanged

    End Sub

    Private Sub txt_voucher_no_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_voucher_no.KeyPress
        If Symbology = "CODE11" Then
            ' The length limit is reset on every key press, so it follows the current symbology.
            txt_voucher_no.MaxLength = 10
        Else
            txt_voucher_no.MaxLength = 15
        End If
        ' Only digits and Backspace get through; setting Handled to True discards any other typed
        ' character.
        If e.KeyChar = "1" Or e.KeyChar = "2" Or e.KeyChar = "3" Or e.KeyChar = "4" Or e.KeyChar = "5" Or e.KeyChar = "6" Or e.KeyChar = "7" Or e.KeyChar = "8" Or e.KeyChar = "9" Or e.KeyChar = "0" Or e.KeyChar = vbBack Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txt_voucher_no_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_voucher_no.LostFocus

    End Sub

    Private Sub txt_voucher_no_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_voucher_no.TextChanged
        Call SETBarcode(Symbology, txt_voucher_no, BARLABEL, Me)
    End Sub

    Private Sub Grid1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.Enter

    End Sub

    Private Sub Grid2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid2.Enter

    End Sub

    Private Sub dtp_Date_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp_Date.ValueChanged

    End Sub

    Private Sub CMD_READ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_READ.Click
        If Trim(txt_barread.Text) = "" Then Exit Sub
        Call OpenConnection()
        SQL = "sELECT * FROM iTEM_cREATION WHERE BARCODE_VALUE   = ?"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Cmd.Parameters.AddWithValue("@BARCODE_VALUE", Trim(txt_barread.Text))
        Reader = Cmd.ExecuteReader()
        If Reader.Read Then
            ' The item fills the blank last row. Column 0 gets the row number, column 3 a quantity
            ' of 1, and columns 5 and 6 the sale price as rate and amount.
            Grid1.TextMatrix(Grid1.Rows - 1, 0) = Grid1.Rows - 1
            Grid1.TextMatrix(Grid1.Rows - 1, 2) = Reader.Item("Item_Name") & ""
            Grid1.TextMatrix(Grid1.Rows - 1, 1) = Reader.Item("Item_Code") & ""
            Grid1.TextMatrix(Grid1.Rows - 1, 5) = Format(Val(Reader.Item("sale_Price") & ""), Currformat)

            Grid1.TextMatrix(Grid1.Rows - 1, 3) = 1
            Grid1.TextMatrix(Grid1.Rows - 1, 6) = Format(Val(Reader.Item("sale_Price") & ""), Currformat)
            ' Appending a new blank row keeps the empty last row that the Rows - 2 loops rely on.
            ' For example, 3 rows become 4 after the scan.
            Grid1.Rows = Grid1.Rows + 1
            Call Show_Qty_Amount()
            Call Grand_Total()
            txt_barread.SelectAll()
        Else
            MsgBox("Record not found.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
            txt_barread.Focus()
        End If
    End Sub

    Private Sub txt_barread_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_barread.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter triggers the same lookup as the Read button; the key arguments are passed on
            ' as plain event arguments.
            Call CMD_READ_Click(CMD_READ, e)
        End If
    End Sub

    Private Sub txt_barread_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_barread.TextChanged

    End Sub

    Private Sub cmb_currency_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_currency.KeyDown
        Call sendKeyss(e)
    End Sub

    Private Sub cmb_currency_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_currency.SelectedIndexChanged

    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Grid2.Rows = Grid2.Rows + 1
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        ' The blank entry row at the end cannot be removed; any other selected row is deleted, and
        ' totals are recalculated.
        If Grid2.Row = Grid2.Rows - 1 Then Exit Sub
        Grid2.RemoveItem(Grid2.Row)
        Call Show_Qty_Amount()
        ' After the deletion the selection moves to the blank last row, ready for the next entry.
        Grid2.Row = Grid2.Rows - 1
        Grid2.Focus()

    End Sub

    Private Sub lst_item_code_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst_item_code.SelectedIndexChanged

    End Sub

End Class
