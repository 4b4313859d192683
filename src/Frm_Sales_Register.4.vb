' Loads a saved sale by serial number into the header fields and two grids, and writes a sale's
' tax rows, stock movements and ledger summary rows back through SQL built as strings on the
' shared ODBC connection. Show_Record reads Sales_Master, Sales_Details and
' Sales_Register_Tax_Details in turn, calling OpenConnection before each, and reuses the
' form-level SQL and Cmd fields. Save_Tax_Detail and Go_For_Stock delete the rows keyed by the
' serial in lbl_serial before inserting fresh ones, so that label must already hold the right
' serial. Trans_Summery does the same only when editing. Grid3 lists search hits whose column 6
' carries the serial handed to Show_Record.
Imports Microsoft.VisualBasic.Compatibility
Imports System.Data.Odbc
Partial Public Class Frm_Sales_Register
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The valid argument is the serial number; it goes through Val before use, so non-numeric text
    ''' becomes 0 and matches no saved sale.
    ''' </summary>
    Public Sub Show_Record(ByVal valid As String)
        ' Setting the combo boxes below runs their handlers, which reuse the shared Reader; this
        ' record is read through a reader of its own.
        Dim Reader As OdbcDataReader
        Dim Repo As String = ""
        lbl_serial.Text = valid
        Call OpenConnection()
        ' Val keeps the WHERE clause numeric: "12" gives S_no = 12.
        SQL = "Select * from Sales_Master where S_no = " & Val(lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            cmb_Voucher.Text = Reader.Item("Voucher_Type") & ""
            txt_voucher_no.Text = Reader.Item("Voucher_No") & ""
            txt_customer_name.Text = Reader.Item("Customer_Name") & ""
            cmb_customer.Text = Reader.Item("Customer_Code") & ""
            txt_Address.Text = Reader.Item("Address") & ""
            ' The full range is restored before assigning the stored date because an earlier call
            ' may have pinned MaxDate and MinDate to one day, and a date outside that range would
            ' be rejected.
            dtp_Date.MaxDate = #12/31/9998#
            dtp_Date.MinDate = #1/1/1753#
            dtp_Date.Text = Reader.Item("Delivery_Date") & ""
            dtp_expiration_date.Text = Reader.Item("Expiration_Date") & ""
            cmb_Sale_Type.Text = Reader.Item("Sale_Type") & ""
            txt_narration.Text = Reader.Item("Memo") & ""
            cmb_store.Text = Reader.Item("Store_name") & ""
            Symbology = Reader.Item("Fontname") & ""
            CmB_cURRENCY.Text = Reader.Item("Currency") & ""
            ' Conv_Rate is the record's currency rate; Trans_Summery and Go_For_Stock multiply
            ' amounts by it.
            Conv_Rate = Val(Reader.Item("Rate") & "")

            ' Colours are stored as text and turned back into colour values by sET_COLOR_VALUE.
            BARLABEL.ForeColor = sET_COLOR_VALUE(Reader.Item("Forcol") & "")
            BARLABEL.BackColor = sET_COLOR_VALUE(Reader.Item("bAKcol") & "")
        End If

        If Repo = "" Then
            ' When OPEN_BARVALUE returns text, the barcode font and colours come from BFONT,
            ' BarFOR and BarBac rather than from the record. Otherwise Isshow is cleared.
            If OPEN_BARVALUE() <> "" Then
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

        ' The master reader is closed before Reader is pointed at the detail query.
        Reader.Close()
        'Ist grid show
        Call OpenConnection()
        SQL = "Select * from Sales_Details where S_no = " & Val(lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' Setting Rows to 1 and then 2 drops old lines and leaves the header plus one blank row.
        ' Each read adds a row, so the blank row stays last. With 3 detail rows, Rows ends at 5:
        ' rows 1 to 3 filled and row 4 empty.
        Grid1.Rows = 1
        Grid1.Rows = 2
        Dim I As Integer = 1
        While Reader.Read
            Grid1.Rows = Grid1.Rows + 1
            ' Column 0 is the 1-based line number; column 4 is not filled from the table.
            Grid1.set_TextMatrix(I, 0, I)
            Grid1.set_TextMatrix(I, 1, Reader.Item("Item_Code") & "")
            Grid1.set_TextMatrix(I, 2, Reader.Item("Item_Name") & "")
            ' "#.00" shows two decimals, so a quantity of 2.5 appears as "2.50".
            Grid1.set_TextMatrix(I, 3, Format(Val(Reader.Item("Qty") & ""), "#.00"))
            Grid1.set_TextMatrix(I, 5, Format(Val(Reader.Item("Rate") & ""), Currformat))
            Grid1.set_TextMatrix(I, 6, Format(Val(Reader.Item("Amount") & ""), Currformat))
            I = I + 1
        End While
        Reader.Close()

        'Grid 2 show
        Call OpenConnection()
        SQL = "Select * From Sales_Register_Tax_Details where S_no =" & Val(lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' The tax grid is cleared the same way as Grid1, with a blank row kept at the end.
        I = 1
        Grid2.Rows = 1
        Grid2.Rows = 2
        While Reader.Read
            Grid2.Rows = Grid2.Rows + 1
            Grid2.set_TextMatrix(I, 0, I)
            Grid2.set_TextMatrix(I, 1, Reader.Item("Tax_Name") & "")
            Grid2.set_TextMatrix(I, 2, Format(Val(Reader.Item("Rate") & ""), Currformat))
            Grid2.set_TextMatrix(I, 3, Reader.Item("Percentage") & "")
            Grid2.set_TextMatrix(I, 4, Reader.Item("Nature") & "")
            Grid2.set_TextMatrix(I, 5, Format(Val(Reader.Item("Amt") & ""), Currformat))
            Grid2.set_TextMatrix(I, 6, Reader.Item("ByRate") & "")
            I = I + 1
        End While
        ' Hides the search panel and Grid3 and shows the entry panels for the loaded record.
        GroupBox3.Visible = False
        GroupBox4.Visible = True
        Grid3.Visible = False
        GroupBox2.Enabled = True
        GroupBox1.Enabled = True
        Call Show_Qty_Amount()
        Call button_setting(4)
        ' Adding False marks the form as editing an existing sale; Trans_Summery deletes old
        ' summary rows only in this state.
        Adding = False
        ' When Check_Freez returns False, MaxDate and MinDate are both set to the loaded date, so
        ' the date cannot be changed. Otherwise the full range is restored.
        If Check_Freez(dtp_Date.Value.Date) = False Then
            dtp_Date.MaxDate = dtp_Date.Value.Date
            dtp_Date.MinDate = dtp_Date.Value.Date
        Else
            dtp_Date.MaxDate = #12/31/9998#
            dtp_Date.MinDate = #1/1/1753#
        End If
        cmb_Voucher.Focus()
    End Sub

    ''' <summary>
    ''' Returns focus to the search input matching Filter 1 to 5; any other value just hides the
    ''' results grid.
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
        ' Column 6 of the results grid holds the serial number.
        Show_Record(Grid3.get_TextMatrix(Grid3.Row, 6))
    End Sub
    Private Sub Grid3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid3.Enter

    End Sub
    Private Sub Grid3_KeyDownEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent) Handles Grid3.KeyDownEvent
        ' Key code 13 is Enter, which opens the selected row like a double-click.
        If e.keyCode = 13 Then
            Show_Record(Grid3.get_TextMatrix(Grid3.Row, 6))
        End If
    End Sub

    'save Tax deatil 
    Private Sub Save_Tax_Detail()
        Dim I As Integer
        Call OpenConnection()

        ' Old tax rows for this serial are deleted first, so saving again replaces rather than
        ' duplicates them. Each statement runs through ExecuteReader and its result is not read.
        SQL = "Delete from Sales_Register_Tax_Details where S_No = " & Val(lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.ExecuteReader()

        ' Rows - 2 skips header row 0 and the trailing blank row. With Rows = 4, rows 1 and 2 are
        ' saved.
        For I = 1 To Grid2.Rows - 2
            ' Text columns pass through QuoteHandler and numeric columns through Val, so a
            ' non-numeric cell is stored as 0.
            SQL = "Insert into Sales_Register_Tax_Details(S_no,Tax_Name,Rate,Percentage,Nature,Amt,ByRate) values (" & Val(lbl_serial.Text) & ",'" & QuoteHandler(Grid2.get_TextMatrix(I, 1)) & "'," & Val(Grid2.get_TextMatrix(I, 2)) & ",'" & QuoteHandler(Grid2.get_TextMatrix(I, 3)) & "','" & QuoteHandler(Grid2.get_TextMatrix(I, 4)) & "'," & Val(Grid2.get_TextMatrix(I, 5)) & "," & Val(Grid2.get_TextMatrix(I, 6)) & ")"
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
        ' A still-enabled Save button is taken to mean unsaved changes; answering No returns focus
        ' to Save without printing.
        If Cmd_Save.Enabled Then
            If MsgBox("You have not saved the records yet." & vbCrLf & "Do you want to continue print anyway?", vbInformation + vbApplicationModal + vbYesNo, "Financial Accounting (Enterprise Edition)") = vbNo Then
                Cmd_Save.Focus()
                Return
            End If
        End If
        ' Without right 5 the print stops with no message.
        If User_Rights(5) = False Then
            Exit Sub
        End If
        Dim COMPANYNAME As String = ""
        Dim COMPANYNO As String = ""
        Dim ADDRESS As String = ""
        Dim COUNTRY As String = ""

        Crpt_Form = Me.Name
        'COMPANY CREATION
        Call OpenConnection()
        SQL = "Select * from Company_Creation"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            COMPANYNAME = Reader.Item("Company_Name") & ""
            COMPANYNO = Reader.Item("Company_id") & ""
            COUNTRY = Reader.Item("Country") & ""
            ADDRESS = Reader.Item("Street") & ""
            ' Parts are joined with single spaces and only the ends are trimmed, so empty middle
            ' parts leave double spaces.
            ADDRESS = Trim(ADDRESS & " " & Reader.Item("Street2") & "" & " " & Reader.Item("City") & "" & " " & Reader.Item("Zip_Code") & " " & Reader.Item("State") & "" & " " & Reader.Item("Country") & "")
        End If

        'GET DATATABLE 
        Dim DSR As New CRDataSet
        ' The barcode text reaches the report only while the label is visible.
        If BARLABEL.Visible = True Then
            BARSTRING = BARLABEL.Text
        Else
            BARSTRING = ""
        End If
        ' One dataset is filled from the fields and both grids, then bound to all three report
        ' binding sources.
        Call FillDataSet_new(txt_voucher_no.Text, cmb_customer.Text, txt_customer_name.Text, txt_Address.Text, cmb_Sale_Type.Text, dtp_Date.Value.Date, cmb_store.Text, COMPANYNAME, lbl_qty.Text, ADDRESS, lbl_amount.Text, txt_narration.Text, Grid1, DSR, Grid2, lbl_total.Text, "Sale Register", CmB_cURRENCY.Text, BARLABEL.Font.Name)
        Frm_Reporter.MainTableBindingSource.DataSource = DSR
        Frm_Reporter.DetailTableBindingSource.DataSource = DSR
        Frm_Reporter.DataTable1BindingSource.DataSource = DSR
        Frm_Reporter.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Returns the account's credit limit, or 0 when no account matches or the column is empty,
    ''' since Val of "" is 0.
    ''' </summary>
    Function Calculate_Credit_Limit(ByRef PARTYNAME As String) As Double
        Call OpenConnection()
        Dim Credit_amount As Double
        Dim ssql As Object
        ssql = "SELECT CREDIT_LIMIT FROM Account_CREATION WHERE Account_No = '" & QuoteHandler(PARTYNAME) & "' "
        Cmd = New OdbcCommand(ssql, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read() = False Then
            Credit_amount = 0
        Else
            Credit_amount = Val(Reader.Item("CREDIT_LIMIT") & "")
        End If
        Calculate_Credit_Limit = Credit_amount
    End Function
    ''' <summary>
    ''' Posts the sale to SUMMERY_Record: the customer gets minus the total, Sales A/c gets the net
    ''' sale value, and each non-subtractive tax row gets its amount. All are scaled by Conv_Rate.
    ''' With lbl_total 118 and Conv_Rate 2, the customer line is -236. Returns True on success, and
    ''' False if the account is missing or any runtime error jumps to ErrHand.
    ''' </summary>
    Private Function Trans_Summery() As Boolean
        Dim Tax_amount As Integer
        On Error GoTo ErrHand
        Dim Account_Group As String
        Dim Counter As Integer
        Dim Account_code, Account_Super, Account_Under As String
        Dim Rslt As Boolean = False
        Call OpenConnection()

        If Adding = False Then
            SQL = "Delete From SUMMERY_Record Where Transaction_Type ='SALE' and ID = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
        End If
        SQL = "Select Account_Group,Super_Group,Under From Account_Creation wHere Account_No = '" & QuoteHandler(Trim(cmb_customer.Text)) & "'"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            Account_Group = Reader.Item("Account_Group") & ""
            Account_Super = Reader.Item("Super_Group") & ""
            Account_Under = Reader.Item("Under") & ""
            ' A customer account in the Sales A/c group is posted under Bank Accounts with super
            ' group 3 and under 12.
            If Account_Group = "Sales A/c" Then
                Account_Group = "Bank Accounts"
                Account_Super = "3"
                Account_Under = "12"
            End If
        Else
            MsgBox("Check Account Group....", vbCritical, "Financial Accounting (Enterprise Edition)")
            Return Rslt
        End If

        Call Summery_Saving(lbl_serial.Text, dtp_Date.Value.Date, cmb_customer.Text, txt_customer_name.Text, cmb_Sale_Type.Text, txt_voucher_no.Text, "SALE", -Val(lbl_total.Text) * Conv_Rate, Account_Group, Account_Super, Account_Under, txt_narration.Text)
        Call Summery_Saving(lbl_serial.Text, dtp_Date.Value.Date, cmb_customer.Text, txt_customer_name.Text, cmb_Sale_Type.Text, txt_voucher_no.Text, "SALE", Get_SaleValue() * Conv_Rate, "Sales A/c", "9", "11", txt_narration.Text)

        ' Column 4 is the tax nature; Subtractive rows are skipped here because Get_SaleValue
        ' already takes them off the sale value.
        For Counter = 1 To Grid2.Rows - 2
            Tax_amount = Tax_amount + 1
            Account_code = Grid2.get_TextMatrix(Counter, 4)
            If Grid2.get_TextMatrix(Counter, 4) <> "Subtractive" Then
                Call Summery_Saving(lbl_serial.Text, dtp_Date.Value.Date, Grid2.get_TextMatrix(Counter, 1), txt_customer_name.Text, cmb_customer.Text, txt_voucher_no.Text, "SALE", Val(Grid2.get_TextMatrix(Counter, 5)) * Conv_Rate, "Duties & Taxes", "1", "15", txt_narration.Text)
            End If
        Next
        Return True
' Reached only on a runtime error, since the success path returns before this label.
ErrHand:
        MsgBox(Err.Description, vbCritical, Err.Number)
        Return Rslt
    End Function
    Private Sub Grid1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.Enter
    End Sub

    ''' <summary>
    ''' Takes lbl_amount and subtracts every Subtractive tax amount: 500 with one such row of 50
    ''' gives 450. The loop reaches the blank last row, whose empty nature never matches.
    ''' </summary>
    Private Function Get_SaleValue() As Double
        Dim Counter As Integer
        Get_SaleValue = Val(lbl_amount.Text)
        For Counter = 1 To Grid2.Rows - 1
            If Grid2.get_TextMatrix(Counter, 4) = "Subtractive" Then
                Get_SaleValue = Get_SaleValue - Val(Grid2.get_TextMatrix(Counter, 5))
            End If
        Next
    End Function

    Private Sub cmb_store_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_store.KeyDown
        Call sendKeyss(e)
    End Sub
    Private Sub cmb_store_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_store.SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Returns the highest stored voucher number plus one; an empty table yields a NULL maximum,
    ''' read as 0, giving 1.
    ''' </summary>
    Private Function Get_Max_Voucher_No() As Double
        Call OpenConnection()
        SQL = "Select Max(Voucher_No) as var1 from Sales_Master"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            Get_Max_Voucher_No = IIf(Reader.IsDBNull(0) = True, 0, Reader.Item("var1"))
        End If
        Get_Max_Voucher_No = Get_Max_Voucher_No + 1
    End Function
    Private Sub Go_For_Stock()
        Call OpenConnection()
        ' Stock rows for this sale are removed before reinsertion, so re-saving does not double
        ' the movement.
        SQL = "Delete * from Stock_Record where Transaction = 'SALE' and S_No  = " & Val(lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.ExecuteReader()

        'Saving in stock ledger

        Call OpenConnection()
        Dim I As Integer
        ' The loop stops at Rows - 2, skipping the blank last grid row.
        For I = 1 To Grid1.Rows - 2
            ' Quantity and amount are negated to record goods leaving stock; only the amount is
            ' scaled by Conv_Rate. Qty 3, amount 30 and rate 2 store -3 and -60. The "\/" in the
            ' format forces literal slashes inside the #MM/dd/yyyy# date literal.
            SQL = "Insert into Stock_Record(S_No,Store_Name,Dated,Item_Code,Item_Description,Qty,Rate,Amount,Transaction) values (" & Val(lbl_serial.Text) & ",'" & QuoteHandler(cmb_store.Text) & "',#" & Format(dtp_Date.Value.Date, "MM\/dd\/yyyy") & "#,'" & QuoteHandler(Grid1.get_TextMatrix(I, 1)) & "','" & QuoteHandler(Grid1.get_TextMatrix(I, 2)) & "'," & -Val(Grid1.get_TextMatrix(I, 3)) & "," & Val(Grid1.get_TextMatrix(I, 5)) & "," & -Val(Grid1.get_TextMatrix(I, 6)) * Conv_Rate & ",'SALE')"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
        Next
    End Sub

    Private Sub txt_grid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_grid.TextChanged

    End Sub

End Class
