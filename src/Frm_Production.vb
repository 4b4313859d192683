' Records a production voucher for a store, with the items produced entered in Grid1 and the items
' consumed in Grid2, and saves them to Production_Master and Production_Details. Load and
' Activated fill the combo boxes from the database and seed the voucher number, barcode label and
' default currency. A key press in either grid opens either the Frm_list pick list (txt_search
' with lst_item_code) or the txt_grid overlay box. It also sets the form-level Identifier, so
' Show_Values_Data and the txt_grid handlers know which grid and column the pending value belongs
' to. Save validates the header and both grids, checks that the voucher number is unique and that
' the consumed items are in stock, then inserts the voucher or rewrites it. Every query reuses the
' shared SQL, Cmd, Reader and Conn after a call to OpenConnection, so each query replaces the
' previous reader.
Imports System
Imports System.Drawing.Printing
Imports System.Data
Imports System.Data.OleDb
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Frm_Production
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every activation, so the sale type list is rebuilt from Tax_Type each time the form
    ''' regains focus, leaving out the 'Purchase' type.
    ''' </summary>
    Private Sub Frm_Production_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        OpenConnection()
        SQL = "Select * from Tax_Type where Tax_Type <> 'Purchase'"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' The current text is saved before Items.Clear and restored after the refill, so the
        ' user's choice survives the rebuild.
        Dim Sale_Type_Text As String = cmb_Sale_Type.Text
        cmb_Sale_Type.Items.Clear()
        While Reader.Read
            ' Concatenating with "" turns a DBNull name into an empty string instead of raising an
            ' error.
            cmb_Sale_Type.Items.Add(Reader("Tax_name") & "")
        End While
        cmb_Sale_Type.Text = Sale_Type_Text
    End Sub

    Private Sub Frm_Production_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Escape only hides the pick list when it is open and sends focus back to the header
            ' group, abandoning the pending selection.
            If Frm_list.Visible = True Then
                Frm_list.Visible = False
                GroupBox1.Focus()
            End If
        End If
    End Sub

    Private Sub Frm_Production_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form opens in add mode, so the first save takes the insert branch and draws a new
        ' serial.
        Adding = True
        dtp_Date.Value = Get_Todays_date()
        dtp_expiration_date.Value = Get_Todays_date()
        ' Both grids get their header row and one blank entry row before any key press can reach
        ' them.
        Grid_Setting()
        grid2_setting()
        button_setting(1)
        GroupBox3.Location = New Point(0, 43)
        Frm_list.Location = New Point(201, 110)

        OpenConnection()
        SQL = "Select * from Store_Creation"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        While Reader.Read
            cmb_customer.Items.Add(Reader("Store_name") & "")
        End While

        OpenConnection()
        SQL = "Select * from Voucher_Creation where Voucher_Type = 'Sales'"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        While Reader.Read
            cmb_Voucher.Items.Add(Reader("Voucher_Name") & "")
        End While

        ' A non-empty OPEN_BARVALUE result turns on the barcode label and copies BFONT into
        ' Symbology, which later decides the voucher length limit.
        If OPEN_BARVALUE() <> "" Then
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

        ' IIf evaluates both branches, so Get_Max_Voucher_No is called twice. A result of 42 shows
        ' 100 and a result of 250 shows 250, so a new voucher number always has at least three
        ' digits.
        txt_voucher_no.Text = IIf(Get_Max_Voucher_No() < 100, 100, Get_Max_Voucher_No())

        GroupBox6.Location = New Point(209, 134)
        GroupBox5.Location = New Point(209, 134)
        GroupBox7.Location = New Point(209, 134)
        GroupBox8.Location = New Point(209, 134)
        GroupBox9.Location = New Point(209, 134)

        GroupBox3.Location = New Point(3, 46)
        Grid3.Location = New Point(3, 46)
        Grid3_Setting()
        ' CODE11 limits the voucher number to 10 characters and every other symbology limits it to
        ' 15. For example, "1234567890123" is cut to "1234567890" under CODE11.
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
        ' The leading empty entry lets the currency be blank, and Save rejects a blank currency.
        cmb_currency.Items.Add("")
        While Reader.Read
            cmb_currency.Items.Add(Reader("Currency_symbol") & "")
        End While

        cmb_currency.Text = Get_Currency()
        ' The conversion rate starts at 1 until Save replaces it from Get_Relation_Value.
        Conv_Rate = 1
    End Sub

    ''' <summary>
    ''' Grid1 holds the items made and Grid2 the items consumed, both in the same columns.
    ''' </summary>
    Private Sub Grid_Setting()
        ' Rows = 2 leaves the header plus one blank entry row. Every other routine treats that
        ' trailing blank row as the entry row, so the last data row is Rows - 2. The Unit column
        ' has width 0 and stays hidden.
        With Grid1
            .Rows = 2 : .Cols = 7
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

    ''' <summary>
    ''' Must keep the same column indexes as Grid_Setting, because validation, Show_Values_Data and
    ''' the txt_grid handlers use 1 for code, 2 for name, 3 for quantity, 5 for rate and 6 for
    ''' amount in both grids.
    ''' </summary>
    Private Sub grid2_setting()
        With Grid2
            .Rows = 2 : .Cols = 7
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
    ''' Values 1 to 5 set the button states: 1 add, 2 saved, 3 cancelled, 4 loaded for update, 5
    ''' deleted.
    ''' </summary>
    Public Sub button_setting(ByVal button_n0 As Integer)
        ' Any error while switching states is shown with Err.Description as the text and the error
        ' number as the title.
        On Error GoTo err_button_setting
        Select Case button_n0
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
err_button_setting:
        MsgBox(Err.Description, , Err.Number)
    End Sub

    Private Sub Cmd_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Add.Click
        ' Clearing the serial makes the uniqueness check in Save compare against S_no <> 0, and
        ' Adding makes Save take the insert branch.
        lbl_serial.Text = ""
        Adding = True
        button_setting(1)
        Clear_All()

        If OPEN_BARVALUE() <> "" Then
            Symbology = BFONT
            SETBarcode(Symbology, txt_voucher_no, BARLABEL, Me)
            BARLABEL.ForeColor = BarFOR
            BARLABEL.BackColor = BarBac
            BARLABEL.Visible = True
            Isshow = True
        Else
            ' Unlike Load, this branch resets Symbology to blank, so a previous CODE11 value no
            ' longer forces the 10-character limit below.
            Symbology = ""
            Isshow = False
            BARLABEL.Visible = False
        End If

        txt_voucher_no.Text = IIf(Get_Max_Voucher_No() < 100, 100, Get_Max_Voucher_No())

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

    Private Sub Cmd_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click
        Dim i, j As Integer
        ' Val must give a nonzero number, so "abc" or "0" is refused here before the length test
        ' runs.
        If Val(txt_voucher_no.Text) = 0 Then
            MsgBox("Please Enter Voucher No.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_voucher_no.Focus()
            Exit Sub
        End If
        ' The length counts characters. "99" passes the Val test but fails here, while "100"
        ' passes both.
        If Len(txt_voucher_no.Text) < 3 Then
            MsgBox("Voucher No. should be minimum 3 characters.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_voucher_no.Focus()
            Exit Sub
        End If
        If Trim(cmb_customer.Text) = "" Then
            MsgBox("Please Select Store Name.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            cmb_customer.Focus()
            Exit Sub
        End If
        ' The date must pass Check_Financial_Date, and that routine gives any message itself
        ' before Save stops.
        If Check_Financial_Date(dtp_Date.Value.Date) = False Then Exit Sub
        If cmb_currency.Text = "" Then
            MsgBox("Please Select Currency.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            cmb_currency.Focus()
            Exit Sub
        End If
        ' A zero relation between the base currency and the chosen currency means no conversion
        ' rate is defined, so the save stops.
        If Get_Relation_Value(Get_Currency(), cmb_currency.Text) = 0 Then
            MsgBox("Define currency conversion rate.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            cmb_currency.Focus()
            Exit Sub
        End If
        ' Two rows means only the header and the blank entry row exist, so no item has been
        ' entered.
        If Grid1.Rows <= 2 Then
            MsgBox("Please enter Item's Detail.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            Grid1.Focus()
            Exit Sub
        End If
        If Grid2.Rows <= 2 Then
            MsgBox("Please enter Item's Detail.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            Grid2.Focus()
            Exit Sub
        End If
        ' Rows 1 to Rows - 2 skip the trailing blank entry row. With Rows = 4, rows 1 and 2 are
        ' checked and row 3 is left alone. Item Code must be non-empty, Qty, Rate and Amount must
        ' be nonzero, and Item Name and Unit are not checked.
        For i = 1 To Grid1.Rows - 2
            For j = 1 To Grid1.Cols - 1
                Select Case j
                    Case 1
                        If Grid1.TextMatrix(i, j) = "" Then
                            MsgBox("Please enter " & Grid1.TextMatrix(0, j), MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                            Grid1.Row = i : Grid1.Col = j : Grid1.Focus() : Exit Sub
                        End If
                    Case 3, 5, 6
                        If Val(Grid1.TextMatrix(i, j)) = 0 Then
                            MsgBox("Please enter " & Grid1.TextMatrix(0, j), MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                            Grid1.Row = i : Grid1.Col = j : Grid1.Focus() : Exit Sub
                        End If
                End Select
            Next
        Next
        ' The consumed items in Grid2 follow the same rules as the produced items in Grid1.
        For i = 1 To Grid2.Rows - 2
            For j = 1 To Grid2.Cols - 1
                Select Case j
                    Case 1
                        If Grid2.TextMatrix(i, j) = "" Then
                            MsgBox("Please enter " & Grid2.TextMatrix(0, j), MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                            Grid2.Row = i : Grid2.Col = j : Grid2.Focus() : Exit Sub
                        End If
                    Case 3, 5, 6
                        If Val(Grid2.TextMatrix(i, j)) = 0 Then
                            MsgBox("Please enter " & Grid2.TextMatrix(0, j), MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                            Grid2.Row = i : Grid2.Col = j : Grid2.Focus() : Exit Sub
                        End If
                End Select
            Next
        Next

        OpenConnection()
        ' The record being edited is excluded by its serial. When adding, lbl_serial is blank, so
        ' Val gives 0 and every existing voucher with this number counts as a duplicate.
        SQL = "Select * From Production_Master Where Voucher_NO=" & Val(txt_voucher_no.Text) & " and S_no <> " & Val(lbl_serial.Text) & ""
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            MsgBox("Voucher no. already exist.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_voucher_no.Focus()
            Exit Sub
        End If

        ' Stock is checked only for the consumed items in Grid2, against the selected store. A
        ' True result from Check_item_Stock stops the save before anything is written.
        For i = 1 To Grid2.Rows - 2
            If Check_item_Stock(Grid2.TextMatrix(i, 1), Val(Grid2.TextMatrix(i, 3)), cmb_customer.Text) = True Then Exit Sub
        Next
        Conv_Rate = Get_Relation_Value("", cmb_currency.Text)

        ' Each branch checks its own right, 1 for adding and 3 for editing, and stops silently
        ' when User_Rights returns False.
        If Adding = True Then
            If User_Rights(1) = False Then Exit Sub
            Dim MaxSerial As Integer
            OpenConnection()
            SQL = "Select Max(S_no) as var1 from Production_Master"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            If Reader.Read Then
                ' On an empty table Max returns NULL, which is taken as 0, so the first voucher
                ' gets serial 1.
                MaxSerial = IIf(Reader.IsDBNull(0), 0, Reader("var1"))
            End If
            MaxSerial = MaxSerial + 1
            lbl_serial.Text = MaxSerial

            SAVE_Details()

        Else
            ' An edit deletes the master and detail rows for the current serial and then saves
            ' both again under the same serial taken from lbl_serial.
            If User_Rights(3) = False Then Exit Sub

            OpenConnection()
            SQL = "delete from Production_Master where S_No = " & Val(lbl_serial.Text) & ""
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
            SQL = "Delete From Production_Details where S_No  = " & Val(lbl_serial.Text) & ""
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()

            SAVE_Details()
        End If
        ' After a successful save the header is locked and the buttons switch to the saved state.
        button_setting(2)
        GroupBox1.Enabled = False
    End Sub
    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        ' Cancel closes any open pick list and hides GroupBox3, then clears the form and locks the
        ' header.
        Frm_list.Visible = False
        button_setting(3)
        GroupBox3.Visible = False
        Clear_All()
        GroupBox1.Enabled = False
        Cmd_Add.Focus()
    End Sub
    Private Sub Clear_All()
        cmb_Voucher.Text = ""

        txt_customer_name.Text = ""
        cmb_customer.Text = ""
        txt_Address.Text = ""
        lbl_serial.Text = ""
        cmb_Sale_Type.Text = ""
        txt_voucher_no.Text = ""
        ' The picker range is widened before Value is set, because assigning a date outside
        ' MinDate or MaxDate throws. This keeps today from falling outside a narrower range left
        ' on the picker.
        dtp_Date.MaxDate = New Date(9998, 12, 31)
        dtp_Date.MinDate = New Date(1753, 1, 1)
        dtp_Date.Value = Today.Date
        dtp_expiration_date.Value = Today.Date
        txt_narration.Text = ""
        txt_shipping.Text = ""
        lbl_total.Text = ""
        ' Setting Rows to 1 drops every data row, and setting it to 2 adds back one empty entry
        ' row under the header.
        Grid1.Rows = 1 : Grid1.Rows = 2
        Grid2.Rows = 1 : Grid2.Rows = 2

        lbl_amount.Text = ""
        lbl_qty.Text = ""
    End Sub
    Private Sub Grid1_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid1.KeyPressEvent
        ' Escape is ignored here. Enter moves to the next cell, except on the blank last row,
        ' where there is nothing to move past.
        If e.keyAscii = 27 Then Exit Sub
        If e.keyAscii = 13 Then
            If Grid1.Row = Grid1.Rows - 1 Then Exit Sub
            Move_Next_Panal(Grid1)
            Exit Sub
        End If
        ' Typing on the blank last row turns it into a numbered data row and appends a new blank
        ' row, so a trailing entry row always remains.
        If Grid1.Row = Grid1.Rows - 1 Then
            Grid1.TextMatrix(Grid1.Row, 0) = Grid1.Row
            Grid1.Rows = Grid1.Rows + 1
        End If

        Select Case Grid1.Col
            Case 1
                ' Identifier 1 means a Grid1 item code is being picked, and the typed character
                ' seeds the search text so the list filters at once.
                Identifier = 1
                Label9.Text = "Select Item Code"
                Frm_list.Visible = True
                Adding_Items_To_List(Me, lst_item_code, "Item_Creation", "Item_Code", "")
                txt_search.Text = Chr(e.keyAscii)
                txt_search.SelectionStart = Len(txt_search.Text)
                txt_search.Focus()
            Case 2
                ' Identifier 555 means a Grid1 item name is being picked from the same list
                ' control.
                Identifier = 555
                Label9.Text = "Select Item Name"
                Frm_list.Visible = True
                Adding_Items_To_List(Me, lst_item_code, "Item_Creation", "Item_Name", "")
                txt_search.Text = Chr(e.keyAscii)
                txt_search.SelectionStart = Len(txt_search.Text)
                txt_search.Focus()
            Case 3, 5
                ' Identifier 80 means a Grid1 quantity or rate is being typed. A non-digit first
                ' key starts the box empty.
                Identifier = 80
                txt_grid.Visible = True
                txt_grid.Text = IIf(IsNumeric(Chr(e.keyAscii)) = True, Chr(e.keyAscii), "")
                txt_grid.SelectionStart = Len(txt_grid.Text)
                ' Cell positions are in twips and the control positions are in pixels, so the
                ' grid's pixel origin is converted to twips, the cell offset is added, and the sum
                ' is converted back. This lays txt_grid exactly over the current cell.
                txt_grid.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Grid1.Top) + Grid1.CellTop)
                txt_grid.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grid1.Left) + Grid1.CellLeft)
                txt_grid.Width = VB6.TwipsToPixelsX(Grid1.CellWidth)
                txt_grid.Height = VB6.TwipsToPixelsY(Grid1.CellHeight)
                txt_grid.Focus()
            ' The Amount column cannot be typed into. It is only filled by the quantity-times-rate
            ' routines.
            Case 6
        End Select
    End Sub
    ''' <summary>
    ''' Mirrors the Grid1 handler with Identifier 3 for code, 420 for name and 90 for numbers, so
    ''' the shared handlers write to Grid2 instead.
    ''' </summary>
    Private Sub Grid2_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid2.KeyPressEvent
        If e.keyAscii = 27 Then Exit Sub
        If e.keyAscii = 13 Then
            If Grid2.Row = Grid2.Rows - 1 Then Exit Sub
            Move_Next_Panal(Grid2)
            Exit Sub
        End If
        If Grid2.Row = Grid2.Rows - 1 Then
            Grid2.TextMatrix(Grid2.Row, 0) = Grid2.Row
            Grid2.Rows = Grid2.Rows + 1
        End If

        Select Case Grid2.Col
            Case 1
                Identifier = 3
                Label9.Text = "Select Item Code"
                Frm_list.Visible = True
                Adding_Items_To_List(Me, lst_item_code, "Item_Creation", "Item_Code", "")
                txt_search.Text = Chr(e.keyAscii)
                txt_search.SelectionStart = Len(txt_search.Text)
                txt_search.Focus()
            Case 2
                Identifier = 420
                Label9.Text = "Select Item Name"
                Frm_list.Visible = True
                Adding_Items_To_List(Me, lst_item_code, "Item_Creation", "Item_Name", "")
                txt_search.Text = Chr(e.keyAscii)
                txt_search.SelectionStart = Len(txt_search.Text)
                txt_search.Focus()
            Case 3, 5
                Identifier = 90
                txt_grid.Visible = True
                txt_grid.Text = IIf(IsNumeric(Chr(e.keyAscii)) = True, Chr(e.keyAscii), "")
                txt_grid.SelectionStart = Len(txt_grid.Text)
                txt_grid.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Grid2.Top) + Grid2.CellTop)
                txt_grid.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grid2.Left) + Grid2.CellLeft)
                txt_grid.Width = VB6.TwipsToPixelsX(Grid2.CellWidth)
                txt_grid.Height = VB6.TwipsToPixelsY(Grid2.CellHeight)
                txt_grid.Focus()
            Case 6
        End Select
    End Sub
    Private Sub txt_search_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_search.KeyDown
        ' The arrow keys hand focus to the list so the user can choose a row, and Enter accepts
        ' whatever the list currently shows.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then lst_item_code.Focus()
        If e.KeyCode = Keys.Enter Then Show_Qty_Amount() : Show_Values_Data()
    End Sub
    Private Sub txt_search_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_search.TextChanged
        ' Each keystroke in the search box passes its text, the list and the error label to
        ' Find_Record.
        Find_Record(Me, txt_search, lst_item_code, lbl_error)
    End Sub
    Private Sub lst_item_code_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst_item_code.DoubleClick
        Show_Values_Data()
    End Sub
    ''' <summary>
    ''' Writes the chosen list entry into the grid and column named by Identifier. Values 80 and 90
    ''' match no case, so nothing happens while a number is being typed.
    ''' </summary>
    Private Sub Show_Values_Data()
        Dim code As String
        Select Case Identifier
            Case 1
                ' The chosen code goes in column 1. When Item_Creation has a matching row, its
                ' name fills column 2 and its Sale_Price, formatted with Currformat, becomes the
                ' rate in column 5. With no match, only the code is filled in.
                Grid1.TextMatrix(Grid1.Row, 1) = lst_item_code.Text
                code = lst_item_code.Text
                OpenConnection()
                SQL = "Select * from Item_Creation where item_Code ='" & QuoteHandler(code) & "'"
                Cmd = New Odbc.OdbcCommand(SQL, Conn)
                Reader = Cmd.ExecuteReader
                If Reader.Read Then
                    Grid1.TextMatrix(Grid1.Row, 2) = Reader("Item_Name") & ""
                    Grid1.TextMatrix(Grid1.Row, 5) = Format(Val(Reader("Sale_Price") & ""), Currformat)
                End If
                Frm_list.Visible = False
                ' Grid1 totals are recomputed through Qty_multi_Rate and Show_Qty_Amount, and
                ' focus then moves on to the next cell.
                Qty_multi_Rate()
                Show_Qty_Amount()
                Grand_Total()
                Grid1.Focus()
                Move_Next_Panal(Grid1)
            Case 555
                ' Here the lookup runs in the other direction: the name is matched and the item
                ' code goes back into column 1.
                Grid1.TextMatrix(Grid1.Row, 2) = lst_item_code.Text
                code = lst_item_code.Text
                OpenConnection()
                SQL = "Select * from Item_Creation where item_name ='" & QuoteHandler(code) & "'"
                Cmd = New Odbc.OdbcCommand(SQL, Conn)
                Reader = Cmd.ExecuteReader
                If Reader.Read Then
                    Grid1.TextMatrix(Grid1.Row, 1) = Reader("Item_Code") & ""
                    Grid1.TextMatrix(Grid1.Row, 5) = Format(Val(Reader("Sale_Price") & ""), Currformat)
                End If
                Frm_list.Visible = False
                Qty_multi_Rate()
                Show_Qty_Amount()
                Grand_Total()
                Grid1.Focus()
                Move_Next_Panal(Grid1)
            Case 3
                ' Grid2 uses Qty_multi_Rate1 and Show_Qty_Amount1 for its totals, and Grand_Total
                ' runs as it does for Grid1.
                Grid2.TextMatrix(Grid2.Row, 1) = lst_item_code.Text
                code = lst_item_code.Text
                OpenConnection()
                SQL = "Select * from Item_Creation where item_Code ='" & QuoteHandler(code) & "'"
                Cmd = New Odbc.OdbcCommand(SQL, Conn)
                Reader = Cmd.ExecuteReader
                If Reader.Read Then
                    Grid2.TextMatrix(Grid2.Row, 2) = Reader("Item_Name") & ""
                    Grid2.TextMatrix(Grid2.Row, 5) = Format(Val(Reader("Sale_Price") & ""), Currformat)
                End If
                Frm_list.Visible = False
                Qty_multi_Rate1()
                Show_Qty_Amount1()
                Grand_Total()
                Grid2.Focus()
                Move_Next_Panal(Grid2)
            Case 420
                Grid2.TextMatrix(Grid2.Row, 2) = lst_item_code.Text
                code = lst_item_code.Text
                OpenConnection()
                SQL = "Select * from Item_Creation where item_Name ='" & QuoteHandler(code) & "'"
                Cmd = New Odbc.OdbcCommand(SQL, Conn)
                Reader = Cmd.ExecuteReader
                If Reader.Read Then
                    Grid2.TextMatrix(Grid2.Row, 1) = Reader("Item_Code") & ""
                    Grid2.TextMatrix(Grid2.Row, 5) = Format(Val(Reader("Sale_Price") & ""), Currformat)
                End If
                Frm_list.Visible = False
                Qty_multi_Rate1()
                Show_Qty_Amount1()
                Grand_Total()
                Grid2.Focus()
                Move_Next_Panal(Grid2)
        End Select
    End Sub
    Private Sub lst_item_code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lst_item_code.KeyDown
        If e.KeyCode = Keys.Enter Then Show_Values_Data()
    End Sub
    Private Sub txt_grid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_grid.KeyDown
        ' Only Enter commits the overlay box. Other keys pass through to txt_grid_KeyPress.
        If e.KeyCode <> Keys.Enter Then Exit Sub
        Select Case Identifier
            Case 80
                If Grid1.Col = 3 Then
                    ' Quantity uses "#.00", so "5" becomes "5.00" and "0" becomes ".00".
                    ' Val(".00") is 0, so Save later rejects that row. Rate uses Currformat
                    ' instead.
                    Grid1.TextMatrix(Grid1.Row, Grid1.Col) = Format(Val(txt_grid.Text), "#.00")
                Else
                    Grid1.TextMatrix(Grid1.Row, Grid1.Col) = Format(Val(txt_grid.Text), Currformat)
                End If
                Qty_multi_Rate()
                Show_Qty_Amount()
                txt_grid.Visible = False
                Grand_Total()
                Grid1.Focus()
                Move_Next_Panal(Grid1)
            Case 90
                If Grid2.Col = 3 Then
                    Grid2.TextMatrix(Grid2.Row, Grid2.Col) = Format(Val(txt_grid.Text), "#.00")
                Else
                    Grid2.TextMatrix(Grid2.Row, Grid2.Col) = Format(Val(txt_grid.Text), Currformat)
                End If
                Qty_multi_Rate1()
                Show_Qty_Amount1()
                txt_grid.Visible = False
                Grid2.Focus()
                Move_Next_Panal(Grid2)
        End Select
    End Sub
    Private Sub txt_grid_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_grid.KeyPress
        ' Keystrokes in the overlay box are filtered by Check_Numeric before they reach the text.
        Check_Numeric(txt_grid, e)
    End Sub
    Private Sub txt_grid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_grid.LostFocus
        ' Leaving the overlay box commits its value in the same way Enter does, but without moving
        ' to the next cell, so clicking away keeps what was typed. Any error is ignored.
        On Error Resume Next
        Select Case Identifier
            Case 80
                If Grid1.Col = 3 Then
                    Grid1.TextMatrix(Grid1.Row, Grid1.Col) = Format(Val(txt_grid.Text), "#.00")
                Else
                    Grid1.TextMatrix(Grid1.Row, Grid1.Col) = Format(Val(txt_grid.Text), Currformat)
                End If
                Qty_multi_Rate()
                Show_Qty_Amount()
                txt_grid.Visible = False
                Grand_Total()
                Grid1.Focus()
            Case 90
                If Grid2.Col = 3 Then
                    Grid2.TextMatrix(Grid2.Row, Grid2.Col) = Format(Val(txt_grid.Text), "#.00")
                Else
                    Grid2.TextMatrix(Grid2.Row, Grid2.Col) = Format(Val(txt_grid.Text), Currformat)
                End If
                Qty_multi_Rate1()
                Show_Qty_Amount1()
                txt_grid.Visible = False
                Grid2.Focus()
        End Select
        ' The box is hidden after every exit, including when Identifier matches neither grid.
        txt_grid.Visible = False
    End Sub

    Private Sub cmd_remove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_remove.Click
        Dim k As Integer
        ' Only Grid1 rows can be removed, and the blank entry row is refused.
        If Grid1.Row = Grid1.Rows - 1 Then Exit Sub
        Grid1.RemoveItem(Grid1.Row)
        ' After the removal the S.No column is renumbered from 1. For example, with three data
        ' rows (Rows = 5), removing row 2 leaves Rows = 4, renumbers rows 1 and 2, and leaves row
        ' 3 as the blank entry row.
        For k = 1 To Grid1.Rows - 2
            Grid1.TextMatrix(k, 0) = k
        Next
        Show_Qty_Amount()
        ' The cursor is parked on the blank entry row, so typing there starts a new item.
        Grid1.Row = Grid1.Rows - 1
        Grid1.Focus()
    End Sub
End Class
