' Lets the user find stock-in vouchers through one of five filters, list the matches and open one
' for editing or deletion. Each search button stores a code in the shared Filter field and calls
' Display_Records, which builds the matching query and fills Grid3 with one row per voucher line.
' Double-clicking a Grid3 row, or pressing Enter on it, calls Show_Record, which loads that
' voucher's master row, item lines and tax lines into the editing controls using the serial number
' kept in a hidden grid column. The shared SQL, Cmd, Reader and Conn fields are reused by every
' query, so each method must finish reading before the next query replaces Reader.
Imports System.Data.Odbc
Partial Public Class Frm_stock_in
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the query from Filter and fills Grid3 from it; every query joins master and details
    ''' on the serial number, so a voucher with three item lines shows as three grid rows.
    ''' </summary>
    Private Sub Display_Records()
        On Error GoTo LABEL
        Dim I As Integer
        ' Resets Grid3 to its header row only, so the results of a previous search are cleared
        ' before the new rows are added.
        Grid3.Rows = 1
        I = 1
        ' A Filter value outside 1 to 5 leaves SQL holding whatever the last query was, so callers
        ' must set Filter first.
        Select Case Filter
            Case 1
                ' Val reads the leading number of the text and gives 0 for non-numeric input, e.g.
                ' "12abc" becomes 12 and "" becomes 0.
                SQL = "select a.*,b.* from Stock_in_Master as a,Stock_in_Details as b where a.S_no =b.s_no and a.voucher_no = " & Val(Rpt_voucher.Text) & ""
            Case 2
                ' The # delimiters form Access-style date literals, and the escaped slashes keep
                ' the format as MM/dd/yyyy whatever the system date separator is; both ends of
                ' BETWEEN are inclusive.
                SQL = "Select A.*,B.* from Stock_in_Master as A,Stock_in_Details as B where A.S_No = b.S_No and A.Delivery_Date between #" & Format(dtp1.Value.Date, "MM\/dd\/yyyy") & "# and #" & Format(DTP2.Value.Date, "MM\/dd\/yyyy") & "#"
            Case 3
                ' Item filter combines an exact item code with a delivery date range from the
                ' second pair of pickers; QuoteHandler is applied to the typed code before it is
                ' embedded in quotes.
                SQL = "Select A.*,B.* from Stock_in_Master as A,Stock_in_Details as B where A.S_No = b.S_No and B.Item_Code = '" & QuoteHandler(Trim(TextBox1.Text)) & "' and A.Delivery_Date between #" & Format(DateTimePicker4.Value.Date, "MM\/dd\/yyyy") & "# and #" & Format(DateTimePicker3.Value.Date, "MM\/dd\/yyyy") & "# "
            Case 4
                SQL = "Select A.*,B.* from Stock_in_Master as A,Stock_in_Details As B where A.s_no = B.S_no and Customer_Code = '" & QuoteHandler(Trim(TextBox2.Text)) & "'"
            Case 5
                ' Inclusive amount range on the master total; blank boxes become 0, so leaving
                ' both empty matches only vouchers whose total is exactly 0.
                SQL = "Select A.*,B.* from Stock_in_Master As A,Stock_in_Details as B where A.S_no = B.S_no and A.Total_amount >= " & Val(txt_amt_from.Text) & " and A.Total_amount <= " & Val(txt_amt_to.Text) & ""
        End Select
        OpenConnection()
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Grid3.Rows = 1
        While Reader.Read
            With Grid3
                ' Adds one row before writing row I, so after n records Rows is n + 1 and row 0
                ' stays the header.
                .Rows = .Rows + 1
                .set_TextMatrix(I, 0, I)
                ' Appending "" turns a database null into an empty string before it reaches the
                ' grid cell.
                .set_TextMatrix(I, 1, Reader!Voucher_No & "")
                .set_TextMatrix(I, 2, Reader!Receive_From & "")
                .set_TextMatrix(I, 3, Reader!Receive_To & "")
                .set_TextMatrix(I, 4, Reader!Item_Code & "")
                .set_TextMatrix(I, 5, Reader!Item_Name & "")
                .set_TextMatrix(I, 7, Reader!QTY & "")
                .set_TextMatrix(I, 8, Reader!Amount & "")
                ' Column 6 holds the serial number; Grid3_Setting gives it zero width, and
                ' Show_Record reads it back to load the voucher.
                .set_TextMatrix(I, 6, Reader!S_no & "")
                .set_TextMatrix(I, 9, Reader!Memo & "")
                I = I + 1
            End With
        End While
        ' Rows still equal to 1 means the loop added nothing, so the message is shown; otherwise
        ' the Back button and grid are revealed.
        If Grid3.Rows = 1 AndAlso Reader.Read = False Then
            MsgBox("No Records Found.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
        Else
            cmd_back.Visible = True
            Grid3.Visible = True
            Grid3.Focus()
        End If
        Exit Sub
' Any runtime error in the query or grid filling lands here and is shown with the error number as
' the message box title.
LABEL:
        MsgBox(Err.Description, MsgBoxStyle.Information, Err.Number)
    End Sub

    Private Sub txt_narration_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_narration.KeyDown
        ' Tab or Enter in the narration box moves focus straight to the Save button.
        If e.KeyCode = Keys.Tab Or e.KeyCode = Keys.Enter Then
            Cmd_Save.Focus()
        End If
    End Sub

    Private Sub txt_narration_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_narration.TextChanged

    End Sub

    Private Sub dtp1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtp1.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub dtp1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp1.ValueChanged

    End Sub

    Private Sub DTP2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DTP2.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub DTP2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTP2.ValueChanged

    End Sub

    Private Sub Label20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label20.Click

    End Sub

    Private Sub Label18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label18.Click

    End Sub

    ''' <summary>
    ''' GroupBox4 holds the filter choices; each filter button hides it and shows its own input
    ''' panel, and the matching Back button reverses this.
    ''' </summary>
    Private Sub cmd_orderno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_orderno.Click
        GroupBox4.Visible = False
        GroupBox5.Visible = True
        Rpt_voucher.Focus()
    End Sub

    Private Sub cmd_datewise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_datewise.Click
        GroupBox4.Visible = False
        GroupBox6.Visible = True
        dtp1.Focus()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        GroupBox4.Visible = True
        GroupBox5.Visible = False
        cmd_orderno.Focus()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        GroupBox4.Visible = True
        GroupBox6.Visible = False
        cmd_orderno.Focus()
    End Sub

    ''' <summary>
    ''' Although named Button1_Click, this handles cmd_amount and opens the amount range panel.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_amount.Click
        GroupBox4.Visible = False
        GroupBox7.Visible = True
        txt_amt_from.Focus()
    End Sub

    Private Sub cmd_customer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_customer.Click
        GroupBox4.Visible = False
        GroupBox8.Visible = True
        TextBox2.Focus()
    End Sub


    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        GroupBox4.Visible = True
        GroupBox8.Visible = False
        cmd_orderno.Focus()
    End Sub

    Private Sub Cmd_item_wise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_item_wise.Click
        GroupBox4.Visible = False
        GroupBox9.Visible = True
        TextBox1.Focus()
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        GroupBox4.Visible = True
        GroupBox9.Visible = False
        cmd_orderno.Focus()
    End Sub

    ''' <summary>
    ''' Returns to the filter choices from the amount panel and puts focus back on the amount button
    ''' rather than the voucher number button.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        GroupBox4.Visible = True
        GroupBox7.Visible = False
        cmd_amount.Focus()
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub TextBox1_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub DateTimePicker4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePicker4.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub DateTimePicker4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker4.ValueChanged

    End Sub

    Private Sub DateTimePicker3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePicker3.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub DateTimePicker3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker3.ValueChanged

    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub

    Private Sub DateTimePicker2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePicker2.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub DateTimePicker2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker2.ValueChanged

    End Sub

    Private Sub DateTimePicker1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DateTimePicker1.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DateTimePicker1.ValueChanged

    End Sub

    Private Sub txt_amt_from_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_amt_from.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_amt_from_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_amt_from.KeyPress
        ' Every key pressed in the lower amount box is passed to Check_Numeric together with the
        ' box itself.
        Check_Numeric(txt_amt_from, e)
    End Sub

    Private Sub txt_amt_from_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_amt_from.TextChanged

    End Sub

    Private Sub txt_amt_to_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_amt_to.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_amt_to_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_amt_to.KeyPress
        Check_Numeric(txt_amt_to, e)
    End Sub

    Private Sub txt_amt_to_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_amt_to.TextChanged

    End Sub

    ''' <summary>
    ''' Prepares Grid3 with ten columns and a header row; widths are in twips as MSFlexGrid expects.
    ''' </summary>
    Private Sub Grid3_Setting()
        With Grid3
            .Rows = 2
            .Cols = 10
            Call .set_TextMatrix(0, 0, "S.No.")
            Call .set_ColWidth(0, 600)
            Call .set_TextMatrix(0, 1, "Voucher Number")
            Call .set_ColWidth(1, 2000)
            Call .set_TextMatrix(0, 2, "Receive From")
            Call .set_ColWidth(2, 2000)
            Call .set_TextMatrix(0, 3, "Receive To")
            Call .set_ColWidth(3, 2000)
            Call .set_TextMatrix(0, 4, "Item Code")
            Call .set_ColWidth(4, 2000)
            Call .set_TextMatrix(0, 5, "Item Description")
            Call .set_ColWidth(5, 2500)
            .set_TextMatrix(0, 7, "Qty")
            .set_ColWidth(7, 1800)
            Call .set_TextMatrix(0, 8, "Net Amount")
            Call .set_ColWidth(8, 2000)
            Call .set_TextMatrix(0, 6, "ID")
            ' Zero width hides the serial ID column while keeping its value readable by
            ' Show_Record.
            Call .set_ColWidth(6, 0)
            Call .set_TextMatrix(0, 9, "Narration")
            Call .set_ColWidth(9, 2000)
        End With
    End Sub

    Private Sub Rpt_voucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Rpt_voucher.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub Rpt_voucher_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rpt_voucher.TextChanged

    End Sub

    ''' <summary>
    ''' Search buttons of each panel: each sets the Filter code that Display_Records and
    ''' cmd_back_Click switch on, then runs the search.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Filter = 1
        Display_Records()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Filter = 2
        Display_Records()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Filter = 3
        Display_Records()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        Filter = 4
        Display_Records()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Filter = 5
        Display_Records()
    End Sub

    Private Sub Cmd_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_delete.Click
        ' Stops silently when User_Rights(4) returns False.
        If User_Rights(4) = False Then Exit Sub
        ' Check_Freez returning False means the voucher date falls in a frozen period, so deletion
        ' is refused.
        If Check_Freez(dtp_Date.Value.Date) = False Then
            MsgBox("Date has been freeze.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            Exit Sub
        End If
        If MsgBox("Are you sure want to Delete ?", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.Yes Then
            OpenConnection()
            ' Removes the voucher from the master, detail, stock record and tax detail tables, all
            ' keyed on the serial number shown in lbl_serial.
            SQL = "Delete from Stock_in_Master where s_no = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()

            SQL = "Delete From Stock_in_Details where S_No  = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()

            ' Only stock record rows tagged 'STOCK IN' are removed, so rows with the same serial
            ' number under other transaction types are kept.
            SQL = "Delete * from Stock_Record where Transaction = 'STOCK IN' and S_No  = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()

            SQL = "Delete from Stock_in_Tax_Detail where S_No = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()

            ' Calls the Cancel handler directly to reset the form once the rows are gone.
            Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Loads the voucher picked in Grid3 into the editing controls, then switches the form from the
    ''' search view to the edit view.
    ''' </summary>
    Private Sub Show_Record()
        Dim BARSS As String
        BARSS = ""
        lbl_serial.Text = Grid3.get_TextMatrix(Grid3.Row, 6)
        OpenConnection()
        SQL = "Select * from Stock_in_Master where S_no = " & Val(lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader

        Dim I As Integer
        If Reader.Read Then
            cmb_Voucher.Text = Reader!Voucher_Type & ""
            txt_voucher_no.Text = Reader!Voucher_No & ""
            cmb_customer.Text = Reader!Receive_From & ""
            ComboBox1.Text = Reader!Receive_To & ""
            txt_Address.Text = Reader!Address & ""
            ' The date picker range is widened before assigning the stored date, since an earlier
            ' record may have pinned MinDate and MaxDate to a single day and the new date would
            ' fall outside it.
            Me.dtp_Date.MaxDate = #12/31/9998#
            Me.dtp_Date.MinDate = #1/1/1753#
            dtp_Date.Text = Reader!Delivery_Date & ""
            dtp_expiration_date.Text = Reader!Expiration_Date & ""
            cmb_Sale_Type.Text = Reader!Sale_Type & ""
            txt_narration.Text = Reader!Memo & ""
            BARLABEL.Font = New Font("Arial", 0.2F)
            ' Symbology is only reassigned when the master row is found, so with no row it keeps
            ' the value from the previously shown record.
            Symbology = Reader!Fontname & ""
            BARLABEL.ForeColor = sET_COLOR_VALUE(Reader!Forcol & "")
            BARLABEL.BackColor = sET_COLOR_VALUE(Reader!bAKcol & "")
        End If
        ' With no barcode font stored on the voucher, the form falls back to the setting from
        ' OPEN_BARVALUE and its colours; if that is empty too, the barcode label is hidden.
        If Symbology = "" Then
            If OPEN_BARVALUE() <> "" Then
                Symbology = BFONT
                SETBarcode(Symbology, txt_voucher_no, BARLABEL, Me)
                BARLABEL.ForeColor = BarFOR
                BARLABEL.BackColor = BarBac
                BARLABEL.Visible = True
                ISShow = True
            Else
                ISShow = False
                BARLABEL.Visible = False
            End If
        Else
            ' A stored font is used with the colours already read from the record's Forcol and
            ' bAKcol fields.
            SETBarcode(Symbology, txt_voucher_no, BARLABEL, Me)
            ISShow = True
        End If
        OpenConnection()
        SQL = "Select * from Stock_in_Details where S_no = " & Val(lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' Setting Rows to 1 then 2 clears the old lines and leaves one blank row; each record then
        ' adds a row, so a trailing blank row always remains below the last item.
        Grid1.Rows = 1
        Grid1.Rows = 2
        I = 1
        While Reader.Read
            Grid1.Rows = Grid1.Rows + 1
            Grid1.set_TextMatrix(I, 0, I)
            Grid1.set_TextMatrix(I, 1, Reader!Item_Code & "")
            Grid1.set_TextMatrix(I, 2, Reader!Item_Name & "")
            ' "#.00" gives two decimals with no leading zero for values under one, e.g. 5 becomes
            ' "5.00" and 0.5 becomes ".50".
            Grid1.set_TextMatrix(I, 3, Format(Val(Reader!Qty & ""), "#.00"))
            Grid1.set_TextMatrix(I, 5, Format(Val(Reader!Rate & ""), "#.00"))
            Grid1.set_TextMatrix(I, 6, Format(Val(Reader!Amount & ""), "#.00"))
            I = I + 1
        End While
        OpenConnection()
        SQL = "Select * From Stock_in_Tax_Detail where S_no =" & Val(lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        I = 1
        ' Same clear-and-refill pattern as Grid1, leaving one blank row at the bottom of the tax
        ' grid.
        Grid2.Rows = 1
        Grid2.Rows = 2
        While Reader.Read
            Grid2.Rows = Grid2.Rows + 1
            Grid2.set_TextMatrix(I, 0, I)
            Grid2.set_TextMatrix(I, 1, Reader!Tax_Name & "")
            Grid2.set_TextMatrix(I, 2, Format(Val(Reader!Rate & ""), "#.00"))
            Grid2.set_TextMatrix(I, 3, Reader!Percentage & "")
            Grid2.set_TextMatrix(I, 4, Reader!Nature & "")
            Grid2.set_TextMatrix(I, 5, Format(Val(Reader!Amt & ""), "#.00"))
            Grid2.set_TextMatrix(I, 6, Reader!ByRate & "")
            I = I + 1
        End While
        Call Show_Qty_Amount()
        GroupBox3.Visible = False
        GroupBox4.Visible = True
        Grid3.Visible = False
        GroupBox2.Enabled = True
        GroupBox1.Enabled = True
        button_setting(4)
        ' Adding = False marks the form as editing an existing voucher rather than entering a new
        ' one.
        Adding = False
        ' When the voucher's date is frozen, the picker is locked to that single day so the date
        ' cannot be moved; otherwise the full range is restored.
        If Not Check_Freez(Me.dtp_Date.Value.Date) Then
            Me.dtp_Date.MaxDate = Me.dtp_Date.Value.Date
            Me.dtp_Date.MinDate = Me.dtp_Date.Value.Date
        Else
            Me.dtp_Date.MaxDate = #12/31/9998#
            Me.dtp_Date.MinDate = #1/1/1753#
        End If

        cmb_Voucher.Focus()
    End Sub

    Private Sub cmd_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_back.Click
        Grid3.Visible = False
        cmd_back.Visible = False
        ' Returns focus to the first input of whichever filter produced the current grid.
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
        Dim I As Integer


    End Sub

    Private Sub Grid3_DblClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid3.DblClick
        Call Show_Record()
    End Sub

    Private Sub Grid3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid3.Enter

    End Sub

    Private Sub Grid3_KeyDownEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent) Handles Grid3.KeyDownEvent
        ' Enter on a Grid3 row opens it the same way a double-click does.
        If e.keyCode = Keys.Enter Then
            Call Show_Record()
        End If
    End Sub

    ''' <summary>
    ''' Rewrites the voucher's tax lines by deleting all existing rows for the serial number and
    ''' inserting one row per Grid2 line, so removed or edited tax lines are reflected.
    ''' </summary>
    Private Sub Save_Tax_Detail()
        Dim I As Integer
        OpenConnection()
        SQL = "Delete from Stock_in_Tax_Detail where S_No = " & Val(lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.ExecuteReader()

        ' Stops at Rows - 2 to skip the trailing blank row Show_Record leaves; with Rows = 4, rows
        ' 1 and 2 are saved.
        For I = 1 To Grid2.Rows - 2
            ' Text columns go through QuoteHandler inside quotes, numeric columns through Val, so
            ' a non-numeric rate or amount is stored as 0.
            SQL = "Insert into Stock_in_Tax_Detail(S_no,Tax_Name,Rate,Percentage,Nature,Amt,ByRate) values (" & Val(lbl_serial.Text) & ",'" & QuoteHandler(Grid2.get_TextMatrix(I, 1)) & "'," & Val(Grid2.get_TextMatrix(I, 2)) & ",'" & QuoteHandler(Grid2.get_TextMatrix(I, 3)) & "','" & QuoteHandler(Grid2.get_TextMatrix(I, 4)) & "'," & Val(Grid2.get_TextMatrix(I, 5)) & "," & Val(Grid2.get_TextMatrix(I, 6)) & ")"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()

        Next I
    End Sub
    Private Sub cmb_Sale_Type_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_Sale_Type.KeyDown
        sendKeyss(e)
    End Sub
    Private Function Trans_Summery() As Boolean
        On Error GoTo err
        Dim I As Integer
        Dim j As Integer
        Dim Sup_Grp As String
        Dim Acc_Grp As String
        ' The result starts as False and no shown path sets it to True.
        Trans_Summery = False

        If Not Adding Then
            OpenConnection()
        End If
        OpenConnection()


        ' Takes the account group and super group from the next row of the shared Reader; if there
        ' is no row, a warning is shown and the function returns False.
        If Reader.Read Then
            Acc_Grp = Reader.Item("Account_Group") & ""
            Sup_Grp = Reader.Item("Super_Group") & ""
        Else
            MsgBox("Check Account Group....", MsgBoxStyle.Critical, "Financial Accounting (Enterprise Edition)")
            Exit Function
        End If

        I = 1
        I = 2
        For j = 1 To Grid2.Rows - 2
            I = I + 1

        Next j
        Exit Function
' Runtime errors show the description with the error number as the title, and the function returns
' False.
err:
        MsgBox(Err.Description, MsgBoxStyle.Critical, CStr(Err.Number))

    End Function

End Class
