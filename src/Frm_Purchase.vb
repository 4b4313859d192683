' Searches purchase orders by one of five criteria, lists the matching order lines in Grid3, and
' loads a chosen order's header, item lines and tax rows into the editing controls. Each filter
' button sets Filter and calls Display_Records. cmd_back_Click reads Filter again to send focus
' back to the right search box. Double-click or Enter on Grid3 runs Show_Record, which puts the
' order key from hidden column 6 into lbl_serial. Cmd_delete_Click and Save_Tax_Detail both act on
' that key, so a record has to be shown first. Every query reuses the shared SQL, Cmd and Reader
' variables, each one replacing the last.
Imports System.Data.Odbc
Imports Microsoft.VisualBasic
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System
Imports System.Drawing.Text
Imports System.Data.OleDb
Imports System.ComponentModel
Imports Microsoft.Win32
Imports System.Security
Imports System.Security.Permissions
Partial Public Class Frm_Purchase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Show_Record sets this True when a barcode symbology is applied to txt_voucher_no and
    ''' Barlabel, and False when none can be found.
    ''' </summary>
    Dim Isshow As Boolean
    ''' <summary>
    ''' Selects the search in Display_Records: 1 voucher number, 2 delivery date range, 3 item code
    ''' within a delivery date range, 4 customer code, 5 total amount range.
    ''' </summary>
    Dim Filter As Integer
    ''' <summary>
    ''' Loaded by Show_Record from the master row's Rate column; Val turns a missing value into 0.
    ''' </summary>
    Dim Conv_Rate As Double
    ''' <summary>
    ''' True while the shown order's Status is exactly "Delivered"; Cmd_delete_Click refuses to
    ''' delete in that case.
    ''' </summary>
    Dim Chk_Delete As Boolean
    ''' <summary>
    ''' Show_Record sets this False, because the fields then hold an existing order rather than a
    ''' new one.
    ''' </summary>
    Public Adding As Boolean
    Dim Identifier As Integer

    Friend WithEvents cmd_orderno As System.Windows.Forms.Button
    Friend WithEvents cmd_amount As System.Windows.Forms.Button
    Friend WithEvents Rpt_voucher As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents DTP2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtp1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_amt_to As System.Windows.Forms.TextBox
    Friend WithEvents txt_amt_from As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents DateTimePicker3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Search result grid laid out by Grid3_Setting; its hidden column 6 carries each row's S_no
    ''' key for Show_Record.
    ''' </summary>
    Friend WithEvents Grid3 As AxMSFlexGridLib.AxMSFlexGrid
    Friend WithEvents cmd_back As System.Windows.Forms.Button

    ''' <summary>
    ''' Joins master to details on S_no, so an order appears once per detail line; an order with
    ''' three items gives three grid rows that share the same voucher number.
    ''' </summary>
    Private Sub Display_Records()
        On Error GoTo err_
        Grid3.Rows = 1
        Dim frs As Integer = 1
        ' For any Filter value outside 1 to 5, SQL keeps whatever query was built last.
        Select Case Filter
            Case 1
                ' Val reads the leading number of the text, so "12A" searches voucher 12 and "abc"
                ' searches voucher 0.
                SQL = "select a.*,b.* from Purchase_Order_Master as a,Purchase_Order_Details as b where a.S_no =b.s_no and a.voucher_no = " & Val(Rpt_voucher.Text) & ""
            Case 2
                ' The backslash makes the slash literal whatever the culture's date separator is,
                ' and the month comes first inside Access-style # delimiters, so day 5 of month 3
                ' is written 03/05. BETWEEN includes both end dates.
                SQL = "Select A.*,B.* from Purchase_Order_Master as A,Purchase_Order_Details as B where A.S_No = b.S_No and A.Delivery_Date between #" & Format(dtp1.Value.Date, "MM\/dd\/yyyy") & "# and #" & Format(DTP2.Value.Date, "MM\/dd\/yyyy") & "#"
            Case 3
                ' DateTimePicker4 is the start date and DateTimePicker3 the end date, in that
                ' order.
                SQL = "Select A.*,B.* from Purchase_Order_Master as A,Purchase_Order_Details as B where A.S_No = b.S_No and B.Item_Code = '" & QuoteHandler(Trim(TextBox1.Text)) & "' and A.Delivery_Date between #" & Format(DateTimePicker4.Value.Date, "MM\/dd\/yyyy") & "# and #" & Format(DateTimePicker3.Value.Date, "MM\/dd\/yyyy") & "# "
            Case 4
                SQL = "Select A.*,B.* from Purchase_Order_Master as A,Purchase_Order_Details As B where A.s_no = B.S_no and Customer_Code = '" & QuoteHandler(Trim(TextBox2.Text)) & "'"
            Case 5
                ' Both bounds are inclusive; an empty box counts as 0 through Val.
                SQL = "Select A.*,B.* from Purchase_Order_Master As A,Purchase_Order_Details as B where A.S_no = B.S_no and A.Total_amount >= " & Val(txt_amt_from.Text) & " and A.Total_amount <= " & Val(txt_amt_to.Text) & ""
        End Select
        OpenConnection()

        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Grid3.Rows = 1
        ' Each record adds a row before writing into row frs, so that row always exists; after n
        ' records Grid3.Rows is n + 1.
        Do While Reader.Read = True

            With Grid3
                .Rows = .Rows + 1
                ' Serial number shown in column 0, counting from 1.
                .TextMatrix(frs, 0) = frs
                .TextMatrix(frs, 1) = "" & Reader("Voucher_No") & ""
                .TextMatrix(frs, 2) = "" & Reader("Customer_Code") & ""
                .TextMatrix(frs, 3) = "" & Reader("Item_Code") & ""
                .TextMatrix(frs, 4) = "" & Reader("Item_Name") & ""
                .TextMatrix(frs, 5) = "" & Reader("QTY") & ""
                .TextMatrix(frs, 7) = "" & Reader("Amount") & ""
                ' The join key goes into column 6, which Grid3_Setting hides with width 0;
                ' Show_Record reads it back from the selected row.
                .TextMatrix(frs, 6) = "" & Reader("S_no") & ""
                .TextMatrix(frs, 8) = "" & Reader("Status") & ""
            End With
            frs = frs + 1
        Loop
        ' Rows still at 1 means the loop read nothing, so the extra Read also returns False. The
        ' message is shown and the grid stays hidden.
        If Grid3.Rows = 1 Then
            If Reader.Read = False Then
                MsgBox("No Records Found.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                Exit Sub
            End If
        End If
        ' The back button and the grid appear only when there is at least one row.
        cmd_back.Visible = True
        Grid3.Visible = True
        Grid3.Focus()
        Exit Sub
' Any failure in the query or in filling the grid ends here, and the grid may be left partly
' filled. The error number is used as the box title.
err_:
        MsgBox(Err.Description, MsgBoxStyle.Information, Err.Number)
    End Sub

    ''' <summary>
    ''' Tab or Enter in the narration box moves straight to the save button.
    ''' </summary>
    Private Sub txt_narration_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_narration.KeyDown
        If e.KeyCode = Keys.Tab Or e.KeyCode = Keys.Enter Then
            Cmd_Save.Focus()
        Else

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
    ''' Each criterion button hides the GroupBox4 button panel, shows that criterion's input group
    ''' and focuses its first field.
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

    ''' <summary>
    ''' Back button of the voucher group: shows the criterion panel again and focuses the first
    ''' criterion button.
    ''' </summary>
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
    ''' Despite its name, this handles cmd_amount and opens the amount range group.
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

    ''' <summary>
    ''' Back button of the customer group (GroupBox8).
    ''' </summary>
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
    ''' Unlike the other back buttons, this one returns focus to cmd_amount, the button that opened
    ''' the group.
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
    ''' Builds nine columns with headings in row 0. Rows = 2 leaves one blank data row. Widths are
    ''' in twips, as MSFlexGrid uses. The column numbers must match the indexes Display_Records
    ''' writes; column 7 is set before 6 but keeps its own index.
    ''' </summary>
    Private Sub Grid3_Setting()
        With Grid3
            .Rows = 2
            .Cols = 9
            'Set title 
            .TextMatrix(0, 0) = "S.No."
            .ColWidth(0) = 600
            .TextMatrix(0, 1) = "Voucher Number"
            .ColWidth(1) = 2000
            .TextMatrix(0, 2) = "Account Number"
            .ColWidth(2) = 2000
            .TextMatrix(0, 3) = "Item Code"
            .ColWidth(3) = 2000
            .TextMatrix(0, 4) = "Item Description"
            .ColWidth(4) = 3500
            .TextMatrix(0, 5) = "Qty"
            .ColWidth(5) = 2000
            .TextMatrix(0, 7) = "Net Amount"
            .ColWidth(7) = 3000
            .TextMatrix(0, 6) = "ID"
            ' Width 0 hides the ID column while keeping its text readable through TextMatrix.
            .ColWidth(6) = 0
            .TextMatrix(0, 8) = "Status"
            .ColWidth(8) = 1800
        End With
    End Sub

    Private Sub Rpt_voucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Rpt_voucher.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub Rpt_voucher_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rpt_voucher.TextChanged

    End Sub

    ''' <summary>
    ''' Voucher search needs a non-blank entry, because Val of blank text would search voucher 0.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Trim(Rpt_voucher.Text) = "" Then
            MsgBox("Please enter Voucher No.", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
            Rpt_voucher.Focus()
            Exit Sub
        End If
        Filter = 1
        Display_Records()
    End Sub

    ''' <summary>
    ''' The date search runs with whatever range the pickers hold; neither date is checked.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Filter = 2
        Display_Records()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        If Trim(TextBox1.Text) = "" Then
            MsgBox("Please enter Item code.", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
            TextBox1.Focus()
            Exit Sub
        End If
        Filter = 3
        Display_Records()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        If Trim(TextBox2.Text) = "" Then
            MsgBox("Please enter Account Number.", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
            TextBox2.Focus()
            Exit Sub
        End If
        Filter = 4
        Display_Records()
    End Sub

    ''' <summary>
    ''' The amount search is not checked either; empty boxes become 0.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Filter = 5
        Display_Records()
    End Sub

    ''' <summary>
    ''' Checks run in this order: user right 4, the freeze test on the shown order's date (False
    ''' means frozen), user confirmation, then the delivered flag. Master, detail and tax rows for
    ''' the S_no in lbl_serial are then removed. A blank lbl_serial gives Val 0, so rows with s_no 0
    ''' would be the ones deleted.
    ''' </summary>
    Private Sub Cmd_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_delete.Click
        If User_Rights(4) = False Then Exit Sub
        If Check_Freez(dtp_Date.Value.Date) = False Then MsgBox("Date has been freeze.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)") : Exit Sub

        If MsgBox("Are you sure want to Delete ?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.Yes Then

            If Chk_Delete = True Then
                MsgBox("You can’t delete. Order is already delivered.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                Exit Sub
            End If

            OpenConnection()
            SQL = "Delete from Purchase_Order_Master where s_no = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
            ' The order's lines and sundries go with it.
            SQL = "Delete from Purchase_Order_Details where s_no = ?"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("@s_no", Val(lbl_serial.Text))
            Cmd.ExecuteNonQuery()
            SQL = "Delete from Purchase_Tax_Details where s_no = ?"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("@s_no", Val(lbl_serial.Text))
            Cmd.ExecuteNonQuery()

            ' Calls the cancel handler directly so the form is reset after deletion, just as a
            ' click on cancel would.
            Call Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs())
        End If
    End Sub

    ''' <summary>
    ''' Loads the order under Grid3's current row: the header into the text fields, item lines into
    ''' Grid1, tax rows into Grid2. It then switches from the result list back to the edit panels.
    ''' </summary>
    Private Sub Show_Record()

        lbl_serial.Text = Grid3.TextMatrix(Grid3.Row, 6)
        OpenConnection()
        SQL = "Select * from Purchase_Order_Master where S_no = " & Val(lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)

        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            cmb_Voucher.Text = "" & Reader("Voucher_Type") & ""
            txt_voucher_no.Text = "" & Reader("Voucher_No") & ""
            txt_customer_name.Text = "" & Reader("Customer_Name") & ""
            cmb_customer.Text = "" & Reader("Customer_Code") & ""
            txt_Address.Text = "" & Reader("Address") & ""
            ' Widens the picker to the full DateTimePicker range before the date is set, since an
            ' earlier frozen record may have pinned it to a single day. A date outside that range
            ' would raise an error.
            dtp_Date.MaxDate = #12/31/9998#
            dtp_Date.MinDate = #1/1/1753#
            dtp_Date.Text = "" & Reader("Delivery_Date") & ""
            dtp_expiration_date.Text = "" & Reader("Expiration_Date") & ""
            cmb_Sale_Type.Text = "" & Reader("Sale_Type") & ""
            txt_narration.Text = "" & Reader("MEmo") & ""
            cmb_store.Text = "" & Reader("Store_Name") & ""
            Symbology = "" & Reader("Fontname") & ""
            cmb_currency.Text = "" & Reader("Currency") & ""
            Conv_Rate = Val("" & Reader("Rate") & "")
            Barlabel.ForeColor = sET_COLOR_VALUE("" & Reader("Forcol") & "")
            Barlabel.BackColor = sET_COLOR_VALUE("" & Reader("bAKcol") & "")
            ' Any other status, including empty, allows deletion.
            If "" & Reader("STATUS") & "" = "Delivered" Then
                Chk_Delete = True
            Else
                Chk_Delete = False
            End If
        End If
        ' Symbology is not cleared here. If no master row was read, the barcode step uses the
        ' value left by an earlier record.
        If Symbology = "" Then
            ' When the order stores no font, the barcode settings from OPEN_BARVALUE and
            ' BARCODE_PROPERTIES are used; the font comes from BFONT and the colours from BarFOR
            ' and BarBac.
            If OPEN_BARVALUE() <> "" Then
                Call BARCODE_PROPERTIES(BFONT)
                Symbology = BFONT

                SETBarcode(Symbology, txt_voucher_no, Barlabel, Me)

                Barlabel.ForeColor = BarFOR
                Barlabel.BackColor = BarBac
                Isshow = True
            Else
                Isshow = False
            End If
        Else
            SETBarcode(Symbology, txt_voucher_no, Barlabel, Me)
            Isshow = True
        End If

        OpenConnection()
        SQL = "Select * from Purchase_Order_Details where S_no = " & Val(lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)

        Reader = Cmd.ExecuteReader
        ' Setting Rows to 1 and then 2 clears old lines and leaves one blank row. Each read adds a
        ' row, so n lines leave Rows at n + 2 with a blank last row.
        Grid1.Rows = 1
        Grid1.Rows = 2
        Dim Ls As Integer = 1
        Do While Reader.Read = True
            Grid1.Rows = Grid1.Rows + 1
            Grid1.TextMatrix(Ls, 0) = Ls
            Grid1.TextMatrix(Ls, 1) = "" & Reader("Item_Code") & ""
            Grid1.TextMatrix(Ls, 2) = "" & Reader("Item_Name") & ""
            ' The "#.00" format drops a leading zero, so 5 shows as "5.00" and 0 as ".00".
            Grid1.TextMatrix(Ls, 3) = Format(Val("" & Reader("Qty") & ""), "#.00")
            ' Column 4 is not filled from the stored line.
            Grid1.TextMatrix(Ls, 5) = Format(Val("" & Reader("Rate") & ""), Currformat)
            Grid1.TextMatrix(Ls, 6) = Format(Val("" & Reader("Amount") & ""), Currformat)

            Ls = Ls + 1
        Loop

        OpenConnection()
        SQL = "Select * From Purchase_Tax_Details where S_no =" & Val(lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)

        Reader = Cmd.ExecuteReader
        Ls = 1
        ' Same clearing pattern as Grid1. Save_Tax_Detail relies on the trailing blank row by
        ' stopping at Rows - 2.
        Grid2.Rows = 1
        Grid2.Rows = 2
        Do While Reader.Read = True
            Grid2.Rows = Grid2.Rows + 1
            Grid2.TextMatrix(Ls, 0) = Ls
            Grid2.TextMatrix(Ls, 1) = "" & Reader("Tax_Name") & ""
            Grid2.TextMatrix(Ls, 2) = Format(Val("" & Reader("Rate") & ""), Currformat)
            Grid2.TextMatrix(Ls, 3) = "" & Reader("Percentage") & ""
            Grid2.TextMatrix(Ls, 4) = "" & Reader("Nature") & ""
            Grid2.TextMatrix(Ls, 5) = Format(Val("" & Reader("Amt") & ""), Currformat)
            Grid2.TextMatrix(Ls, 6) = Val("" & Reader("ByRate") & "")
            Ls = Ls + 1
        Loop
        ' Called only once both grids are filled.
        Call Show_Qty_Amount()

        ' Hides the result list and search panel and enables the edit groups for the loaded order.
        GroupBox3.Visible = False
        GroupBox4.Visible = True
        Grid3.Visible = False
        GroupBox2.Enabled = True
        GroupBox1.Enabled = True
        Call button_setting(4)
        Adding = False
        ' For a frozen date the picker is pinned to the record's own date so it cannot change;
        ' otherwise the full range is opened again.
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
    ''' Hides the results and returns focus to the input of the search that produced them, chosen by
    ''' Filter.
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

    ''' <summary>
    ''' Enter on the result grid opens the highlighted order, just as a double-click does.
    ''' </summary>
    Private Sub Grid3_KeyDownEvent(ByVal sender As System.Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent) Handles Grid3.KeyDownEvent
        If e.keyCode = Keys.Enter Then
            Call Show_Record()
        End If
    End Sub

    ''' <summary>
    ''' Replaces the order's tax rows: deletes every row for lbl_serial's S_no, then inserts Grid2
    ''' rows 1 to Rows - 2, skipping the trailing blank row. With Rows = 4, rows 1 and 2 are
    ''' inserted; with Rows = 2 nothing is inserted and the order is left with no tax rows.
    ''' </summary>
    Private Sub Save_Tax_Detail()
        OpenConnection()
        Dim i As Integer
        SQL = "Delete from Purchase_Tax_Details where S_No = " & Val(lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader

        For i = 1 To Grid2.Rows - 2
            ' Rate, Amt and ByRate pass through Val, so blank or non-numeric cells store 0.
            ' Percentage and Nature are stored as quoted text.
            SQL = "Insert into Purchase_Tax_Details(S_no,Tax_Name,Rate,Percentage,Nature,Amt,ByRate) values (" & Val(lbl_serial.Text) & ",'" & QuoteHandler(Grid2.TextMatrix(i, 1)) & "'," & Val(Grid2.TextMatrix(i, 2)) & ",'" & QuoteHandler(Grid2.TextMatrix(i, 3)) & "','" & QuoteHandler(Grid2.TextMatrix(i, 4)) & "'," & Val(Grid2.TextMatrix(i, 5)) & "," & Val(Grid2.TextMatrix(i, 6)) & ")"
            Cmd = New OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
        Next
    End Sub

    Private Sub cmb_Sale_Type_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_Sale_Type.KeyDown
        sendKeyss(e)
    End Sub
End Class
