' Loads a saved sale order into the form, saves its tax lines, prints the order and adds items by
' barcode scan. Show_Record is reached from Grid3 by double-click or Enter: it reads the master
' row chosen by Grid3's column 7, then fills Grid1 and Grid2 from the detail and tax rows with the
' same S_no, and switches the form from the search list to the edit view. Printing copies the
' on-screen fields, both grids and the first company row into a CRDataSet that Frm_Reporter
' displays. Most methods share the form-level SQL, Cmd, Conn and Reader, so each query builds a
' new Cmd just before it runs.
Imports System.Data.Odbc
Partial Public Class Frm_Sales
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the serial from column 7 of Grid3's current row and uses it as the S_no key for all
    ''' three queries.
    ''' </summary>
    Private Sub Show_Record()
        ' Setting the combo boxes below runs their handlers, which reuse the shared Reader; this
        ' record is read through a reader of its own.
        Dim Reader As OdbcDataReader
        lbl_serial.Text = Grid3.get_TextMatrix(Grid3.Row, 7)
        OpenConnection()
        ' Val turns the label text into a bare numeric literal, so "42" gives "... where S_no =
        ' 42". A non-numeric cell becomes 0.
        SQL = "Select * from Sale_Order_Master where S_no = " & Val(lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' If no master row matches, the header fields keep their previous values. The detail and
        ' tax grids are still reloaded and the form still switches to the edit view.
        If Reader.Read Then
            ' Appending "" turns a DBNull column into an empty string, so a null field clears the
            ' control instead of raising an error.
            cmb_Voucher.Text = Reader("Voucher_Type") & ""
            txt_voucher_no.Text = Reader("Voucher_No") & ""
            txt_customer_name.Text = Reader("Customer_Name") & ""
            cmb_customer.Text = Reader("Customer_Code") & ""
            txt_Address.Text = Reader("Address") & ""
            ' The range is widened before the stored date is assigned. The end of this method may
            ' have pinned Min and Max to an earlier record's date, and a value outside that range
            ' would be rejected.
            dtp_Date.MaxDate = #12/31/9998#
            dtp_Date.MinDate = #1/1/1753#
            dtp_Date.Text = Reader("Delivery_Date") & ""
            dtp_expiration_date.Text = Reader("Expiration_Date") & ""
            cmb_Sale_Type.Text = Reader("Sale_Type") & ""
            txt_narration.Text = Reader("Memo") & ""
            cmb_store.Text = Reader("Store_name") & ""
            Cmb_Currency.Text = Reader("Currency") & ""
            Conv_Rate = Val(Reader("Rate") & "")
            Symbology = Reader("Fontname") & ""
            ' Chk_Delete is True only when the status is exactly "Delivered"; any other text gives
            ' False.
            If Reader("STATUS") = "Delivered" Then Chk_Delete = True Else Chk_Delete = False
            BarteXtSize1 = 0

            ' A stored font name turns the barcode on. Setting txt_voucher_no above already ran
            ' SETBarcode, but with the previous record's Symbology, so it is called again here
            ' with the loaded one and the saved colours are then applied.
            If Symbology <> "" Then
                Isshow = True
                SETBarcode(Symbology, txt_voucher_no, BARLABEL, Me)
                BARLABEL.ForeColor = sET_COLOR_VALUE(Reader("Forcol") & "")
                BARLABEL.BackColor = sET_COLOR_VALUE(Reader("bAKcol") & "")
            Else
                Symbology = ""
                Isshow = False
            End If
        End If

        OpenConnection()
        SQL = "Select * from Sale_Order_Details where S_no = " & Val(lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' Setting Rows to 1 and then 2 drops every old line and leaves one blank row under the
        ' header. Each record adds a row, so n items give n + 2 rows with the last one blank. For
        ' example, two items fill rows 1 and 2, and row 3 stays empty.
        Grid1.Rows = 1
        Grid1.Rows = 2
        Dim Counter As Integer = 1
        Do While Reader.Read
            Grid1.Rows = Grid1.Rows + 1
            Grid1.set_TextMatrix(Counter, 0, Counter)
            Grid1.set_TextMatrix(Counter, 1, Reader("Item_Code") & "")
            Grid1.set_TextMatrix(Counter, 2, Reader("Item_Name") & "")
            ' "#.00" gives no leading zero, so 5 shows as "5.00" and 0 as ".00". Column 4 is not
            ' filled from the stored row.
            Grid1.set_TextMatrix(Counter, 3, Format(Val(Reader("Qty") & ""), "#.00"))
            Grid1.set_TextMatrix(Counter, 5, Format(Val(Reader("Rate") & ""), Currformat))
            Grid1.set_TextMatrix(Counter, 6, Format(Val(Reader("Amount") & ""), Currformat))
            Counter = Counter + 1
        Loop
        ' Tax lines use the same reset-and-append pattern, which keeps the blank last row that
        ' Save_Tax_Detail relies on.
        OpenConnection()
        SQL = "Select * From Sale_Tax_Details where S_no =" & Val(lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Counter = 1
        Grid2.Rows = 1
        Grid2.Rows = 2
        Do While Reader.Read
            Grid2.Rows = Grid2.Rows + 1
            Grid2.set_TextMatrix(Counter, 0, Counter)
            Grid2.set_TextMatrix(Counter, 1, Reader("Tax_Name") & "")
            Grid2.set_TextMatrix(Counter, 2, Format(Val(Reader("Rate") & ""), Currformat))
            Grid2.set_TextMatrix(Counter, 3, Reader("Percentage") & "")
            Grid2.set_TextMatrix(Counter, 4, Reader("Nature") & "")
            Grid2.set_TextMatrix(Counter, 5, Format(Val(Reader("Amt") & ""), Currformat))
            Grid2.set_TextMatrix(Counter, 6, Reader("ByRate") & "")
            Counter = Counter + 1
        Loop
        ' Show_Qty_Amount is called only after both grids are loaded, so it sees the record's
        ' lines and not the previous ones.
        Show_Qty_Amount()
        GroupBox3.Visible = False
        GroupBox4.Visible = True
        Grid3.Visible = False
        GroupBox2.Enabled = True
        GroupBox1.Enabled = True
        button_setting(4)
        Adding = False
        ' When Check_Freez returns False for the loaded date, Min and Max are both set to that
        ' date, so the picker cannot move. Otherwise the full range is restored.
        If Not Check_Freez(dtp_Date.Value.Date) Then
            dtp_Date.MaxDate = dtp_Date.Value.Date
            dtp_Date.MinDate = dtp_Date.Value.Date
        Else
            dtp_Date.MaxDate = #12/31/9998#
            dtp_Date.MinDate = #1/1/1753#
        End If
        cmb_Voucher.Focus()
    End Sub

    ''' <summary>
    ''' Hides the result grid and returns focus to the search input that matches Filter (1 to 5).
    ''' Any other value leaves focus where it is.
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
        Call Show_Record()

    End Sub

    Private Sub Grid3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid3.Enter

    End Sub

    Private Sub Grid3_KeyDownEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent) Handles Grid3.KeyDownEvent
        ' Key code 13 is Enter, so Enter on Grid3 opens the current row just as a double-click
        ' does.
        If e.keyCode = 13 Then Call Show_Record()

    End Sub
    ''' <summary>
    ''' Replaces the stored tax lines for the current S_no by deleting them all and inserting one
    ''' row per filled Grid2 line. The loop stops at Rows - 2 because the last grid row is the blank
    ''' entry row, so Rows = 4 writes rows 1 and 2.
    ''' </summary>
    Private Sub Save_Tax_Detail()
        OpenConnection()
        SQL = "Delete from Sale_Tax_Details where S_No = " & Val(lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.ExecuteNonQuery()
        For i As Integer = 1 To Grid2.Rows - 2
            ' Text columns pass through QuoteHandler and are quoted. Numeric columns pass through
            ' Val, so an empty or non-numeric cell is stored as 0.
            SQL = "Insert into Sale_Tax_Details(S_no,Tax_Name,Rate,Percentage,Nature,Amt,ByRate) values (" & Val(lbl_serial.Text) & ",'" & QuoteHandler(Grid2.get_TextMatrix(i, 1)) & "'," & Val(Grid2.get_TextMatrix(i, 2)) & ",'" & QuoteHandler(Grid2.get_TextMatrix(i, 3)) & "','" & QuoteHandler(Grid2.get_TextMatrix(i, 4)) & "'," & Val(Grid2.get_TextMatrix(i, 5)) & "," & Val(Grid2.get_TextMatrix(i, 6)) & ")"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteNonQuery()
        Next
    End Sub

    Private Sub cmb_Sale_Type_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_Sale_Type.KeyDown
        ' Key handling for this combo is passed on to the shared sendKeyss routine, as for the
        ' store and currency combos.
        sendKeyss(e)

    End Sub

    Private Sub Cmd_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Print.Click
        ' While Cmd_Save is still enabled, the user is warned and may go back to save. Answering
        ' No moves focus to Save and prints nothing.
        If Cmd_Save.Enabled = True Then
            If MsgBox("You have not saved the records yet." & vbCrLf & "Do you want to continue print anyway?", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.No Then
                Cmd_Save.Focus()
                Exit Sub
            End If
        End If
        ' The rights check comes after the warning, so a user without right 5 can still see the
        ' prompt but gets no report.
        If Not User_Rights(5) Then Exit Sub
        Dim ComapnyName As String = ""
        Dim CompanyID As String = ""
        Dim CompanyAdd As String = ""
        Dim CompanyPhoneFax As String = ""
        Crpt_Form = Me.Name
        OpenConnection()
        SQL = "Select * from Company_Creation"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' Only the first Company_Creation row is read. With no rows, the company name and address
        ' stay empty.
        If Reader.Read Then
            ComapnyName = Reader("Company_Name") & ""
            CompanyID = Reader("Company_id") & ""
            ' The address parts are joined with single spaces and the ends are trimmed. An empty
            ' middle part still leaves a double space inside, for example when Street2 is blank.
            CompanyAdd = Trim(Reader("Street") & "" & " " & Reader("Street2") & "" & " " & Reader("City") & "" & " " & Reader("Zip_Code") & " " & Reader("State") & "" & " " & Reader("Country"))
        End If
        ' The barcode text reaches the report only when the label is visible; otherwise BARSTRING
        ' is empty.
        If BARLABEL.Visible = True Then BARSTRING = BARLABEL.Text Else BARSTRING = ""
        Dim MyDataSet As New CRDataSet
        ' FillDataSet_new copies the header fields, totals and both grids into MyDataSet. That one
        ' dataset then backs all three of the reporter's binding sources, and the reporter is
        ' shown modally over this form.
        FillDataSet_new(txt_voucher_no.Text, cmb_customer.Text, txt_customer_name.Text, txt_Address.Text, cmb_Sale_Type.Text, dtp_Date.Value.Date, cmb_store.Text, ComapnyName, lbl_qty.Text, CompanyAdd, lbl_amount.Text, txt_narration.Text, Grid1, MyDataSet, Grid2, lbl_total.Text, "Sale Order", Cmb_Currency.Text, BARLABEL.Font.Name)
        Frm_Reporter.MainTableBindingSource.DataSource = MyDataSet
        Frm_Reporter.DetailTableBindingSource.DataSource = MyDataSet
        Frm_Reporter.DataTable1BindingSource.DataSource = MyDataSet
        Frm_Reporter.ShowDialog(Me)
    End Sub

    Private Sub txt_grid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_grid.TextChanged

    End Sub

    Private Sub cmb_store_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_store.KeyDown
        sendKeyss(e)
    End Sub
    Private Sub cmb_store_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_store.SelectedIndexChanged
        
    End Sub

    ''' <summary>
    ''' Returns one more than the highest stored Voucher_no. On an empty table MAX yields NULL,
    ''' which is read as 0, so the result is 1; a maximum of 57 gives 58.
    ''' </summary>
    Private Function Get_Max_Voucher_No() As Double
        OpenConnection()
        SQL = "Select Max(Voucher_no) as var1 from Sale_Order_Master"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Dim BillNo As Double
        If Reader.Read Then BillNo = IIf(Reader.IsDBNull(0), 0, Reader("var1"))
        BillNo = BillNo + 1
        Return BillNo
    End Function

    Private Sub txt_voucher_no_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_voucher_no.KeyPress
        ' MaxLength is set again on every keypress, to 10 for CODE11 and 15 otherwise, so it
        ' follows the current Symbology.
        If Symbology = "CODE11" Then
            txt_voucher_no.MaxLength = 10
        Else


            txt_voucher_no.MaxLength = 15
        End If

        ' Only digits and backspace get through; any other key is marked handled and dropped.
        If e.KeyChar = "1" Or e.KeyChar = "2" Or e.KeyChar = "3" Or e.KeyChar = "4" Or e.KeyChar = "5" Or e.KeyChar = "6" Or e.KeyChar = "7" Or e.KeyChar = "8" Or e.KeyChar = "9" Or e.KeyChar = "0" Or e.KeyChar = vbBack Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txt_voucher_no_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_voucher_no.LostFocus
        
    End Sub

    Private Sub txt_voucher_no_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_voucher_no.TextChanged
        ' Redraws the barcode on every change, so BARLABEL follows the voucher number as it is
        ' typed or loaded.
        SETBarcode(Symbology, txt_voucher_no, BARLABEL, Me)

    End Sub

    Private Sub CMD_READ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CMD_READ.Click

        ' A blank or whitespace-only entry is ignored without a message.
        If Trim(txt_barread.Text) = "" Then Exit Sub
        OpenConnection()
        SQL = "sELECT * FROM iTEM_cREATION WHERE BARCODE_VALUE   = ?"
        Cmd = New OdbcCommand(SQL, Conn)
        ' ODBC placeholders are positional "?" markers, so the name given here only labels the
        ' parameter and the trimmed text fills the single marker.
        Cmd.Parameters.AddWithValue("BARCODE_VALUE", Trim(txt_barread.Text))
        Reader = Cmd.ExecuteReader

        If Reader.Read Then
            ' The item goes into Grid1's last row, which is kept blank, with quantity 1 and amount
            ' equal to the sale price.
            Grid1.set_TextMatrix(Grid1.Rows - 1, 0, Grid1.Rows - 1)
            Grid1.set_TextMatrix(Grid1.Rows - 1, 2, Reader("Item_Name") & "")
            Grid1.set_TextMatrix(Grid1.Rows - 1, 1, Reader("Item_Code") & "")
            Grid1.set_TextMatrix(Grid1.Rows - 1, 5, Format(Val(Reader("sale_Price") & ""), Currformat))
            Grid1.set_TextMatrix(Grid1.Rows - 1, 3, 1)
            Grid1.set_TextMatrix(Grid1.Rows - 1, 6, Format(Val(Reader("sale_Price") & ""), Currformat))
            ' Adding a row restores the blank last row, so the next scan lands below this one.
            ' Totals are then recomputed.
            Grid1.Rows = Grid1.Rows + 1
            Call Show_Qty_Amount()
            Grand_Total()
            ' Selecting the text lets the next scan overwrite the code that was just read.
            txt_barread.SelectAll()
        Else
            MsgBox("Record not found.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_barread.Focus()
        End If

    End Sub

    Private Sub Frm_Sales_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LocationChanged

    End Sub

    Private Sub Frm_Sales_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LostFocus

    End Sub

    Private Sub Frm_Sales_MaximizedBoundsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MaximizedBoundsChanged

    End Sub

    Private Sub Frm_Sales_MaximumSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MaximumSizeChanged

    End Sub

    Private Sub Frm_Sales_MdiChildActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MdiChildActivate

    End Sub

    Private Sub Frm_Sales_MenuComplete(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MenuComplete

    End Sub

    Private Sub Frm_Sales_MenuStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MenuStart

    End Sub

    Private Sub Frm_Sales_MinimumSizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MinimumSizeChanged

    End Sub

    Private Sub Frm_Sales_MouseCaptureChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseCaptureChanged

    End Sub

    Private Sub Frm_Sales_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick

    End Sub

    Private Sub Frm_Sales_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDoubleClick

    End Sub

    Private Sub Frm_Sales_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown

    End Sub

    Private Sub Frm_Sales_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter

    End Sub

    Private Sub Frm_Sales_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseHover

    End Sub

    Private Sub Frm_Sales_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave

    End Sub

    Private Sub Frm_Sales_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove

    End Sub

    Private Sub Frm_Sales_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp

    End Sub

    Private Sub Frm_Sales_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel

    End Sub

    Private Sub Frm_Sales_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move

    End Sub

    Private Sub Frm_Sales_PaddingChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.PaddingChanged

    End Sub

    Private Sub Frm_Sales_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint

    End Sub

    Private Sub Frm_Sales_ParentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ParentChanged

    End Sub

    Private Sub Frm_Sales_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles Me.PreviewKeyDown

    End Sub

    Private Sub Frm_Sales_QueryAccessibilityHelp(ByVal sender As Object, ByVal e As System.Windows.Forms.QueryAccessibilityHelpEventArgs) Handles Me.QueryAccessibilityHelp

    End Sub

    Private Sub Frm_Sales_QueryContinueDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.QueryContinueDragEventArgs) Handles Me.QueryContinueDrag

    End Sub

    Private Sub Frm_Sales_RegionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RegionChanged

    End Sub

    Private Sub Frm_Sales_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

    End Sub

    Private Sub Frm_Sales_ResizeBegin(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeBegin

    End Sub

    Private Sub Frm_Sales_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd

    End Sub

    Private Sub Frm_Sales_RightToLeftChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RightToLeftChanged

    End Sub

    Private Sub Frm_Sales_RightToLeftLayoutChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RightToLeftLayoutChanged

    End Sub

    Private Sub Frm_Sales_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles Me.Scroll

    End Sub

    Private Sub Frm_Sales_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

    End Sub

    Private Sub Frm_Sales_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged

    End Sub

    Private Sub Frm_Sales_StyleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.StyleChanged

    End Sub

    Private Sub Frm_Sales_SystemColorsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SystemColorsChanged

    End Sub

    Private Sub Frm_Sales_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.TextChanged

    End Sub

    Private Sub Frm_Sales_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Validated

    End Sub

    Private Sub Frm_Sales_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Validating

    End Sub

    Private Sub Frm_Sales_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged

    End Sub

    ''' <summary>
    ''' Selecting everything on focus means a new scan replaces the old code instead of being
    ''' appended to it.
    ''' </summary>
    Private Sub txt_barread_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_barread.GotFocus
        txt_barread.SelectAll()

    End Sub

    Private Sub txt_barread_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_barread.KeyDown
        ' Enter runs the same lookup as the Read button and passes the button as sender.
        If e.KeyCode = Keys.Enter Then CMD_READ_Click(CMD_READ, e)

    End Sub

    Private Sub txt_barread_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_barread.KeyPress

    End Sub

    Private Sub txt_barread_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_barread.TextChanged

    End Sub

    ''' <summary>
    ''' The result does not depend on Curr1. It is the Rate of the first Currency_Relation row, 1
    ''' when the table has no rows, and 0 when that Rate is null or not numeric.
    ''' </summary>
    Public Function Get_Currency_Rate(ByRef Curr1 As String) As Double
        Dim Rate As Double = 1
        SQL = "Select * from Currency_Relation"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then Rate = Val(Reader("Rate") & "")
        Return Rate
    End Function

    Private Sub Cmb_Currency_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Cmb_Currency.KeyDown
        sendKeyss(e)
    End Sub
End Class
