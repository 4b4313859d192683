Imports System.Data.Odbc
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6.Support
Partial Public Class Frm_Bank
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Handles every keystroke in the voucher grid. The columns are serial (0), Debit/Credit nature
    ''' (1), account number (2), account name (3), debit amount (4), credit amount (5) and narration
    ''' (6), the same order SAVE_Details uses for its insert. The grid always keeps one empty row at
    ''' the bottom as the entry row. Any key other than Escape or Enter opens an editor over the
    ''' current cell and puts the typed character in it.
    ''' </summary>
    Private Sub Grid1_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid1.KeyPressEvent
        ' Key code 27 is Escape. It returns at once, so it never opens an editor or adds a row.
        If e.keyAscii = 27 Then Exit Sub
        ' Enter (13) on the trailing blank row does nothing. On any filled row it moves on through
        ' Move_Next_Panal.
        If e.keyAscii = 13 Then
            If Grid1.Row = Grid1.Rows - 1 Then
            Else
                Move_Next_Panal(Grid1)
            End If
        Else
            ' The first keystroke in the blank last row makes it a real entry. It gets its serial
            ' number, which equals its row index, and a new empty row is added below. cmd_remove,
            ' cmd_insert and SAVE_Details all rely on there being exactly one blank row at the
            ' end.
            If Grid1.Row = Grid1.Rows - 1 Then
                Grid1.set_TextMatrix(Grid1.Row, 0, Grid1.Row)
                Grid1.Rows = Grid1.Rows + 1
            End If
            Select Case Grid1.Col
                Case 1
                    cmb_nature.Visible = True
                    ' The FlexGrid reports CellTop, CellLeft, CellWidth and CellHeight in twips,
                    ' but form controls use pixels. So the grid origin is converted to twips, the
                    ' cell offset is added, and the sum is converted back. Example at 15 twips per
                    ' pixel: a grid at Top 100 px with CellTop 300 twips puts the combo at (1500 +
                    ' 300) / 15 = 120 px.
                    cmb_nature.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Grid1.Top) + Grid1.CellTop)
                    cmb_nature.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grid1.Left) + Grid1.CellLeft)
                    cmb_nature.Width = VB6.TwipsToPixelsX(Grid1.CellWidth)
                    cmb_nature.Height = VB6.TwipsToPixelsY(Grid1.CellHeight)
                    cmb_nature.Focus()
                Case 2
                    ' The account columns need the row's nature first, because the nature decides
                    ' which accounts appear in the list.
                    If Grid1.get_TextMatrix(Grid1.Row, 1) = "" Then Exit Sub
                    ' Identifier tells Show_Values_Data which direction to fill the row. A value
                    ' of 1 means the list holds account numbers and the matching name is looked
                    ' up.
                    Identifier = 1
                    Label9.Text = "Select Account Number"
                    Frm_list.Visible = True
                    ' Debit rows list accounts whose under value is in ('12','14'). Every other
                    ' nature, including Credit, lists the accounts outside that set. The cell text
                    ' is trimmed but must still match "Debit" exactly.
                    If Trim(Grid1.get_TextMatrix(Grid1.Row, 1)) = "Debit" Then
                        Adding_Items_To_List(Me, lst_item_code, "Account_Creation", "Account_No", "where under in ('12','14')")
                    Else
                        Adding_Items_To_List(Me, lst_item_code, "Account_Creation", "Account_No", "where under not in ('12','14')")
                    End If
                    Try

                        ' An empty list hides the popup and shows a message instead of leaving an
                        ' empty chooser open. The Catch shows the same message if anything here
                        ' raises an error.
                        If lst_item_code.Items.Count = 0 Then Frm_list.Visible = False : MsgBox("No Cash or Bank account exist.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)") : Exit Sub
                        ' The typed key becomes the first search character. Changing txt_search
                        ' fires its TextChanged handler, which runs Find_Record against the list.
                        ' The caret is then placed after that character so further typing appends
                        ' to it.
                        txt_search.Text = Chr(e.keyAscii)
                    Catch
                        MsgBox("No Cash or Bank account exist.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                        Exit Sub
                    End Try
                    txt_search.SelectionStart = Len(txt_search.Text)
                    txt_search.Focus()
                Case 3
                    If Grid1.get_TextMatrix(Grid1.Row, 1) = "" Then Exit Sub
                    ' Identifier 9 marks the reverse lookup: the list holds account names, and
                    ' Show_Values_Data fills in the matching account number.
                    Identifier = 9
                    Label9.Text = "Select Account Name"
                    Frm_list.Visible = True
                    If Trim(Grid1.get_TextMatrix(Grid1.Row, 1)) = "Debit" Then
                        Adding_Items_To_List(Me, lst_item_code, "Account_Creation", "Account_Name", "where under in ('12','14')")
                    Else
                        Adding_Items_To_List(Me, lst_item_code, "Account_Creation", "Account_Name", "where under not in ('12','14')")
                    End If
                    txt_search.Text = Chr(e.keyAscii)
                    txt_search.SelectionStart = Len(txt_search.Text)
                    txt_search.Focus()
                Case 4, 5
                    If Grid1.get_TextMatrix(Grid1.Row, 1) = "" Then Exit Sub
                    ' A row's nature locks it to one amount column. Credit rows cannot edit column
                    ' 4, and Debit rows cannot edit column 5.
                    If Grid1.get_TextMatrix(Grid1.Row, 1) = "Credit" And Grid1.Col = 4 Then Exit Sub
                    If Grid1.get_TextMatrix(Grid1.Row, 1) = "Debit" And Grid1.Col = 5 Then Exit Sub
                    txt_grid.Visible = True
                    ' Only a digit keystroke is carried into the amount editor; any other key
                    ' opens it empty. For example, typing "7" starts the box with "7", while
                    ' typing "a" starts it blank.
                    txt_grid.Text = IIf(IsNumeric(Chr(e.keyAscii)) = True, Chr(e.keyAscii), "")
                    txt_grid.SelectionStart = Len(txt_grid.Text)
                    txt_grid.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Grid1.Top) + Grid1.CellTop)
                    txt_grid.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grid1.Left) + Grid1.CellLeft)
                    txt_grid.Width = VB6.TwipsToPixelsX(Grid1.CellWidth)
                    txt_grid.Height = VB6.TwipsToPixelsY(Grid1.CellHeight)
                    txt_grid.Focus()
                Case 6
                    If Grid1.get_TextMatrix(Grid1.Row, 1) = "" Then Exit Sub
                    Txt_Grid_text.Visible = True
                    ' Backspace (8) starts the narration editor with "0", because the IIf result 0
                    ' is converted to text. Any other key starts it with that character.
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
        ' The Up or Down arrow moves focus into the list so the user can step through the matches.
        ' Enter accepts the current selection.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then lst_item_code.Focus()
        If e.KeyCode = Keys.Enter Then
            ' Show_Qty_Amount refreshes the total labels before Show_Values_Data writes the
            ' choice. Show_Values_Data then recomputes them after the row changes.
            Show_Qty_Amount()
            Show_Values_Data()
        End If
    End Sub
    Private Sub txt_search_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_search.TextChanged
        Call Find_Record(Me, txt_search, lst_item_code, lbl_error)
    End Sub
    Private Sub lst_item_code_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lst_item_code.DoubleClick
        Call Show_Values_Data()
    End Sub
    ''' <summary>
    ''' Writes the list choice into the current row, fills the partner column from Account_Creation,
    ''' hides the popup, refreshes the totals and moves to the next cell. The branch taken depends
    ''' on the Identifier set when the popup opened; any other value only runs Grand_Total. If the
    ''' lookup finds no row, the partner column keeps whatever it held before.
    ''' </summary>
    Private Sub Show_Values_Data()
        If Identifier = 1 Then
            Grid1.set_TextMatrix(Grid1.Row, 2, lst_item_code.Text)
            Dim S_Code As String
            S_Code = lst_item_code.Text
            Call OpenConnection()
            SQL = "Select * from Account_Creation where Account_No ='" & QuoteHandler(S_Code) & "'"
            Cmd = New OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader()
            If Reader.Read Then
                ' Appending "" turns a DBNull field into an empty string, so the cell assignment
                ' gets text instead of a null value.
                Grid1.set_TextMatrix(Grid1.Row, 3, Reader("Account_Name") & "")
            End If
            Frm_list.Visible = False
            Qty_multi_Rate()
            Show_Qty_Amount()
            Grand_Total()
            Grid1.Focus()
            Move_Next_Panal(Grid1)
        ElseIf Identifier = 9 Then
            ' Mirror of the account-number branch. The chosen name goes into column 3, and the
            ' account number is read back into column 2.
            Grid1.set_TextMatrix(Grid1.Row, 3, lst_item_code.Text)
            Dim S_Code As String
            S_Code = lst_item_code.Text
            Call OpenConnection()
            SQL = "Select * from Account_Creation where Account_Name ='" & QuoteHandler(S_Code) & "'"
            Cmd = New OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader()
            If Reader.Read Then
                Grid1.set_TextMatrix(Grid1.Row, 2, Reader("Account_No") & "")
            End If
            Frm_list.Visible = False
            Qty_multi_Rate()
            Show_Qty_Amount()
            Grand_Total()
            Grid1.Focus()
            Move_Next_Panal(Grid1)
        End If
        ' This runs for every Identifier value, so the total label is refreshed even when neither
        ' branch matched.
        Grand_Total()
    End Sub
    Private Sub lst_item_code_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lst_item_code.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call Show_Values_Data()
        End If
    End Sub
    ''' <summary>
    ''' Enter commits the amount editor. The opposite amount column is cleared first so a row never
    ''' holds both a debit and a credit. The value is stored through Val and Currformat, so
    ''' non-numeric text is saved as a formatted zero.
    ''' </summary>
    Private Sub txt_grid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_grid.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Grid1.Col = 4 Then
                Grid1.set_TextMatrix(Grid1.Row, 5, "")
            Else
                Grid1.set_TextMatrix(Grid1.Row, 4, "")
            End If
            Grid1.set_TextMatrix(Grid1.Row, Grid1.Col, Format(Val(txt_grid.Text), Currformat))
            Qty_multi_Rate()
            Show_Qty_Amount()
            txt_grid.Visible = False
            Grand_Total()
            Grid1.Focus()
            Module1.Move_Next_Panal(Grid1)
        End If
    End Sub
    Private Sub txt_grid_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_grid.KeyPress
        Call Check_Numeric(txt_grid, e)
    End Sub
    Private Sub txt_grid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_grid.LostFocus
        ' Leaving the editor commits the value the same way Enter does, and any error here is
        ' ignored so the focus change goes ahead. When the Enter path hides the editor and focuses
        ' the grid, this handler can also run, writing the same formatted value into the same cell
        ' again.
        On Error Resume Next
        If Grid1.Col = 4 Then
            Grid1.set_TextMatrix(Grid1.Row, 5, "")
        Else
            Grid1.set_TextMatrix(Grid1.Row, 4, "")
        End If
        Grid1.set_TextMatrix(Grid1.Row, Grid1.Col, Format(Val(txt_grid.Text), Currformat))
        Qty_multi_Rate()
        Show_Qty_Amount()
        txt_grid.Visible = False
        Grand_Total()
        txt_grid.Visible = False
    End Sub
    Private Sub cmd_remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_remove.Click
        Dim i As Integer
        ' The trailing blank entry row cannot be removed. After a removal, rows 1 to Rows-2 are
        ' renumbered so the serials stay contiguous and the last row stays blank. Focus then
        ' returns to that blank row.
        If Grid1.Row = Grid1.Rows - 1 Then Exit Sub
        Grid1.RemoveItem(Grid1.Row)
        For i = 1 To Grid1.Rows - 2
            Grid1.set_TextMatrix(i, 0, i)
        Next
        Show_Qty_Amount()
        Grid1.Row = Grid1.Rows - 1
        Grid1.Focus()
    End Sub
    Private Sub cmd_insert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_insert.Click
        Dim I As Integer
        ' Adds a row at the bottom and renumbers every row except the new last one. The former
        ' blank row becomes a numbered empty entry, and the new row becomes the blank entry row.
        Grid1.Rows = Grid1.Rows + 1
        For I = 1 To Grid1.Rows - 2
            Grid1.set_TextMatrix(I, 0, I)
        Next
    End Sub
    Private Sub Qty_multi_Rate()
    End Sub
    ''' <summary>
    ''' Sums every data row, including the blank last one, which adds Val("") = 0. Column 5 (credit)
    ''' goes into lbl_amount and column 4 (debit) goes into lbl_qty. Example: a Debit row of 500 and
    ''' a Credit row of 500 give lbl_qty 500 and lbl_amount 500.
    ''' </summary>
    Private Sub Show_Qty_Amount()
        Dim Qty, Am As Double
        Dim i As Double
        For i = 1 To Grid1.Rows - 1
            Am = Am + Val(Grid1.get_TextMatrix(i, 5))
            Qty = Qty + Val(Grid1.get_TextMatrix(i, 4))
        Next
        lbl_amount.Text = Format(Am, Currformat)
        lbl_qty.Text = Format(Qty, Currformat)
        Grand_Total()
    End Sub
    Private Sub Txt_Grid2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Grand_Total()
    End Sub
    Private Sub Txt_Grid2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    End Sub
    Private Sub txt_shipping_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            Cmd_Save.Focus()
        End If
    End Sub
    Private Sub cmb_Voucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_Voucher.KeyDown
        Call sendKeyss(e)
    End Sub
    Private Sub cmb_Voucher_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_Voucher.SelectedIndexChanged
    End Sub
    Private Sub Cmd_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_update.Click
        ' Nothing changes unless User_Rights(2) returns True. If it does, the GroupBox3 panel is
        ' shown, the other panels and the back button are hidden, and focus goes to cmd_orderno.
        If Not User_Rights(2) Then Exit Sub
        cmd_back.Visible = False
        GroupBox3.Visible = True
        GroupBox5.Visible = False
        GroupBox6.Visible = False
        GroupBox7.Visible = False
        cmd_orderno.Focus()
       
    End Sub
    ''' <summary>
    ''' The grand total is the credit sum read back from the lbl_amount text with Val and
    ''' reformatted with Currformat. It does not add or subtract the debit sum held in lbl_qty.
    ''' </summary>
    Private Sub Grand_Total()
        Dim Val1 As Double
        Val1 = Val(lbl_amount.Text)
        lbl_total.Text = Format(Val1, Currformat)
    End Sub
    
    ''' <summary>
    ''' Saves the voucher as one Bank_Master row plus one Bank_Details row for each grid row from 1
    ''' to Rows-2. All rows share the serial from lbl_serial, which is how Display_Records joins
    ''' them on S_no. The trailing blank grid row is skipped. Text fields go through QuoteHandler,
    ''' and numbers go through Val, so an empty label is stored as 0.
    ''' </summary>
    Private Sub SAVE_Details()
        Dim i As Integer
        OpenConnection()
        ' The date is written as a #MM/dd/yyyy# literal. The backslashes make the slashes literal,
        ' so the current culture's date separator cannot change the text. The totals are read from
        ' the labels, so Show_Qty_Amount and Grand_Total must have run before this.
        SQL = "Insert into Bank_Master(S_no,Voucher_no,Voucher_Type,Delivery_Date,Total_Qty,Total_Amount,Narration,GTotal,[Currency],Rate) values (" & Val(lbl_serial.Text) & ",'" & QuoteHandler(txt_voucher_no.Text) & "', '" & QuoteHandler(cmb_Voucher.Text) & "',#" & Format(dtp_Date.Value.Date, "MM\/dd\/yyyy") & "#," & Val(lbl_qty.Text) & "," & Val(lbl_amount.Text) & ",'" & QuoteHandler(txt_narration.Text) & "', " & Val(lbl_total.Text) & ",'" & QuoteHandler(cmb_currency.Text) & "'," & Conv_Rate & ")"
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.ExecuteNonQuery()

        For i = 1 To Grid1.Rows - 2
            SQL = "Insert into Bank_Details(S_no,Nature,Account_No,Account_Name,Debit,Credit,Narration) values (" & Val(lbl_serial.Text) & ", '" & QuoteHandler(Grid1.get_TextMatrix(i, 1)) & "', '" & QuoteHandler(Grid1.get_TextMatrix(i, 2)) & "','" & QuoteHandler(Grid1.get_TextMatrix(i, 3)) & "'," & Val(Grid1.get_TextMatrix(i, 4)) & "," & Val(Grid1.get_TextMatrix(i, 5)) & ",'" & QuoteHandler(Grid1.get_TextMatrix(i, 6)) & "')"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteNonQuery()
        Next
    End Sub

    ''' <summary>
    ''' Fills Grid3 with one row per voucher detail line, matching master and detail rows on S_no.
    ''' Filter picks the search: 1 is an exact voucher number, 2 is a delivery date between dtp1 and
    ''' DTP2 inclusive, and 3 is a master total between the two amount boxes inclusive. Any error
    ''' jumps to L0 and leaves the procedure without a message.
    ''' </summary>
    Private Sub Display_Records()
        On Error GoTo L0

        Dim i As Integer
        Grid3.Rows = 1
        i = 1

        Select Case Filter

            Case 1
                SQL = "select a.*,b.* from Bank_Master as a,Bank_Details as b where a.S_no =b.s_no and a.voucher_no = " & Val(Rpt_voucher.Text) & ""

            Case 2
                SQL = "Select A.*,B.* from Bank_Master as A,Bank_Details as B where A.S_No = b.S_No and A.Delivery_Date between #" & Format(dtp1.Value.Date, "MM\/dd\/yyyy") & "# and #" & Format(DTP2.Value.Date, "MM\/dd\/yyyy") & "#"

            Case 3
                SQL = "Select A.*,B.* from Bank_Master As A,Bank_Details as B where A.S_no = B.S_no and A.Total_amount >= " & Val(txt_amt_from.Text) & " and A.Total_amount <= " & Val(txt_amt_to.Text) & ""

        End Select

        Call OpenConnection()

        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader()
        Grid3.Rows = 1
        While Reader.Read()
            With Grid3

                ' The row counter i starts at 1 and grows with Rows, so row i is always the row
                ' just added.
                .Rows = .Rows + 1
                .set_TextMatrix(i, 0, i)
                .set_TextMatrix(i, 1, Reader("Voucher_No") & "")
                .set_TextMatrix(i, 2, Reader("Delivery_Date") & "")
                ' Each detail line holds only one amount. A nonzero debit is shown with " Dr.";
                ' otherwise the credit is shown with " Cr.". For example, Debit 250 appears as
                ' "250 Dr.".
                If Val(Reader("Debit") & "") <> 0 Then
                    .set_TextMatrix(i, 5, Reader("Debit") & "" & " Dr.")
                Else
                    .set_TextMatrix(i, 5, Reader("Credit") & "" & " Cr.")
                End If
                .set_TextMatrix(i, 3, Reader("Account_no") & "")
                .set_TextMatrix(i, 4, Reader("Account_name") & "")
                ' Column 6 stores the S_no that links this detail line to its master row.
                .set_TextMatrix(i, 6, Reader("S_no") & "")
                i = i + 1

            End With
        End While

        ' If Rows is still 1, no line matched. The message is shown, and the back button and Grid3
        ' are left as they were.
        If Grid3.Rows = 1 Then
            If Reader.Read() = False Then
                MsgBox("No Records Found.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                Exit Sub
            End If
        End If

        cmd_back.Visible = True
        Grid3.Visible = True
        Grid3.Focus()

L0:
    End Sub
    Private Sub txt_narration_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_narration.KeyDown
        ' Tab or Enter in the narration box moves focus straight to Cmd_Save.
        If e.KeyCode = Keys.Tab Or e.KeyCode = Keys.Enter Then Cmd_Save.Focus()
        Exit Sub
    End Sub
    Private Sub txt_narration_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_narration.TextChanged
    End Sub
    Private Sub dtp1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Call sendKeyss(e)
    End Sub
    Private Sub dtp1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp1.ValueChanged
    End Sub
    Private Sub DTP2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Call sendKeyss(e)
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
        Call sendKeyss(e)
    End Sub
    Private Sub TextBox1_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub DateTimePicker4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Call sendKeyss(e)
    End Sub
    Private Sub DateTimePicker4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub DateTimePicker3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Call sendKeyss(e)
    End Sub
    Private Sub DateTimePicker3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub TextBox2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Call sendKeyss(e)
    End Sub
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub DateTimePicker2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Call sendKeyss(e)
    End Sub
    Private Sub DateTimePicker2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub DateTimePicker1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Call sendKeyss(e)
    End Sub
    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub txt_amt_from_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Call sendKeyss(e)
    End Sub
    ''' <summary>
    ''' The amount-range boxes pass their keystrokes through Check_Numeric, like the grid amount
    ''' editor, before Display_Records reads them with Val for filter 3.
    ''' </summary>
    Private Sub txt_amt_from_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_amt_from.KeyPress
        Call Check_Numeric(txt_amt_from, e)
    End Sub
    Private Sub txt_amt_from_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub txt_amt_to_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Call sendKeyss(e)
    End Sub
    Private Sub txt_amt_to_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_amt_to.KeyPress
        Call Check_Numeric(txt_amt_to, e)
    End Sub
    Private Sub txt_amt_to_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_amt_to.TextChanged
    End Sub
End Class
