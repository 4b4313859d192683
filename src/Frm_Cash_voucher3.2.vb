' Runs a cash voucher entry grid and a voucher search view. Key presses in Grid1 place an editor
' over the current cell: the nature combo, the account search list, a numeric box, or a narration
' box. Committed values go back into the grid, then Show_Qty_Amount and Grand_Total recompute the
' labels. SAVE_Details writes one Cash_Master row plus one Cash_Details row per filled grid row,
' linked by lbl_serial. Display_Records loads joined master/detail rows into Grid3 according to
' Filter. Identifier tells Show_Values_Data whether the list holds account numbers or names, and
' the grid's last row acts as the blank entry row.
Imports System.Data.Odbc
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6.Support
Partial Public Class Frm_Cash_voucher3
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Columns are 0 serial, 1 nature, 2 account number, 3 account name, 4 debit, 5 credit and 6
    ''' narration. The editor that opens depends on Grid1.Col, and the typed key seeds that editor.
    ''' </summary>
    Private Sub Grid1_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid1.KeyPressEvent
        Select Case e.keyAscii
            ' Escape (27) is ignored, and Enter (13) on the trailing blank row does nothing.
            Case Is = 27 : Exit Sub
            Case 13
                If Grid1.Row = Grid1.Rows - 1 Then Exit Sub Else Move_Next_Panal(Grid1)
            Case Else
                ' Typing any other key on the last row numbers it and appends a new blank row, so
                ' a fresh entry row stays below the one being filled.
                If Grid1.Row = Grid1.Rows - 1 Then
                    Grid1.TextMatrix(Grid1.Row, 0) = Grid1.Row
                    Grid1.Rows = Grid1.Rows + 1
                End If
                Select Case Grid1.Col
                    Case 0 + 1
                        cmb_nature.Visible = True
                        ' CellTop, CellLeft, CellWidth and CellHeight are in twips while control
                        ' positions are in pixels. The grid's pixel origin is therefore converted
                        ' to twips, the cell offset is added, and the sum is converted back.
                        cmb_nature.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Grid1.Top) + Grid1.CellTop)
                        cmb_nature.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grid1.Left) + Grid1.CellLeft)
                        cmb_nature.Width = VB6.TwipsToPixelsX(Grid1.CellWidth)
                        cmb_nature.Height = VB6.TwipsToPixelsY(Grid1.CellHeight)
                        cmb_nature.Focus()

                    Case 1 + 1
                        ' Account lookup needs the nature to be chosen first, because the nature
                        ' decides which accounts are listed.
                        If Grid1.TextMatrix(Grid1.Row, 1) = "" Then Exit Sub
                        Identifier = 1
                        Label9.Text = "Select Account Number"
                        Frm_list.Visible = True
                        If Trim(Grid1.TextMatrix(Grid1.Row, 1)) = "Debit" Then
                            ' Debit rows list accounts whose "under" value is not 12, 13 or 14,
                            ' and any other nature lists only those three.
                            Call Adding_Items_To_List(Me, lst_item_code, "Account_Creation", "Account_No", "where under not in ('12','13','14')")
                        Else
                            Call Adding_Items_To_List(Me, lst_item_code, "Account_Creation", "Account_No", "where under in ('13','12','14')")
                        End If
                        Try
                            ' If the filtered list is empty, the list panel is hidden and the
                            ' message is shown instead of opening the search.
                            If lst_item_code.Items.Count = 0 Then Frm_list.Visible = False : MsgBox("No Cash or Bank account exist.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)") : Exit Sub
                            ' The typed character seeds the search text, and its TextChanged
                            ' handler then calls Find_Record against the list.
                            txt_search.Text = Chr(e.keyAscii)
                        Catch
                            MsgBox("No Cash or Bank account exist.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)") : Exit Sub
                        End Try
                        ' Putting the caret at the end lets further typing append to the seeded
                        ' character.
                        txt_search.SelectionStart = Len(txt_search.Text)
                        txt_search.Focus()
                    Case 2 + 1
                        If Grid1.TextMatrix(Grid1.Row, 1) = "" Then Exit Sub
                        Label9.Text = "Select Account Name"
                        ' Identifier 9 tells Show_Values_Data that the picked text is an account
                        ' name, so the number is looked up.
                        Identifier = 9
                        Frm_list.Visible = True
                        If Grid1.TextMatrix(Grid1.Row, 1) = "Debit" Then
                            Call Adding_Items_To_List(Me, lst_item_code, "Account_Creation", "Account_Name", "where under not in ('12','13','14')")
                        Else
                            Call Adding_Items_To_List(Me, lst_item_code, "Account_Creation", "Account_Name", "where under in ('12','13','14')")
                        End If
                        txt_search.Text = Chr(e.keyAscii)
                        txt_search.SelectionStart = Len(txt_search.Text)
                        txt_search.Focus()

                    Case 3 + 1, 4 + 1
                        If Grid1.TextMatrix(Grid1.Row, 1) = "" Then Exit Sub
                        ' A Credit row may not edit column 4 and a Debit row may not edit column
                        ' 5, so each row carries only one amount side.
                        If Grid1.TextMatrix(Grid1.Row, 1) = "Credit" And Grid1.Col = 4 Then Exit Sub
                        If Grid1.TextMatrix(Grid1.Row, 1) = "Debit" And Grid1.Col = 5 Then Exit Sub
                        txt_grid.Visible = True
                        ' Only a digit key seeds the amount box, so a letter opens it empty.
                        txt_grid.Text = IIf(IsNumeric(Chr(e.keyAscii)) = True, Chr(e.keyAscii), "")
                        txt_grid.SelectionStart = Len(txt_grid.Text)
                        txt_grid.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Grid1.Top) + Grid1.CellTop)
                        txt_grid.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grid1.Left) + Grid1.CellLeft)
                        txt_grid.Width = VB6.TwipsToPixelsX(Grid1.CellWidth)
                        txt_grid.Height = VB6.TwipsToPixelsY(Grid1.CellHeight)
                        txt_grid.Focus()
                    Case 5 + 1
                        If Grid1.TextMatrix(Grid1.Row, 1) = "" Then Exit Sub
                        Txt_Grid_text.Visible = True
                        ' Backspace (8) seeds "0", and any other key seeds its own character.
                        Txt_Grid_text.Text = IIf(e.keyAscii = 8, 0, Chr(e.keyAscii))
                        Txt_Grid_text.SelectionStart = Len(Txt_Grid_text.Text)
                        Txt_Grid_text.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Grid1.Top) + Grid1.CellTop)
                        Txt_Grid_text.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grid1.Left) + Grid1.CellLeft)
                        Txt_Grid_text.Width = VB6.TwipsToPixelsX(Grid1.CellWidth)
                        Txt_Grid_text.Height = VB6.TwipsToPixelsY(Grid1.CellHeight)
                        Txt_Grid_text.Focus()
                End Select
        End Select
    End Sub

    Private Sub txt_search_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_search.KeyDown
        ' The Up and Down arrows move focus into the list. Enter commits the current list
        ' selection.
        If e.KeyCode = Windows.Forms.Keys.Down Or e.KeyCode = Windows.Forms.Keys.Up Then lst_item_code.Focus()
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            Show_Qty_Amount()
            Show_Values_Data()
        End If
    End Sub

    Private Sub txt_search_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_search.TextChanged
        Call Find_Record(Me, txt_search, lst_item_code, lbl_error)
    End Sub

    Private Sub lst_item_code_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lst_item_code.DoubleClick
        Show_Values_Data()
    End Sub

    ''' <summary>
    ''' Fills the account pair for the current row from the list selection. With Identifier 1 the
    ''' selection is a number and the name is read from Account_Creation. With 9 it is the reverse.
    ''' Any other Identifier only reruns Grand_Total.
    ''' </summary>
    Private Sub Show_Values_Data()
        Dim item_id As String
        If Identifier = 1 Then
            Grid1.TextMatrix(Grid1.Row, 2) = lst_item_code.Text
            item_id = lst_item_code.Text
            OpenConnection()
            SQL = "Select * from Account_Creation where Account_No ='" & QuoteHandler(item_id) & "'"
            Cmd = New OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            ' When no account matches, the other column keeps its previous text. Appending ""
            ' turns a DBNull field into an empty string.
            If Reader.Read Then
                Grid1.TextMatrix(Grid1.Row, 3) = Reader("Account_Name") & ""
            End If
            Reader.Close()
            Frm_list.Visible = False
            ' After the lookup, the totals are refreshed, the list is closed and the grid advances
            ' to the next cell.
            Qty_multi_Rate()
            Show_Qty_Amount()
            Grand_Total()
            Grid1.Focus()
            Move_Next_Panal(Grid1)
        ElseIf Identifier = 9 Then
            Grid1.TextMatrix(Grid1.Row, 3) = lst_item_code.Text
            item_id = lst_item_code.Text
            OpenConnection()
            SQL = "Select * from Account_Creation where Account_Name ='" & QuoteHandler(item_id) & "'"
            Cmd = New OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            If Reader.Read Then
                Grid1.TextMatrix(Grid1.Row, 2) = Reader("Account_No") & ""
            End If
            Reader.Close()
            Frm_list.Visible = False
            Qty_multi_Rate()
            Show_Qty_Amount()
            Grand_Total()
            Grid1.Focus()
            Move_Next_Panal(Grid1)
        End If
        Call Grand_Total()
    End Sub

    Private Sub lst_item_code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lst_item_code.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then Call Show_Values_Data()
    End Sub

    Private Sub txt_grid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_grid.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            ' Entering an amount clears the opposite column. For example, 250 typed in column 4
            ' blanks column 5, so the row holds a single debit or credit.
            If Grid1.Col = 4 Then Grid1.TextMatrix(Grid1.Row, 5) = "" Else Grid1.TextMatrix(Grid1.Row, 4) = ""
            ' Val of empty or non-numeric text gives 0, so a blank entry is stored as zero
            ' formatted with Currformat.
            Grid1.TextMatrix(Grid1.Row, Grid1.Col) = Format(Val(txt_grid.Text), Currformat)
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

    Private Sub txt_grid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_grid.LostFocus
        ' Leaving the box commits the same way Enter does, but does not move the grid cursor.
        ' Errors are skipped.
        On Error Resume Next
        If Grid1.Col = 4 Then
            Grid1.TextMatrix(Grid1.Row, 5) = ""
        Else
            Grid1.TextMatrix(Grid1.Row, 4) = ""
        End If
        Grid1.TextMatrix(Grid1.Row, Grid1.Col) = Format(Val(txt_grid.Text), Currformat)
        Qty_multi_Rate()
        Show_Qty_Amount()
        txt_grid.Visible = False
        Grand_Total()
        txt_grid.Visible = False
    End Sub

    Private Sub cmd_remove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_remove.Click
        ' The trailing blank entry row cannot be removed.
        If Grid1.Row = Grid1.Rows - 1 Then Exit Sub
        Grid1.RemoveItem(Grid1.Row)
        Dim i As Integer
        ' Renumbering runs from 1 to Rows-2, so the trailing entry row keeps no serial. For
        ' example, header, three lines and a blank is 5 rows; removing one leaves 4, and rows 1
        ' and 2 are renumbered.
        For i = 1 To Grid1.Rows - 2
            Grid1.TextMatrix(i, 0) = i
        Next
        ' Show_Qty_Amount also calls Grand_Total, so both totals reflect the removal.
        Call Show_Qty_Amount()
        Grid1.Row = Grid1.Rows - 1
        Grid1.Focus()
    End Sub


    Private Sub cmd_insert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_insert.Click
        Dim i As Integer
        ' The new row is appended at the end, not at the cursor. Renumbering then gives the former
        ' blank row a serial and leaves the new last row blank.
        Grid1.Rows = Grid1.Rows + 1
        For i = 1 To Grid1.Rows - 2
            Grid1.TextMatrix(i, 0) = i
        Next
    End Sub

    ''' <summary>
    ''' Has an empty body, so the calls to it after each commit change nothing.
    ''' </summary>
    Private Sub Qty_multi_Rate()
    End Sub

    ''' <summary>
    ''' Sums every data row including the blank last one, where Val("") is 0. Column 5 goes to
    ''' lbl_amount and column 4 goes to lbl_qty. For example, debit 500 on one row and credit 500 on
    ''' another gives 500 in both labels.
    ''' </summary>
    Private Sub Show_Qty_Amount()
        Dim i As Double
        Dim Amount, Qty As Double
        For i = 1 To Grid1.Rows - 1
            Amount += Val(Grid1.TextMatrix(i, 5))
            Qty += Val(Grid1.TextMatrix(i, 4))
        Next
        lbl_amount.Text = Format(Amount, Currformat)
        lbl_qty.Text = Format(Qty, Currformat)
        Grand_Total()
    End Sub

    ''' <summary>
    ''' Has no Handles clause here, so it runs only if attached elsewhere.
    ''' </summary>
    Private Sub Txt_Grid2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Grand_Total()
    End Sub

    Private Sub Txt_Grid2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    End Sub

    Private Sub txt_shipping_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Windows.Forms.Keys.Enter Then Cmd_Save.Focus()
    End Sub

    Private Sub cmb_Voucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_Voucher.KeyDown
        sendKeyss(e)
    End Sub

    ''' <summary>
    ''' Reads the chosen voucher type's numbering mode. "Manual" keeps what the user typed, and any
    ''' other value clears the number, including no matching row, which leaves voucher_auto empty.
    ''' </summary>
    Private Sub cmb_Voucher_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_Voucher.SelectedIndexChanged
        OpenConnection()
        SQL = "Select * From Voucher_Creation where Voucher_Name='" & QuoteHandler(Trim(cmb_Voucher.Text)) & "'"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Dim voucher_auto As String = ""
        If Reader.Read Then voucher_auto = Reader("Voucher_Numbering") & ""
        Reader.Close()
        If voucher_auto = "Manual" Then Exit Sub
        txt_voucher_no.Text = ""
    End Sub

    Private Sub Cmd_update_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_update.Click
        ' Opening the search panel requires the ALTER user right. The panel is GroupBox3, and the
        ' other criteria boxes are hidden.
        If Not User_Rights(ERPUsers.ALTER) Then Exit Sub
        cmd_back.Visible = False
        GroupBox3.Visible = True
        GroupBox5.Visible = False
        GroupBox6.Visible = False
        GroupBox7.Visible = False
        cmd_orderno.Focus()
    End Sub
    ''' <summary>
    ''' The grand total is the credit total from lbl_amount, re-read with Val and formatted again
    ''' with Currformat.
    ''' </summary>
    Private Sub Grand_Total()
        Dim G_Total As Double = Val(lbl_amount.Text)
        lbl_total.Text = Format(G_Total, Currformat)
    End Sub

    ''' <summary>
    ''' The master row takes its key from lbl_serial. The date is written as a #MM/dd/yyyy# literal,
    ''' and the escaped slashes keep the culture's date separator from replacing "/".
    ''' </summary>
    Private Sub SAVE_Details()
        Dim i As Integer
        OpenConnection()
        SQL = "Insert into Cash_Master(S_no,Voucher_no,Voucher_Type,Delivery_Date,Total_Qty,Total_Amount,Narration,GTotal,[Currency],Rate) values (" & _
        Val(lbl_serial.Text) & ",'" & QuoteHandler(txt_voucher_no.Text) & "', '" & QuoteHandler(cmb_Voucher.Text) & _
        "',#" & Format(dtp_Date.Value.Date, "MM\/dd\/yyyy") & "#," & Val(lbl_qty.Text) & "," & Val(lbl_amount.Text) & ",'" & QuoteHandler(txt_narration.Text) & "', " & Val(lbl_total.Text) & ",'" & QuoteHandler(cmb_currency.Text) & "'," & Conv_Rate & ")"
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.ExecuteNonQuery()
        ' The loop runs from 1 to Rows-2, skipping the header and the trailing blank row. For
        ' example, Rows = 4 saves rows 1 and 2, each under the same S_no as the master row.
        For i = 1 To Grid1.Rows - 2
            SQL = "Insert into Cash_Details(S_no,Nature,Account_No,Account_Name,Debit,Credit,Narration) values (" & _
            Val(lbl_serial.Text) & ", '" & QuoteHandler(Grid1.TextMatrix(i, 1)) & "', '" & QuoteHandler(Grid1.TextMatrix(i, 2)) & "','" & QuoteHandler(Grid1.TextMatrix(i, 3)) & "'," & Val(Grid1.TextMatrix(i, 4)) & "," & Val(Grid1.TextMatrix(i, 5)) & ",'" & QuoteHandler(Grid1.TextMatrix(i, 6)) & "')"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteNonQuery()
        Next i
    End Sub
    Private Sub Display_Records()
        ' Any failure jumps to L0, which only closes an open reader, so the user sees no error.
        On Error GoTo L0
        Grid3.Rows = 1
        Dim i As Integer = 1
        ' Filter 1 matches the voucher number as a number, 2 matches an inclusive date range, and
        ' 3 matches an inclusive range on the master's Total_Amount. Any other Filter leaves SQL
        ' holding its previous value.
        Select Case Filter
            Case 1
                SQL = "select a.*,b.* from Cash_Master as a,Cash_Details as b where a.S_no =b.s_no and a.voucher_no = " & Val(Rpt_voucher.Text) & ""
            Case 2
                SQL = "Select A.*,B.* from Cash_Master as A,Cash_Details as B where A.S_No = b.S_No and A.Delivery_Date between #" & Format(dtp1.Value.Date, "MM\/dd\/yyyy") & "# and #" & Format(DTP2.Value.Date, "MM\/dd\/yyyy") & "#"
            Case 3
                SQL = "Select A.*,B.* from Cash_Master As A,Cash_Details as B where A.S_no = B.S_no and A.Total_amount >= " & Val(txt_amt_from.Text) & " and A.Total_amount <= " & Val(txt_amt_to.Text) & ""
        End Select
        OpenConnection()
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Grid3.Rows = 1
        ' Each master/detail pair adds one Grid3 row, so a voucher with two lines appears twice,
        ' with S_no kept in column 6.
        While Reader.Read
            With Grid3
                .Rows = .Rows + 1
                .TextMatrix(i, 0) = i
                .TextMatrix(i, 1) = Reader("Voucher_No") & ""
                .TextMatrix(i, 2) = Reader("dELIVERY_dATE") & ""
                ' A nonzero Debit is shown with " Dr."; otherwise Credit is shown with " Cr.".
                If Val(Reader("Debit") & "") <> 0 Then
                    .TextMatrix(i, 5) = Reader("Debit") & "" & " Dr."
                Else
                    .TextMatrix(i, 5) = Reader("Credit") & "" & " Cr."
                End If
                .TextMatrix(i, 3) = Reader("Account_no") & ""
                .TextMatrix(i, 4) = Reader("Account_name") & ""
                .TextMatrix(i, 6) = Reader("S_no") & ""
                i = i + 1
            End With
        End While
        ' When nothing was read, the message is shown and the method returns before Grid3 and
        ' cmd_back are made visible.
        If Grid3.Rows = 1 Then
            If Not Reader.Read Then Reader.Close() : MsgBox("No Records Found.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)") : Exit Sub
        End If
        Reader.Close()
        cmd_back.Visible = True
        Grid3.Visible = True
        Grid3.Focus()
        Exit Sub
