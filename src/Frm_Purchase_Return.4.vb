' Loads, prints and posts purchase return vouchers for this form, using the shared SQL, Cmd,
' Reader and Conn fields, with lbl_serial.Text as the record key. Show_Record fills the header
' controls, the barcode label, the item grid Grid1 and the tax grid Grid2 from three tables keyed
' by serial number, and marks the record as an edit by clearing Adding. The tax grid feeds
' Save_Tax_Detail, Get_SaleValue and Trans_Summery, which rewrite tax rows and summary postings.
' Both grids keep one blank row after the filled ones, so the loops stop at Rows - 2.
Option Strict Off
Option Explicit On 
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Data.Odbc
Imports System.Drawing.Printing
Partial Public Class Frm_Purchase_Return
    Inherits System.Windows.Forms.Form

    Private Sub Show_Record(ByVal VAR_ID As String)
        lbl_serial.Text = VAR_ID
        OpenConnection()
        ' Val turns the serial into a number, so a non-numeric serial queries S_no = 0.
        SQL = "Select * from Purchase_Return_Master where S_no = " & Val(VAR_ID) & ""
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            cmb_Voucher.Text = Reader("Voucher_Type") & ""
            txt_voucher_no.Text = Reader("Voucher_No") & ""
            txt_customer_name.Text = Reader("Customer_Name") & ""
            cmb_customer.Text = Reader("Customer_Code") & ""
            txt_Address.Text = Reader("Address") & ""
            ' The date range is widened before the date is assigned because an earlier record may
            ' have pinned MinDate and MaxDate to one day, and a date outside the range would be
            ' rejected.
            dtp_Date.MaxDate = #12/31/9998#
            dtp_Date.MinDate = #1/1/1753#
            dtp_Date.Text = Reader("Delivery_Date") & ""
            dtp_expiration_date.Text = Reader("Expiration_Date") & ""
            cmb_Sale_Type.Text = Reader("Sale_Type") & ""
            txt_narration.Text = Reader("Memo") & ""
            BARLABEL.Font = New Font("Arial", 0.2)
            cmb_store.Text = Reader("Store_Name") & ""
            Symbology = Reader("Fontname") & ""
            BARLABEL.ForeColor = sET_COLOR_VALUE(Reader("Forcol") & "")
            BARLABEL.BackColor = sET_COLOR_VALUE(Reader("bAKcol") & "")
        End If
        ' With no symbology stored on the record, a non-empty OPEN_BARVALUE result means a default
        ' exists, and its font and colours (BFONT, BarFOR, BarBac) are used; otherwise the barcode
        ' is hidden. Isshow records which case applied.
        If Symbology = "" Then
            If OPEN_BARVALUE() <> "" Then
                Symbology = BFONT
                Call SETBarcode(Symbology, txt_voucher_no, BARLABEL, Me)
                BARLABEL.ForeColor = BarFOR
                BARLABEL.BackColor = BarBac
                BARLABEL.Visible = True
                Isshow = True
            Else
                BARLABEL.Visible = False
                Isshow = False
            End If
        Else
            ' A stored symbology keeps the colours already read from Forcol and bAKcol.
            Call SETBarcode(Symbology, txt_voucher_no, BARLABEL, Me)
            Isshow = True
        End If


        ' The connection is reopened before each query so Reader can be reused for the next table.
        OpenConnection()
        SQL = "Select * from Purchase_Return_Details where S_no = " & Val(VAR_ID) & ""
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' Setting Rows to 1 and then 2 clears the previous record and leaves the header plus one
        ' blank row. Each record then adds a row, so three records give Rows = 5, with rows 1 to 3
        ' filled and row 4 blank.
        Grid1.Rows = 1
        Grid1.Rows = 2
        Dim I As Integer = 1
        Do While Reader.Read
            Grid1.Rows = Grid1.Rows + 1
            ' Column 0 holds the running line number; column 4 of Grid1 is not filled here.
            Grid1.set_TextMatrix(I, 0, I)
            Grid1.set_TextMatrix(I, 1, Reader("Item_Code") & "")
            Grid1.set_TextMatrix(I, 2, Reader("Item_Name") & "")
            Grid1.set_TextMatrix(I, 3, Format(Val(Reader("Qty") & ""), "#.00"))
            Grid1.set_TextMatrix(I, 5, Format(Val(Reader("Rate") & ""), Currformat))
            Grid1.set_TextMatrix(I, 6, Format(Val(Reader("Amount") & ""), Currformat))
            I = I + 1

        Loop


        OpenConnection()
        SQL = "Select * From Purchase_Return_Tax where S_no =" & Val(VAR_ID) & ""
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        I = 1

        Grid2.Rows = 1
        Grid2.Rows = 2

        Do While Reader.Read
            Grid2.Rows = Grid2.Rows + 1
            Grid2.set_TextMatrix(I, 0, I)
            Grid2.set_TextMatrix(I, 1, Reader("Tax_Name") & "")
            Grid2.set_TextMatrix(I, 2, Format(Val(Reader("Rate") & ""), Currformat))
            Grid2.set_TextMatrix(I, 3, Reader("Percentage") & "")
            Grid2.set_TextMatrix(I, 4, Reader("Nature") & "")
            Grid2.set_TextMatrix(I, 5, Format(Val(Reader("Amt") & ""), Currformat))
            Grid2.set_TextMatrix(I, 6, Reader("ByRate") & "")
            I = I + 1

        Loop
        ' This runs after both grids are loaded so it works from the loaded rows.
        Show_Qty_Amount()

        GroupBox3.Visible = False
        GroupBox4.Visible = True
        Grid3.Visible = False
        GroupBox2.Enabled = True
        GroupBox1.Enabled = True
        button_setting(4)
        ' Clearing Adding marks an existing record, so Trans_Summery and Trans_Summery2 delete
        ' their old postings before writing new ones.
        Adding = False
        ' When Check_Freez returns False, the date is pinned to its loaded value so it cannot be
        ' changed; otherwise the full range is restored.
        If Not Check_Freez(dtp_Date.Value.Date) Then
            dtp_Date.MaxDate = dtp_Date.Value.Date
            dtp_Date.MinDate = dtp_Date.Value.Date
        Else
            dtp_Date.MaxDate = #12/31/9998#
            dtp_Date.MinDate = #1/1/1753#
        End If

        cmb_Voucher.Focus()
    End Sub

    Private Sub cmd_back_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_back.Click
        Grid3.Visible = False
        cmd_back.Visible = False
        ' Filter picks which search control gets focus back after the results grid closes; any
        ' other value leaves focus where it is.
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
            Case Else
        End Select
    End Sub

    Private Sub Grid3_DblClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid3.DblClick

        ' Column 6 of the results grid holds the serial number of the voucher to open.
        Show_Record(Grid3.get_TextMatrix(Grid3.Row, 6))

    End Sub

    Private Sub Grid3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid3.Enter

    End Sub

    Private Sub Grid3_KeyDownEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent) Handles Grid3.KeyDownEvent
        ' Key code 13 is Enter, so it opens the highlighted row the same way a double-click does.
        If e.keyCode = 13 Then
            Show_Record(Grid3.get_TextMatrix(Grid3.Row, 6))
        End If
    End Sub

    Private Sub Save_Tax_Detail()
        OpenConnection()
        ' The tax rows are rewritten by deleting them and then inserting the grid contents. An
        ' empty grid leaves no tax rows for this serial.
        SQL = "Delete from Purchase_Return_Tax where S_No = " & Val(lbl_serial.Text) & ""
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Cmd.ExecuteNonQuery()

        Dim I As Integer
        ' Rows - 2 skips both the header row and the trailing blank row.
        For I = 1 To Grid2.Rows - 2
            ' Text columns go through QuoteHandler, and numeric columns go through Val, so a
            ' non-numeric cell is stored as 0.
            SQL = "Insert into Purchase_Return_Tax(S_no,Tax_Name,Rate,Percentage,Nature,Amt,ByRate) " & _
            "values (" & Val(lbl_serial.Text) & ",'" & QuoteHandler(Grid2.get_TextMatrix(I, 1)) & "'," & _
            "" & Val(Grid2.get_TextMatrix(I, 2)) & ",'" & QuoteHandler(Grid2.get_TextMatrix(I, 3)) & "','" & QuoteHandler(Grid2.get_TextMatrix(I, 4)) & "'," & _
            "" & Val(Grid2.get_TextMatrix(I, 5)) & "," & Val(Grid2.get_TextMatrix(I, 6)) & ")"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteNonQuery()
        Next
    End Sub


    Private Sub cmb_Sale_Type_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_Sale_Type.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub cmb_Sale_Type_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_Sale_Type.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Returns True only after removing this voucher's old SUMMERY_Saving rows when editing and
    ''' finding the customer's account group.
    ''' </summary>
    Private Function Trans_Summery2() As Boolean
        Dim tID_DETAIL As Integer
        Dim Account_Group As String
        Dim Super_Group As String
        Dim I As Integer

        Dim ACCS_NO As String
        ' Any runtime error jumps to the handler, which shows the message, and the function
        ' returns the False set just below.
        On Error GoTo ErrHandler
        Trans_Summery2 = False
        If Not Adding Then
            OpenConnection()
            SQL = "Delete From SUMMERY_Saving Where Transaction_Type ='PURCHASE RETURN' and S_No = ?"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("@S_No", Trim(lbl_serial.Text))
            Cmd.ExecuteReader()
        End If

        OpenConnection()
        SQL = "Select Account_Group,Super_Group From Account_Creation wHere Account_No = '" & QuoteHandler(Trim(cmb_customer.Text)) & "'"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            Account_Group = Reader("Account_Group") & ""
            Super_Group = Reader("Super_Group") & ""
        Else
            ' An unknown customer account stops the function with a result of False.
            MsgBox("Check Account Group....", MsgBoxStyle.Critical, "Financial Accounting (Enterprise Edition)")
            Exit Function
        End If

        tID_DETAIL = 1
        For I = 1 To Grid2.Rows - 2
            tID_DETAIL = tID_DETAIL + 1
            ACCS_NO = Grid2.get_TextMatrix(I, 4)
            If Grid2.get_TextMatrix(I, 4) = "Subtractive" Then
            Else

            End If
        Next


        Trans_Summery2 = True
        Exit Function

