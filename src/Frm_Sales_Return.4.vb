' Loads, prints and posts sales-return vouchers that are stored in three tables keyed by a serial
' number: a master row, item lines and tax lines. Show_Record fills the header controls, the item
' grid Grid1 and the tax grid Grid2 from those tables, sets up the barcode label, and pins the
' date when Check_Freez returns False. Save_Tax_Detail rewrites the tax lines from Grid2, and
' Trans_Summery posts summary rows for the customer, for sales and for each non-subtractive tax
' through Summery_Saving. The database steps share the form-level Conn, Cmd, SQL and Reader.
' Conv_Rate, read with the record, scales every amount that Trans_Summery posts.
Partial Public Class Frm_Sales_Return
    Inherits System.Windows.Forms.Form

#Region "Showing Record"
    Private Sub Show_Record(ByVal lbl_Serial2 As String)
        ' Setting the combo boxes below runs their handlers, which reuse the shared Reader; this
        ' record is read through a reader of its own.
        Dim Reader As Odbc.OdbcDataReader
        Dim Loc_Code As String = ""
        lbl_serial.Text = lbl_Serial2
        OpenConnection()
        ' Val turns the serial into a number, so "12abc" queries serial 12 and text with no
        ' leading digits queries serial 0.
        SQL = "Select * from Sales_Return_master where S_no = " & Val(lbl_Serial2) & ""
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' If no master row matches, the header controls keep the previous record's values, but
        ' both grids below are still reloaded for this serial.
        If Reader.Read Then
            cmb_Voucher.Text = Reader.Item("Voucher_Type") & ""
            txt_voucher_no.Text = Reader.Item("Voucher_No") & ""
            txt_customer_name.Text = Reader.Item("Customer_Name") & ""
            cmb_customer.Text = Reader.Item("Customer_Code") & ""
            txt_Address.Text = Reader.Item("Address") & ""
            ' The range is widened before the stored date is assigned, because an earlier record
            ' may have pinned MinDate and MaxDate to a single day and a date outside that range
            ' could otherwise be rejected.
            dtp_Date.MaxDate = #12/31/9998#
            dtp_Date.MinDate = #1/1/1753#
            dtp_Date.Text = Reader.Item("Delivery_Date") & ""
            dtp_expiration_date.Text = Reader.Item("Expiration_Date") & ""
            cmb_Sale_Type.Text = Reader.Item("Sale_Type") & ""
            txt_narration.Text = Reader.Item("Memo") & ""
            cmb_store.Text = Reader.Item("Store_Name") & ""
            Symbology = Reader.Item("Fontname") & ""
            cmb_currency.Text = Reader.Item("Currency") & ""
            Conv_Rate = Val(Reader.Item("Rate") & "")
            BARLABEL.ForeColor = sET_COLOR_VALUE(Reader.Item("Forcol") & "")
            BARLABEL.BackColor = sET_COLOR_VALUE(Reader.Item("bAKcol") & "")
        End If
        ' An empty Symbology means the record saved no barcode font; the form-level BFONT and its
        ' colours are then used only if OPEN_BARVALUE returns text, and otherwise Isshow is
        ' cleared.
        If Symbology = "" Then
            If OPEN_BARVALUE() <> "" Then
                Symbology = BFONT
                SETBarcode(Symbology, txt_voucher_no, BARLABEL, Me)
                BARCODE_PROPERTIES(BFONT)
                BARLABEL.ForeColor = BarFOR
                BARLABEL.BackColor = BarBac
                Isshow = True
            Else
                Isshow = False
            End If
        Else
            ' A saved font is applied with the colours already read from the record.
            SETBarcode(Symbology, txt_voucher_no, BARLABEL, Me)
            Isshow = True
        End If
        OpenConnection()
        SQL = "Select * from Sales_Return_Details where S_no = " & Val(lbl_Serial2) & ""
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' Setting the grid to one row and then two rows clears old lines and leaves the header
        ' plus one blank row; each read adds a row before it fills row i, so three lines give Rows
        ' = 5, with rows 1 to 3 filled and row 4 blank.
        Grid1.Rows = 1
        Grid1.Rows = 2
        Dim i As Integer
        i = 1
        Do While Reader.Read
            Grid1.Rows = Grid1.Rows + 1
            Grid1.TextMatrix(i, 0) = i
            Grid1.TextMatrix(i, 1) = Reader.Item("Item_Code") & ""
            Grid1.TextMatrix(i, 2) = Reader.Item("Item_Name") & ""
            ' With "#.00", a quantity of 2.5 shows as "2.50" and a quantity of 0 shows as ".00";
            ' column 4 is left empty here.
            Grid1.TextMatrix(i, 3) = Format(Val(Reader.Item("Qty") & ""), "#.00")
            Grid1.TextMatrix(i, 5) = Format(Val(Reader.Item("Rate") & ""), Currformat)
            Grid1.TextMatrix(i, 6) = Format(Val(Reader.Item("Amount") & ""), Currformat)
            i = i + 1
        Loop
        OpenConnection()
        SQL = "Select * From Sales_Return_Tax_Detail where S_no =" & Val(lbl_Serial2) & ""
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' Grid2 follows the same layout as Grid1 and ends in one blank row, which is what the
        ' loops in Save_Tax_Detail and Trans_Summery rely on when they stop at Rows - 2.
        i = 1
        Grid2.Rows = 1
        Grid2.Rows = 2
        Do While Reader.Read
            Grid2.Rows = Grid2.Rows + 1
            Grid2.TextMatrix(i, 0) = i
            Grid2.TextMatrix(i, 1) = Reader.Item("Tax_Name") & ""
            Grid2.TextMatrix(i, 2) = Format(Val(Reader.Item("Rate") & ""), Currformat)
            Grid2.TextMatrix(i, 3) = Reader.Item("Percentage") & ""
            Grid2.TextMatrix(i, 4) = Reader.Item("Nature") & ""
            Grid2.TextMatrix(i, 5) = Format(Val(Reader.Item("Amt") & ""), Currformat)
            Grid2.TextMatrix(i, 6) = Reader.Item("ByRate") & ""
            i = i + 1
        Loop
        GroupBox3.Visible = False
        GroupBox4.Visible = True
        Grid3.Visible = False
        GroupBox2.Enabled = True
        GroupBox1.Enabled = True
        Show_Qty_Amount()
        button_setting(4)
        Adding = False
        ' When Check_Freez returns False, MinDate and MaxDate are both set to the record's date so
        ' it cannot be changed; otherwise the full range is restored.
        If Check_Freez(dtp_Date.Value.Date) = False Then
            dtp_Date.MaxDate = dtp_Date.Value.Date
            dtp_Date.MinDate = dtp_Date.Value.Date
        Else
            dtp_Date.MaxDate = #12/31/9998#
            dtp_Date.MinDate = #1/1/1753#
        End If
        cmb_Voucher.Focus()
    End Sub
    Private Sub cmd_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_back.Click
        Grid3.Visible = False
        cmd_back.Visible = False
        ' Filter decides which search control gets focus back after the result grid is hidden; any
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
        End Select
    End Sub
    Private Sub Grid3_DblClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid3.DblClick
        ' Column 6 of the search grid holds the serial of the selected voucher; pressing Enter
        ' below does the same.
        Show_Record(Grid3.TextMatrix(Grid3.Row, 6))
    End Sub
    Private Sub Grid3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid3.Enter

    End Sub
    Private Sub Grid3_KeyDownEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent) Handles Grid3.KeyDownEvent
        ' Key code 13 is Enter.
        If e.keyCode = 13 Then
            Show_Record(Grid3.TextMatrix(Grid3.Row, 6))
        End If
    End Sub
