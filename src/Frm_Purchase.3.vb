Imports System.Data.Odbc
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Public Class Frm_Purchase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set while Txt_Grid2_LostFocus hides the editor and moves focus to Grid2. Those steps can
    ''' raise LostFocus again on the same editor. The flag makes that nested call return at once, so
    ''' each commit writes the cell, moves the panel and counts the total only once.
    ''' </summary>
    Private Txt_Grid2_Committing As Boolean

    ''' <summary>
    ''' Runs on every activation, so the tax-type list is cleared first.
    ''' </summary>
    Private Sub Frm_Purchase_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        OpenConnection()
        SQL = "Select * from Tax_Type where Tax_Type = 'Purchase'"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' The chosen tax type is kept across the rebuild and put back, so leaving the window and
        ' coming back does not lose it.
        Dim Sale_Type_Text As String = cmb_Sale_Type.Text
        cmb_Sale_Type.Items.Clear()
        ' The blank first entry lets an order carry no tax type. Save trims whatever is chosen and
        ' stores it as Sale_Type.
        cmb_Sale_Type.Items.Add("")
        While Reader.Read
            cmb_Sale_Type.Items.Add(Reader.Item("Tax_name") & "")
        End While
        cmb_Sale_Type.Text = Sale_Type_Text
    End Sub

    Private Sub Frm_Purchase_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape hides the pick list of items or sundries and returns focus to the header group.
        ' When the list is already hidden, Escape does nothing here.
        If e.KeyCode = Keys.Escape Then
            If Frm_list.Visible = True Then
                Frm_list.Visible = False
                GroupBox1.Focus()
            End If
        End If
    End Sub

    Private Sub Frm_Purchase_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtp_Date.Value = Get_Todays_date()
        dtp_expiration_date.Value = Get_Todays_date()
        ' The form opens straight into a new order: Adding is True and the buttons take state 1,
        ' so Save inserts a new order instead of rewriting one.
        Adding = True
        Grid_Setting()
        grid2_setting()
        button_setting(1)
        Frm_list.Location = New Point(201, 110)

        OpenConnection()
        ' Suppliers are the accounts under the same groups as on the purchase invoice.
        SQL = "Select * From Account_Creation where Under in ('12','13','14','21','27','28')"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        While Reader.Read
            cmb_customer.Items.Add(Reader.Item("Account_No") & "")
        End While

        OpenConnection()
        ' Only voucher names of type Purchase are offered. cmb_Voucher_SelectedIndexChanged then
        ' decides whether the typed number stays.
        SQL = "Select * from Voucher_Creation where Voucher_Type = 'Purchase'"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        While Reader.Read
            cmb_Voucher.Items.Add(Reader.Item("Voucher_Name") & "")
        End While

        OpenConnection()
        ' Every store is listed, and Save refuses an order without one.
        SQL = "Select * from Store_Creation"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        While Reader.Read
            cmb_store.Items.Add(Reader.Item("Store_Name") & "")
        End While

        ' A non-empty OPEN_BARVALUE turns on the barcode. The order number is drawn in Barlabel
        ' with the symbology from BFONT and the colours BarFOR and BarBac, and Isshow tells
        ' SAVE_Details to store the font and colours with the order.
        If OPEN_BARVALUE() <> "" Then
            BARCODE_PROPERTIES(BFONT)
            Symbology = BFONT
            SETBarcode(Symbology, txt_voucher_no, Barlabel, Me)
            Barlabel.ForeColor = BarFOR
            Barlabel.BackColor = BarBac
            Barlabel.Visible = True
            Isshow = True
        Else
            Isshow = False
            Barlabel.Visible = False
        End If

        ' Order numbers start at 100, as on the purchase invoice.
        txt_voucher_no.Text = IIf(Get_Max_Sno() < 100, 100, Get_Max_Sno())
        ' GroupBox5 to GroupBox9 are stacked at one spot, and GroupBox3 and Grid3 share another.
        ' Cmd_update hides GroupBox5 to GroupBox9 when it opens the search panel.
        GroupBox6.Location = New Point(209, 134)
        GroupBox5.Location = New Point(209, 134)
        GroupBox7.Location = New Point(209, 134)
        GroupBox8.Location = New Point(209, 134)
        GroupBox9.Location = New Point(209, 134)
        GroupBox3.Location = New Point(3, 46)
        Grid3.Location = New Point(3, 46)
        Grid3_Setting()

        ' CODE11 barcodes take at most 10 characters and other symbologies 15. The number already
        ' set is cut to that length as well, because MaxLength only limits what is typed.
        If Symbology = "CODE11" Then
            txt_voucher_no.Text = Microsoft.VisualBasic.Left(txt_voucher_no.Text, 10)
            txt_voucher_no.MaxLength = 10
        Else
            txt_voucher_no.Text = Microsoft.VisualBasic.Left(txt_voucher_no.Text, 15)
            txt_voucher_no.MaxLength = 15
        End If

        OpenConnection()
        SQL = "select currency_symbol from Currency_Creation"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' A blank first entry comes first, then the home currency from Get_Currency is chosen as
        ' the default. Conv_Rate starts at 1 and is looked up again on each save.
        cmb_currency.Items.Add("")
        While Reader.Read
            cmb_currency.Items.Add(Reader.Item("Currency_symbol") & "")
        End While
        cmb_currency.Text = Get_Currency()
        Conv_Rate = 1
    End Sub

    Private Sub Grid_Setting()
        With Grid1
            ' A header plus one blank row. The last row is always the blank entry row: typing on
            ' it adds the next one, and the save and renumbering loops stop at Rows - 2 to leave
            ' it out. Column 4 (Unit) has width 0, and column 6 holds quantity times rate.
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

    Private Sub grid2_setting()
        With Grid2
            ' Show_Values_Data fills the sundry columns this way. Column 1 holds the name, 2 the
            ' rate typed for a Percentage sundry, 3 the master's Amount_Type and 4 its Amt_Type
            ' (Additive or another nature). Column 5 holds the amount, and hidden column 6 the
            ' master's Percentage, which Grand_Total uses.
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
        Me.Close()
    End Sub

    ''' <summary>
    ''' 1 new order, 2 after save, 3 after cancel, 4 order loaded for change, 5 unused here.
    ''' </summary>
    Sub button_setting(ByVal button_N0 As Integer)
        ' An error while switching the buttons is shown in a message box, with the error number as
        ' its title, instead of being thrown.
        On Error GoTo Button_Err
        Select Case button_N0
            Case 1
                Cmd_Add.Enabled = False
                Cmd_Save.Enabled = True
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = False
                Cmd_delete.Enabled = False
            Case 2
                Cmd_Add.Enabled = True
                Cmd_Save.Enabled = False
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = True
                Cmd_delete.Enabled = True
            Case 3
                Cmd_Add.Enabled = True
                Cmd_Save.Enabled = False
                Cmd_Cancel.Enabled = False
                Cmd_update.Enabled = True
                Cmd_delete.Enabled = False
            Case 4
                Cmd_Add.Enabled = False
                Cmd_Save.Enabled = True
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = False
                Cmd_delete.Enabled = True
            Case 5
                Cmd_Add.Enabled = True
                Cmd_Save.Enabled = False
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = True
                Cmd_delete.Enabled = False
        End Select
        Exit Sub
Button_Err:
        MsgBox(Err.Description, , Err.Number)
    End Sub

    Private Sub txt_customer_name_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_customer_name.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub cmb_customer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_customer.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub cmb_customer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_customer.SelectedIndexChanged
        ' Show_Record sets cmb_customer.Text while still reading its order through Reader, so it
        ' gets its reader back at the end.
        Dim Caller As OdbcDataReader = Reader
        OpenConnection()
        SQL = "Select * From Account_Creation where Account_No = ?"
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.Parameters.AddWithValue("@Account_No", Trim(cmb_customer.Text))
        Reader = Cmd.ExecuteReader
        ' An account number that is not in Account_Creation clears the name and address, so Save
        ' then stops at its name check.
        If Reader.Read Then
            txt_customer_name.Text = Reader.Item("Account_Name") & ""
            txt_Address.Text = Reader.Item("Billing_Address") & ""
        Else
            txt_customer_name.Text = ""
            txt_Address.Text = ""
        End If
        Reader = Caller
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

    Private Sub Cmd_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Add.Click
        ' An empty serial marks a new order. Val gives 0, so Save's duplicate check compares
        ' against every order whose S_no is not 0, and Adding sends the order down the insert
        ' path.
        lbl_serial.Text = ""
        Adding = True
        button_setting(1)
        Clear_All()
        ' The barcode is set up again as in Load. Here Symbology is also cleared when there is no
        ' barcode, so the 15-character limit applies.
        If OPEN_BARVALUE() <> "" Then
            Symbology = BFONT
            SETBarcode(Symbology, txt_voucher_no, Barlabel, Me)
            Barlabel.ForeColor = BarFOR
            Barlabel.BackColor = BarBac
            Barlabel.Visible = True
            Isshow = True
        Else
            Symbology = ""
            Isshow = False
            Barlabel.Visible = False
        End If
        Chk_Delete = False
        ' Load uses the same rule: numbers below 100 become 100. Example: if Get_Max_Sno returns
        ' 42, the number shown is 100; if it returns 250, the number is 250.
        txt_voucher_no.Text = IIf(Get_Max_Sno() < 100, 100, Get_Max_Sno())
        GroupBox1.Enabled = True
        If Symbology = "CODE11" Then
            txt_voucher_no.Text = Microsoft.VisualBasic.Left(txt_voucher_no.Text, 10)
            txt_voucher_no.MaxLength = 10
        Else
            txt_voucher_no.Text = Microsoft.VisualBasic.Left(txt_voucher_no.Text, 15)
            txt_voucher_no.MaxLength = 15
        End If
        cmb_customer.Focus()
    End Sub

    ''' <summary>
    ''' Checks the order as the purchase invoice checks itself, then writes master, lines and
    ''' sundries. An order moves no stock and posts no ledger rows.
    ''' </summary>
    Private Sub Cmd_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click
        Dim Serial As Integer
        ' Val gives 0 for an empty or non-numeric number, so both stop here. Numbers shorter than
        ' 3 characters are refused next. The default numbering never gives fewer than 3 digits,
        ' since it starts at 100.
        If Val(txt_voucher_no.Text) = 0 Then
            MsgBox("Please Enter Voucher No.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_voucher_no.Focus()
            Exit Sub
        ElseIf Len(txt_voucher_no.Text) < 3 Then
            MsgBox("Voucher No. should be minimum 3 characters.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_voucher_no.Focus()
            Exit Sub
        ElseIf Trim(cmb_customer.Text) = "" Then
            MsgBox("Please Select Account Number.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            cmb_customer.Focus()
            Exit Sub
        ElseIf Trim(txt_customer_name.Text) = "" Then
            MsgBox("Vendor Name is Required.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_customer_name.Focus()
            Exit Sub
        End If
        ' An order dated outside what Check_Financial_Date accepts is not saved.
        If Check_Financial_Date(dtp_Date.Value.Date) = False Then Exit Sub
        If cmb_store.Text = "" Then
            MsgBox("Please Select Store Name.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            cmb_store.Focus()
            Exit Sub
        ElseIf cmb_currency.Text = "" Then
            MsgBox("Please Select Currency.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            cmb_currency.Focus()
            Exit Sub
        ElseIf Get_Relation_Value(Get_Currency, cmb_currency.Text) = 0 Then
            MsgBox("Define currency conversion rate.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            cmb_currency.Focus()
            Exit Sub
        ElseIf Grid1.Rows <= 2 Then
            MsgBox("Please enter Item's Detail.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            Grid1.Focus()
            Exit Sub
        End If
        ' Each line above the blank row needs an item code in column 1 and a nonzero quantity,
        ' rate and amount in columns 3, 5 and 6. The name and the hidden unit are not checked.
        ' Example: a line with its code filled but quantity 0 stops with "Please enter Qty.",
        ' built from the column 3 heading, and the cursor goes to that cell.
        For G1_R = 1 To Grid1.Rows - 2
            For G1_C = 1 To Grid1.Cols - 1
                Select Case G1_C
                    Case 1
                        If Grid1.get_TextMatrix(G1_R, G1_C) = "" Then
                            MsgBox("Please enter " & Grid1.get_TextMatrix(0, G1_C), MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                            Grid1.Row = G1_R
                            Grid1.Col = G1_C
                            Grid1.Focus()
                            Exit Sub
                        End If
                    Case 3, 5, 6
                        If Val(Grid1.get_TextMatrix(G1_R, G1_C)) = 0 Then
                            MsgBox("Please enter " & Grid1.get_TextMatrix(0, G1_C), MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                            Grid1.Row = G1_R
                            Grid1.Col = G1_C
                            Grid1.Focus()
                            Exit Sub
                        End If
                End Select
            Next
        Next
        ' Every sundry line above Grid2's blank row needs a name.
        For G2_R = 1 To Grid2.Rows - 2
            If Grid2.get_TextMatrix(G2_R, 1) = "" Then
                MsgBox("Please enter " & Grid2.get_TextMatrix(0, 1), MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                Grid2.Row = G2_R
                Grid2.Col = 1
                Grid2.Focus()
                Exit Sub
            End If
        Next
        ' The rate stored with the order is looked up here for the chosen currency.
        Conv_Rate = Get_Relation_Value("", cmb_currency.Text)
        OpenConnection()
        ' The duplicate check leaves out the order's own S_no, so a changed order may keep its
        ' number. Voucher numbers are compared as numbers.
        SQL = "Select * From Purchase_Order_Master Where Voucher_No = ? and S_no <> ?"
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.Parameters.AddWithValue("@Voucher_No", Val(txt_voucher_no.Text))
        Cmd.Parameters.AddWithValue("@S_no", Val(lbl_serial.Text))
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            MsgBox("Voucher No. already exist.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_voucher_no.Focus()
            Exit Sub
        End If
        If Adding = True Then
            ' A new order needs user right 1. Its S_no is the highest so far plus one. An empty
            ' table gives a NULL maximum, which is taken as 0, so the first order gets 1. Example:
            ' a highest S_no of 7 gives 8.
            If User_Rights(1) = False Then Exit Sub
            OpenConnection()
            SQL = "Select Max(S_no) as var1 from Purchase_Order_Master"
            Cmd = New OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            If Reader.Read = True Then
                Serial = IIf(Reader.IsDBNull(0), 0, Reader.Item("var1"))
            End If
            lbl_serial.Text = Serial + 1
            SAVE_Details()
        Else
            ' A change needs user right 3.
            If User_Rights(3) = False Then Exit Sub
            ' A change rewrites the order under the same S_no.
            OpenConnection()
            ' The master and detail rows are removed first, so SAVE_Details can insert them again
            ' under the same S_no without leaving doubled rows.
            SQL = "Delete from Purchase_Order_Master where S_No = ?"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("@S_No", Val(lbl_serial.Text))
            Cmd.ExecuteNonQuery()
            SQL = "Delete from Purchase_Order_Details where S_No = ?"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("@S_No", Val(lbl_serial.Text))
            Cmd.ExecuteNonQuery()
            SAVE_Details()
        End If
        ' After either path the buttons take state 2 and the order's fields are locked.
        button_setting(2)
        GroupBox1.Enabled = False
    End Sub

    ''' <summary>
    ''' Writes the master row with status 'Pending', one detail row per item line (rows 1 to
    ''' Rows - 2) and the sundry rows, all under the S_no in lbl_serial.
    ''' </summary>
    Private Sub SAVE_Details()
        Dim ForCol, BackCol, FontName As String
        ' A visible barcode label always counts as shown, so its symbology and colours are saved.
        ' Without one, the three fields are stored as empty strings.
        If Barlabel.Visible = True Then Isshow = True
        If Isshow = True Then
            FontName = Symbology
            ForCol = GET_COLOR_VALUE(Barlabel.ForeColor)
            BackCol = GET_COLOR_VALUE(Barlabel.BackColor)
        Else
            ForCol = "" : BackCol = "" : FontName = ""
        End If
        OpenConnection()
        ' ODBC binds parameters by position, not by name, so the AddWithValue calls must stay in
        ' the order of the question marks. Shipping_Charge is always written as 0.
        SQL = "Insert into Purchase_Order_Master(S_no,Customer_Code,Customer_Name,Address,Voucher_Type,Voucher_no,Delivery_Date,Expiration_Date,Total_Qty,Total_Amount,Shipping_Charge,Grand_Total,Memo,Sale_Type,Store_Name,Fontname,ForCol,BAKCOl,[currency],rate,STATUS) values (?,?,?,?,?,?,?,?,?,?,0,?,?,?,?,?,?,?,?,?,'Pending')"
        Cmd = New OdbcCommand(SQL, Conn)
        With Cmd.Parameters
            .AddWithValue("@S_no", Val(lbl_serial.Text))
            .AddWithValue("@Customer_Code", cmb_customer.Text)
            .AddWithValue("@Customer_Name", txt_customer_name.Text)
            .AddWithValue("@Address", txt_Address.Text)
            .AddWithValue("@Voucher_Type", cmb_Voucher.Text)
            .AddWithValue("@Voucher_no", txt_voucher_no.Text)
            .AddWithValue("@Delivery_Date", dtp_Date.Value.Date)
            .AddWithValue("@Expiration_Date", dtp_expiration_date.Value.Date)
            .AddWithValue("@Total_Qty", Val(lbl_qty.Text))
            .AddWithValue("@Total_Amount", Val(lbl_amount.Text))
            .AddWithValue("@Grand_Total", Val(lbl_total.Text))
            .AddWithValue("@Memo", txt_narration.Text)
            .AddWithValue("@Sale_Type", Trim(cmb_Sale_Type.Text))
            .AddWithValue("@Store_Name", cmb_store.Text)
            .AddWithValue("@Fontname", FontName)
            .AddWithValue("@ForCol", ForCol)
            .AddWithValue("@BAKCOl", BackCol)
            .AddWithValue("@currency", cmb_currency.Text)
            .AddWithValue("@rate", Conv_Rate)
        End With
        Cmd.ExecuteNonQuery()
        ' Quantity, rate and amount are stored as numbers read back from the grid text with Val.
        For R As Integer = 1 To Grid1.Rows - 2
            SQL = "Insert into Purchase_Order_Details(S_no,Item_COde,Item_Name,Qty,Rate,Amount) values (?,?,?,?,?,?)"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("@S_no", Val(lbl_serial.Text))
            Cmd.Parameters.AddWithValue("@Item_Code", Grid1.get_TextMatrix(R, 1))
            Cmd.Parameters.AddWithValue("@Item_Name", Grid1.get_TextMatrix(R, 2))
            Cmd.Parameters.AddWithValue("@Qty", Val(Grid1.get_TextMatrix(R, 3)))
            Cmd.Parameters.AddWithValue("@Rate", Val(Grid1.get_TextMatrix(R, 5)))
            Cmd.Parameters.AddWithValue("@Amount", Val(Grid1.get_TextMatrix(R, 6)))
            Cmd.ExecuteNonQuery()
        Next
        Save_Tax_Detail()
    End Sub

    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        ' Cancel drops the pick list and the search panel, clears every field and locks the
        ' header. State 3 still leaves Add and Update enabled.
        Frm_list.Visible = False
        button_setting(3)
        GroupBox3.Visible = False
        Clear_All()
        GroupBox1.Enabled = False
        Cmd_Add.Focus()
    End Sub

    Private Sub Clear_All()
        cmb_Voucher.Text = ""
        cmb_Voucher.SelectedIndex = -1
        txt_customer_name.Text = ""
        cmb_customer.Text = ""
        cmb_customer.SelectedIndex = -1
        txt_Address.Text = ""
        cmb_Sale_Type.Text = ""
        txt_voucher_no.Text = ""
        lbl_total.Text = ""
        lbl_serial.Text = ""
        ' Setting Value outside MinDate and MaxDate throws, so the picker's range is opened wide
        ' before today is set.
        dtp_Date.MaxDate = #12/31/9998#
        dtp_Date.MinDate = #1/1/1753#
        dtp_Date.Value = Today.Date
        dtp_expiration_date.Value = Today.Date
        txt_narration.Text = ""
        ' Dropping to 1 row and back to 2 removes every line and leaves one fresh blank entry row.
        ' Grid2 is cleared the same way.
        Grid1.Rows = 1
        Grid1.Rows = 2
        Grid2.Rows = 1
        Grid2.Rows = 2
        lbl_amount.Text = ""
        lbl_qty.Text = ""
        cmb_store.Text = ""
        cmb_store.SelectedIndex = -1
    End Sub

    Private Sub Cmd_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_update.Click
        ' Finding an order needs user right 2. The search panel (GroupBox3 with GroupBox4) is
        ' shown, GroupBox5 to GroupBox9 are hidden, and cmd_back is hidden as well.
        If User_Rights(2) = False Then Exit Sub
        cmd_back.Visible = False
        GroupBox3.Visible = True
        GroupBox4.Visible = True
        GroupBox5.Visible = False
        GroupBox6.Visible = False
        GroupBox7.Visible = False
        GroupBox8.Visible = False
        GroupBox9.Visible = False
        cmd_orderno.Focus()
    End Sub

    Private Sub cmd_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_close.Click
        ' Closing the search panel re-enables GroupBox2 and runs Cancel, so the form is left empty
        ' and locked.
        GroupBox2.Enabled = True
        GroupBox3.Visible = False
        Filter = 0
        Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs())
    End Sub

    Private Sub cmb_Voucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_Voucher.KeyDown
        sendKeyss(e)
    End Sub

    ''' <summary>
    ''' Only "Manual" numbering keeps the typed order number; any other numbering clears it.
    ''' </summary>
    Private Sub cmb_Voucher_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_Voucher.SelectedIndexChanged
        Dim Voucher_Type As String = ""
        OpenConnection()
        SQL = "Select * From Voucher_Creation where Voucher_Name = ?"
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.Parameters.AddWithValue("@Voucher_Name", Trim(cmb_Voucher.Text))
        Reader = Cmd.ExecuteReader
        ' When the voucher name is not found, Voucher_Type stays empty, and that case clears the
        ' number too.
        If Reader.Read Then Voucher_Type = Reader("Voucher_Numbering") & ""
        If Voucher_Type <> "Manual" Then txt_voucher_no.Text = ""
    End Sub

    Private Sub Grid1_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid1.KeyPressEvent
        ' Escape is ignored here. Enter moves to the next cell, except on the blank last row,
        ' where it stays.
        If e.keyAscii = 27 Then Exit Sub
        If e.keyAscii = 13 Then
            If Grid1.Row <> Grid1.Rows - 1 Then Move_Next_Panal(Grid1)
            Exit Sub
        End If
        ' Typing on the blank last row numbers it and adds a new blank row.
        If Grid1.Row = Grid1.Rows - 1 Then
            Grid1.set_TextMatrix(Grid1.Row, 0, Grid1.Row)
            Grid1.Rows = Grid1.Rows + 1
        End If
        ' Column 1 opens the pick list of item codes (Identifier 1) and column 2 the list of item
        ' names (Identifier 555); the key pressed starts the search text. Columns 3 and 5 open the
        ' numeric editor over the cell, empty when the first key is not a digit. Columns 4 and 6
        ' take no input.
        Select Case Grid1.Col
            Case 1
                Identifier = 1
                Label9.Text = "Select Item Code"
                Frm_list.Visible = True
                Adding_Items_To_List(Me, lst_item_code, "Item_Creation", "Item_Code", "")
                txt_search.Text = Chr(e.keyAscii)
                txt_search.SelectionStart = Len(txt_search.Text)
                txt_search.Focus()
            Case 2
                Identifier = 555
                Label9.Text = "Select Item Name"
                Frm_list.Visible = True
                Adding_Items_To_List(Me, lst_item_code, "Item_Creation", "Item_Name", "")
                txt_search.Text = Chr(e.keyAscii)
                txt_search.SelectionStart = Len(txt_search.Text)
                txt_search.Focus()
            Case 3, 5
                txt_grid.Visible = True
                txt_grid.Text = IIf(IsNumeric(Chr(e.keyAscii)), Chr(e.keyAscii), "")
                txt_grid.SelectionStart = Len(txt_grid.Text)
                ' The grid gives cell positions and sizes in twips, while the editor is placed in
                ' pixels, hence the conversions.
                txt_grid.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Grid1.Top) + Grid1.CellTop)
                txt_grid.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grid1.Left) + Grid1.CellLeft)
                txt_grid.Width = VB6.TwipsToPixelsX(Grid1.CellWidth)
                txt_grid.Height = VB6.TwipsToPixelsY(Grid1.CellHeight)
                txt_grid.Focus()
        End Select
    End Sub

    Private Sub Grid2_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid2.KeyPressEvent
        If e.keyAscii = 27 Then Exit Sub
        If e.keyAscii = 13 Then
            If Grid2.Row <> Grid2.Rows - 1 Then Move_Next_Panal(Grid2)
            Exit Sub
        End If
        If Grid2.Row = Grid2.Rows - 1 Then
            Grid2.set_TextMatrix(Grid2.Row, 0, Grid2.Row)
            Grid2.Rows = Grid2.Rows + 1
        End If
        Select Case Grid2.Col
            Case 1
                Label9.Text = "Select Bill Sundry"
                ' Identifier 2 tells Show_Values_Data that the pick is a bill sundry.
                Identifier = 2
                Frm_list.Visible = True
                Adding_Items_To_List(Me, lst_item_code, "Bill_Sundry_Master", "Sundry_Name", "")
                txt_search.Text = Chr(e.keyAscii)
                txt_search.SelectionStart = Len(txt_search.Text)
                txt_search.Focus()
            Case 2, 5
                ' Column 2 takes the rate of a Percentage sundry, column 5 the amount of any other.
                If (Trim(Grid2.get_TextMatrix(Grid2.Row, 3)) = "Percentage") <> (Grid2.Col = 2) Then Exit Sub
                ' Example: on a Percentage row, column 2 gives True <> True, which is False, so
                ' the editor opens; column 5 gives True <> False, which is True, so the key is
                ' dropped. Other rows work the other way round.
                Txt_Grid2.Visible = True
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
        ' Up or Down moves focus into the list. Enter recounts the totals and then takes whatever
        ' entry is current in lst_item_code, as a double-click or Enter on the list does.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then lst_item_code.Focus()
        If e.KeyCode = Keys.Enter Then
            Show_Qty_Amount()
            Show_Values_Data()
        End If
    End Sub

    Private Sub txt_search_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_search.TextChanged
        ' Each change of the search text runs Find_Record over the list.
        Find_Record(Me, txt_search, lst_item_code, lbl_error)
    End Sub

    Private Sub lst_item_code_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lst_item_code.DoubleClick
        Show_Values_Data()
    End Sub

    Private Sub lst_item_code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lst_item_code.KeyDown
        If e.KeyCode = Keys.Enter Then Show_Values_Data()
    End Sub

    ''' <summary>
    ''' Puts the picked list entry into the grid: Identifier 1 an item by code, 555 an item by
    ''' name (both take the purchase price as rate), any other a bill sundry into Grid2.
    ''' </summary>
    Private Sub Show_Values_Data()
        If Identifier = 1 Or Identifier = 555 Then
            OpenConnection()
            ' The picked text goes into its own column first. The master row then overwrites both
            ' code and name, so picking by name also fills in the code. If no master row matches,
            ' only the picked column is set.
            If Identifier = 1 Then
                Grid1.set_TextMatrix(Grid1.Row, 1, lst_item_code.Text)
                SQL = "Select * from Item_Creation where Item_Code = ?"
            Else
                Grid1.set_TextMatrix(Grid1.Row, 2, lst_item_code.Text)
                SQL = "Select * from Item_Creation where Item_Name = ?"
            End If
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("@Item", lst_item_code.Text)
            Reader = Cmd.ExecuteReader
            If Reader.Read Then
                Grid1.set_TextMatrix(Grid1.Row, 1, Reader.Item("Item_Code") & "")
                Grid1.set_TextMatrix(Grid1.Row, 2, Reader.Item("Item_Name") & "")
                Grid1.set_TextMatrix(Grid1.Row, 5, Format(Val(Reader.Item("Pur_Price") & ""), Currformat))
            End If
            Frm_list.Visible = False
            ' The line amount is worked out with whatever quantity the row already has, and then
            ' the totals are recounted.
            Qty_multi_Rate()
            Show_Qty_Amount()
            Grid1.Focus()
            Move_Next_Panal(Grid1)
        Else
            Grid2.set_TextMatrix(Grid2.Row, 1, lst_item_code.Text)
            OpenConnection()
            SQL = "Select * From Bill_Sundry_Master where Sundry_Name = ?"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("@Sundry_Name", lst_item_code.Text)
            Reader = Cmd.ExecuteReader
            If Reader.Read Then
                ' Amt_Type goes to the nature column 4 and Amount_Type to column 3. A Percentage
                ' sundry keeps the master's Percentage in hidden column 6. Any other sundry has
                ' its rate cell cleared, since only Percentage rows take a rate.
                Grid2.set_TextMatrix(Grid2.Row, 4, Reader.Item("Amt_Type") & "")
                Grid2.set_TextMatrix(Grid2.Row, 3, Reader.Item("Amount_Type") & "")
                If Reader.Item("Amount_Type") & "" = "Percentage" Then
                    Grid2.set_TextMatrix(Grid2.Row, 6, Reader.Item("Percentage") & "")
                Else
                    Grid2.set_TextMatrix(Grid2.Row, 2, "")
                End If
            End If
            Grid2.Focus()
            ' The grand total is counted again so the new sundry is included.
            Grand_Total()
            Frm_list.Visible = False
            Move_Next_Panal(Grid2)
        End If
    End Sub

    ''' <summary>
    ''' Enter writes the editor into the current Grid1 cell: quantity as "#.00", rate in
    ''' Currformat, then the line amount and totals are worked out again.
    ''' </summary>
    Private Sub txt_grid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_grid.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        ' Enter commits by calling the LostFocus handler directly. When focus then leaves the
        ' editor, the real LostFocus finds it hidden and returns, so the cell is written once.
        txt_grid_LostFocus(txt_grid, e)
        Grid1.Focus()
        Move_Next_Panal(Grid1)
    End Sub

    Private Sub txt_grid_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_grid.KeyPress
        ' Check_Numeric filters the keys typed into the editor.
        Check_Numeric(txt_grid, e)
    End Sub

    Private Sub txt_grid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_grid.LostFocus
        If txt_grid.Visible = False Then Exit Sub
        If Grid1.Col = 3 Then
            ' Example: a quantity typed as 5 is shown as 5.00.
            Grid1.set_TextMatrix(Grid1.Row, Grid1.Col, Format(Val(txt_grid.Text), "#.00"))
        Else
            Grid1.set_TextMatrix(Grid1.Row, Grid1.Col, Format(Val(txt_grid.Text), Currformat))
        End If
        ' The editor is hidden before the sums are worked out, so a later LostFocus finds it
        ' invisible and returns.
        txt_grid.Visible = False
        Qty_multi_Rate()
        Show_Qty_Amount()
    End Sub

    Private Sub cmd_remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_remove.Click
        ' The blank entry row cannot be removed. After a line is removed, the lines above the
        ' blank row are numbered again from 1 and the totals are recounted.
        If Grid1.Row = Grid1.Rows - 1 Then Exit Sub
        Grid1.RemoveItem(Grid1.Row)
        For R1 As Integer = 1 To Grid1.Rows - 2
            Grid1.set_TextMatrix(R1, 0, R1)
        Next
        Show_Qty_Amount()
        Grid1.Row = Grid1.Rows - 1
        Grid1.Focus()
    End Sub

    Private Sub cmd_insert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_insert.Click
        ' The new row goes at the bottom. The former blank row now lies within 1 to Rows - 2, so
        ' it is numbered as a line, and Save will ask for its item code.
        Grid1.Rows = Grid1.Rows + 1
        For R1 As Integer = 1 To Grid1.Rows - 2
            Grid1.set_TextMatrix(R1, 0, R1)
        Next
    End Sub

    Private Sub Qty_multi_Rate()
        ' The current row's amount is its quantity (column 3) times its rate (column 5), for
        ' example 2.00 x 150.00 = 300.00.
        Grid1.set_TextMatrix(Grid1.Row, 6, Format(Val(Grid1.get_TextMatrix(Grid1.Row, 3)) * Val(Grid1.get_TextMatrix(Grid1.Row, 5)), Currformat))
    End Sub

    ''' <summary>
    ''' Totals quantity (column 3) and amount (column 6) over the Grid1 rows, then the grand total.
    ''' </summary>
    Private Sub Show_Qty_Amount()
        Dim Amt, Qty As Double
        ' The loop runs to Rows - 1 and so takes in the blank entry row, which adds 0 while it is
        ' empty.
        For Ctr As Integer = 1 To Grid1.Rows - 1
            Amt = Amt + Val(Grid1.get_TextMatrix(Ctr, 6))
            Qty = Qty + Val(Grid1.get_TextMatrix(Ctr, 3))
        Next
        lbl_amount.Text = Format(Amt, Currformat)
        ' The quantity total is shown as a plain number and the amount in Currformat. Save reads
        ' both back with Val.
        lbl_qty.Text = Qty
        Grand_Total()
    End Sub

    ''' <summary>
    ''' Goods amount plus each "Additive" sundry and less every other one; a Percentage sundry's
    ''' amount is worked out again first (amount x column 6 / 100 x column 2 / 100).
    ''' </summary>
    Private Sub Grand_Total()
        Dim Amt, T As Double
        Amt = Val(lbl_amount.Text)
        ' Sundry rows run from 1 to Rows - 2, leaving out the blank row. Example: with goods of
        ' 1000 and a Percentage sundry with 100 in column 6 and a rate of 5, T = 1000 x 100 / 100
        ' = 1000, then 1000 x 5 / 100 = 50 goes into column 5. An Additive nature makes the total
        ' 1050, any other nature 950.
        For R As Integer = 1 To Grid2.Rows - 2
            If Grid2.get_TextMatrix(R, 3) = "Percentage" Then
                T = (Val(lbl_amount.Text) * Val(Grid2.get_TextMatrix(R, 6))) / 100
                T = T * Val(Grid2.get_TextMatrix(R, 2)) / 100
                Grid2.set_TextMatrix(R, 5, Format(T, Currformat))
            End If
            If Trim(Grid2.get_TextMatrix(R, 4)) = "Additive" Then
                Amt = Amt + Val(Grid2.get_TextMatrix(R, 5))
            Else
                Amt = Amt - Val(Grid2.get_TextMatrix(R, 5))
            End If
        Next
        lbl_total.Text = Format(Amt, Currformat)
    End Sub

    ''' <summary>
    ''' Enter writes the sundry editor into Grid2; a rate of 100 or more is refused.
    ''' </summary>
    Private Sub Txt_Grid2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txt_Grid2.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        ' Enter commits by calling the LostFocus handler directly.
        Txt_Grid2_LostFocus(Txt_Grid2, e)
    End Sub

    Private Sub Txt_Grid2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Grid2.KeyPress
        ' Check_Numeric filters the keys typed into the sundry editor.
        Check_Numeric(Txt_Grid2, e)
    End Sub

    Private Sub Txt_Grid2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Grid2.LostFocus
        If Txt_Grid2_Committing Then Exit Sub
        If Txt_Grid2.Visible = False Then Exit Sub
        ' A rate of 100 or more in column 2 shows the message and puts focus back on Grid2. The
        ' editor stays visible with its text, and the cell and totals are left unchanged.
        If Grid2.Col = 2 And Val(Txt_Grid2.Text) >= 100 Then
            MsgBox("Please enter valid rate amount.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            Grid2.Focus()
            Exit Sub
        End If
        ' The value is written in Currformat, whichever column it is in.
        Grid2.set_TextMatrix(Grid2.Row, Grid2.Col, Format(Val(Txt_Grid2.Text), Currformat))
        ' The flag covers hiding the editor and focusing Grid2, either of which can raise
        ' LostFocus again.
        Txt_Grid2_Committing = True
        Txt_Grid2.Visible = False
        Grid2.Focus()
        Txt_Grid2_Committing = False
        Move_Next_Panal(Grid2)
        ' Grand_Total comes last, so a Percentage sundry's amount is worked out from the rate just
        ' written.
        Grand_Total()
    End Sub

End Class
