' Loads, saves, prints and posts purchase vouchers for the purchase register form, working through
' shared connection, SQL, Cmd and Reader fields that each routine resets before use. Show_Record
' fills the header controls, barcode label, item grid Grid1 and tax grid Grid2 from
' Purchase_Master, Purchase_Details and Purchase_Tax by serial number, and is reached by picking a
' row in the search grid Grid3. The serial it loads is kept in lbl_serial, which Save_Tax_Detail
' and Trans_Summery later use as the key when rewriting tax rows and summary postings. Both grids
' keep a header row and one trailing blank row, so loops over filled rows run from 1 to Rows - 2.
Imports System.Data.Odbc
Partial Public Class Frm_Purchase_Register
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the form from one stored voucher in three passes (master fields, item lines, tax
    ''' lines), then leaves the form in edit mode with Adding set to False, so a later Trans_Summery
    ''' call deletes this voucher's earlier postings before writing new ones.
    ''' </summary>
    Private Sub Show_Record(ByVal Str_id2 As String)

        Dim temp As String = ""
        OpenConnection()
        ' Val turns the key into a number, so a blank or non-numeric value queries serial 0.
        SQL = "Select * from Purchase_Master where S_no = " & Val(Str_id2) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            cmb_Voucher.Text = Reader.Item("Voucher_Type") & ""
            txt_voucher_no.Text = Reader.Item("Voucher_No") & ""
            txt_customer_name.Text = Reader.Item("Customer_Name") & ""
            cmb_customer.Text = Reader.Item("Customer_Code") & ""
            txt_Address.Text = Reader.Item("Address") & ""
            ' The range is widened before the stored date is assigned because an earlier load may
            ' have pinned MinDate and MaxDate to a single day, which would stop a different date
            ' from being set.
            dtp_Date.MaxDate = #12/31/9998#
            dtp_Date.MinDate = #1/1/1753#
            dtp_Date.Text = Reader.Item("Delivery_Date") & ""
            dtp_expiration_date.Text = Reader.Item("Expiration_Date") & ""
            cmb_Sale_Type.Text = Reader.Item("Sale_Type") & ""
            txt_narration.Text = Reader.Item("Memo") & ""
            cmb_store.Text = Reader.Item("Store_name") & ""
            Symbology = Reader.Item("Fontname") & ""
            cmb_currency.Text = Reader.Item("Currency") & ""
            Conv_Rate = Val(Reader.Item("Rate") & "")
            BARLABEL.ForeColor = sET_COLOR_VALUE(Reader.Item("Forcol") & "")
            BARLABEL.BackColor = sET_COLOR_VALUE(Reader.Item("bAKcol") & "")
        End If
        If temp = "" Then
            ' When a barcode setting is found, the font and colours from BFONT, BarFOR and BarBac
            ' replace the ones just read from the record, and ISSHOW records whether a barcode is
            ' shown.
            If OPEN_BARVALUE() <> "" Then
                Symbology = BFONT
                SETBarcode(Symbology, txt_voucher_no, BARLABEL, Me)
                BARLABEL.ForeColor = BarFOR
                BARLABEL.BackColor = BarBac
                ISSHOW = True
            Else
                ISSHOW = False
            End If
        Else
            SETBarcode(Symbology, txt_voucher_no, BARLABEL, Me)
            ISSHOW = True
        End If

        ' The item query reuses the shared SQL, Cmd and Reader fields, replacing the master
        ' reader.
        OpenConnection()
        SQL = "Select * from Purchase_Details where S_no = " & Val(Str_id2) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' Setting Rows to 1 drops every old line and setting it to 2 leaves the header plus one
        ' blank row; each record then adds a row, so three item lines give Rows = 5 with the blank
        ' row last.
        Grid1.Rows = 1
        Grid1.Rows = 2
        Dim i As Integer = 1
        While Reader.Read
            Grid1.Rows = Grid1.Rows + 1
            Grid1.set_TextMatrix(i, 0, i)
            Grid1.set_TextMatrix(i, 1, Reader.Item("Item_Code") & "")
            Grid1.set_TextMatrix(i, 2, Reader.Item("Item_Name") & "")
            ' A zero quantity formats as ".00" under the "#.00" pattern, while rate and amount
            ' follow the shared Currformat.
            Grid1.set_TextMatrix(i, 3, Format(Val(Reader.Item("Qty") & ""), "#.00"))
            Grid1.set_TextMatrix(i, 5, Format(Val(Reader.Item("Rate") & ""), Currformat))
            Grid1.set_TextMatrix(i, 6, Format(Val(Reader.Item("Amount") & ""), Currformat))
            i = i + 1
        End While

        ' The tax grid is rebuilt the same way, and the Nature text placed in column 4 later
        ' decides whether a line is subtractive.
        OpenConnection()
        SQL = "Select * From Purchase_Tax where S_no =" & Val(Str_id2) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        i = 1
        Grid2.Rows = 1
        Grid2.Rows = 2
        While Reader.Read
            Grid2.Rows = Grid2.Rows + 1

            Grid2.set_TextMatrix(i, 0, i)
            Grid2.set_TextMatrix(i, 1, Reader.Item("Tax_Name") & "")
            Grid2.set_TextMatrix(i, 2, Format(Val(Reader.Item("Rate") & ""), Currformat))
            Grid2.set_TextMatrix(i, 3, Reader.Item("Percentage") & "")
            Grid2.set_TextMatrix(i, 4, Reader.Item("Nature") & "")
            Grid2.set_TextMatrix(i, 5, Format(Val(Reader.Item("Amt") & ""), Currformat))
            Grid2.set_TextMatrix(i, 6, Reader.Item("ByRate") & "")
            i = i + 1
        End While

       Chk_status = False
        Button11.Enabled = False

        GroupBox3.Visible = False
        GroupBox4.Visible = True
        Grid3.Visible = False
        GroupBox2.Enabled = True
        GroupBox1.Enabled = True
        ' Totals are recomputed from the freshly filled grids rather than read from the master
        ' record.
        Grand_Total()
        Show_Qty_Amount()
        button_setting(4)
        Adding = False
        ' When Check_Freez returns False the date picker is locked to the loaded date by setting
        ' both limits to it; otherwise the full range is restored.
        If Not Check_Freez(dtp_Date.Value.Date) Then
            dtp_Date.MaxDate = dtp_Date.Value.Date
            dtp_Date.MinDate = dtp_Date.Value.Date
        Else

            dtp_Date.MaxDate = New Date(9998, 12, 31, 0, 0, 0)
            dtp_Date.MinDate = New Date(1753, 1, 1, 0, 0, 0)

        End If
        cmb_Voucher.Focus()
    End Sub

    ''' <summary>
    ''' Hides the result grid and returns focus to the search input chosen by Filter; any value
    ''' outside 1 to 5 leaves focus where it is.
    ''' </summary>
    Private Sub cmd_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_back.Click
        Grid3.Visible = False
        cmd_back.Visible = False
        Select Case Filter
            Case 1
                Rpt_voucher.Focus()
            Case 2
                dtp1.Focus()
            Case 3
                TextBox1.Focus()
            Case 4
                TextBox2.Focus()
            Case 5
                txt_amt_from.Focus()
        End Select
    End Sub

    Private Sub Grid3_DblClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid3.DblClick
        ' Column 6 of the search grid holds the voucher serial; it is copied to lbl_serial before
        ' loading so later saves key on the same voucher.
        lbl_serial.Text = Grid3.get_TextMatrix(Grid3.Row, 6)
        Show_Record(Grid3.get_TextMatrix(Grid3.Row, 6))

    End Sub

    Private Sub Grid3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid3.Enter

    End Sub

    Private Sub Grid3_KeyDownEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent) Handles Grid3.KeyDownEvent
        If e.keyCode = Keys.Enter Then
            lbl_serial.Text = Grid3.get_TextMatrix(Grid3.Row, 6)
            Show_Record(Grid3.get_TextMatrix(Grid3.Row, 6))
        End If
    End Sub
    ''' <summary>
    ''' Replaces the voucher's tax lines outright: every stored row for the serial is deleted, then
    ''' one row is inserted per filled grid line, 1 to Rows - 2, skipping the trailing blank row.
    ''' Text cells pass through QuoteHandler and numeric cells through Val, so an empty rate or
    ''' amount is stored as 0.
    ''' </summary>
    Private Sub Save_Tax_Detail()
        OpenConnection()
        SQL = "Delete from Purchase_Tax where S_No = " & Val(lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.ExecuteReader()
        For i = 1 To Grid2.Rows - 2

            SQL = "Insert into Purchase_Tax(S_no,Tax_Name,Rate,Percentage,Nature,Amt,ByRate) values (" & Val(lbl_serial.Text) & ",'" & QuoteHandler(Grid2.get_TextMatrix(i, 1)) & "'," & Val(Grid2.get_TextMatrix(i, 2)) & ",'" & QuoteHandler(Grid2.get_TextMatrix(i, 3)) & "','" & QuoteHandler(Grid2.get_TextMatrix(i, 4)) & "'," & Val(Grid2.get_TextMatrix(i, 5)) & "," & Val(Grid2.get_TextMatrix(i, 6)) & ")"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
        Next
    End Sub
    Private Sub cmb_Sale_Type_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_Sale_Type.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub cmb_Sale_Type_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_Sale_Type.SelectedIndexChanged

    End Sub

    Private Sub Cmd_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Print.Click
        ' An enabled save button is taken as a sign of unsaved changes; answering No moves focus
        ' to it and cancels printing.
        If Cmd_Save.Enabled = True Then
            If MsgBox("You have not saved the records yet." + vbCrLf + "Do you want to continue print anyway?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.No Then
                Cmd_Save.Focus()
                Exit Sub
            End If
        End If
        ' Printing stops without a message when right 5 is not granted.
        If User_Rights(5) = False Then
            Exit Sub
        End If
        Dim Str_company_Name As String = ""
        Dim Str_company_id As String = ""
        Dim Str_company_add1 As String = ""
        Dim Str_company_add2 As String = ""
        Crpt_Form = Me.Name
        OpenConnection()
        SQL = "Select * from Company_Creation"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' Only the first Company_Creation row is used; with no rows the company name and address
        ' reach the report empty.
        If Reader.Read Then
            Str_company_Name = Reader.Item("Company_Name") & ""
            Str_company_id = CStr(Reader.Item("Company_id") & "")
            Str_company_add1 = CStr(Reader.Item("Street") & "")
            Str_company_add2 = CStr(Reader.Item("Country") & "")
            Str_company_add1 = Reader.Item("Street") & ""
            ' The address line ends up as street, second street, city, zip code, state and country
            ' joined by single spaces and trimmed, so empty parts leave doubled spaces inside but
            ' none at the ends.
            Str_company_add1 = Trim(CStr(Str_company_add1 & " " & Reader.Item("Street2") & "" & " " & Reader.Item("City") & "" & " " & Reader.Item("Zip_Code") & "" & " " & Reader.Item("State") & "" & " " & Reader.Item("Country") & ""))
        End If
        Dim ds As New CRDataSet
        ' The barcode text goes to the report only while the barcode label is visible.
        If BARLABEL.Visible = True Then

            BARSTRING = BARLABEL.Text
        Else
            BARSTRING = ""
        End If
        ' The data set is filled from both grids and the total labels before it is bound to all
        ' three binding sources, and the report is then shown modally.
        FillDataSet_new(txt_voucher_no.Text, cmb_customer.Text, txt_customer_name.Text, txt_Address.Text, cmb_Sale_Type.Text, dtp_Date.Value.Date, cmb_store.Text, Str_company_Name, lbl_qty.Text, Str_company_add1, lbl_amount.Text, txt_narration.Text, Grid1, ds, Grid2, lbl_total.Text, "Purchase Register", cmb_currency.Text, BARLABEL.Font.Name)
        Frm_Reporter.MainTableBindingSource.DataSource = ds
        Frm_Reporter.DetailTableBindingSource.DataSource = ds
        Frm_Reporter.DataTable1BindingSource.DataSource = ds
        Frm_Reporter.ShowDialog(Me)

    End Sub
    ''' <summary>
    ''' Returns True only on reaching the end; a missing customer account or a runtime error leaves
    ''' the False set at the start. When editing, it first removes this voucher's PURCHASE rows from
    ''' SUMMERY_Saving, matching S_No through a positional parameter.
    ''' </summary>
    Private Function Trans_Summery2() As Boolean
        On Error GoTo ErrHandler
        Dim i As Integer = 0
        Dim j As Integer
        Dim Acc_Group As String
        Dim Nature As String
        Dim Super_Group As String
        Trans_Summery2 = False

        If Adding = False Then
            OpenConnection()
            SQL = "Delete From SUMMERY_Saving Where Transaction_Type ='PURCHASE' and S_No = ?"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("S_No", Trim(lbl_serial.Text))
            Cmd.ExecuteReader()
        End If

        OpenConnection()
        SQL = "Select Account_Group,Super_Group From Account_Creation wHere Account_No = '" & QuoteHandler(Trim(cmb_customer.Text)) & "'"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            Acc_Group = Reader.Item("Account_Group") & ""
            Super_Group = Reader.Item("Super_Group") & ""
        Else
            MsgBox("Check Account Group....", MsgBoxStyle.Critical, "Financial Accounting (Enterprise Edition)")
            Exit Function
        End If

        i = 1

        i = 2
        For j = 1 To Grid2.Rows - 2
            i = i + 1
            Nature = Grid2.get_TextMatrix(j, 4)
            If Grid2.get_TextMatrix(j, 4) = "Subtractive" Then
                Continue For
            End If
        Next

        Return True
' Reached only through On Error; the error text is shown with its number as the caption and False
' is returned.
ErrHandler:
        MsgBox(Err.Description, MsgBoxStyle.Critical, CStr(Err.Number))
        Exit Function
    End Function
    ''' <summary>
    ''' Rewrites the ledger postings for the voucher: the customer account gets lbl_total times
    ''' Conv_Rate, the Purchase account gets the negated net value from Get_SaleValue, and each
    ''' non-subtractive tax line gets its negated amount under Duties &amp; Taxes. For example, with
    ''' amount 1000, a subtractive line of 50, an additive tax of 180, a total of 1130 and Conv_Rate
    ''' 1, the postings are +1130, -950 and -180, which sum to zero. It returns False when the
    ''' customer account is missing or an error is raised.
    ''' </summary>
    Private Function Trans_Summery() As Boolean
        Dim i As Integer
        Dim j As Int32
        On Error GoTo ErrHandler
        Dim Acc_Group As String
        Dim Nature As String
        Dim Super_Group As String
        Dim Account_Under As String
        Trans_Summery = False
        OpenConnection()
        ' When editing an existing voucher, its previous PURCHASE rows are deleted first so saving
        ' again does not add a second set.
        If Adding = False Then
            SQL = "Delete From SUMMERY_Record Where Transaction_Type ='PURCHASE' and ID = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
        End If

        SQL = "Select Account_Group,Super_Group,Under From Account_Creation wHere Account_No = '" & QuoteHandler(Trim(cmb_customer.Text)) & "'"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            Acc_Group = Reader.Item("Account_Group") & ""
            Super_Group = Reader.Item("Super_Group") & ""
            Account_Under = Reader.Item("Under") & ""


            ' A customer whose account group is Purchase is posted under Bank Accounts with super
            ' group "3" and under "12" instead of its own group.
            If Acc_Group = "Purchase" Then
                Acc_Group = "Bank Accounts"
                Super_Group = "3"
                Account_Under = "12"
            End If
        Else
            MsgBox("Check Account Group....", MsgBoxStyle.Critical, "Financial Accounting (Enterprise Edition)")
            Exit Function
        End If

        Summery_Saving(lbl_serial.Text, dtp_Date.Value.Date, cmb_customer.Text, Me.txt_customer_name.Text, Me.cmb_Sale_Type.Text, Me.txt_voucher_no.Text, "PURCHASE", Val(lbl_total.Text) * Conv_Rate, Acc_Group, Super_Group, Account_Under, txt_narration.Text)

        Summery_Saving(lbl_serial.Text, dtp_Date.Value.Date, cmb_customer.Text, Me.txt_customer_name.Text, Me.cmb_Sale_Type.Text, Me.txt_voucher_no.Text, "PURCHASE", -Get_SaleValue() * Conv_Rate, "Purchase", "9", "11", txt_narration.Text)

        For j = 1 To Grid2.Rows - 2
            i = i + 1
            Nature = Grid2.get_TextMatrix(j, 4)
            ' Subtractive lines are skipped here because Get_SaleValue has already taken them off
            ' the Purchase posting.
            If Grid2.get_TextMatrix(j, 4) = "Subtractive" Then
                Continue For
            End If
            Summery_Saving(lbl_serial.Text, dtp_Date.Value.Date, Grid2.get_TextMatrix(j, 1), txt_customer_name.Text, cmb_customer.Text, txt_voucher_no.Text, "PURCHASE", -Val(Grid2.get_TextMatrix(j, 5)) * Conv_Rate, "Duties & Taxes", "1", "15", txt_narration.Text)
        Next
        Trans_Summery = True
        Exit Function
ErrHandler:
        MsgBox(Err.Description, MsgBoxStyle.Critical, CStr(Err.Number))
        Exit Function
    End Function
    ''' <summary>
    ''' Starts from the amount label and subtracts column 5 of every line marked Subtractive, so
    ''' 1000 with one subtractive line of 50 gives 950. The loop also reaches the trailing blank
    ''' row, which never matches and subtracts nothing.
    ''' </summary>
    Private Function Get_SaleValue() As Double
        Dim i As Integer
        Get_SaleValue = Val(lbl_amount.Text)
        For i = 1 To Grid2.Rows - 1
            If Grid2.get_TextMatrix(i, 4) = "Subtractive" Then
                Get_SaleValue = Get_SaleValue - Val(Grid2.get_TextMatrix(i, 5))
            End If
        Next
    End Function

    Private Sub cmb_store_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_store.KeyDown
        sendKeyss(e)
    End Sub

    ''' <summary>
    ''' Returns the next voucher number as the largest stored Voucher_No plus one; an empty table
    ''' gives a NULL maximum read as 0, and a failed read leaves the result at 0, so either way the
    ''' first voucher is 1.
    ''' </summary>
    Private Function Get_Max_Voucher_No() As Double

        OpenConnection()
        SQL = "Select Max(Voucher_No) as var1 from Purchase_master"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            Get_Max_Voucher_No = IIf(Reader.IsDBNull(0), 0, Reader.Item("var1"))
        End If
        Return Get_Max_Voucher_No + 1
    End Function


End Class
