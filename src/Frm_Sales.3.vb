Imports System.Data.SqlTypes
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class Frm_Sales
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Passes the visible currency symbol to Get_Currency_Rate. Load and Cmd_Add also set
    ''' Cmb_Currency.Text, so this handler may run then as well as on a user pick.
    ''' </summary>
    Private Sub Cmb_Currency_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_Currency.SelectedIndexChanged
        Call Get_Currency_Rate(Cmb_Currency.Text)
    End Sub

    ''' <summary>
    ''' Appends a row at the bottom of Grid2, so the old blank last row becomes a data row.
    ''' Cmd_Save_Click rejects any data row whose sundry name is empty, so this row must be filled
    ''' before saving.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Grid2.Rows = Grid2.Rows + 1
    End Sub

    ''' <summary>
    ''' Unlike cmd_remove, this does not renumber column 0 afterwards; in Grid2 that column has zero
    ''' width.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        ' The last grid row is never removed; with it selected, this handler does nothing.
        If Grid2.Row = Grid2.Rows - 1 Then Exit Sub

        Grid2.RemoveItem(Grid2.Row)
        ' Totals are recomputed after the removal, so they exclude the deleted line.
        Show_Qty_Amount()
        ' Selection moves to the last row instead of staying at the removed row's position.
        Grid2.Row = Grid2.Rows - 1
        Grid2.Focus()
    End Sub

    Private Sub Grid1_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles Grid1.Enter
    End Sub

    Private Sub lst_item_code_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst_item_code.SelectedIndexChanged
    End Sub

    Private Sub Grid2_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles Grid2.Enter
    End Sub

    Private Sub Txt_Grid2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Grid2.TextChanged
    End Sub

    ''' <summary>
    ''' Records which pick-list Frm_list is serving: 1 for item code, 555 for item name, 2 for bill
    ''' sundry. Show_Values_Data treats any value other than 1 or 555 as the Grid2 sundry case.
    ''' </summary>
    Dim Identifier As Integer

    ''' <summary>
    ''' Runs each time the form becomes active, so tax types and customer accounts added elsewhere
    ''' show up without reopening the form.
    ''' </summary>
    Private Sub Frm_Sales_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        OpenConnection()
        ' Every tax type except the purchase type goes into cmb_Sale_Type, after a blank first
        ' entry.
        SQL = "Select * from Tax_Type where Tax_Type <> 'Purchase'"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' The current choice is kept before Items.Clear and put back after the refill, so
        ' reactivating the form does not lose it.
        Dim Sale_Type_Text As String = cmb_Sale_Type.Text
        cmb_Sale_Type.Items.Clear()
        cmb_Sale_Type.Items.Add("")
        While Reader.Read = True
            ' Appending "" turns a database null into an empty string.
            cmb_Sale_Type.Items.Add(Reader.Item("Tax_name") & "")
        End While
        cmb_Sale_Type.Text = Sale_Type_Text
        OpenConnection()
        ' Only accounts whose Under value is one of the listed group codes are offered as
        ' customers.
        SQL = "Select * From Account_Creation where under in ('27','28','11','14','12','14')"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' Name and address are saved as well as the account number. Restoring cmb_customer.Text
        ' can fire SelectedIndexChanged, which re-reads or blanks both boxes; writing them back
        ' afterwards keeps what was on screen.
        Dim Customer_Text As String = cmb_customer.Text
        Dim Customer_Name As String = txt_customer_name.Text
        Dim Customer_Address As String = txt_Address.Text
        cmb_customer.Items.Clear()
        cmb_customer.Items.Add("")
        While Reader.Read = True
            cmb_customer.Items.Add("" & Reader.Item("Account_no") & "")
        End While
        cmb_customer.Text = Customer_Text
        txt_customer_name.Text = Customer_Name
        txt_Address.Text = Customer_Address
    End Sub

    Private Sub Frm_Sales_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the item or sundry pick-list, if it is open, and returns focus to the
        ' header group.
        If e.KeyCode = Keys.Escape And Frm_list.Visible Then
            Frm_list.Visible = False
            GroupBox1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Prepares the form for a new order: grid layouts, fixed panel positions, store, voucher and
    ''' currency lists, a proposed voucher number and the barcode label.
    ''' </summary>
    Private Sub Frm_Sales_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Grid_Setting()
        grid2_setting()
        button_setting(1)
        Frm_list.Location = New Point(201, 110)
        ' GroupBox5 to GroupBox9 are all placed at the same point over the grid area.
        GroupBox6.Location = New Point(209, 134)
        GroupBox5.Location = New Point(209, 134)
        GroupBox7.Location = New Point(209, 134)
        GroupBox8.Location = New Point(209, 134)
        GroupBox9.Location = New Point(209, 134)
        GroupBox3.Location = New Point(3, 46)
        Grid3.Location = New Point(3, 46)
        Grid3_Setting()
        ' Both the order date and the expiration date start at Get_Todays_date.
        dtp_Date.Value = Get_Todays_date()
        dtp_expiration_date.Value = Get_Todays_date()
        OpenConnection()
        ' The store list is filled only once here, unlike the customer list, which Activated
        ' refreshes.
        SQL = "Select * from Store_Creation"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        While Reader.Read = True
            cmb_store.Items.Add("" & Reader.Item("Store_Name") & "")
        End While
        OpenConnection()
        ' Only vouchers whose type is Sales are offered.
        SQL = "Select * from Voucher_Creation where Voucher_Type = 'Sales'"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        While Reader.Read = True
            cmb_Voucher.Items.Add(Reader.Item("Voucher_Name") & "")
        End While
        ' Numbers never start below 100, as in Frm_Sales_Register.
        txt_voucher_no.Text = IIf(Get_Max_Voucher_No() < 100, 100, Get_Max_Voucher_No())
        ' With Adding set, the first Save inserts a new order under a fresh serial instead of
        ' replacing one.
        Adding = True
        ' A non-empty OPEN_BARVALUE turns on the barcode label for the voucher number, and Isshow
        ' records whether it is shown. When it is empty, Symbology keeps whatever value it already
        ' had, and the length limit below follows that value.
        If OPEN_BARVALUE() <> "" Then
            Symbology = BFONT
            SETBarcode(Symbology, txt_voucher_no, BARLABEL, Me)
            BARLABEL.ForeColor = BarFOR
            BARLABEL.BackColor = BarBac
            BARLABEL.Visible = True
            Isshow = True
        Else
            BARLABEL.Visible = False
            Isshow = False
        End If
        ' CODE11 caps the voucher number at 10 characters and every other symbology at 15. Left
        ' trims longer text: a 12-character number keeps its first 10. Shorter text, such as the
        ' default "100", is left whole.
        If Symbology = "CODE11" Then
            txt_voucher_no.Text = Microsoft.VisualBasic.Left(txt_voucher_no.Text, 10)
            txt_voucher_no.MaxLength = 10
        Else
            txt_voucher_no.Text = Microsoft.VisualBasic.Left(txt_voucher_no.Text, 15)
            txt_voucher_no.MaxLength = 15
        End If
        OpenConnection()
        SQL = "select currency_symbol from Currency_Creation"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' A blank entry comes first, so no currency can be shown until one is picked.
        Cmb_Currency.Items.Add("")
        While Reader.Read = True
            Cmb_Currency.Items.Add("" & Reader.Item("Currency_symbol") & "")
        End While
        Cmb_Currency.Text = Get_Currency()
        ' Conv_Rate is set to 1 after the currency text is assigned. The form therefore starts at
        ' rate 1, whatever the change event did, until Cmd_Save_Click reloads the rate.
        Conv_Rate = 1
    End Sub

    ''' <summary>
    ''' Row 0 is the header and the last row is always a blank entry row, so item lines occupy rows
    ''' 1 to Rows-2. Widths are in twips, and the zero width hides the Unit column.
    ''' </summary>
    Private Sub Grid_Setting()
        With Grid1
            .Rows = 2
            .Cols = 7
            .TextMatrix(0, 0) = "S.No."
            .ColWidth(0) = 600
            .TextMatrix(0, 1) = "Item Code"
            .ColWidth(1) = 3000
            .TextMatrix(0, 2) = "Item Name"
            .ColWidth(2) = 4000
            .TextMatrix(0, 3) = "Qty."
            .ColWidth(3) = 1600
            .TextMatrix(0, 4) = "Unit"
            .ColWidth(4) = 0
            .TextMatrix(0, 5) = "Rate"
            .ColWidth(5) = 1500
            .TextMatrix(0, 6) = "Amount"
            .ColWidth(6) = 2500
        End With
    End Sub

    ''' <summary>
    ''' Same layout rule as Grid1. Column 0 and the By_Per column are hidden. Show_Values_Data
    ''' writes Amount_Type into column 3 (Tax Class), Amt_Type into column 4 (Nature) and the
    ''' sundry's Percentage into column 6.
    ''' </summary>
    Private Sub grid2_setting()
        With Grid2
            .Rows = 2
            .Cols = 7
            .TextMatrix(0, 0) = "S.No."
            .ColWidth(0) = 0
            .TextMatrix(0, 1) = "Bill Sundry"
            .ColWidth(1) = 1800
            .TextMatrix(0, 2) = "@ "
            .ColWidth(2) = 1000
            .TextMatrix(0, 3) = "Tax Class"
            .ColWidth(3) = 900
            .TextMatrix(0, 4) = "Nature"
            .ColWidth(4) = 900
            .TextMatrix(0, 5) = "Amount"
            .ColWidth(5) = 1700
            .TextMatrix(0, 6) = "By_Per"
            .ColWidth(6) = 0
        End With
    End Sub

    Private Sub Cmd_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_exit.Click
        Close()
    End Sub

    ''' <summary>
    ''' Resets the form for a new order. Clearing lbl_serial makes Save's duplicate check compare
    ''' against serial 0 and, with Adding set, makes Save insert rather than replace.
    ''' </summary>
    Private Sub Cmd_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Add.Click
        lbl_serial.Text = ""
        Adding = True
        button_setting(1)
        Clear_All()
        If OPEN_BARVALUE() <> "" Then
            ' Here BARCODE_PROPERTIES is called before BFONT is read, which Load does not do.
            BARCODE_PROPERTIES(BFONT)
            Symbology = BFONT
            SETBarcode(Symbology, txt_voucher_no, BARLABEL, Me)
            BARLABEL.ForeColor = BarFOR
            BARLABEL.BackColor = BarBac
            BARLABEL.Visible = True
            Isshow = True
        Else
            Isshow = False
            BARLABEL.Visible = False
        End If
        Chk_Delete = False
        txt_voucher_no.Text = IIf(Get_Max_Voucher_No() < 100, 100, Get_Max_Voucher_No())
        If Symbology = "CODE11" Then
            txt_voucher_no.Text = Microsoft.VisualBasic.Left(txt_voucher_no.Text, 10)
            txt_voucher_no.MaxLength = 10
        Else
            txt_voucher_no.Text = Microsoft.VisualBasic.Left(txt_voucher_no.Text, 15)
            txt_voucher_no.MaxLength = 15
        End If
        ' The header group is unlocked for editing; a successful Save locks it again.
        GroupBox1.Enabled = True
        Conv_Rate = 1
        ' The currency is blanked rather than defaulted as in Load, so the user must pick one
        ' before Save accepts the order.
        Cmb_Currency.Text = ""
        cmb_customer.Focus()
    End Sub

    ''' <summary>
    ''' Checks the order as Frm_Sales_Register checks an invoice, then writes it through
    ''' SAVE_Details. An order posts no ledger or stock rows.
    ''' </summary>
    Private Sub Cmd_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click
        Dim Max_Serial As Integer
        ' Val reads only a leading number: "" or "ABC" gives 0 and is rejected, while "12A" gives
        ' 12 and passes. "12" then fails the length check, and "100" passes both.
        If Val(txt_voucher_no.Text) = 0 Then
            MsgBox("Please Enter Voucher No.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_voucher_no.Focus()
            Exit Sub
        End If
        If Len(txt_voucher_no.Text) < 3 Then
            MsgBox("Voucher No. should be minimum 3 characters.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_voucher_no.Focus()
            Exit Sub
        End If
        If Trim(cmb_customer.Text) = "" Then
            MsgBox("Please Select Account Number.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            cmb_customer.Focus()
            Exit Sub
        End If
        If Trim(txt_customer_name.Text) = "" Then
            MsgBox("Customer Name is Required.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_customer_name.Focus()
            Exit Sub
        End If
        ' A False result stops the save with no message from this method.
        If Check_Financial_Date(dtp_Date.Value.Date) = False Then Exit Sub
        If cmb_store.Text = "" Then
            MsgBox("Please Select Store Name.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            cmb_store.Focus()
            Exit Sub
        End If
        If Cmb_Currency.Text = "" Then
            MsgBox("Please Select Currency.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            Cmb_Currency.Focus()
            Exit Sub
        End If
        ' A zero relation value between the default currency and the chosen one means no
        ' conversion rate is defined.
        If Get_Relation_Value(Get_Currency, Cmb_Currency.Text) = 0 Then
            MsgBox("Define currency conversion rate.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            Cmb_Currency.Focus()
            Exit Sub
        End If
        ' Two rows means only the header and the blank entry row, so no item line exists.
        If Grid1.Rows <= 2 Then
            MsgBox("Please enter Item's Detail.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            Grid1.Focus()
            Exit Sub
        End If
        ' Rows 1 to Rows-2 are checked, skipping the entry row. The item code must be non-empty,
        ' and Qty, Rate and Amount must be non-zero; columns 2 and 4 are not checked. A quantity
        ' of ".00" gives Val 0 and the message "Please enter Qty.", built from the header text.
        For Mrow = 1 To Grid1.Rows - 2
            For Mcol = 1 To Grid1.Cols - 1
                If (Mcol = 1 And Grid1.TextMatrix(Mrow, Mcol) = "") Or ((Mcol = 3 Or Mcol = 5 Or Mcol = 6) And Val(Grid1.TextMatrix(Mrow, Mcol)) = 0) Then
                    MsgBox("Please enter " & Grid1.TextMatrix(0, Mcol), MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                    Grid1.Row = Mrow
                    Grid1.Col = Mcol
                    Grid1.Focus()
                    Exit Sub
                End If
            Next
        Next
        ' A sundry row only needs its name; its rate and amount may be empty or zero.
        For Mrow = 1 To Grid2.Rows - 2
            If Grid2.TextMatrix(Mrow, 1) = "" Then
                MsgBox("Please enter " & Grid2.TextMatrix(0, 1), MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                Grid2.Row = Mrow
                Grid2.Col = 1
                Grid2.Focus()
                Exit Sub
            End If
        Next
        ' The rate kept for saving comes from this call with an empty first argument, not from the
        ' check above that used Get_Currency.
        Conv_Rate = Get_Relation_Value("", Cmb_Currency.Text)
        OpenConnection()
        ' The current serial is excluded, so an edited order can keep its own number. When adding,
        ' lbl_serial is empty, Val gives 0, and the voucher number is compared with all orders
        ' except any with serial 0.
        SQL = "Select * From Sale_Order_Master Where Voucher_NO=? and S_no <> " & Val(lbl_serial.Text) & ""
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Cmd.Parameters.AddWithValue("@Voucher_NO", txt_voucher_no.Text)
        Reader = Cmd.ExecuteReader()
        If Reader.Read = True Then
            MsgBox("Voucher No. already exist.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_voucher_no.Focus()
            Exit Sub
        End If
        ' A True result from Check_item_Stock for any line aborts the whole save before anything
        ' is written.
        For Mrow = 1 To Grid1.Rows - 2
            If Check_item_Stock(Grid1.TextMatrix(Mrow, 1), Val(Grid1.TextMatrix(Mrow, 3)), cmb_store.Text) = True Then Exit Sub
        Next
        ' New orders need right 1 and edits need right 3; refusal ends the save with nothing
        ' written.
        If Adding = True Then
            If User_Rights(1) = False Then Exit Sub
            SQL = "Select Max(S_no) as var1 from Sale_Order_Master"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader()
            ' An empty table returns a null maximum, read as 0, so the first order gets serial 1;
            ' a maximum of 41 gives 42. The serial stays in lbl_serial, where a later edit's
            ' duplicate check and delete use it.
            If Reader.Read = True Then Max_Serial = IIf(Reader.IsDBNull(0), 0, Reader("var1"))
            lbl_serial.Text = Max_Serial + 1
            SAVE_Details()
        Else
            If User_Rights(3) = False Then Exit Sub
            ' When editing, the master and detail rows of this serial are deleted first, so
            ' SAVE_Details writes the order afresh instead of adding to the old rows.
            For Each Table As String In New String() {"Sale_Order_Master", "Sale_Order_Details"}
                OpenConnection()
                Cmd = New Odbc.OdbcCommand("Delete From " & Table & " where S_No = ?", Conn)
                Cmd.Parameters.AddWithValue("@S_No", Val(lbl_serial.Text))
                Cmd.ExecuteReader()
            Next
            SAVE_Details()
        End If
        ' Reached only after SAVE_Details returns; the buttons switch to their saved state and the
        ' header is locked.
        button_setting(2)
        GroupBox1.Enabled = False
    End Sub

    ''' <summary>
    ''' Like the other header-field KeyDown handlers below, this hands the key to sendKeyss.
    ''' </summary>
    Private Sub txt_customer_name_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_customer_name.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub cmb_customer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_customer.KeyDown
        sendKeyss(e)
    End Sub

    ''' <summary>
    ''' Fills name and address from the account matching the trimmed number. An account that is not
    ''' found blanks both, which Save then rejects as a missing name.
    ''' </summary>
    Private Sub cmb_customer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_customer.SelectedIndexChanged
        OpenConnection()
        SQL = "Select * From Account_Creation where Account_No = ?"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Cmd.Parameters.AddWithValue("Account_No", Trim(cmb_customer.Text))
        Reader = Cmd.ExecuteReader
        If Reader.Read = True Then
            txt_customer_name.Text = "" & Reader.Item("Account_Name") & ""
            txt_Address.Text = "" & Reader.Item("Billing_Address") & ""
        Else
            txt_customer_name.Text = ""
            txt_Address.Text = ""
        End If
    End Sub

    Private Sub txt_Address_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Address.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_voucher_no_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_voucher_no.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub dtp_Date_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtp_Date.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub dtp_expiration_date_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtp_expiration_date.KeyDown
        sendKeyss(e)
    End Sub

    ''' <summary>
    ''' As in Frm_Sales_Register: typing on the blank last row opens it, column 1 or 2 opens the
    ''' item pick-list (Identifier 1 code, 555 name) and columns 3 and 5 open txt_grid over the cell.
    ''' </summary>
    Private Sub Grid1_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid1.KeyPressEvent
        If e.keyAscii = Windows.Forms.Keys.Escape Then Exit Sub
        ' Enter moves to the next cell on data rows only, so on the blank entry row it does
        ' nothing.
        If e.keyAscii = Windows.Forms.Keys.Enter Then
            If Grid1.Row <> Grid1.Rows - 1 Then Move_Next_Panal(Grid1)
            Exit Sub
        End If
        ' Any other key on the entry row numbers it and adds a new blank row, keeping the last row
        ' blank. With Rows 2, typing on row 1 writes S.No. "1" and Rows becomes 3.
        If Grid1.Row = Grid1.Rows - 1 Then
            Grid1.TextMatrix(Grid1.Row, 0) = Grid1.Row
            Grid1.Rows = Grid1.Rows + 1
        End If
        Select Case Grid1.Col
            Case 1, 2
                Identifier = IIf(Grid1.Col = 1, 1, 555)
                Label9.Text = IIf(Grid1.Col = 1, "Select Item Code", "Select Item Name")
                Frm_list.Visible = True
                Adding_Items_To_List(Me, lst_item_code, "Item_Creation", IIf(Grid1.Col = 1, "Item_Code", "Item_Name"), "")
                ' The typed key starts the search text, so txt_search's TextChanged runs
                ' Find_Record at once.
                txt_search.Text = Chr(e.keyAscii)
                txt_search.SelectionStart = Len(txt_search.Text)
                txt_search.Focus()
            Case 3, 5
                txt_grid.Visible = True
                ' Only a key that IsNumeric accepts seeds the editor; any other key leaves it
                ' empty. Columns 4 and 6 open no editor, and Amount comes from Qty_multi_Rate.
                txt_grid.Text = IIf(IsNumeric(Chr(e.keyAscii)), Chr(e.keyAscii), "")
                txt_grid.SelectionStart = Len(txt_grid.Text)
                ' The grid's pixel Top is converted to twips, the cell's twip offset is added, and
                ' the sum is converted back to pixels, placing the editor exactly over the current
                ' cell; the size is converted the same way.
                txt_grid.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Grid1.Top) + Grid1.CellTop)
                txt_grid.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grid1.Left) + Grid1.CellLeft)
                txt_grid.Width = VB6.TwipsToPixelsX(Grid1.CellWidth)
                txt_grid.Height = VB6.TwipsToPixelsY(Grid1.CellHeight)
                txt_grid.Focus()
        End Select
    End Sub

    ''' <summary>
    ''' Column 1 opens the bill sundry pick-list (Identifier 2); column 2 takes a rate only for a
    ''' Percentage sundry and column 5 an amount only for any other.
    ''' </summary>
    Private Sub Grid2_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid2.KeyPressEvent
        If e.keyAscii = Windows.Forms.Keys.Escape Then Exit Sub
        If e.keyAscii = Windows.Forms.Keys.Enter Then
            If Grid2.Row <> Grid2.Rows - 1 Then Move_Next_Panal(Grid2)
            Exit Sub
        End If
        If Grid2.Row = Grid2.Rows - 1 Then
            Grid2.TextMatrix(Grid2.Row, 0) = Grid2.Row
            Grid2.Rows = Grid2.Rows + 1
        End If
        Select Case Grid2.Col
            Case 1
                Identifier = 2
                Label9.Text = "Select Bill Sundry"
                Frm_list.Visible = True
                Adding_Items_To_List(Me, lst_item_code, "Bill_Sundry_Master", "Sundry_Name", "")
                txt_search.Text = Chr(e.keyAscii)
                txt_search.SelectionStart = Len(txt_search.Text)
                txt_search.Focus()
            Case 2, 5
                ' The test lets a Percentage row edit only column 2 and any other row only column
                ' 5. For Percentage at column 2, True<>True is False and the editor opens; at
                ' column 5, True<>False is True and the key is ignored.
                If (Trim(Grid2.TextMatrix(Grid2.Row, 3)) = "Percentage") <> (Grid2.Col = 2) Then Exit Sub
                Txt_Grid2.Visible = True
                ' Unlike txt_grid, any key seeds this editor, not only digits.
                Txt_Grid2.Text = Chr(e.keyAscii)
                Txt_Grid2.SelectionStart = Len(Txt_Grid2.Text)
                Txt_Grid2.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Grid2.Top) + Grid2.CellTop)
                Txt_Grid2.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grid2.Left) + Grid2.CellLeft)
                Txt_Grid2.Width = VB6.TwipsToPixelsX(Grid2.CellWidth)
                Txt_Grid2.Height = VB6.TwipsToPixelsY(Grid2.CellHeight)
                Txt_Grid2.Focus()
        End Select
    End Sub

    Private Sub txt_search_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_search.KeyDown
        ' Up or Down moves focus into the list so an entry can be picked by arrow keys.
        If e.KeyCode = Windows.Forms.Keys.Down Or e.KeyCode = Windows.Forms.Keys.Up Then lst_item_code.Focus()
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            ' Enter applies whatever entry lst_item_code currently shows, then recomputes the
            ' totals.
            Show_Qty_Amount()
            Show_Values_Data()
        End If
    End Sub

    Private Sub txt_search_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_search.TextChanged
        Find_Record(Me, txt_search, lst_item_code, lbl_error)
    End Sub

    Private Sub lst_item_code_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lst_item_code.DoubleClick
        Show_Values_Data()
    End Sub

    Private Sub lst_item_code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lst_item_code.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then Show_Values_Data()
    End Sub

    ''' <summary>
    ''' Fills the current Grid1 row (item code or name with its sale price) or Grid2 row (bill
    ''' sundry) from the chosen list entry, then recomputes the totals.
    ''' </summary>
    Private Sub Show_Values_Data()
        ' Identifiers 1 and 555 fill Grid1; any other value fills Grid2.
        If Identifier = 1 Or Identifier = 555 Then
            ' The chosen text is written first. If the lookup finds no item, only that column
            ' changes and the rate is left as it was.
            Grid1.TextMatrix(Grid1.Row, IIf(Identifier = 1, 1, 2)) = lst_item_code.Text
            OpenConnection()
            SQL = "Select * from Item_Creation where " & IIf(Identifier = 1, "item_Code", "item_Name") & " = ?"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("@Item", lst_item_code.Text)
            Reader = Cmd.ExecuteReader()
            If Reader.Read = True Then
                Grid1.TextMatrix(Grid1.Row, 1) = Reader("Item_Code") & ""
                Grid1.TextMatrix(Grid1.Row, 2) = Reader("Item_Name") & ""
                ' A null Sale_Price becomes Val("") = 0, formatted with Currformat.
                Grid1.TextMatrix(Grid1.Row, 5) = Format(Val(Reader("Sale_Price") & ""), Currformat)
            End If
            Frm_list.Visible = False
            ' Amount is recomputed from the row's existing quantity and the new rate before the
            ' totals are refreshed.
            Qty_multi_Rate()
            Show_Qty_Amount()
            Grid1.Focus()
            Move_Next_Panal(Grid1)
        Else
            Grid2.TextMatrix(Grid2.Row, 1) = lst_item_code.Text
            OpenConnection()
            SQL = "Select * From Bill_Sundry_Master where Sundry_Name = ?"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("@Sundry", lst_item_code.Text)
            Reader = Cmd.ExecuteReader()
            If Reader.Read = True Then
                Grid2.TextMatrix(Grid2.Row, 4) = Reader("Amt_Type") & ""
                Grid2.TextMatrix(Grid2.Row, 3) = Reader("Amount_Type") & ""
                ' A Percentage sundry keeps its rate in hidden column 6; any other type has its
                ' visible rate column cleared.
                If Reader("Amount_Type") & "" = "Percentage" Then
                    Grid2.TextMatrix(Grid2.Row, 6) = Reader("Percentage") & ""
                Else
                    Grid2.TextMatrix(Grid2.Row, 2) = ""
                End If
            End If
            ' Sundry changes refresh totals through Grand_Total rather than Show_Qty_Amount.
            Grand_Total()
            Frm_list.Visible = False
            Grid2.Focus()
            Move_Next_Panal(Grid2)
        End If
    End Sub

    Private Sub txt_grid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_grid.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            ' Qty is formatted as "#.00" and Rate with Currformat. "5" becomes "5.00", but 0
            ' becomes ".00", which Val reads as 0, so Save still flags it.
            Grid1.TextMatrix(Grid1.Row, Grid1.Col) = Format(Val(txt_grid.Text), IIf(Grid1.Col = 3, "#.00", Currformat))
            Qty_multi_Rate()
            Show_Qty_Amount()
            txt_grid.Visible = False
            Grid1.Focus()
            Move_Next_Panal(Grid1)
        End If
    End Sub

    Private Sub txt_grid_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_grid.KeyPress
        Check_Numeric(txt_grid, e)
    End Sub

    ''' <summary>
    ''' Commits the same way when focus leaves the editor by other means, so a typed value is not
    ''' lost; any error in this path is ignored.
    ''' </summary>
    Private Sub txt_grid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_grid.LostFocus
        On Error Resume Next
        Grid1.TextMatrix(Grid1.Row, Grid1.Col) = Format(Val(txt_grid.Text), IIf(Grid1.Col = 3, "#.00", Currformat))
        Qty_multi_Rate()
        Show_Qty_Amount()
        txt_grid.Visible = False
    End Sub

    ''' <summary>
    ''' After removal, column 0 is renumbered from 1. With data rows 1 to 3, removing row 2
    ''' renumbers the old row 3 as 2.
    ''' </summary>
    Private Sub cmd_remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_remove.Click
        If Grid1.Row = Grid1.Rows - 1 Then Exit Sub
        Grid1.RemoveItem(Grid1.Row)
        For i = 1 To Grid1.Rows - 2
            Grid1.TextMatrix(i, 0) = i
        Next
        Show_Qty_Amount()
        Grid1.Row = Grid1.Rows - 1
        Grid1.Focus()
    End Sub

    ''' <summary>
    ''' The former blank entry row becomes a numbered empty data row. With Rows 4 (data rows 1 and
    ''' 2), Rows becomes 5, rows 1 to 3 are numbered, and row 3 needs an item code before Save
    ''' accepts it.
    ''' </summary>
    Private Sub cmd_insert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_insert.Click
        Grid1.Rows = Grid1.Rows + 1
        For i = 1 To Grid1.Rows - 2
            Grid1.TextMatrix(i, 0) = i
        Next
    End Sub

    ''' <summary>
    ''' Amount on the current row is Val(Qty) times Val(Rate): "2.00" and "150.00" give 300,
    ''' formatted with Currformat. An empty cell counts as 0.
    ''' </summary>
    Private Sub Qty_multi_Rate()
        Grid1.TextMatrix(Grid1.Row, 6) = Format((Val(Grid1.TextMatrix(Grid1.Row, 3)) * Val(Grid1.TextMatrix(Grid1.Row, 5))), Currformat)
    End Sub

End Class