ErrHandler:
        MsgBox(Err.Description, MsgBoxStyle.Critical, CStr(Err.Number))
    End Function
    Private Sub Cmd_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Print.Click
        ' An enabled Save button is treated as unsaved changes, and answering No returns the user
        ' to Save.
        If Cmd_Save.Enabled Then
            If MsgBox("You have not saved the records yet." & vbNewLine & _
             "Do you want to continue print anyway?", _
             MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Financial Accounting (Enterprise Edition)") _
             = MsgBoxResult.No Then
                Cmd_Save.Focus()
                Exit Sub
            End If
        End If
        If Not User_Rights(5) Then
            Exit Sub
        End If


        Dim Company_Name As String = ""
        Dim Co_ID As String = ""
        Dim address As String = ""
        Dim country As String = ""

        Crpt_Form = Me.Name
        OpenConnection()
        SQL = "Select * from Company_Creation"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            Company_Name = Reader("Company_Name") & ""
            Co_ID = Reader("Company_id") & ""
            country = Reader("Country") & ""
            address = Reader("Street") & ""
            ' All parts, Street and Street2 too, are separated by single spaces and the ends are
            ' trimmed.
            address = Trim(address & " " & Reader("Street2") & "" & " " & Reader("City") & "" & " " & Reader("Zip_Code") & " " & Reader("State") & "" & " " & Reader("Country") & "")
        End If


        Dim objDataSet As New CRDataSet

        ' The barcode text is printed only when the label is visible.
        If BARLABEL.Visible = True Then
            BARSTRING = BARLABEL.Text
        Else
            BARSTRING = ""
        End If

        ' The header fields, both grids, the totals and the barcode font name all go into one
        ' dataset for the report.
        Call FillDataSet_new(txt_voucher_no.Text, cmb_customer.Text, txt_customer_name.Text, txt_Address.Text, cmb_Sale_Type.Text, dtp_Date.Value.Date, _
        cmb_store.Text, Company_Name, lbl_qty.Text, address, lbl_amount.Text, txt_narration.Text, Grid1, objDataSet, Grid2, lbl_total.Text, "Purchase Return", cmb_currency.Text, BARLABEL.Font.Name)
        ' The same dataset feeds all three binding sources, and the report opens as a modal
        ' dialog.
        Frm_Reporter.MainTableBindingSource.DataSource = objDataSet
        Frm_Reporter.DetailTableBindingSource.DataSource = objDataSet
        Frm_Reporter.DataTable1BindingSource.DataSource = objDataSet

        Frm_Reporter.ShowDialog(Me)

    End Sub
    ''' <summary>
    ''' Posts one summary entry for the customer, one for the purchase value and one for each tax
    ''' that is not Subtractive. Returns False if the account is missing or an error occurs.
    ''' </summary>
    Private Function Trans_Summery() As Boolean
        Dim tID_DETAIL As Integer

        Dim Account_Group As String
        Dim Super_Group As String
        Dim Under_Group As String

        Dim I As Integer
        Dim ACCS_NO As String
        On Error GoTo ErrHandler
        Trans_Summery = False
        OpenConnection()
        If Not Adding Then
            ' When an existing voucher is edited, its earlier postings are removed first so that
            ' saving again does not duplicate them.
            SQL = "Delete From SUMMERY_Record Where Transaction_Type ='PURCHASE RETURN' and ID = " & Val(lbl_serial.Text) & ""
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
        End If

        SQL = "Select Account_Group,Super_Group,Under From Account_Creation wHere Account_No = '" & QuoteHandler(Trim(cmb_customer.Text)) & "'"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            Account_Group = Reader("Account_Group") & ""
            Super_Group = Reader("Super_Group") & ""
            Under_Group = Reader("Under") & ""
            ' A customer account in the Purchase group is posted under Bank Accounts with that
            ' group's codes instead.
            If Account_Group = "Purchase" Then
                Account_Group = "Bank Accounts"
                Super_Group = "3"
                Under_Group = "12"
            End If
        Else

            MsgBox("Check Account Group....", MsgBoxStyle.Critical, "Financial Accounting (Enterprise Edition)")

            Exit Function
        End If


        ' The customer side is the negated voucher total times Conv_Rate. For example, a total of
        ' 1000 at rate 1 posts -1000.
        Summery_Saving(lbl_serial.Text, dtp_Date.Value.Date, cmb_customer.Text, txt_customer_name.Text, cmb_Sale_Type.Text, txt_voucher_no.Text, "PURCHASE RETURN", _
        -Val(lbl_total.Text) * Conv_Rate, Account_Group, Super_Group, Under_Group, txt_narration.Text)
        ' The purchase side is the value from Get_SaleValue, converted at the same rate.
        Summery_Saving(lbl_serial.Text, dtp_Date.Value.Date, cmb_customer.Text, txt_customer_name.Text, cmb_Sale_Type.Text, txt_voucher_no.Text, "PURCHASE RETURN", _
        (Get_SaleValue() * Conv_Rate), "Purchase", "9", "21", txt_narration.Text)


        For I = 1 To Grid2.Rows - 2
            tID_DETAIL = tID_DETAIL + 1
            ACCS_NO = Grid2.get_TextMatrix(I, 4)
            ' Subtractive taxes are skipped here because Get_SaleValue has already deducted them
            ' from the purchase line. Every other tax row is posted under Duties & Taxes, with the
            ' tax name as its account.
            If Grid2.get_TextMatrix(I, 4) = "Subtractive" Then
            Else
                Summery_Saving(lbl_serial.Text, dtp_Date.Value.Date, Grid2.get_TextMatrix(I, 1), txt_customer_name.Text, cmb_customer.Text, txt_voucher_no.Text, "PURCHASE RETURN", _
        Val(Grid2.get_TextMatrix(I, 5)) * Conv_Rate, "Duties & Taxes", "1", "15", txt_narration.Text)
            End If
        Next


        Trans_Summery = True
        Exit Function

ErrHandler:
        MsgBox(Err.Description, MsgBoxStyle.Critical, CStr(Err.Number))
    End Function

    ''' <summary>
    ''' Starts from the amount label and subtracts every Subtractive tax. For example, an amount of
    ''' 900 with a 50 subtractive tax gives 850.
    ''' </summary>
    Private Function Get_SaleValue() As Double
        Dim I As Integer
        Dim SALE_AMOUNT As Double
        SALE_AMOUNT = Val(lbl_amount.Text)
        ' This loop includes the trailing blank row, but its empty column 4 never matches, so it
        ' does not change the result.
        For I = 1 To Grid2.Rows - 1
            If Grid2.get_TextMatrix(I, 4) = "Subtractive" Then
                SALE_AMOUNT = SALE_AMOUNT - (Val(Grid2.get_TextMatrix(I, 5)))
            End If
        Next
        Return SALE_AMOUNT
    End Function
    Private Sub cmb_store_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_store.KeyDown
        sendKeyss(e)
    End Sub
    ''' <summary>
    ''' Returns one more than the highest stored voucher number, so a maximum of 41 gives 42. An
    ''' empty table has a null maximum, which is treated as 0 and gives 1.
    ''' </summary>
    Function Get_Max_Voucher_No() As Integer
        OpenConnection()
        SQL = "Select Max(Voucher_no) as var1 from Purchase_Return_Master"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            Get_Max_Voucher_No = IIf(Reader.IsDBNull(0), 0, Reader("var1"))
        End If
        Get_Max_Voucher_No = Get_Max_Voucher_No + 1
    End Function
End Class
