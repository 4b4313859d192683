' Loads, prints and posts production vouchers, in which the items in Grid1 are added to stock and
' the items in Grid2 are taken out of it. Show_Record takes the serial from the chosen Grid3 row
' and reads Production_Master, Production_Details and Production_Consumed into the header
' controls, Grid1 and Grid2. Each grid keeps a header row 0 and a blank entry row at the end, so
' the save, print and stock loops run from 1 to Rows - 2. Go_For_Stock and Save_Tax_Detail first
' delete the rows stored for the current serial and then insert them again from the grids. Grid
' columns 3, 5 and 6 hold quantity, rate and amount.
Imports System.Data.Odbc
Partial Public Class Frm_Production
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Show_Record sets this to False after loading a saved voucher; while it is False,
    ''' Trans_Summery112 deletes the PRODUCTION summary rows for that serial before it continues.
    ''' </summary>
    Dim Adding As Boolean
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt_shipping As System.Windows.Forms.TextBox

    Private Sub Show_Record()
        Dim x As String = ""
        ' Column 6 of the chosen Grid3 row holds the serial. Every query below uses it through
        ' Val, so a cell that is not numeric gives serial 0.
        lbl_serial.Text = Grid3.get_TextMatrix(Grid3.Row, 6)
        Call OpenConnection()
        SQL = "Select * from Production_Master where S_no = " & Val(lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read() Then
            cmb_Voucher.Text = "" & Reader("Voucher_Type") & ""
            txt_voucher_no.Text = "" & Reader("Voucher_No") & ""
            txt_customer_name.Text = "" & Reader("Customer_Name") & ""
            cmb_customer.Text = "" & Reader("Store_Name") & ""
            txt_Address.Text = "" & Reader("Address") & ""
            ' Widen the picker's range before the stored date is set, because an earlier load may
            ' have fixed both limits to one day, and a date outside the range would be rejected.
            dtp_Date.MaxDate = #12/31/9998#
            dtp_Date.MinDate = #1/1/1753#
            dtp_Date.Text = "" & Reader("Dated") & ""
            dtp_expiration_date.Text = "" & Reader("Expiration_Date") & ""
            cmb_Sale_Type.Text = "" & Reader("Sale_Type") & ""
            txt_narration.Text = "" & Reader("Memo") & ""
            Symbology = "" & Reader("Fontname") & ""
            cmb_currency.Text = "" & Reader("Currency") & ""
            ' Go_For_Stock multiplies each line amount by this rate when it posts to Stock_Record.
            Conv_Rate = Val("" & Reader("Rate") & "")
            Call BARCODE_PROPERTIES(x)
            BARLABEL.ForeColor = sET_COLOR_VALUE("" & Reader("Forcol") & "")
            BARLABEL.BackColor = sET_COLOR_VALUE("" & Reader("bAKcol") & "")
        End If
        ' If x is still empty after BARCODE_PROPERTIES, the barcode settings come from
        ' OPEN_BARVALUE and BFONT. A non-empty OPEN_BARVALUE ties the barcode label to the voucher
        ' number and limits its length to BarteXtSize1; otherwise Isshow is set to False.
        If x = "" Then
            If OPEN_BARVALUE() <> "" Then
                Call BARCODE_PROPERTIES(BFONT)
                Symbology = BFONT
                Call SETBarcode(Symbology, txt_voucher_no, BARLABEL, Me)
                txt_voucher_no.MaxLength = BarteXtSize1
                BARLABEL.ForeColor = BarFOR
                BARLABEL.BackColor = BarBac
                Isshow = True
            Else
                Isshow = False
            End If
        Else
            Symbology = ""
            Isshow = True
        End If
        Call OpenConnection()
        SQL = "Select * from Production_Details where S_no = " & Val(lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' Setting Rows to 1 and then 2 clears the old lines and leaves the header plus one blank
        ' row. Each record read adds a row, so the blank row stays last: 3 records give Rows = 5,
        ' with data in rows 1 to 3.
        Grid1.Rows = 1
        Grid1.Rows = 2
        Dim Row As Integer = 1
        While Reader.Read
            Grid1.Rows = Grid1.Rows + 1
            ' Column 0 gets the line number, counting from 1. Column 4 is not filled.
            Grid1.set_TextMatrix(Row, 0, Row)
            Grid1.set_TextMatrix(Row, 1, "" & Reader("Item_Code") & "")
            Grid1.set_TextMatrix(Row, 2, "" & Reader("Item_Name") & "")
            ' The format "#.00" drops the leading zero, so 0.5 shows as ".50" and 0 shows as
            ' ".00".
            Grid1.set_TextMatrix(Row, 3, Format(Val("" & Reader("Qty") & ""), "#.00"))
            Grid1.set_TextMatrix(Row, 5, Format(Val("" & Reader("Rate") & ""), Currformat))
            Grid1.set_TextMatrix(Row, 6, Format(Val("" & Reader("Amount") & ""), Currformat))
            Row = Row + 1
        End While
        Call OpenConnection()
        SQL = "Select * From Production_Consumed where S_no =" & Val(lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Row = 1
        Grid2.Rows = 1
        Grid2.Rows = 2
        While Reader.Read
            Grid2.Rows = Grid2.Rows + 1
            Grid2.set_TextMatrix(Row, 0, Row)
            Grid2.set_TextMatrix(Row, 1, "" & Reader("Item_Code") & "")
            Grid2.set_TextMatrix(Row, 2, "" & Reader("Item_Name") & "")
            Grid2.set_TextMatrix(Row, 3, Format(Val("" & Reader("Qty") & ""), "#.00"))
            Grid2.set_TextMatrix(Row, 5, Format(Val("" & Reader("Rate") & ""), Currformat))
            Grid2.set_TextMatrix(Row, 6, Format(Val("" & Reader("Amount") & ""), Currformat))
            Row = Row + 1
        End While
        Call Show_Qty_Amount()
        Call Show_Qty_Amount1()
        GroupBox3.Visible = False
        GroupBox4.Visible = True
        Grid3.Visible = False
        GroupBox2.Enabled = True
        GroupBox1.Enabled = True
        Call button_setting(4)
        Adding = False
        ' When Check_Freez returns False for the voucher date, both limits are set to that date,
        ' so the date cannot be changed. Otherwise the full range is set again.
        If Check_Freez(dtp_Date.Value.Date) = False Then
            dtp_Date.MaxDate = dtp_Date.Value.Date
            dtp_Date.MinDate = dtp_Date.Value.Date
        Else
            dtp_Date.MaxDate = #12/31/9998#
            dtp_Date.MinDate = #1/1/1753#
        End If
        cmb_Voucher.Focus()

    End Sub
    Private Sub cmd_back_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmd_back.Click
        Grid3.Visible = False
        cmd_back.Visible = False
        ' Filter decides which search input gets focus back once Grid3 is hidden. Any other value
        ' leaves the focus where it is.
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
        Show_Record()
    End Sub

    Private Sub Grid3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grid3.Enter
    End Sub

    Private Sub Grid3_KeyDownEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent) Handles Grid3.KeyDownEvent
        ' Key code 13 (Enter) opens the highlighted row, the same as a double-click.
        If e.keyCode = 13 Then
            Call Show_Record()
        End If
    End Sub
    ''' <summary>
    ''' Rewrites the consumed lines. It deletes all Production_Consumed rows for the serial and
    ''' inserts one row per Grid2 data row, with id set to the grid row index so the line order is
    ''' kept. Text goes through QuoteHandler, and blank numbers become 0 through Val.
    ''' </summary>
    Private Sub Save_Tax_Detail()
        Call OpenConnection()
        SQL = "Delete From Production_Consumed where S_No = " & Val(lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.ExecuteReader()
        ' Stopping at Rows - 2 leaves out the blank entry row.
        For i As Integer = 1 To Grid2.Rows - 2
            SQL = "Insert into Production_Consumed(S_no,Item_COde,Item_Name,Qty,Rate,Amount,id) values (" & Val(lbl_serial.Text) & ", '" & QuoteHandler(Grid2.get_TextMatrix(i, 1)) & "', '" & QuoteHandler(Grid2.get_TextMatrix(i, 2)) & "'," & Val(Grid2.get_TextMatrix(i, 3)) & "," & Val(Grid2.get_TextMatrix(i, 5)) & "," & Val(Grid2.get_TextMatrix(i, 6)) & "," & i & ")"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
        Next
    End Sub

    Private Sub cmb_Sale_Type_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles cmb_Sale_Type.KeyDown
        sendKeyss(e)
    End Sub
    ''' <summary>
    ''' Returns True only when cmb_customer matches an Account_No in Account_Creation and no runtime
    ''' error occurs. An unknown account shows a message and returns False, and any error jumps to
    ''' L, shows the error and returns False. For a saved voucher, the delete on SUMMERY_Saving runs
    ''' even if the account check fails afterwards.
    ''' </summary>
    Private Function Trans_Summery112() As Boolean
        On Error GoTo L
        Dim i As Integer
        Dim Found As String
        Dim Super_Group As String
        Dim rec_no As Integer

        Trans_Summery112 = False
        If Adding = False Then
            Call OpenConnection()
            SQL = "Delete From SUMMERY_Saving Where Transaction_Type ='PRODUCTION' and S_No = '" & QuoteHandler(Trim(lbl_serial.Text)) & "'"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
        End If
        Call OpenConnection()
        SQL = "Select Account_Group,Super_Group From Account_Creation wHere Account_No = '" & QuoteHandler(Trim(cmb_customer.Text)) & "'"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read() Then
            Found = "" & Reader("Account_Group") & ""
            Super_Group = "" & Reader("Super_Group") & ""
        Else
            MsgBox("Check Account Group....", MsgBoxStyle.Critical, "Financial Accounting (Enterprise Edition)")
            Exit Function
        End If
        ' When the loop ends, i equals the number of Grid2 data rows plus 2; for example, 3
        ' consumed lines give 5.
        i = 1
        i = 2
        For rec_no = 1 To Grid2.Rows - 2
            i = i + 1
        Next
        Trans_Summery112 = True
        Exit Function
L:      MsgBox(Err.Description, MsgBoxStyle.Critical, CStr(Err.Number))
    End Function
    Private Sub Cmd_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Print.Click
        ' While Cmd_Save is enabled, the user is asked before printing and can go back to the Save
        ' button.
        If Cmd_Save.Enabled = True Then
            If MsgBox("You have not saved the records yet." & vbCrLf & "Do you want to continue print anyway?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.No Then
                Cmd_Save.Focus()
                Exit Sub
            End If
        End If
        ' Printing needs User_Rights(5) to be True; otherwise the method returns without a
        ' message.
        If User_Rights(5) = False Then
            Exit Sub
        End If
        Dim BarCode_Color As String
        Dim CompanyName As String = ""
        Dim CompanyAddress As String = ""
        Dim CompanyId As String = ""
        Dim CompanyTelNo As String = ""
        ' Six 3-digit values, background RGB first and then foreground RGB. White on black gives
        ' "255255255000000000", because "#000" pads 0 to "000".
        BarCode_Color = Format(BARLABEL.BackColor.R, "#000") & Format(BARLABEL.BackColor.G, "#000") & Format(BARLABEL.BackColor.B, "#000") & Format(BARLABEL.ForeColor.R, "#000") & Format(BARLABEL.ForeColor.G, "#000") & Format(BARLABEL.ForeColor.B, "#000")
        Dim x As String = ""
        Crpt_Form = Me.Name
        Call OpenConnection()
        SQL = "Select * from Company_Creation"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' Only the first Company_Creation row is used. The address parts are joined with spaces
        ' and trimmed, and CompanyTelNo stays empty.
        If Reader.Read() Then
            CompanyName = "" & Reader("Company_Name") & ""
            CompanyId = "" & Reader("Company_id") & ""
            CompanyAddress = "" & Reader("Street") & ""
            CompanyAddress = Trim(CompanyAddress & " " & Reader("Street2") & "" & " " & Reader("City") & "" & " " & Reader("Zip_Code") & "" & " " & Reader("State") & "" & " " & Reader("Country") & "")
        End If
        ' When the label is hidden, its font is set to 1 point and BARSTRING is empty, so the
        ' consumed-line rows carry an empty barcode text.
        If BARLABEL.Visible = False Then
            BARLABEL.Font = New Font("verdana", 1)
        End If
        Dim DS1 As New CRDataSet
        Dim DS As New CRDataSet
        If BARLABEL.Visible = True Then BARSTRING = BARLABEL.Text Else BARSTRING = ""
        DS.EnforceConstraints = False
        ' Adds one header row. Amount and total have the currency appended, txt_shipping supplies
        ' the consumed-quantity total, and the company name and address are each passed twice.
        DS.MainTable.AddMainTableRow(1, txt_voucher_no.Text, cmb_customer.Text, dtp_Date.Value.Date, CompanyTelNo, lbl_qty.Text, lbl_amount.Text & " " & cmb_currency.Text, txt_shipping.Text, lbl_total.Text & " " & cmb_currency.Text, CompanyName, CompanyAddress, CompanyName, CompanyAddress, Label7.Text, cmb_currency.Text)
        For rows As Integer = 1 To Grid1.Rows - 2
            ' Column 6 (amount) is passed in two argument positions.
            DS.DetailTable.AddDetailTableRow(rows, Grid1.get_TextMatrix(rows, 1), Grid1.get_TextMatrix(rows, 2), Grid1.get_TextMatrix(rows, 3), Grid1.get_TextMatrix(rows, 5), Grid1.get_TextMatrix(rows, 6), Grid1.get_TextMatrix(rows, 6), "", "", "", "", "", "")
        Next
        For rows As Integer = 1 To Grid2.Rows - 2
            ' Every consumed line also carries the barcode font size, colour string, text and font
            ' name.
            DS.DataTable1.AddDataTable1Row(rows, Grid2.get_TextMatrix(rows, 1), Grid2.get_TextMatrix(rows, 2), Grid2.get_TextMatrix(rows, 3), Grid2.get_TextMatrix(rows, 5), Grid2.get_TextMatrix(rows, 6), Grid2.get_TextMatrix(rows, 6), "", "", "", "", "", BARLABEL.Font.Size, BarCode_Color, BARSTRING, BARLABEL.Font.Name)
        Next
        Frm_Reporter.MainTableBindingSource.DataSource = DS
        Frm_Reporter.DetailTableBindingSource.DataSource = DS
        Frm_Reporter.DataTable1BindingSource.DataSource = DS
        ' The report opens modally with this form as owner, so this method returns only after the
        ' report is closed.
        Frm_Reporter.ShowDialog(Me)
    End Sub
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        ' The blank entry row, the last row, cannot be removed. After a removal, the lines are
        ' renumbered, the totals are recalculated and the cursor moves back to the blank row.
        If Grid2.Row = Grid2.Rows - 1 Then
            Exit Sub
        End If
        Grid2.RemoveItem(Grid2.Row)
        For i As Integer = 1 To Grid2.Rows - 2
            Grid2.set_TextMatrix(i, 0, i)
        Next
        Call Show_Qty_Amount1()
        Grid2.Row = Grid2.Rows - 1
        Grid2.Focus()
    End Sub

    Private Sub Grid1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grid1.Enter
    End Sub

    Private Sub Grid2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grid2.Enter
    End Sub
    Private Sub Qty_multi_Rate1()
        ' The current line's amount is quantity times rate, formatted with Currformat; for
        ' example, 2.5 × 40 gives 100.
        Grid2.set_TextMatrix(Grid2.Row, 6, Format(Val(Grid2.get_TextMatrix(Grid2.Row, 3)) * Val(Grid2.get_TextMatrix(Grid2.Row, 5)), Currformat))
    End Sub
    Private Sub Show_Qty_Amount1()
        Dim GADTOL As Double
        ' The quantity total is a Double, so fractional quantities are kept in the running sum.
        ' The loop runs to Rows - 1 and takes in the blank entry row, whose empty cells
        ' add 0.
        Dim GTQT As Double
        For ROW As Integer = 1 To Grid2.Rows - 1
            GADTOL = GADTOL + Val(Grid2.get_TextMatrix(ROW, 6))
            GTQT = GTQT + Val(Grid2.get_TextMatrix(ROW, 3))
        Next
        lbl_total.Text = Format(GADTOL, Currformat)
        ' The consumed-quantity total goes into txt_shipping, which Cmd_Print_Click prints in the
        ' header.
        txt_shipping.Text = GTQT
    End Sub
    ''' <summary>
    ''' Returns the highest voucher number plus 1. An empty table or a null maximum counts as 0, so
    ''' the first voucher is 1; a maximum of 41 gives 42.
    ''' </summary>
    Private Function Get_Max_Voucher_No() As Double
        Call OpenConnection()
        SQL = "Select Max(Voucher_no) as var1 from Production_Master"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read() Then
            Get_Max_Voucher_No = IIf(Reader.IsDBNull(0), 0, Reader.Item("var1"))
        End If
        Get_Max_Voucher_No = Get_Max_Voucher_No + 1
    End Function
    ''' <summary>
    ''' Replaces this serial's PRODUCTION rows in Stock_Record. Grid1 lines are stored with positive
    ''' quantity and amount, and Grid2 lines with both negated. Amounts are multiplied by Conv_Rate,
    ''' while the rate is stored as entered. With Conv_Rate 2, a line with quantity 4 and amount 40
    ''' is stored as 4/80 from Grid1 or -4/-80 from Grid2.
    ''' </summary>
    Private Sub Go_For_Stock()
        Call OpenConnection()
        SQL = "Delete * from Stock_Record where Transaction = 'PRODUCTION' and S_No  = " & Val(lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.ExecuteReader()
        For i As Integer = 1 To Grid1.Rows - 2
            ' The date is written as a #MM/dd/yyyy# literal; the backslash keeps a literal slash
            ' whatever the culture settings.
            SQL = "Insert into Stock_Record(S_No,Store_Name,Dated,Item_Code,Item_Description,Qty,Rate,Amount,Transaction) values (" & Val(lbl_serial.Text) & ",'" & QuoteHandler(cmb_customer.Text) & "',#" & Format(dtp_Date.Value.Date, "MM\/dd\/yyyy") & "#,'" & QuoteHandler(Grid1.get_TextMatrix(i, 1)) & "','" & QuoteHandler(Grid1.get_TextMatrix(i, 2)) & "'," & Val(Grid1.get_TextMatrix(i, 3)) & "," & Val(Grid1.get_TextMatrix(i, 5)) & "," & Val(Grid1.get_TextMatrix(i, 6)) * Conv_Rate & ",'PRODUCTION')"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
        Next
        For i As Integer = 1 To Grid2.Rows - 2
            ' The sign is applied before the multiplication by Conv_Rate, and the product is the
            ' same either way.
            SQL = "Insert into Stock_Record(S_No,Store_Name,Dated,Item_Code,Item_Description,Qty,Rate,Amount,Transaction) values (" & Val(lbl_serial.Text) & ",'" & QuoteHandler(cmb_customer.Text) & "',#" & Format(dtp_Date.Value.Date, "MM\/dd\/yyyy") & "#,'" & QuoteHandler(Grid2.get_TextMatrix(i, 1)) & "','" & QuoteHandler(Grid2.get_TextMatrix(i, 2)) & "'," & -Val(Grid2.get_TextMatrix(i, 3)) & "," & Val(Grid2.get_TextMatrix(i, 5)) & "," & -Val(Grid2.get_TextMatrix(i, 6)) * Conv_Rate & ",'PRODUCTION')"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
        Next
    End Sub
End Class