L0:
        If Reader IsNot Nothing AndAlso Not Reader.IsClosed Then Reader.Close()
    End Sub
    Private Sub txt_narration_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_narration.KeyDown
        ' Tab or Enter in the narration box moves focus to the Save button.
        If e.KeyCode = Windows.Forms.Keys.Tab Or e.KeyCode = Windows.Forms.Keys.Enter Then Cmd_Save.Focus() Else Exit Sub
    End Sub

    Private Sub txt_narration_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_narration.TextChanged
    End Sub
    ''' <summary>
    ''' The key handlers that have no Handles clause here pass the key event to sendKeyss.
    ''' </summary>
    Private Sub dtp1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub

    Private Sub dtp1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp1.ValueChanged
    End Sub

    Private Sub DTP2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub


    Private Sub DTP2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub


    Private Sub Label20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label20.Click
    End Sub

    Private Sub Label18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label18.Click
    End Sub

    Private Sub cmd_orderno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub cmd_datewise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' These buttons switch which criteria group box is visible and move focus to the matching
    ''' starting control. None of them is bound here by Handles.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GroupBox4.Visible = True
        GroupBox5.Visible = False
        cmd_orderno.Focus()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GroupBox4.Visible = True
        GroupBox6.Visible = False
        Call cmd_orderno.Focus()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GroupBox4.Visible = False
        GroupBox7.Visible = True
        txt_amt_from.Focus()
    End Sub

    Private Sub cmd_customer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GroupBox4.Visible = True
        cmd_orderno.Focus()
    End Sub

    Private Sub Cmd_item_wise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GroupBox4.Visible = True
        cmd_orderno.Focus()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GroupBox4.Visible = True
        GroupBox7.Visible = False
        cmd_amount.Focus()
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub

    Private Sub TextBox1_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub DateTimePicker4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub


    Private Sub DateTimePicker4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub DateTimePicker3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub


    Private Sub DateTimePicker3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub DateTimePicker2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub

    Private Sub DateTimePicker2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub DateTimePicker1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub

    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub txt_amt_from_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub

    ''' <summary>
    ''' Check_Numeric filters the lower amount bound's key presses, in the same way it does for the
    ''' grid amount box.
    ''' </summary>
    Private Sub txt_amt_from_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_amt_from.KeyPress
        Check_Numeric(txt_amt_from, e)
    End Sub

    Private Sub txt_amt_from_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub txt_amt_to_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub

End Class