#End Region

#Region "Saving Of Data"
    Private Sub Save_Tax_Detail()
        OpenConnection()
        ' The delete-then-insert replaces every tax line for this serial, so lines removed from
        ' the grid also disappear from the table; with Rows = 5, rows 1 to 3 are written and the
        ' trailing blank row is skipped.
        SQL = "Delete from Sales_Return_Tax_Detail where S_No = " & Val(lbl_serial.Text) & ""
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Cmd.ExecuteNonQuery()
        Dim i As Integer
        For i = 1 To Grid2.Rows - 2
            ' Text columns pass through QuoteHandler and numeric columns through Val, so a blank
            ' amount is stored as 0.
            SQL = "Insert into Sales_Return_Tax_Detail(S_no" & _
                  ",Tax_Name" & _
                  ",Rate" & _
                  ",Percentage" & _
                  ",Nature" & _
                  ",Amt" & _
                  ",ByRate" & _
                  ") values (" & _
                  "" & Val(lbl_serial.Text) & "" & _
                  ",'" & QuoteHandler(Grid2.TextMatrix(i, 1)) & "'" & _
                  "," & Val(Grid2.TextMatrix(i, 2)) & "" & _
                  ",'" & QuoteHandler(Grid2.TextMatrix(i, 3)) & "'" & _
                  ",'" & QuoteHandler(Grid2.TextMatrix(i, 4)) & "'" & _
                  "," & Val(Grid2.TextMatrix(i, 5)) & "" & _
                  "," & Val(Grid2.TextMatrix(i, 6)) & "" & _
                  ")"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteNonQuery()
        Next
    End Sub
    Private Sub cmb_Sale_Type_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_Sale_Type.KeyDown
        sendKeyss(e)
    End Sub
    ''' <summary>
    ''' Returns True only when the customer code exists in Account_Creation; when an existing
    ''' voucher is being edited (Adding is False), it first deletes this serial's SALE RETURN rows
    ''' from SUMMERY_Saving. Any runtime error jumps to AbortTrans, which shows the message and
    ''' leaves the result False.
    ''' </summary>
    Private Function Trans_Summery2() As Boolean
        On Error GoTo AbortTrans
        Dim i As Integer
        Dim AcGroup As String = ""
        Dim AcNature As String = ""
        Trans_Summery2 = False
        If Adding = False Then
            OpenConnection()
            SQL = "Delete From SUMMERY_Saving Where Transaction_Type ='SALE RETURN' and S_No = ?"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            ' The value binds to the "?" marker by position, not by name, and it is the trimmed
            ' serial text.
            Cmd.Parameters.AddWithValue("@S_No", Trim(lbl_serial.Text))
            Cmd.ExecuteReader()
        End If
        OpenConnection()
        SQL = "Select Account_Group,Super_Group From Account_Creation wHere Account_No = '" & QuoteHandler(Trim(cmb_customer.Text)) & "'"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            AcGroup = Reader.Item("Account_Group") & ""
            AcNature = Reader.Item("Super_Group") & ""
        Else
            MsgBox("Check Account Group....", MsgBoxStyle.Critical, "Financial Accounting (Enterprise Edition)")
            Exit Function
        End If
        i = 1
        Dim Type As String
        For cnt = 1 To Grid2.Rows - 2
            i = i + 1
            Type = Grid2.TextMatrix(cnt, 4)
            If Grid2.TextMatrix(cnt, 4) = "Subtractive" Then
                Continue For
            End If
        Next
        Trans_Summery2 = True
        Exit Function
