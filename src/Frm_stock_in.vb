' Handles a stock voucher that names a source store (cmb_customer) and a destination store
' (ComboBox1), with item lines in Grid1 and bill sundry lines in Grid2. Load fills the store,
' voucher and currency lists and proposes a voucher number. It also sets the barcode label and
' puts the buttons in entry mode. Add clears the form and repeats that numbering, Cancel clears it
' and locks entry, and Save validates everything before inserting a new record or replacing an
' existing one. The Adding flag and lbl_serial (the record's S_no) decide which of those two paths
' Save takes. Every query reuses the shared SQL, Cmd, Reader and Conn after a call to
' OpenConnection.
Imports System.Drawing.Printing
Imports System.Data.SqlTypes
Imports System.Data.Odbc
Imports Microsoft.Reporting.WinForms
Imports VB = Microsoft.VisualBasic

Partial Public Class Frm_stock_in
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filled with the same store names as cmb_customer and used as the second store; Save rejects
    ''' it when it is blank or equal to cmb_customer.
    ''' </summary>
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    ''' <summary>
    ''' Shows the voucher number as a barcode; it is made visible only when OPEN_BARVALUE returns a
    ''' non-empty value.
    ''' </summary>
    Friend WithEvents BARLABEL As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents CMD_READ As System.Windows.Forms.Button
    Friend WithEvents txt_barread As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Starts with a blank first entry, so Save can detect that no currency was chosen.
    ''' </summary>
    Friend WithEvents cmb_currency As System.Windows.Forms.ComboBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button

    ''' <summary>
    ''' Runs on every activation, not only once, so the sale type list is cleared before it is
    ''' refilled; without the Clear each return to the form would duplicate the entries. Rows whose
    ''' Tax_Type is 'Purchase' are left out.
    ''' </summary>
    Private Sub Frm_stock_in_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        OpenConnection()

        SQL = "Select * from Tax_Type where Tax_Type <> 'Purchase'"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader

        cmb_Sale_Type.Items.Clear()

        Do While Reader.Read
            cmb_Sale_Type.Items.Add(Reader.Item("Tax_name") & "")
        Loop

    End Sub

    ''' <summary>
    ''' Escape only hides Frm_list when it is showing and moves focus back to the entry group; other
    ''' keys and a hidden list do nothing here.
    ''' </summary>
    Private Sub Frm_stock_in_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then

            If Frm_list.Visible = True Then

                Frm_list.Visible = False

                GroupBox1.Focus()

            Else
            End If
        Else
        End If

    End Sub


    ''' <summary>
    ''' Order matters: the grids and buttons are set up before the lists are loaded. Symbology must
    ''' be decided before the voucher number is trimmed to the barcode length limit further down.
    ''' </summary>
    Private Sub Frm_stock_in_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Adding = True

        dtp_Date.Value = Get_Todays_date()

        dtp_expiration_date.Value = Get_Todays_date()

        Grid_Setting()
        grid2_setting()

        button_setting(1)

        GroupBox3.Location = New System.Drawing.Point(0, 43)
        Frm_list.Location = New System.Drawing.Point(201, 110)

        OpenConnection()

        SQL = "Select * From Store_Creation"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Do While Reader.Read
            ' Both store combos receive every store, so any store can be picked as either source
            ' or destination.
            cmb_customer.Items.Add(Reader.Item("Store_name") & "")

            ComboBox1.Items.Add(Reader.Item("Store_Name") & "")
        Loop

        OpenConnection()

        SQL = "Select * from Voucher_Creation where Voucher_Type = 'Sales'"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader

        Do While Reader.Read

            cmb_Voucher.Items.Add(Reader.Item("Voucher_Name") & "")

        Loop


        ' When the barcode setting is empty, Symbology keeps whatever value it already had, unlike
        ' Cmd_Add_Click, which resets it to "".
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

        ' Proposes the next number with a floor of 100: if Get_Max_Voucher_no returns 42 the text
        ' becomes 100, if it returns 250 it stays 250. The function is called twice here.
        txt_voucher_no.Text = IIf(Get_Max_Voucher_no < 100, 100, Get_Max_Voucher_no)

        GroupBox6.Location = New System.Drawing.Point(209, 134)
        GroupBox5.Location = New System.Drawing.Point(209, 134)
        GroupBox7.Location = New System.Drawing.Point(209, 134)
        GroupBox8.Location = New System.Drawing.Point(209, 134)
        GroupBox9.Location = New System.Drawing.Point(209, 134)

        GroupBox3.Location = New System.Drawing.Point(3, 46)
        Grid3.Location = New System.Drawing.Point(3, 46)

        ' CODE11 limits the voucher number to 10 characters and every other symbology to 15. Both
        ' the proposed text and MaxLength are cut so typed input cannot exceed the limit.
        If Symbology = "CODE11" Then

            txt_voucher_no.Text = VB.Left(txt_voucher_no.Text, 10)
            txt_voucher_no.MaxLength = 10

        Else

            txt_voucher_no.Text = VB.Left(txt_voucher_no.Text, 15)
            txt_voucher_no.MaxLength = 15

        End If

        Grid3_Setting()

        OpenConnection()

        SQL = "select currency_symbol from Currency_Creation"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader

        cmb_currency.Items.Add("")

        Do While Reader.Read
            cmb_currency.Items.Add(Reader.Item("Currency_symbol") & "")
        Loop

        ' The combo starts on the value of Get_Currency, and Conv_Rate starts at 1; Save
        ' recomputes Conv_Rate from the chosen currency.
        cmb_currency.Text = Get_Currency()
        Conv_Rate = 1


    End Sub
    ''' <summary>
    ''' Two rows give a header plus one empty entry row. The Unit column gets width 0, so it is kept
    ''' in the grid but not shown.
    ''' </summary>
    Private Sub Grid_Setting()

        With Grid1

                .Rows = 2
                .Cols = 7

                .set_TextMatrix(0, 0, "S.No.")
                .set_ColWidth(0, 600)

                .set_TextMatrix(0, 1, "Item Code")
                .set_ColWidth(1, 3000)

                .set_TextMatrix(0, 2, "Item Name")
                .set_ColWidth(2, 4000)

                .set_TextMatrix(0, 3, "Qty.")
                .set_ColWidth(3, 1600)

                .set_TextMatrix(0, 4, "Unit")
                .set_ColWidth(4, 0)

                .set_TextMatrix(0, 5, "Rate")
                .set_ColWidth(5, 1500)

                .set_TextMatrix(0, 6, "Amount")
                .set_ColWidth(6, 2500)


            End With


    End Sub

    Private Sub Cmd_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_exit.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Same layout idea as Grid1: S.No. and By_Per are width 0, so they still hold data but are
    ''' hidden.
    ''' </summary>
    Private Sub grid2_setting()

        With Grid2

            .Rows = 2
            .Cols = 7

            .set_TextMatrix(0, 0, "S.No.")
            .set_ColWidth(0, 0)

            .set_TextMatrix(0, 1, "Bill Sundry")
            .set_ColWidth(1, 1800)

            .set_TextMatrix(0, 2, "@ ")
            .set_ColWidth(2, 1000)


            .set_TextMatrix(0, 3, "Tax Class")
            .set_ColWidth(3, 900)

            .set_TextMatrix(0, 4, "Nature")
            .set_ColWidth(4, 900)

            .set_TextMatrix(0, 5, "Amount")
            .set_ColWidth(5, 1700)

            .set_TextMatrix(0, 6, "By_Per")
            .set_ColWidth(6, 0)

        End With


    End Sub

    ''' <summary>
    ''' Maps a form state to the Add/Save/Cancel/Update/Delete enable flags. Mode 1 is entry, 2
    ''' after save, 3 after cancel, 4 after update and 5 after delete. An unknown number leaves the
    ''' buttons unchanged, and any runtime error is shown in a message box instead of being raised.
    ''' </summary>
    Public Sub button_setting(ByVal button_n0 As Integer)
        On Error GoTo err_metropb1_Click

        Select Case button_n0

            Case 1 ' on form load

                Cmd_Add.Enabled = False
                Cmd_Save.Enabled = True
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = False
                Cmd_delete.Enabled = False

            Case 2 ' AFTER SAVE

                Cmd_Add.Enabled = True
                Cmd_Save.Enabled = False
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = True
                Cmd_delete.Enabled = True

            Case 3 ' AFTER Cancel

                Cmd_Add.Enabled = True
                Cmd_Save.Enabled = False
                Cmd_Cancel.Enabled = False
                Cmd_update.Enabled = True
                Cmd_delete.Enabled = False

            Case 4 ' AFTER UPDATE

                Cmd_Add.Enabled = False
                Cmd_Save.Enabled = True
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = False
                Cmd_delete.Enabled = True

            Case 5 ' DELETE

                Cmd_Add.Enabled = True
                Cmd_Save.Enabled = False
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = True
                Cmd_delete.Enabled = False

        End Select

        Exit Sub
err_metropb1_Click:
        MsgBox(Err.Description, , Err.Number)

    End Sub

    Private Sub txt_customer_name_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_customer_name.KeyDown

        sendKeyss(e)

    End Sub

    Private Sub cmb_customer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_customer.KeyDown

        sendKeyss(e)

    End Sub

    Private Sub cmb_customer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_customer.SelectedIndexChanged

    End Sub

    Private Sub txt_Address_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Address.KeyDown

        sendKeyss(e)

    End Sub

    Private Sub txt_voucher_no_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_voucher_no.GotFocus

        Clipboard.Clear()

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
    ''' Adding=True and an empty lbl_serial mark the next Save as an insert rather than a replace.
    ''' </summary>
    Private Sub Cmd_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Add.Click

        lbl_serial.Text = ""
        Adding = True

        button_setting(1)

        Clear_All()

        GroupBox1.Enabled = True

        If OPEN_BARVALUE() <> "" Then

            Symbology = BFONT

            SETBarcode(Symbology, txt_voucher_no, BARLABEL, Me)

            BARLABEL.ForeColor = BarFOR
            BARLABEL.BackColor = BarBac

            BARLABEL.Visible = True

            ISShow = True

        Else

            ' Resetting Symbology here means the CODE11 check below falls back to the 15-character
            ' limit when no barcode is configured.
            Symbology = ""
            ISShow = False
            BARLABEL.Visible = False

        End If

        txt_voucher_no.Text = IIf(Get_Max_Voucher_no < 100, 100, Get_Max_Voucher_no)

        If Symbology = "CODE11" Then

            txt_voucher_no.Text = VB.Left(txt_voucher_no.Text, 10)
            txt_voucher_no.MaxLength = 10

        Else

            txt_voucher_no.Text = VB.Left(txt_voucher_no.Text, 15)
            txt_voucher_no.MaxLength = 15

        End If

        cmb_customer.Focus()

    End Sub

    ''' <summary>
    ''' Checks run in a fixed order and stop at the first failure, focusing the offending control.
    ''' The order is voucher number, stores, financial date, currency, grid contents, duplicate
    ''' voucher and then stock. Only after every check passes does the code write anything.
    ''' </summary>
    Private Sub Cmd_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click

        ' Val turns non-numeric text into 0, so a voucher number such as "ABC" is rejected here as
        ' missing.
        If Val(txt_voucher_no.Text) = 0 Then

            MsgBox("Please Enter Voucher No.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")

            txt_voucher_no.Focus()

            Exit Sub

        ElseIf Len(txt_voucher_no.Text) < 3 Then

            MsgBox("Voucher No. should be minimum 3 characters.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")

            txt_voucher_no.Focus()

            Exit Sub

        ElseIf Trim(cmb_customer.Text) = "" Then

            MsgBox("Please Select Store Name.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")

            cmb_customer.Focus()

            Exit Sub


        ElseIf Trim(ComboBox1.Text) = "" Then

            MsgBox("Please Select Store Name.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")

            ComboBox1.Focus()

            Exit Sub

        ElseIf cmb_customer.Text = ComboBox1.Text Then

            MsgBox("Source and Destination are Same.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")

            ComboBox1.Focus()

            Exit Sub

        ElseIf Not (Check_Financial_Date(dtp_Date.Value.Date)) Then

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

        Dim iRow As Integer
        Dim iCol As Integer
        Dim UniqueNumber As Integer

        ' Rows 1 to Rows-2 are checked, which skips the trailing entry row: with Rows=4, rows 1
        ' and 2 are validated and row 3 is not. Item Code must be non-empty, and Qty, Rate and
        ' Amount must be non-zero numbers. Columns 2 and 4 are not checked.
        For iRow = 1 To Grid1.Rows - 2
            For iCol = 1 To Grid1.Cols - 1

                Select Case iCol

                    Case 1

                        If Grid1.get_TextMatrix(iRow, iCol) = "" Then

                            MsgBox("Please enter " & Grid1.get_TextMatrix(0, iCol), MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                            Grid1.Row = iRow
                            Grid1.Col = iCol
                            Grid1.Focus()
                            Exit Sub

                        End If

                    Case 3, 5, 6

                        If Val(Grid1.get_TextMatrix(iRow, iCol)) = 0 Then

                            MsgBox("Please enter " & Grid1.get_TextMatrix(0, iCol), MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                            Grid1.Row = iRow
                            Grid1.Col = iCol
                            Grid1.Focus()
                            Exit Sub

                        End If

                End Select

            Next

        Next

        ' For bill sundries only the name column is required; rate, class, nature and amount may
        ' be blank.
        For iRow = 1 To Grid2.Rows - 2
            For iCol = 1 To Grid2.Cols - 1

                Select Case iCol

                    Case 1


                        If Grid2.get_TextMatrix(iRow, iCol) = "" Then

                            MsgBox("Please enter " & Grid2.get_TextMatrix(0, iCol), MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                            Grid2.Row = iRow
                            Grid2.Col = iCol
                            Grid2.Focus()
                            Exit Sub

                        End If

                End Select

            Next

        Next


        ' Passes "" as the first currency, unlike the check above, which passed Get_Currency.
        Conv_Rate = Get_Relation_Value("", cmb_currency.Text)

        OpenConnection()

        ' Excludes the record's own S_no so an edited voucher does not clash with itself. When
        ' adding, lbl_serial is empty and Val gives 0, so every existing record with that voucher
        ' number counts as a duplicate.
        SQL = "Select * From Stock_in_Master Where Voucher_NO=" & QuoteHandler(Val(txt_voucher_no.Text)) & " and S_no <> " & Val(lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            MsgBox("Voucher No. already exist.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_voucher_no.Focus()
            Exit Sub
        End If

        ' Check_item_Stock is asked per item line for the source store with the line's quantity; a
        ' True result for any line cancels the whole save.
        For iRow = 1 To Grid1.Rows - 2

            If Check_item_Stock(Grid1.get_TextMatrix(iRow, 1), Val(Grid1.get_TextMatrix(iRow, 3)), cmb_customer.Text) = True Then
                Exit Sub
            End If


        Next

        If Adding = True Then

            If Not User_Rights(enm_Privilege.Add) Then Exit Sub

            OpenConnection()

            ' New S_no is the current maximum plus one. An empty table gives NULL, which is read
            ' as 0, so the first record gets 1.
            SQL = "Select Max(S_no) as var1 from Stock_in_Master"
            Cmd = New OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            If Reader.Read Then
                UniqueNumber = IIf(Reader.IsDBNull(0), 0, Reader.Item("var1"))
            End If

            UniqueNumber = UniqueNumber + 1

            lbl_serial.Text = UniqueNumber

            SAVE_Details()


        Else

            ' An edit is saved as delete-then-reinsert under the same S_no, which is why it
            ' requires the Delete privilege. Master and detail rows are both removed before
            ' SAVE_Details writes the current form contents.
            If Not User_Rights(enm_Privilege.Delete) Then Exit Sub

            OpenConnection()

            SQL = "delete from Stock_in_Master where S_No = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()

            OpenConnection()

            SQL = "Delete From Stock_in_Details where S_No  = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()

            SAVE_Details()

        End If

        ' After either path the buttons move to the after-save state and entry is locked until Add
        ' or Update.
        button_setting(2)
        GroupBox1.Enabled = False

    End Sub

    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click

        Frm_list.Visible = False
        button_setting(3)

        GroupBox3.Visible = False

        Clear_All()

        GroupBox1.Enabled = False

        Cmd_Add.Focus()

    End Sub

    ''' <summary>
    ''' Resets every entry field and both grids. It does not change Adding or the button state, so
    ''' callers set those themselves.
    ''' </summary>
    Private Sub Clear_All()

        cmb_Voucher.Text = ""
        txt_customer_name.Text = ""
        cmb_customer.Text = ""
        txt_Address.Text = ""
        cmb_Sale_Type.Text = ""
        lbl_serial.Text = ""
        txt_voucher_no.Text = ""
        ' The date range is widened to the control's full span before Value is assigned. Without
        ' this, Today could fall outside an earlier narrowed range and the assignment would throw.
        dtp_Date.MaxDate = #12/31/9998#
        dtp_Date.MinDate = #1/1/1753#

        dtp_Date.Value = Today
        dtp_expiration_date.Value = Today

        txt_narration.Text = ""

        ' Setting Rows to 1 drops every data row, and setting it back to 2 leaves a single empty
        ' entry row under the header.
        Grid1.Rows = 1
        Grid1.Rows = 2

        Grid2.Rows = 1
        Grid2.Rows = 2

        lbl_amount.Text = ""
        lbl_qty.Text = ""
        lbl_total.Text = ""


    End Sub


End Class
