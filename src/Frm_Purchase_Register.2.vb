' Runs the save, cancel and grid-entry logic of the purchase register form, which holds a voucher
' header, item lines in Grid1 and bill sundries in Grid2. A key press in a grid cell either opens
' the pick list (Frm_list with txt_search and lst_item_code) or lays a text box over the cell. The
' shared Identifier field records which list is open, so Show_Values_Data knows which grid and
' column receive the choice. Each cell change recomputes the line amount (Qty_multi_Rate), then
' the column totals (Show_Qty_Amount), then Grand_Total. Saving validates everything, rejects
' duplicate voucher numbers, then either takes a new serial or deletes the stored rows, and
' rewrites them through Trans_Summery and SAVE_Details.
Imports System.Data.Odbc
Imports Microsoft.VisualBasic.Compatibility.VB6
Partial Public Class Frm_Purchase_Register
    Inherits System.Windows.Forms.Form

    ' Save all Data 
    Private Sub Cmd_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click
        ' Holds the next S_no when adding. It stays 0 if the Max query returns no row, so the
        ' first voucher gets serial 1.
        Dim Serial As Integer
        ' Val of text that does not start with a digit is 0, so "ABC" is rejected here. "12"
        ' passes this test but fails the 3-character minimum below.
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
        ' Checks data rows 1 to Rows-2, skipping the trailing entry row. Column 1 must be
        ' non-empty, and columns 3, 5 and 6 must be numerically non-zero. The row-0 header text
        ' names the missing field, and the cursor is placed on the failing cell.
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
        ' Sundry rows are optional. When rows exist, only the name in column 1 is required.
        For G2_R = 1 To Grid2.Rows - 2
            For G2_C = 1 To Grid2.Cols - 1
                Select Case G2_C
                    Case 1
                        If Grid2.get_TextMatrix(G2_R, G2_C) = "" Then
                            MsgBox("Please enter " & Grid2.get_TextMatrix(0, G2_C), MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                            Grid2.Row = G2_R
                            Grid2.Col = G2_C
                            Grid2.Focus()
                            Exit Sub
                        End If
                End Select

            Next
        Next
        ' Stored on the form before Trans_Summery and SAVE_Details run.
        Me.Conv_Rate = Get_Relation_Value("", cmb_currency.Text)
        OpenConnection()
        ' Excludes the record's own S_no, so an edited voucher may keep its number. When adding,
        ' lbl_serial is blank after Clear_All and Val gives 0, so any stored row with this voucher
        ' number counts as a clash.
        SQL = "Select * From Purchase_Master Where Voucher_NO=" & QuoteHandler(Trim(txt_voucher_no.Text)) & " and S_no <> " & Val(lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            MsgBox("Voucher No. already exist.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_voucher_no.Focus()
            Exit Sub
        End If
        ' Adding selects the insert path. Each path is gated by its own User_Rights index, 1 for
        ' adding and 3 for editing.
        If Adding = True Then
            If User_Rights(1) = False Then Exit Sub
            OpenConnection()
            ' The new serial is the largest S_no plus one. A NULL maximum from an empty table is
            ' treated as 0. Example: a maximum of 41 gives 42, which is written to lbl_serial
            ' before Trans_Summery and SAVE_Details run.
            SQL = "Select Max(S_no) as var1 from Purchase_Master"
            Cmd = New OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            If Reader.Read = True Then
                Serial = IIf(Reader.IsDBNull(0), 0, Reader.Item("var1"))
            End If
            Serial = Serial + 1
            lbl_serial.Text = Serial
            ' A False result from Trans_Summery aborts the save before any detail rows are
            ' written.
            If Trans_Summery() = False Then Exit Sub
            SAVE_Details()
        Else
            If User_Rights(3) = False Then Exit Sub
            ' Trans_Summery runs before the old rows are deleted, so a False result leaves the
            ' stored voucher untouched.
            If Trans_Summery() = False Then Exit Sub
            OpenConnection()
            ' An edit replaces the voucher rather than updating it. Master and detail rows for
            ' this S_no are deleted, and SAVE_Details writes them again under the same serial.
            SQL = "delete from Purchase_Master where S_No = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
            OpenConnection()
            SQL = "Delete From Purchase_Details where S_No  = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
            SAVE_Details()
        End If
        ' After a successful save the buttons switch to state 2 and the header group is locked.
        button_setting(2)
        GroupBox1.Enabled = False
    End Sub
    ' To Cancel  All Operation
    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        Frm_list.Visible = False
        button_setting(3)
        GroupBox3.Visible = False
        Clear_All()
        GroupBox1.Enabled = False
        Cmd_Add.Focus()
    End Sub

    ''' <summary>
    ''' Returns the form to an empty voucher, leaving one blank entry row in each grid.
    ''' </summary>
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
        ' Both bounds are widened before Value is set, because assigning a date outside a
        ' DateTimePicker's range throws.
        dtp_Date.MaxDate = #12/31/9998#
        dtp_Date.MinDate = #1/1/1753#
        dtp_Date.Value = Today.Date
        dtp_expiration_date.Value = Today.Date
        txt_narration.Text = ""
        ' Setting Rows to 1 drops every data row. Setting it to 2 adds back the single blank entry
        ' row under the header.
        Grid1.Rows = 1
        Grid1.Rows = 2
        Grid2.Rows = 1
        Grid2.Rows = 2
        lbl_amount.Text = ""
        lbl_qty.Text = ""
        cmb_store.Text = ""
        cmb_store.SelectedIndex = -1
    End Sub

    Private Sub Grid1_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid1.KeyPressEvent
        ' Esc does nothing. Enter advances to the next cell, except on the blank last row.
        If e.keyAscii = 27 Then
            Exit Sub
        End If

        If e.keyAscii = 13 Then
            If Grid1.Row = Grid1.Rows - 1 Then
                Exit Sub
            Else
                Move_Next_Panal(Grid1)
                Exit Sub
            End If
        End If

        ' Typing on the last row numbers it in column 0 and appends a new blank row, so the grid
        ' always ends with an empty entry row.
        If Grid1.Row = Grid1.Rows - 1 Then
            Grid1.set_TextMatrix((Grid1.Row), 0, (Grid1.Row))
            Grid1.Rows = Grid1.Rows + 1
        End If

        Select Case Grid1.Col
            Case 1
                ' Identifier 1 (code) and 555 (name) tell Show_Values_Data which column was
                ' picked. The typed character seeds the search box so typing continues there.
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

            ' Quantity and rate are edited in an overlay box, which keeps the typed character only
            ' if it is a digit. Cell offsets are in twips and controls use pixels, so the grid's
            ' position is converted to twips, offset, and converted back.
            Case 3, 5 ' Qty
                txt_grid.Visible = True
                txt_grid.Text = IIf(IsNumeric(Chr(e.keyAscii)), Chr(e.keyAscii), "")
                txt_grid.SelectionStart = Len(txt_grid.Text)
                txt_grid.Top = TwipsToPixelsY(PixelsToTwipsY(Grid1.Top) + Grid1.CellTop)
                txt_grid.Left = TwipsToPixelsX(PixelsToTwipsX(Grid1.Left) + Grid1.CellLeft)
                txt_grid.Width = TwipsToPixelsX(Grid1.CellWidth)
                txt_grid.Height = TwipsToPixelsY(Grid1.CellHeight)
                txt_grid.Focus()
            ' Column 6 is computed by Qty_multi_Rate, so it is not typed into.
            Case 6
                Exit Sub
        End Select
    End Sub

    Private Sub Grid2_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid2.KeyPressEvent
        If e.keyAscii = 27 Then
            Exit Sub
        End If

        If e.keyAscii = 13 Then
            If Grid2.Row = Grid2.Rows - 1 Then
                Exit Sub
            Else
                Move_Next_Panal(Grid2)
                Exit Sub
            End If
        End If

        If Grid2.Row = Grid2.Rows - 1 Then
            Grid2.set_TextMatrix((Grid2.Row), 0, (Grid2.Row))
            Grid2.Rows = Grid2.Rows + 1
        End If

        Select Case Grid2.Col
            Case 1
                Label9.Text = "Select Bill Sundry"
                ' Any Identifier other than 1 or 555 is handled as a sundry pick by
                ' Show_Values_Data.
                Identifier = 2
                Frm_list.Visible = True
                Adding_Items_To_List(Me, lst_item_code, "Bill_Sundry_Master", "Sundry_Name", "")
                txt_search.Text = Chr(e.keyAscii)
                txt_search.SelectionStart = Len(txt_search.Text)
                txt_search.Focus()
            ' Exactly one entry cell is open per sundry row. Column 2 is editable when the type in
            ' column 3 is "Percentage", and column 5 otherwise.
            Case 2 'Amount
                If Trim(Grid2.get_TextMatrix(Grid2.Row, 3)) <> "Percentage" Then Exit Sub
                Txt_Grid2.Visible = True
                Txt_Grid2.Text = ""
                Txt_Grid2.Text = Chr(e.keyAscii)
                Txt_Grid2.SelectionStart = Len(Txt_Grid2.Text)
                Txt_Grid2.Top = TwipsToPixelsY(PixelsToTwipsY(Grid2.Top) + Grid2.CellTop)
                Txt_Grid2.Left = TwipsToPixelsX(PixelsToTwipsX(Grid2.Left) + Grid2.CellLeft)
                Txt_Grid2.Width = TwipsToPixelsX(Grid2.CellWidth)
                Txt_Grid2.Height = TwipsToPixelsY(Grid2.CellHeight)
                Txt_Grid2.Focus()
            Case 5
                If Trim(Grid2.get_TextMatrix(Grid2.Row, 3)) = "Percentage" Then Exit Sub
                Txt_Grid2.Visible = True
                Txt_Grid2.Text = ""
                Txt_Grid2.Text = Chr(e.keyAscii)
                Txt_Grid2.SelectionStart = Len(Txt_Grid2.Text)
                Txt_Grid2.Top = TwipsToPixelsY(PixelsToTwipsY(Grid2.Top) + Grid2.CellTop)
                Txt_Grid2.Left = TwipsToPixelsX(PixelsToTwipsX(Grid2.Left) + Grid2.CellLeft)
                Txt_Grid2.Width = TwipsToPixelsX(Grid2.CellWidth)
                Txt_Grid2.Height = TwipsToPixelsY(Grid2.CellHeight)
                Txt_Grid2.Focus()

        End Select

    End Sub

    Private Sub txt_search_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_search.KeyDown
        ' Up (38) or Down (40) moves focus into the list for browsing. Enter (13) refreshes the
        ' totals and applies the selected list entry.
        If e.KeyCode = 40 Or e.KeyCode = 38 Then
            lst_item_code.Focus()
        End If
        If e.KeyCode = 13 Then
            Show_Qty_Amount()
            Show_Values_Data()
        End If
    End Sub

    'Pass On From Tetx For Finding Acuracy
    Private Sub txt_search_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_search.TextChanged
        Find_Record(Me, txt_search, lst_item_code, lbl_error)
    End Sub
    ' if Double click on List Item Then Value Show on Particular Field
    Private Sub lst_item_code_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lst_item_code.DoubleClick
        Show_Values_Data()
    End Sub

    ''' <summary>
    ''' Writes the selected list text into the cell chosen by Identifier, and fills the row's other
    ''' cells from the matching master record. It then recalculates and moves to the next cell.
    ''' </summary>
    Private Sub Show_Values_Data()

        If Identifier = 1 Then
            ' When no Item_Creation row matches, only the code is set and the rate stays as it
            ' was. A found purchase price goes into rate column 5 before the line amount is
            ' recomputed.
            Grid1.set_TextMatrix(Grid1.Row, 1, lst_item_code.Text)
            Dim Item_Text As String = lst_item_code.Text
            OpenConnection()
            SQL = "Select * from Item_Creation where item_Code =" & "'" & QuoteHandler(Item_Text) & "'"
            Cmd = New OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            If Reader.Read Then
                Grid1.set_TextMatrix(Grid1.Row, 2, Reader.Item("Item_Name") & "")
                Grid1.set_TextMatrix(Grid1.Row, 5, Format(Val(Reader.Item("Pur_Price") & ""), Currformat))
            End If
            Frm_list.Visible = False
            Qty_multi_Rate()
            Show_Qty_Amount()
            Grand_Total()
            Grid1.Focus()
            Move_Next_Panal(Grid1)
        Else
            ' Mirrors the code branch, looking the item up by name and filling the code instead.
            If Identifier = 555 Then
                Grid1.set_TextMatrix(Grid1.Row, 2, lst_item_code.Text)
                Dim Item_Text As String = lst_item_code.Text
                OpenConnection()
                SQL = "Select * from Item_Creation where item_Name =" & "'" & QuoteHandler(Item_Text) & "'"
                Cmd = New OdbcCommand(SQL, Conn)
                Reader = Cmd.ExecuteReader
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
                ' Column 3 receives the Amount_Type value and column 4 the Amt_Type field.
                ' Percentage rows get their rate in column 6, and other rows have column 2
                ' cleared.
                Grid2.set_TextMatrix(Grid2.Row, 1, lst_item_code.Text)
                Dim Amt_Type As String
                Dim Percentage As Double
                Dim Item_Text As String = lst_item_code.Text
                OpenConnection()
                SQL = "Select * From Bill_Sundry_Master where Sundry_Name =" & "'" & QuoteHandler(Item_Text) & "'"
                Cmd = New OdbcCommand(SQL, Conn)
                Reader = Cmd.ExecuteReader
                If Reader.Read Then
                    Amt_Type = Reader.Item("Amount_Type") & ""
                    Grid2.set_TextMatrix(Grid2.Row, 4, Reader.Item("Amt_Type") & "")
                    If Amt_Type = "Percentage" Then
                        Grid2.set_TextMatrix(Grid2.Row, 6, Reader.Item("Percentage") & "")
                        Grid2.set_TextMatrix(Grid2.Row, 3, Amt_Type)
                    Else
                        Grid2.set_TextMatrix(Grid2.Row, 2, "")
                        Grid2.set_TextMatrix(Grid2.Row, 3, Amt_Type)
                    End If
                    Percentage = Reader.Item("Percentage") & ""
                End If
                Grid2.Focus()
            End If
            Grand_Total()
            Frm_list.Visible = False
            Move_Next_Panal(Grid2)
        End If
    End Sub
    Private Sub lst_item_code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lst_item_code.KeyDown
        If e.KeyCode = 13 Then
            Show_Values_Data()
        End If
    End Sub
    ' Grid Enter Key 
    Private Sub txt_grid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_grid.KeyDown
        ' Commits only on Enter. Quantity uses "#.00", so typing 5 gives "5.00". Other columns use
        ' Currformat.
        If e.KeyCode <> 13 Then Exit Sub
        If Grid1.Col = 3 Then
            Grid1.set_TextMatrix(Grid1.Row, Grid1.Col, Format(Val(txt_grid.Text), "#.00"))
        Else
            Grid1.set_TextMatrix(Grid1.Row, Grid1.Col, Format(Val(txt_grid.Text), Currformat))
        End If
        ' The line amount is recomputed first, so the totals and Grand_Total include the new
        ' value.
        Qty_multi_Rate()
        Show_Qty_Amount()
        txt_grid.Visible = False
        Grand_Total()
        Grid1.Focus()
        Move_Next_Panal(Grid1)
    End Sub
    '!!!!!!!!!!!!!!!!!!!!!!!__Grid Validation_!!!!!!!!!!!!!!!!!!!!!!!!!!!!
    Private Sub txt_grid_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_grid.KeyPress
        ' Check_Numeric filters each key typed into the overlay box.
        Check_Numeric(txt_grid, e)
    End Sub

    Private Sub txt_grid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_grid.LostFocus
        ' Commits the value the same way Enter does when focus leaves the box. Errors during the
        ' commit are ignored.
        On Error Resume Next
        If Grid1.Col = 3 Then
            Grid1.set_TextMatrix(Grid1.Row, Grid1.Col, Format(Val(txt_grid.Text), "#.00"))
        Else
            Grid1.set_TextMatrix(Grid1.Row, Grid1.Col, Format(Val(txt_grid.Text), Currformat))
        End If
        Qty_multi_Rate()
        Show_Qty_Amount()
        txt_grid.Visible = False
        Grand_Total()
    End Sub
    ' Item Remove From List
    Private Sub cmd_remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_remove.Click

        ' The blank entry row cannot be removed. The rows below the removed one are renumbered, so
        ' four items with row 2 removed become rows 1 to 3.
        If Grid1.Row = Grid1.Rows - 1 Then Exit Sub
        Grid1.RemoveItem(Grid1.Row)
        Dim R1 As Integer
        For R1 = 1 To Grid1.Rows - 2
            Grid1.set_TextMatrix(R1, 0, (R1))
        Next
        Show_Qty_Amount()
        ' The selection moves to the blank entry row.
        Grid1.Row = Grid1.Rows - 1
        Grid1.Focus()
    End Sub

    Private Sub cmd_insert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_insert.Click
        Dim R1 As Integer
        ' Appends a row at the bottom rather than at the cursor. The previous blank row gets a
        ' number and becomes an empty line, which the save check rejects until it is filled.
        Grid1.Rows = Grid1.Rows + 1
        For R1 = 1 To Grid1.Rows - 2
            Grid1.set_TextMatrix(R1, 0, (R1))
        Next
    End Sub

    Private Sub Qty_multi_Rate()
        ' Amount = quantity × rate in Currformat. Example: 4 × 12.50 gives 50. Non-numeric text
        ' counts as 0.
        Grid1.set_TextMatrix(Grid1.Row, 6, Format(Val(Grid1.get_TextMatrix(Grid1.Row, 3)) * Val(Grid1.get_TextMatrix(Grid1.Row, 5)), Currformat))
    End Sub

    Private Sub Show_Qty_Amount()
        Dim G1_Amount As Double
        Dim G1_Qty As Double
        Dim H As Double
        ' Sums through Rows-1, so the trailing entry row is included. Column 6 feeds the amount
        ' total and column 3 the quantity total.
        For H = 1 To Grid1.Rows - 1
            G1_Amount = G1_Amount + Val(Grid1.get_TextMatrix(H, 6))
            G1_Qty = G1_Qty + Val(Grid1.get_TextMatrix(H, 3))
        Next
        lbl_amount.Text = Format(G1_Amount, Currformat)
        lbl_qty.Text = G1_Qty
        Grand_Total()
    End Sub

End Class