AbortTrans:
        MsgBox(Err.Description, MsgBoxStyle.Critical, CStr(Err.Number))
    End Function
    Private Sub Cmd_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Print.Click
        Dim cds As CRDataSet
        Dim com_name, com_ID, com_add, country As String

        ' An enabled Save button is taken to mean unsaved changes, and answering No stops the
        ' print.
        If Cmd_Save.Enabled = True Then
            If MsgBox("You have not saved the records yet." & vbCrLf & "Do you want to continue print anyway?", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.No Then
                Cmd_Save.Focus()
                Exit Sub
            End If
        End If

        ' Without right 5, the print ends without any message.
        If User_Rights(5) = False Then
            Exit Sub
        End If
        com_name = ""
        com_ID = ""
        com_add = ""
        country = ""

        Crpt_Form = Me.Name
        OpenConnection()
        SQL = "Select * from Company_Creation"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            com_name = Reader.Item("Company_Name") & ""
            com_ID = Reader.Item("Company_id") & ""
            country = Reader.Item("Country") & ""
            com_add = Reader.Item("Street") & ""
            ' The address parts are joined with single spaces and only the ends are trimmed, so an
            ' empty Street2 leaves a double space inside the address; if no company row exists,
            ' all four values stay empty.
            com_add = Trim(com_add & " " & Reader.Item("Street2") & "" & " " & Reader.Item("City") & "" & " " & Reader.Item("Zip_Code") & " " & Reader.Item("State") & "" & " " & Reader.Item("Country") & "")
        End If
        cds = New CRDataSet
        ' The barcode text goes to the report only while the label is visible.
        If BARLABEL.Visible = True Then
            BARSTRING = BARLABEL.Text
        Else
            BARSTRING = ""
        End If
        FillDataSet_new(txt_voucher_no.Text, cmb_customer.Text, txt_customer_name.Text, txt_Address.Text, _
                        cmb_Sale_Type.Text, dtp_Date.Value.Date, cmb_store.Text, com_name, lbl_qty.Text, _
                        com_add, lbl_amount.Text, txt_narration.Text, Grid1, cds, Grid2, lbl_total.Text, _
                        "SALE RETURN", cmb_currency.Text, BARLABEL.Font.Name)
        ' All three report binding sources point to the same dataset built by FillDataSet_new.
        Frm_Reporter.MainTableBindingSource.DataSource = cds
        Frm_Reporter.DetailTableBindingSource.DataSource = cds
        Frm_Reporter.DataTable1BindingSource.DataSource = cds
        Frm_Reporter.ShowDialog(Me)
    End Sub
    ''' <summary>
    ''' Posts one customer row at the voucher total, one Sales A/c row at minus the sale value, and
    ''' one row at minus the amount for each non-subtractive tax, each multiplied by Conv_Rate. With
    ''' an amount of 100, one additive tax of 5, a total of 105 and a rate of 1, the rows are +105,
    ''' -100 and -5, which sum to 0.
    ''' </summary>
    Private Function Trans_Summery() As Boolean
        On Error GoTo AbortTrans
        Dim i As Integer
        Dim AcGroup As String = ""
        Dim AcNature As String = ""
        Trans_Summery = False
        OpenConnection()
        SQL = "Select Account_Group,Super_Group,Under From Account_Creation wHere Account_No = '" & QuoteHandler(Trim(cmb_customer.Text)) & "'"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Dim Under As String
        If Reader.Read Then
            AcGroup = Reader.Item("Account_Group") & ""
            AcNature = Reader.Item("Super_Group") & ""
            Under = Reader.Item("Under") & ""
            ' A customer account that sits in the Sales A/c group is posted under Bank Accounts
            ' with nature 3 and under 12 instead.
            If AcGroup = "Sales A/c" Then
                AcGroup = "Bank Accounts"
                AcNature = "3"
                Under = "12"
            End If
        Else
            ' Without a matching account the function returns False, posts nothing and keeps the
            ' earlier summary rows.
            MsgBox("Check Account Group....", MsgBoxStyle.Critical, "Financial Accounting (Enterprise Edition)")
            Exit Function
        End If
        ' Old summary rows are deleted only after the account lookup succeeds, and this step
        ' reuses the connection opened above.
        If Adding = False Then
            SQL = "Delete From SUMMERY_Record Where Transaction_Type ='SALE RETURN' and ID = " & Val(lbl_serial.Text) & ""
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
        End If
        Summery_Saving(lbl_serial.Text, dtp_Date.Value.Date, cmb_customer.Text, _
       txt_customer_name.Text, cmb_Sale_Type.Text, txt_voucher_no.Text, "SALE RETURN", Val(lbl_total.Text) * Conv_Rate, _
       AcGroup, AcNature, Under, txt_narration.Text)
        Summery_Saving(lbl_serial.Text, dtp_Date.Value.Date, cmb_customer.Text, _
        txt_customer_name.Text, cmb_Sale_Type.Text, txt_voucher_no.Text, "SALE RETURN", -Get_SaleValue() * Conv_Rate, _
        "Sales A/c", "9", "11", txt_narration.Text)
        Dim Type As String
        For cnt = 1 To Grid2.Rows - 2
            i = i + 1
            Type = Grid2.TextMatrix(cnt, 4)
            ' Subtractive taxes get no row of their own, because Get_SaleValue already takes them
            ' off the sales amount.
            If Grid2.TextMatrix(cnt, 4) = "Subtractive" Then
                Continue For
            End If
            Summery_Saving(lbl_serial.Text, dtp_Date.Value.Date, Grid2.TextMatrix(cnt, 1), _
                txt_customer_name.Text, cmb_customer.Text, txt_voucher_no.Text, "SALE RETURN", -Val(Grid2.TextMatrix(cnt, 5)) * Conv_Rate, _
                "Duties & Taxes", "1", "15", txt_narration.Text)
        Next
        Trans_Summery = True
        Exit Function
AbortTrans:
        MsgBox(Err.Description, MsgBoxStyle.Critical, CStr(Err.Number))
    End Function
    ''' <summary>
    ''' Starts from lbl_amount and subtracts every subtractive tax amount; for example, 200 with a
    ''' subtractive line of 15 gives 185. The loop runs to Rows - 1, so it also reads the trailing
    ''' blank row, whose empty nature leaves the amount unchanged.
    ''' </summary>
    Private Function Get_SaleValue() As Double
        Dim i As Integer
        Dim Amount As Double = Val(lbl_amount.Text)
        For i = 1 To Grid2.Rows - 1
            If Grid2.TextMatrix(i, 4) = "Subtractive" Then
                Amount = Amount - Val(Grid2.TextMatrix(i, 5))
            End If
        Next
        Return Amount
    End Function
#End Region

#Region "Searching Of Data"

    Private Sub cmb_store_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_store.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub cmb_store_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_store.SelectedIndexChanged

    End Sub
#End Region

#Region "Initialization Of Data"

    ''' <summary>
    ''' Returns the highest stored voucher number plus one, so 41 gives 42; an empty table, where
    ''' MAX returns null, gives 1.
    ''' </summary>
    Private Function Get_Max_Voucher_No() As Integer
        OpenConnection()
        SQL = "Select Max(Voucher_No) as var1 from Sales_Return_master"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Dim Ent As Integer
        If Reader.Read Then
            Ent = IIf(Reader.IsDBNull(0), 0, Reader("var1"))
        End If
        Return Ent + 1
    End Function
#End Region

End Class
