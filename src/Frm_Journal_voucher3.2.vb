' Journal-voucher entry form: each Grid1 row holds a nature (Debit or Credit) in column 1, account
' number and name in 2 and 3, amounts in 4 and 5 and a narration in 6, and the grid's last row is
' always kept as a blank entry row. Typing in a cell opens an editor laid over it: a combo, a
' searchable account list or a text box. Committing a value writes it back to the grid and
' recomputes the summary labels through Show_Qty_Amount and Grand_Total. All database work goes
' through the shared Conn, Cmd, Reader and SQL members. SAVE_Details writes one master row plus
' one detail row per grid row, and Display_Records loads joined master and detail rows into Grid3
' for lookup.
Imports System.Data.Odbc
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Public Class Frm_Journal_voucher3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Escape does nothing. Enter advances to the next cell, except on the blank last row. Any
    ''' other key opens the editor for the current column, and for the account and narration columns
    ''' the typed character becomes the editor's first character.
    ''' </summary>
    Private Sub Grid1_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid1.KeyPressEvent
        If e.keyAscii = Keys.Escape Then
            Exit Sub
        ElseIf e.keyAscii = Keys.Enter Then
            ' Enter on the blank entry row is ignored, so Move_Next_Panal never walks past the
            ' last real row.
            If Grid1.Row = Grid1.Rows - 1 Then Exit Sub
            Move_Next_Panal(Grid1)
        Else
            ' The first keystroke on the blank last row numbers it in column 0 and appends a fresh
            ' blank row, so exactly one empty row stays at the bottom.
            If Grid1.Row = Grid1.Rows - 1 Then
                Grid1.TextMatrix(Grid1.Row, 0) = Grid1.Row
                Grid1.Rows = Grid1.Rows + 1
            End If

            Select Case Grid1.Col
                Case 1
                    cmb_nature.Visible = True
                    ' CellTop and CellLeft are in twips, so the grid's pixel position is converted
                    ' to twips, the cell offset is added, and the sum is converted back to pixels
                    ' to lay the combo exactly over the cell.
                    cmb_nature.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Grid1.Top) + Grid1.CellTop)
                    cmb_nature.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grid1.Left) + Grid1.CellLeft)
                    cmb_nature.Width = VB6.TwipsToPixelsX(Grid1.CellWidth)
                    cmb_nature.Height = VB6.TwipsToPixelsY(Grid1.CellHeight)
                    cmb_nature.Focus()

                Case 2
                    ' The account columns need a nature first; with column 1 empty the keystroke
                    ' is dropped.
                    If Grid1.TextMatrix(Grid1.Row, 1) = "" Then Exit Sub
                    Label9.Text = "Select Account Number"
                    ' Identifier 1 tells Show_Values_Data that the pick is an account number, so
                    ' it fills column 2 and looks up the name for column 3.
                    Identifier = 1
                    Frm_list.Visible = True
                    If Trim(Grid1.TextMatrix(Grid1.Row, 1)) = "Debit" Then
                        Adding_Items_To_List(Me, lst_item_code, "Account_Creation", "Account_No", "Where Under Not in ('14')")
                    Else
                        Adding_Items_To_List(Me, lst_item_code, "Account_Creation", "Account_No", "Where Under Not in ('14')")
                    End If
                    Try
                        ' With an empty list the popup is hidden again and the user is told no
                        ' account exists, instead of leaving an empty picker open.
                        If lst_item_code.Items.Count = 0 Then Frm_list.Visible = False : MsgBox("No Cash or Bank account exist.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)") : Exit Sub
                        txt_search.Text = Chr(e.keyAscii)
                    Catch
                        MsgBox("No Cash or Bank account exist.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
                        Exit Sub
                    End Try
                    txt_search.SelectionStart = Len(txt_search.Text)
                    txt_search.Focus()

                Case 3
                    If Grid1.TextMatrix(Grid1.Row, 1) = "" Then Exit Sub

                    ' Identifier 9 is the reverse mode: the pick is an account name and the number
                    ' is looked up for column 2.
                    Identifier = 9
                    Label9.Text = "Select Account Name"
                    Frm_list.Visible = True
                    If Grid1.TextMatrix(Grid1.Row, 1) = "Debit" Then
                        Adding_Items_To_List(Me, lst_item_code, "Account_Creation", "Account_Name", "Where Under Not in ('14')")
                    Else
                        Adding_Items_To_List(Me, lst_item_code, "Account_Creation", "Account_Name", "Where Under Not in ('14')")
                    End If
                    txt_search.Text = Chr(e.keyAscii)
                    txt_search.SelectionStart = Len(txt_search.Text)
                    txt_search.Focus()
                Case 4, 5
                    If Grid1.TextMatrix(Grid1.Row, 1) = "" Then Exit Sub
                    ' Only the amount column matching the row's nature can be edited: Debit rows
                    ' take column 4 and Credit rows take column 5.
                    If Grid1.TextMatrix(Grid1.Row, 1) = "Credit" And Grid1.Col = 4 Then Exit Sub
                    If Grid1.TextMatrix(Grid1.Row, 1) = "Debit" And Grid1.Col = 5 Then Exit Sub

                    txt_grid.Visible = True
                    ' A digit is carried into the editor as its first character; any other key
                    ' opens it empty.
                    txt_grid.Text = IIf(IsNumeric(Chr(e.keyAscii)) = True, Chr(e.keyAscii), "")
                    txt_grid.SelectionStart = Len(txt_grid.Text)
                    txt_grid.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Grid1.Top) + Grid1.CellTop)
                    txt_grid.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grid1.Left) + Grid1.CellLeft)
                    txt_grid.Width = VB6.TwipsToPixelsX(Grid1.CellWidth)
                    txt_grid.Height = VB6.TwipsToPixelsY(Grid1.CellHeight)
                    txt_grid.Focus()

                Case 6
                    If Grid1.TextMatrix(Grid1.Row, 1) = "" Then Exit Sub

                    Txt_Grid_text.Visible = True
                    ' Backspace (key code 8) seeds the narration editor with "0", and any other
                    ' key seeds it with that character.
                    Txt_Grid_text.Text = IIf(e.keyAscii = 8, 0, Chr(e.keyAscii))
                    Txt_Grid_text.SelectionStart = Len(Txt_Grid_text.Text)
                    Txt_Grid_text.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Grid1.Top) + Grid1.CellTop)
                    Txt_Grid_text.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grid1.Left) + Grid1.CellLeft)
                    Txt_Grid_text.Width = VB6.TwipsToPixelsX(Grid1.CellWidth)
                    Txt_Grid_text.Height = VB6.TwipsToPixelsY(Grid1.CellHeight)
                    Txt_Grid_text.Focus()

            End Select
        End If
    End Sub

    Private Sub txt_search_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_search.KeyDown
        ' Up or Down hands focus to the result list so it can be browsed. Enter takes whatever
        ' entry the list currently shows.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then lst_item_code.Focus()
        If e.KeyCode = Keys.Enter Then
            Show_Qty_Amount()
            Show_Values_Data()
        End If
    End Sub

    Private Sub txt_search_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_search.TextChanged
        ' Each change of the search text is passed to Find_Record together with the list and the
        ' error label.
        Find_Record(Me, txt_search, lst_item_code, lbl_error)
    End Sub

    Private Sub lst_item_code_DockChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lst_item_code.DockChanged
    End Sub

    Private Sub lst_item_code_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lst_item_code.DoubleClick
        Show_Values_Data()
    End Sub
    ''' <summary>
    ''' Commits the entry picked in lst_item_code to the current row according to Identifier, fills
    ''' the matching column from Account_Creation, closes the popup, refreshes totals and moves on
    ''' to the next cell.
    ''' </summary>
    Private Sub Show_Values_Data()
        If Identifier = 1 Then
            Grid1.TextMatrix(Grid1.Row, 2) = lst_item_code.Text
            Dim acc_no As String = lst_item_code.Text
            OpenConnection()
            ' The picked text passes through QuoteHandler before being embedded in the SQL string.
            SQL = "Select * from Account_Creation where Account_No ='" & QuoteHandler(acc_no) & "'"
            Cmd = New OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            ' Concatenating with "" turns a DBNull field into an empty string, so a missing name
            ' leaves column 3 blank rather than raising an error. When no account matches, column
            ' 3 keeps its previous text.
            If Reader.Read Then Grid1.TextMatrix(Grid1.Row, 3) = Reader("Account_Name") & ""
            Reader.Close()

            Frm_list.Visible = False
            Qty_multi_Rate()
            Show_Qty_Amount()
            Grand_Total()
            Grid1.Focus()
            Move_Next_Panal(Grid1)
        ElseIf Identifier = 9 Then
            Grid1.TextMatrix(Grid1.Row, 3) = lst_item_code.Text
            Dim acc_name As String = lst_item_code.Text
            OpenConnection()
            SQL = "Select * from Account_Creation where Account_Name ='" & QuoteHandler(acc_name) & "'"
            Cmd = New OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            If Reader.Read Then Grid1.TextMatrix(Grid1.Row, 2) = Reader("Account_No") & ""
            Reader.Close()
            Frm_list.Visible = False
            Qty_multi_Rate()
            Show_Qty_Amount()
            Grand_Total()
            Grid1.Focus()
            Move_Next_Panal(Grid1)
        End If
        ' Runs for every Identifier value, so the total label is refreshed even when no pick mode
        ' is set.
        Grand_Total()
    End Sub

    Private Sub lst_item_code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lst_item_code.KeyDown
        If e.KeyCode = Keys.Enter Then Show_Values_Data()
    End Sub
    Private Sub txt_grid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_grid.KeyDown
        ' A row carries only one amount, so committing into one amount column blanks the other.
        If e.KeyCode = Keys.Enter Then
            If Grid1.Col = 4 Then
                Grid1.TextMatrix(Grid1.Row, 5) = ""
            Else
                Grid1.TextMatrix(Grid1.Row, 4) = ""
            End If
            ' Val("") is 0, so confirming an empty editor stores a formatted zero.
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
        ' Commits the editor just like Enter does but without advancing. Errors are ignored so
        ' leaving the editor never stops on an exception.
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
    ''' <summary>
    ''' Deletes the selected row, renumbers the remaining data rows, recomputes the totals and puts
    ''' the cursor on the blank entry row.
    ''' </summary>
    Private Sub cmd_remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_remove.Click
        ' The blank entry row cannot be removed, which keeps the one-empty-row rule intact.
        If Grid1.Row = Grid1.Rows - 1 Then Exit Sub
        Grid1.RemoveItem(Grid1.Row)
        ' Renumbering stops at Rows - 2 because the last row is the unnumbered blank one.
        For i As Integer = 1 To Grid1.Rows - 2
            Grid1.TextMatrix(i, 0) = i
        Next
        Show_Qty_Amount()
        Grid1.Row = Grid1.Rows - 1
        Grid1.Focus()
    End Sub
    Private Sub cmd_insert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_insert.Click
        ' Adds a row at the bottom and renumbers up to Rows - 2, so the newly added last row stays
        ' unnumbered as the blank entry row.
        Grid1.Rows = Grid1.Rows + 1
        For i As Integer = 1 To Grid1.Rows - 2
            Grid1.TextMatrix(i, 0) = i
        Next
    End Sub
    Private Sub Qty_multi_Rate()
    End Sub
    ''' <summary>
    ''' Sums every row from 1 to Rows - 1, blank row included. Val of an empty cell is 0, so blank
    ''' cells add nothing.
    ''' </summary>
    Private Sub Show_Qty_Amount()
        Dim Debit As Double = Nothing
        Dim credit As Double = Nothing
        For i As Double = 1 To Grid1.Rows - 1
            Debit = Debit + Val(Grid1.TextMatrix(i, 5))
            credit = credit + Val(Grid1.TextMatrix(i, 4))
        Next
        ' lbl_amount gets the column 5 sum and lbl_qty the column 4 sum. For example, 100 in
        ' column 4 and 40 and 60 in column 5 give lbl_qty 100 and lbl_amount 100.
        lbl_amount.Text = Format(Debit, Currformat)
        lbl_qty.Text = Format(credit, Currformat)

        Grand_Total()
    End Sub

    Private Sub Txt_Grid2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Grand_Total()
    End Sub

    Private Sub Txt_Grid2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    End Sub

    Private Sub txt_shipping_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then Cmd_Save.Focus()
    End Sub

    Private Sub cmb_Voucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_Voucher.KeyDown
        sendKeyss(e)
    End Sub

    ''' <summary>
    ''' The voucher type's Voucher_Numbering setting decides what happens to the voucher number box.
    ''' "Manual" keeps what the user typed, and any other setting, or a type not found, clears it.
    ''' </summary>
    Private Sub cmb_Voucher_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_Voucher.SelectedIndexChanged
        OpenConnection()
        SQL = "Select * From Voucher_Creation where Voucher_Name='" & QuoteHandler(Trim(cmb_Voucher.Text)) & "'"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Dim voucher_num As String = ""
        If Reader.Read = True Then
            voucher_num = Reader("Voucher_Numbering") & ""
        End If
        Reader.Close()
        If voucher_num = "Manual" Then

        Else
            txt_voucher_no.Text = ""
        End If
    End Sub

    Private Sub Cmd_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_update.Click
        ' Without right 2 in User_Rights the click does nothing. With it, GroupBox3 is shown and
        ' the other search panels are hidden.
        If User_Rights(2) = False Then Exit Sub
        cmd_back.Visible = False
        GroupBox3.Visible = True
        GroupBox5.Visible = False
        GroupBox6.Visible = False
        GroupBox7.Visible = False

        cmd_orderno.Focus()
    End Sub
    Private Sub Grand_Total()
        ' Val reads only the leading numeric part of the label text, and lbl_total becomes that
        ' value reformatted with Currformat.
        Dim total As Double = Val(lbl_amount.Text)
        lbl_total.Text = Format(total, Currformat)

    End Sub
    ''' <summary>
    ''' Writes the voucher as one Journal_Master row and one Journal_Details row per grid data row,
    ''' all sharing the S_no taken from lbl_serial. That shared key is what Display_Records joins
    ''' on.
    ''' </summary>
    Private Sub SAVE_Details()
        OpenConnection()
        Dim i As Integer
        ' The escaped slash in "MM\/dd\/yyyy" emits a literal "/" whatever the current culture's
        ' date separator is. Total_Qty receives lbl_qty and Total_Amount receives lbl_amount.
        SQL = "Insert into Journal_Master(S_no,Voucher_no,Voucher_Type,Delivery_Date,Total_Qty,Total_Amount,Narration,GTotal,[Currency],Rate) values (" & Val(lbl_serial.Text) & "," & Val(txt_voucher_no.Text) & ", '" & QuoteHandler(cmb_Voucher.Text) & "','" & Format(dtp_Date.Value.Date, "MM\/dd\/yyyy") & "'," & Val(lbl_qty.Text) & "," & Val(lbl_amount.Text) & ",'" & QuoteHandler(txt_narration.Text) & "', " & Val(lbl_total.Text) & ",'" & QuoteHandler(cmb_currency.Text) & "'," & Conv_Rate & ")"
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.ExecuteNonQuery()
        ' Rows 1 to Rows - 2 are saved: row 0 is the header and the last row is the blank entry
        ' row. For example, with Rows = 4, rows 1 and 2 are saved.
        For i = 1 To Grid1.Rows - 2
            SQL = "Insert into Journal_Details(S_no,Nature,Account_No,Account_Name,Debit,Credit,Narration) values (" & Val(lbl_serial.Text) & ", '" & QuoteHandler(Grid1.TextMatrix(i, 1)) & "', '" & QuoteHandler(Grid1.TextMatrix(i, 2)) & "','" & QuoteHandler(Grid1.TextMatrix(i, 3)) & "'," & Val(Grid1.TextMatrix(i, 4)) & "," & Val(Grid1.TextMatrix(i, 5)) & ",'" & QuoteHandler(Grid1.TextMatrix(i, 6)) & "')"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteNonQuery()
        Next
    End Sub
    ''' <summary>
    ''' Fills Grid3 with one line per joined master and detail row selected by Filter, then shows
    ''' it. Any runtime error jumps to L0, which only closes the reader.
    ''' </summary>
    Private Sub Display_Records()
        On Error GoTo L0
        Dim Sno As Integer = 1
        Grid3.Rows = 1
        ' Filter 1 selects by voucher number, 2 by a delivery-date range and 3 by an inclusive
        ' Total_Amount range. With any other value the previous SQL text is run again.
        Select Case Filter
            Case 1
                SQL = "select a.*,b.* from Journal_Master as a,Journal_Details as b where a.S_no =b.s_no and a.voucher_no = " & Val(Trim(Rpt_voucher.Text)) & ""
            Case 2
                ' The dates are wrapped in # delimiters as date literals, formatted month-first
                ' with literal slashes.
                SQL = "Select A.*,B.* from Journal_Master as A,Journal_Details as B where A.S_No = b.S_No and A.Delivery_Date between #" & Format(dtp1.Value.Date, "MM\/dd\/yyyy") & "# and #" & Format(DTP2.Value.Date, "MM\/dd\/yyyy") & "#"
            Case 3
                SQL = "Select A.*,B.* from Journal_Master As A,Journal_Details as B where A.S_no = B.S_no and A.Total_amount >= " & Val(txt_amt_from.Text) & " and A.Total_amount <= " & Val(txt_amt_to.Text) & ""
        End Select
        OpenConnection()
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader()
        Grid3.Rows = 1
        While Reader.Read()
            With Grid3
                .Rows = .Rows + 1
                .TextMatrix(Sno, 0) = Sno
                .TextMatrix(Sno, 1) = Reader("Voucher_No") & ""
                .TextMatrix(Sno, 2) = Reader("Delivery_Date") & ""
                ' The amount column shows the debit with " Dr." when the debit is non-zero, and
                ' otherwise the credit with " Cr.". A detail row with debit 0 and credit 500
                ' therefore shows "500 Cr.".
                If Not Val(Reader("Debit") & "") = 0 Then
                    .TextMatrix(Sno, 5) = Reader("Debit") & "" & " Dr."
                Else
                    .TextMatrix(Sno, 5) = Reader("Credit") & "" & " Cr."
                End If
                .TextMatrix(Sno, 3) = Reader("Account_no") & ""
                .TextMatrix(Sno, 4) = Reader("Account_name") & ""
                ' Column 6 keeps the S_no so a listed line can be traced back to its master
                ' record.
                .TextMatrix(Sno, 6) = Reader("S_no") & ""
                Sno += 1
            End With
        End While
        ' When nothing was read, the user gets a message and the method returns before cmd_back
        ' and Grid3 are made visible.
        If Grid3.Rows = 1 Then
            If Not Reader.Read() Then
                Reader.Close()
                MsgBox("No Records Found.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
                Exit Sub
            End If
        End If
        Reader.Close()
        cmd_back.Visible = True
        Grid3.Visible = True
        Grid3.Focus()
        Exit Sub
L0:
        If Reader IsNot Nothing Then Reader.Close()
    End Sub
    Private Sub txt_narration_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_narration.KeyDown
        ' Tab or Enter in the narration jumps straight to the save button.
        If e.KeyCode = Keys.Tab Or e.KeyCode = Keys.Enter Then Cmd_Save.Focus() Else
    End Sub
    Private Sub txt_narration_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_narration.TextChanged
    End Sub
    Private Sub dtp1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub
    Private Sub dtp1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp1.ValueChanged
    End Sub
    Private Sub DTP2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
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

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' This handler and the button handlers below switch between search panels by toggling
        ' group boxes and focusing the first control of the panel they show.
        GroupBox4.Visible = True
        GroupBox5.Visible = False
        cmd_orderno.Focus()

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GroupBox4.Visible = True
        GroupBox6.Visible = False
        cmd_orderno.Focus()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Swaps the choice panel GroupBox4 for the amount-range panel GroupBox7 and puts the
        ' cursor in the lower bound.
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
        ' Leaves the amount-range panel and returns to the choice panel with focus on cmd_amount.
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

    Private Sub txt_amt_from_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_amt_from.KeyPress
        ' The amount-range bounds are filtered through Check_Numeric, as the grid's amount editor
        ' is, because Display_Records reads them with Val.
        Check_Numeric(txt_amt_from, e)
    End Sub

    Private Sub txt_amt_from_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txt_amt_to_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub

End Class
