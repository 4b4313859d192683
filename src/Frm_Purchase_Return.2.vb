' Handles purchase return entry on this form: it checks the header fields and two flex grids, then
' inserts a new voucher or rewrites an existing one. Grid1 holds item lines and Grid2 holds bill
' sundries. In both grids row 0 is the header, and the last row is a blank entry row that grows
' when the user types on it, so data rows run from 1 to Rows-2. A keypress either opens the shared
' pick list (Frm_list, txt_search, lst_item_code) or lays an edit textbox over the current cell.
' The shared Identifier field tells Show_Values_Data which grid and column the chosen list entry
' fills. Every edit then recomputes the row amount, the totals and Grand_Total.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Data.Odbc
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Public Class Frm_Purchase_Return
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs every check before any database write, so a failed check leaves the stored voucher
    ''' untouched. Each failure focuses the offending control and exits.
    ''' </summary>
    Private Sub Cmd_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click
        Dim Sno As Integer
        Dim Row As Integer
        Dim Col As Integer
        Dim dtpDate As Date

        ' Val gives 0 for empty or non-numeric text, so "ABC" and "0" are both rejected here.
        If Val(txt_voucher_no.Text) = 0 Then
            MsgBox("Please Enter Voucher No.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
            txt_voucher_no.Focus()
            Exit Sub
        End If
        ' The length check uses the raw text, not its numeric value, so "007" passes while "7"
        ' fails.
        If Len(txt_voucher_no.Text) < 3 Then
            MsgBox("Voucher No. should be minimum 3 characters.")
            txt_voucher_no.Focus()
            Exit Sub
        End If
        If Trim(cmb_customer.Text) = "" Then
            MsgBox("Please Select Account Number.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
            cmb_customer.Focus()
            Exit Sub
        End If

        If Trim(txt_customer_name.Text) = "" Then
            MsgBox("Vendor Name is Required.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
            txt_customer_name.Focus()
            Exit Sub
        End If

        dtpDate = dtp_Date.Value
        ' Only the date part of the picker value is passed. Save stops whenever
        ' Check_Financial_Date returns False.
        If Check_Financial_Date(dtpDate.Date) = False Then Exit Sub

        If cmb_store.Text = "" Then
            MsgBox("Please Select Store Name.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
            cmb_store.Focus()
            Exit Sub
        End If

        If cmb_currency.Text = "" Then
            MsgBox("Please Select Currency.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
            cmb_currency.Focus()
            Exit Sub

        End If

        ' A relation value of 0 between the base currency and the chosen one means no conversion
        ' rate exists, so saving is blocked.
        If Get_Relation_Value(Get_Currency(), cmb_currency.Text) = 0 Then
            MsgBox("Define currency conversion rate.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
            cmb_currency.Focus()
            Exit Sub
        End If

        ' Two rows means only the header and the blank entry row, so no item has been entered.
        If Grid1.Rows <= 2 Then
            MsgBox("Please enter Item's Detail.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
            Grid1.Focus()
            Exit Sub

        End If

        ' Checks rows 1 to Rows-2, skipping the header and the trailing blank row. Column 1 (item
        ' code) must be non-empty. Columns 3, 5 and 6 must be non-zero; Qty_multi_Rate fills
        ' column 6 from column 3 times column 5. The first failing cell is selected and focused.
        For Row = 1 To Grid1.Rows - 2
            For Col = 1 To Grid1.Cols - 1

                Select Case Col
                    Case 1

                        If Grid1.get_TextMatrix(Row, Col) = "" Then
                            MsgBox("Please enter " & Grid1.get_TextMatrix(0, Col), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
                            Grid1.Row = Row
                            Grid1.Col = Col
                            Grid1.Focus()
                            Exit Sub
                        End If
                    Case 3, 5, 6
                        If Val(Grid1.get_TextMatrix(Row, Col)) = 0 Then
                            MsgBox("Please enter " & Grid1.get_TextMatrix(0, Col), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
                            Grid1.Row = Row
                            Grid1.Col = Col
                            Grid1.Focus()
                            Exit Sub
                        End If
                End Select
            Next

        Next

        ' In sundry rows only column 1 (the sundry name) is required, so rows with empty amounts
        ' still pass.
        For Row = 1 To Grid2.Rows - 2
            For Col = 1 To Grid2.Cols - 1
                Select Case Col
                    Case 1
                        If Grid2.get_TextMatrix(Row, Col) = "" Then
                            MsgBox("Please enter " & Grid2.get_TextMatrix(0, Col), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
                            Grid2.Row = Row
                            Grid2.Col = Col
                            Grid2.Focus()
                            Exit Sub
                        End If
                End Select
            Next

        Next
        ' Conv_Rate is a field shared outside this method. It is looked up here with an empty
        ' first argument, unlike the check above.
        Conv_Rate = Get_Relation_Value("", cmb_currency.Text)
        OpenConnection()
        ' Excludes the current serial so an edited voucher does not clash with itself. For a new
        ' entry lbl_serial is blank, so Val gives 0 there.
        SQL = "Select * From Purchase_Return_Master Where Voucher_NO=" & Val(txt_voucher_no.Text) & " and S_no <> " & Val(lbl_serial.Text) & " "
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            MsgBox("Voucher No. already exist.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
            txt_voucher_no.Focus()
            Exit Sub
        End If


        ' Check_item_Stock gets item code, quantity and store for each item row. A True result
        ' aborts the whole save.
        For Row = 1 To Grid1.Rows - 2
            If Check_item_Stock(Grid1.get_TextMatrix(Row, 1), Val(Grid1.get_TextMatrix(Row, 3)), cmb_store.Text) = True Then
                Exit Sub
            End If
        Next

        ' The Adding flag chooses the insert path or the rewrite path.
        If Adding = True Then

            If User_Rights(1) = False Then Exit Sub

            ' The new serial is the current maximum plus one. For example, a maximum of 41 gives
            ' 42. On an empty table Max returns NULL, IsDBNull maps it to 0, and the first serial
            ' is 1.
            SQL = "Select Max(S_no) as var1 from Purchase_Return_Master"

            Cmd = New OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            If Reader.Read = True Then
                Sno = IIf(Reader.IsDBNull(0), 0, Reader.Item("var1"))

            End If
            Sno = Sno + 1

            ' The new serial goes into lbl_serial, the same label the duplicate check and the
            ' rewrite path use as the record key.
            lbl_serial.Text = Sno

            ' If Trans_Summery returns False the save stops before SAVE_Details writes anything.
            If Trans_Summery() = False Then Exit Sub
            SAVE_Details()


        Else


            If User_Rights(3) = False Then Exit Sub


            ' Trans_Summery runs before the deletes, so a False result leaves the existing master
            ' and detail rows intact.
            If Trans_Summery() = False Then Exit Sub

            OpenConnection()
            ' Rewriting means deleting the master and all detail rows for this serial, then
            ' letting SAVE_Details insert them fresh under the same serial.
            SQL = "delete from Purchase_Return_Master where S_No = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()

            SQL = "Delete From Purchase_Return_Details where S_No  = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
            SAVE_Details()

        End If

        button_setting(2)
        ' Disabling GroupBox1 locks the header fields once the voucher is saved.
        GroupBox1.Enabled = False

    End Sub

    ''' <summary>
    ''' Hides the pick list, resets every field and grid, and returns focus to the Add button.
    ''' </summary>
    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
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
        lbl_serial.Text = ""
        cmb_Sale_Type.Text = ""
        txt_voucher_no.Text = ""
        ' The picker range is widened before Value is set. Otherwise today's date could fall
        ' outside a range left by earlier use, and the DateTimePicker would throw.
        dtp_Date.MaxDate = #12/31/9998#
        dtp_Date.MinDate = #1/1/1753#
        dtp_Date.Value = Today.Date
        dtp_expiration_date.Value = Today.Date
        lbl_total.Text = ""
        txt_narration.Text = ""
        ' Dropping to one row discards every data row. Setting two rows then leaves the header
        ' plus one fresh blank entry row.
        Grid1.Rows = 1
        Grid1.Rows = 2
        Grid2.Rows = 1
        Grid2.Rows = 2
        lbl_amount.Text = ""
        lbl_qty.Text = ""
        cmb_store.Text = ""
        cmb_store.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Escape is ignored. Enter moves to the next cell unless the cursor is on the blank last row.
    ''' Any other key on the last row gives that row its number in column 0 and appends a new blank
    ''' row, so a blank row always stays below the typed ones.
    ''' </summary>
    Private Sub Grid1_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid1.KeyPressEvent
        Dim Col As Integer
        If e.keyAscii = 27 Then Exit Sub
        If e.keyAscii = 13 Then
            If Grid1.Row = Grid1.Rows - 1 Then
            Else
                Move_Next_Panal(Grid1)
            End If

        Else
            If Grid1.Row = Grid1.Rows - 1 Then
                Grid1.set_TextMatrix(Grid1.Row, 0, Grid1.Row)
                Grid1.Rows = Grid1.Rows + 1

            End If
            Select Case Grid1.Col
                Case 1

                    ' Identifier 1 makes Show_Values_Data treat the chosen entry as an item code.
                    ' The typed key seeds the search box, so typing starts filtering right away.
                    Identifier = 1
                    Label9.Text = "Select Item Code"
                    Frm_list.Visible = True
                    Adding_Items_To_List(Me, lst_item_code, "Item_Creation", "Item_Code", "")
                    txt_search.Text = Chr(e.keyAscii)
                    txt_search.SelectionStart = Len(txt_search.Text)
                    txt_search.Focus()



                Case 2

                    ' Identifier 555 makes Show_Values_Data treat the chosen entry as an item name
                    ' and look up the code.
                    Identifier = 555
                    Label9.Text = "Select Item Name"
                    Frm_list.Visible = True
                    Adding_Items_To_List(Me, lst_item_code, "Item_Creation", "Item_name", "")
                    txt_search.Text = Chr(e.keyAscii)
                    txt_search.SelectionStart = Len(txt_search.Text)
                    txt_search.Focus()

                Case 3, 5
                    txt_grid.Visible = True
                    ' Only a digit is kept as the first character; any other key opens an empty
                    ' editor.
                    txt_grid.Text = IIf(IsNumeric(Chr(e.keyAscii)), Chr(e.keyAscii), "")
                    txt_grid.SelectionStart = Len(txt_grid.Text)

                    ' CellTop and CellLeft are in twips while control positions are in pixels. The
                    ' grid's pixel position is converted to twips, the cell offset is added, and
                    ' the sum is converted back so the textbox sits exactly over the cell.
                    txt_grid.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Grid1.Top) + Grid1.CellTop)
                    txt_grid.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grid1.Left) + Grid1.CellLeft)
                    txt_grid.Width = VB6.TwipsToPixelsX(Grid1.CellWidth)
                    txt_grid.Height = VB6.TwipsToPixelsY(Grid1.CellHeight)
                    txt_grid.Focus()

                ' Column 6 takes no typed input; Qty_multi_Rate computes it.
                Case 6

            End Select
        End If


    End Sub

    ''' <summary>
    ''' Follows the same Enter, Escape and row-append rules as Grid1. Column 1 opens the sundry
    ''' list, and columns 2 and 5 open Txt_Grid2 depending on the row's amount type in column 3.
    ''' </summary>
    Private Sub Grid2_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid2.KeyPressEvent
        Dim Col As Integer
        Dim idx As Integer

        Dim Ind As Integer
        If e.keyAscii = 27 Then Exit Sub
        If e.keyAscii = 13 Then
            If Grid2.Row = Grid2.Rows - 1 Then
            Else
                Move_Next_Panal(Grid2)
            End If
        Else
            If Grid2.Row = Grid2.Rows - 1 Then
                Grid2.set_TextMatrix(Grid2.Row, 0, Grid2.Row)
                Grid2.Rows = Grid2.Rows + 1
            End If
            Select Case Grid2.Col
                Case 1
                    Label9.Text = "Select Bill Sundry"
                    Identifier = 2

                    Frm_list.Visible = True
                    Adding_Items_To_List(Me, lst_item_code, "Bill_Sundry_Master", "Sundry_Name", "")
                    txt_search.Text = Chr(e.keyAscii)
                    txt_search.SelectionStart = Len(txt_search.Text)
                    txt_search.Focus()
                Case 2
                    ' Column 2 can be edited only on "Percentage" rows, and column 5 only on other
                    ' rows. The two checks are mutually exclusive.
                    If Trim(Grid2.get_TextMatrix(Grid2.Row, 3)) <> "Percentage" Then Exit Sub
                    Txt_Grid2.Visible = True
                    Txt_Grid2.Text = ""
                    ' Unlike txt_grid, any typed character seeds the editor, not only digits.
                    Txt_Grid2.Text = Chr(e.keyAscii)
                    Txt_Grid2.SelectionStart = Len(Txt_Grid2.Text)
                    Txt_Grid2.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Grid2.Top) + Grid2.CellTop)
                    Txt_Grid2.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grid2.Left) + Grid2.CellLeft)
                    Txt_Grid2.Width = VB6.TwipsToPixelsX(Grid2.CellWidth)
                    Txt_Grid2.Height = VB6.TwipsToPixelsY(Grid2.CellHeight)
                    Txt_Grid2.Focus()
                Case 5
                    If Trim(Grid2.get_TextMatrix(Grid2.Row, 3)) = "Percentage" Then Exit Sub
                    Txt_Grid2.Visible = True
                    Txt_Grid2.Text = ""
                    Txt_Grid2.Text = Chr(e.keyAscii)
                    Txt_Grid2.SelectionStart = Len(Txt_Grid2.Text)
                    Txt_Grid2.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Grid2.Top) + Grid2.CellTop)
                    Txt_Grid2.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grid2.Left) + Grid2.CellLeft)
                    Txt_Grid2.Width = VB6.TwipsToPixelsX(Grid2.CellWidth)
                    Txt_Grid2.Height = VB6.TwipsToPixelsY(Grid2.CellHeight)
                    Txt_Grid2.Focus()


            End Select
        End If
    End Sub

    ''' <summary>
    ''' Up and Down move focus into the list. Enter recomputes the quantity and amount totals, then
    ''' applies the highlighted entry.
    ''' </summary>
    Private Sub txt_search_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_search.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then
            lst_item_code.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            Show_Qty_Amount()
            Show_Values_Data()
        End If

    End Sub
    Private Sub txt_search_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_search.TextChanged
        ' Find_Record runs on every change to the search text, with the list and lbl_error passed
        ' along.
        Find_Record(Me, txt_search, lst_item_code, lbl_error)


    End Sub

    Private Sub lst_item_code_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lst_item_code.DoubleClick
        Show_Values_Data()
    End Sub

    ''' <summary>
    ''' Uses Identifier to dispatch. A value of 1 fills the item code, 555 fills the item name, and
    ''' any other value fills a Grid2 sundry row. Each item path looks up the other identifier and
    ''' the purchase price, then recomputes the row amount and all totals before moving to the next
    ''' cell.
    ''' </summary>
    Private Sub Show_Values_Data()
        Dim sum_Item As String
        Dim Ind As Integer
        Dim Amount_Type As String

        Dim Percentage As Double


        If Identifier = 1 Then
            Grid1.set_TextMatrix(Grid1.Row, 1, lst_item_code.Text)
            sum_Item = lst_item_code.Text

            OpenConnection()

            ' ODBC parameters are positional "?" markers, so the parameter name passed to
            ' AddWithValue does not affect binding.
            SQL = "Select * from Item_Creation where item_Code = ?"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("Item_Code", sum_Item)
            Reader = Cmd.ExecuteReader()
            If Reader.Read Then
                Grid1.set_TextMatrix(Grid1.Row, 2, Reader.Item("Item_Name") & "")

                ' Appending "" turns a DBNull price into an empty string, which Val reads as 0.
                Grid1.set_TextMatrix(Grid1.Row, 5, Format(Val(Reader.Item("Pur_Price") & ""), Currformat))
            End If
            Frm_list.Visible = False
            Qty_multi_Rate()
            Show_Qty_Amount()
            Grand_Total()
            Grid1.Focus()
            Move_Next_Panal(Grid1)
        Else
            If Identifier = 555 Then
                Grid1.set_TextMatrix(Grid1.Row, 2, lst_item_code.Text)
                sum_Item = lst_item_code.Text

                OpenConnection()

                SQL = "Select * from Item_Creation where item_Name = ?"
                Cmd = New OdbcCommand(SQL, Conn)
                Cmd.Parameters.AddWithValue("Item_Name", sum_Item)
                Reader = Cmd.ExecuteReader()
                If Reader.Read Then
                    Grid1.set_TextMatrix(Grid1.Row, 1, Reader.Item("Item_Code") & "")

                    Grid1.set_TextMatrix(Grid1.Row, 5, Format(Val(Reader.Item("Pur_Price") & ""), Currformat))
                End If
                Frm_list.Visible = False
                Qty_multi_Rate()
                Show_Qty_Amount()
                Grand_Total()
                Grid1.Focus()
                Move_Next_Panal(Grid1)

            Else
                ' Handles any Identifier other than 1 and 555, so the selection always lands in
                ' the current Grid2 row.
                Grid2.set_TextMatrix(Grid2.Row, 1, lst_item_code.Text)
                sum_Item = lst_item_code.Text
                OpenConnection()
                SQL = "Select * From Bill_Sundry_Master where Sundry_Name = ?"
                Cmd = New OdbcCommand(SQL, Conn)
                Cmd.Parameters.AddWithValue("Sundry_Name", sum_Item)
                Reader = Cmd.ExecuteReader()
                If Reader.Read Then
                    ' Amount_Type decides the row layout. Column 4 gets Amt_Type. "Percentage"
                    ' rows get the stored percentage in column 6, while other rows have column 2
                    ' cleared. Column 3 always stores the type, and the Grid2 keypress handler
                    ' reads it later.
                    Amount_Type = Reader.Item("Amount_Type") & ""
                    Grid2.set_TextMatrix(Grid2.Row, 4, Reader.Item("Amt_Type") & "")

                    If Amount_Type = "Percentage" Then
                        Grid2.set_TextMatrix(Grid2.Row, 6, Reader.Item("Percentage") & "")
                        Grid2.set_TextMatrix(Grid2.Row, 3, Amount_Type)
                    Else
                        Grid2.set_TextMatrix(Grid2.Row, 2, "")
                        Grid2.set_TextMatrix(Grid2.Row, 3, Amount_Type)
                    End If
                    Percentage = Val(Reader.Item("Percentage") & "")

                End If

                Grid2.Focus()

            End If

            Grand_Total()
            Frm_list.Visible = False

            Move_Next_Panal(Grid2)
        End If

    End Sub


    Private Sub lst_item_code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lst_item_code.KeyDown
        If e.KeyCode = Keys.Enter Then Show_Values_Data()
    End Sub

    ''' <summary>
    ''' Enter commits the typed value in Currformat, recomputes the row amount and the totals, hides
    ''' the editor and moves to the next cell.
    ''' </summary>
    Private Sub txt_grid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_grid.KeyDown
        Dim Tax As Double
        Dim Ind As Integer
        If e.KeyCode = Keys.Enter Then
            Grid1.set_TextMatrix(Grid1.Row, Grid1.Col, Format(Val(txt_grid.Text), Currformat))

            Qty_multi_Rate()
            Show_Qty_Amount()

            txt_grid.Visible = False
            Grand_Total()
            Grid1.Focus()
            Move_Next_Panal(Grid1)
        End If
    End Sub

    Private Sub txt_grid_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_grid.KeyPress
        Check_Numeric(txt_grid, e)
    End Sub

    ''' <summary>
    ''' Commits the value the same way when focus leaves the editor, without moving the cursor. On
    ''' Error Resume Next keeps any error in this path from being raised.
    ''' </summary>
    Private Sub txt_grid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_grid.LostFocus
        Dim Tax As Double

        On Error Resume Next
        Grid1.set_TextMatrix(Grid1.Row, Grid1.Col, Format(Val(txt_grid.Text), Currformat))

        Qty_multi_Rate()
        Show_Qty_Amount()

        txt_grid.Visible = False
        Grand_Total()

    End Sub

    Private Sub cmd_remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_remove.Click

        ' The blank entry row cannot be removed.
        If Grid1.Row = Grid1.Rows - 1 Then Exit Sub

        Grid1.RemoveItem(Grid1.Row)
        ' After a removal the row numbers in column 0 are rewritten for data rows 1 to Rows-2, so
        ' they stay consecutive.
        For i = 1 To Grid1.Rows - 2


            Grid1.set_TextMatrix(i, 0, i)

        Next
        ' Show_Qty_Amount also calls Grand_Total, so the voucher total reflects the removed line.
        Show_Qty_Amount()
        Grid1.Row = Grid1.Rows - 1
        Grid1.Focus()
    End Sub

    Private Sub cmd_insert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_insert.Click
        ' Appends a row, then renumbers rows 1 to Rows-2. The old blank row becomes numbered and
        ' the new last row stays blank.
        Grid1.Rows = Grid1.Rows + 1
        For i = 1 To Grid1.Rows - 2
            Grid1.set_TextMatrix(i, 0, i)

        Next
    End Sub
    Private Sub Qty_multi_Rate()


        ' The amount in column 6 is quantity (column 3) times rate (column 5). For example, 4 ×
        ' 12.5 gives "50.00". A zero product formats as ".00", because "#" suppresses the leading
        ' zero, and Val still reads it as 0.
        Grid1.set_TextMatrix(Grid1.Row, 6, Format(Val(Grid1.get_TextMatrix(Grid1.Row, 3)) * Val(Grid1.get_TextMatrix(Grid1.Row, 5)), "#.00"))
    End Sub
    Private Sub Show_Qty_Amount()
        Dim Amount As Double
        Dim Qty As Double
        Dim Row As Double
        Amount = 0
        Qty = 0
        ' Runs through Rows-1 and so includes the blank last row, which adds 0 to both sums.
        For Row = 1 To Grid1.Rows - 1
            Amount = Amount + Val(Grid1.get_TextMatrix(Row, 6))
            Qty = Qty + Val(Grid1.get_TextMatrix(Row, 3))

        Next
        lbl_amount.Text = Format(Amount, Currformat)
        ' The quantity total is shown unformatted, while the amount uses Currformat.
        lbl_qty.Text = Qty
        Grand_Total()

    End Sub
End Class
