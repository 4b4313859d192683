' Runs the entry grid for a debit voucher and the search panel that lists saved vouchers. Typing
' in a Grid1 cell opens an editor over that cell: a combo for the nature, a search list for the
' account number or name, a numeric box for the debit or credit amount, or a text box for the
' narration. The Identifier field records which list was opened, and Show_Values_Data reads it to
' decide which column the picked item fills. Each commit sums the amount columns into the labels
' and then refreshes the total. SAVE_Details writes one master row and one detail row per filled
' grid row, both under the same serial. Display_Records joins those rows back together for the
' search grid.
Imports System.Data.Odbc
Imports System.Math
Imports Microsoft.VisualBasic.Compatibility
Imports VB = Microsoft.VisualBasic
Partial Public Class Frm_Debit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Escape is ignored. Enter moves to the next cell, except on the last row. Any other key opens
    ''' the editor for the current column and passes the typed character in as its first character.
    ''' </summary>
    Private Sub Grid1_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid1.KeyPressEvent
        If e.keyAscii = 27 Then
            Exit Sub
        ElseIf e.keyAscii = 13 Then
            ' The last row of Grid1 is the blank entry row, so Enter there stays put.
            If Grid1.Row = Grid1.Rows - 1 Then
            Else
                Call Move_Next_Panal(Grid1)
            End If
        Else
            ' Typing into the blank last row numbers it and appends a new blank row, so one empty
            ' row always trails the grid. For example, with Rows = 2 and Row = 1, cell (1,0)
            ' becomes 1 and Rows becomes 3.
            If Grid1.Row = Grid1.Rows - 1 Then Grid1.TextMatrix(Grid1.Row, 0) = Grid1.Row : Grid1.Rows = Grid1.Rows + 1
            Select Case Grid1.Col
                Case 1 'nature
                    cmb_nature.Visible = True
                    ' CellTop and CellLeft are in twips. The grid position is converted to twips,
                    ' the cell offset is added, and the sum is converted back to pixels so the
                    ' editor sits exactly over the cell.
                    cmb_nature.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Grid1.Top) + Grid1.CellTop)
                    cmb_nature.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grid1.Left) + Grid1.CellLeft)
                    cmb_nature.Width = VB6.TwipsToPixelsX(Grid1.CellWidth)
                    cmb_nature.Height = VB6.TwipsToPixelsY(Grid1.CellHeight)
                    cmb_nature.Focus()
                Case 2 'code
                    ' An account can only be picked after the nature in column 1 is set.
                    If Grid1.TextMatrix(Grid1.Row, 1) = "" Then Exit Sub
                    ' Identifier 1 marks the pick as an account number. Show_Values_Data then
                    ' writes it to column 2 and looks up the name for column 3.
                    Identifier = 1
                    Label9.Text = "Select Account Number"
                    Frm_list.Visible = True
                    ' For a Debit row the list holds accounts whose Under value is in the listed
                    ' set. For any other nature it holds the remaining accounts.
                    If Trim(Grid1.TextMatrix(Grid1.Row, 1)) = "Debit" Then
                        Call Adding_Items_To_List(Me, lst_item_code, "Account_Creation", "Account_No", "Where Under in ('27','28')")
                    Else
                        Call Adding_Items_To_List(Me, lst_item_code, "Account_Creation", "Account_No", "where Under not in ('27','28')")
                    End If
                    Try
                        ' An empty list hides the popup and stops. The Catch shows the same
                        ' message if filling the search box raises an error.
                        If lst_item_code.Items.Count = 0 Then
                            Frm_list.Visible = False
                            MsgBox("No Cash or Bank account exist.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                            Exit Sub
                        End If
                        ' Setting this text fires txt_search_TextChanged, which runs Find_Record,
                        ' so the key that opened the list starts the search.
                        txt_search.Text = Chr(e.keyAscii)
                    Catch
                        MsgBox("No Cash or Bank account exist.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                        Exit Sub
                    End Try
                    txt_search.SelectionStart = Len(txt_search.Text)
                    txt_search.Focus()
                Case 3 'description
                    If Grid1.TextMatrix(Grid1.Row, 1) = "" Then Exit Sub
                    ' Identifier 9 marks the pick as an account name. Column 3 gets the name, and
                    ' the number is looked up for column 2.
                    Identifier = 9
                    Label9.Text = "Select Account Name"
                    Frm_list.Visible = True
                    If Grid1.TextMatrix(Grid1.Row, 1) = "Debit" Then
                        Call Adding_Items_To_List(Me, lst_item_code, "Account_Creation", "Account_Name", "Where Under in ('27','28')")
                    Else
                        Call Adding_Items_To_List(Me, lst_item_code, "Account_Creation", "Account_Name", "where Under not in ('27','28')")
                    End If
                    txt_search.Text = Chr(e.keyAscii)
                    txt_search.SelectionStart = Len(txt_search.Text)
                    txt_search.Focus()
                ' Column 4 holds the debit amount and column 5 the credit amount. Only the column
                ' that matches the row's nature can be edited: a Credit row refuses column 4 and a
                ' Debit row refuses column 5.
                Case 4, 5
                    If Grid1.TextMatrix(Grid1.Row, 1) = "" Then Exit Sub
                    If Grid1.TextMatrix(Grid1.Row, 1) = "Credit" And Grid1.Col = 4 Then Exit Sub
                    If Grid1.TextMatrix(Grid1.Row, 1) = "Debit" And Grid1.Col = 5 Then Exit Sub
                    txt_grid.Visible = True
                    ' A digit key is kept as the first character of the editor; any other key
                    ' opens it empty. Pressing 7 starts it with "7", while pressing a starts it
                    ' blank.
                    txt_grid.Text = IIf(IsNumeric(Chr(e.keyAscii)), Chr(e.keyAscii), "")
                    txt_grid.SelectionStart = Len(txt_grid.Text)
                    txt_grid.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Grid1.Top) + Grid1.CellTop)
                    txt_grid.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grid1.Left) + Grid1.CellLeft)
                    txt_grid.Width = VB6.TwipsToPixelsX(Grid1.CellWidth)
                    txt_grid.Height = VB6.TwipsToPixelsY(Grid1.CellHeight)
                    txt_grid.Focus()
                Case 6 'narration
                    If Grid1.TextMatrix(Grid1.Row, 1) = "" Then Exit Sub
                    Txt_Grid_text.Visible = True
                    ' A backspace (key code 8) starts the narration as 0. Any other key becomes
                    ' the first character.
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
    ''' <summary>
    ''' Up and Down move focus into the list so it can be browsed with the arrows. Enter refreshes
    ''' the totals and commits the highlighted item.
    ''' </summary>
    Private Sub txt_search_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_search.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then lst_item_code.Focus()
        If e.KeyCode = Keys.Enter Then
            Call Show_Qty_Amount()
            Call Show_Values_Data()
        End If
    End Sub

    ''' <summary>
    ''' Each edit of the search text reruns Find_Record against the list, reporting through
    ''' lbl_error.
    ''' </summary>
    Private Sub txt_search_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_search.TextChanged
        Call Find_Record(Me, txt_search, lst_item_code, lbl_error)
    End Sub
    Private Sub lst_item_code_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lst_item_code.DoubleClick
        Call Show_Values_Data()
    End Sub
    ''' <summary>
    ''' Writes the list's current text into the current row and fills the matching field from the
    ''' first matching Account_Creation row. If no row matches, that partner cell keeps its old
    ''' value. It then hides the popup, recomputes the totals and moves to the next cell. For an
    ''' Identifier other than 1 or 9, only the grand total is refreshed.
    ''' </summary>
    Private Sub Show_Values_Data()
        Dim SearchData As String
        If Identifier = 1 Then
            Grid1.TextMatrix(Grid1.Row, 2) = lst_item_code.Text
            SearchData = lst_item_code.Text
            Call OpenConnection()
            SQL = "Select * from Account_Creation where Account_No ='" & QuoteHandler(SearchData) & "'"
            Cmd = New OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            ' Appending "" turns a database null into an empty string before it goes into the
            ' cell.
            If Reader.Read Then Grid1.TextMatrix(Grid1.Row, 3) = Reader("Account_Name") & ""
            Reader.Close()
            Frm_list.Visible = False
            Call Qty_multi_Rate()
            Call Show_Qty_Amount()
            Call Grand_Total()
            Grid1.Focus()
            Call Move_Next_Panal(Grid1)
        ElseIf Identifier = 9 Then
            Grid1.TextMatrix(Grid1.Row, 3) = lst_item_code.Text
            SearchData = lst_item_code.Text
            Call OpenConnection()
            SQL = "Select * from Account_Creation where Account_Name ='" & QuoteHandler(SearchData) & "'"
            Cmd = New OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            If Reader.Read Then Grid1.TextMatrix(Grid1.Row, 2) = Reader("Account_No") & ""
            Reader.Close()
            Frm_list.Visible = False
            Call Qty_multi_Rate()
            Call Show_Qty_Amount()
            Call Grand_Total()
            Grid1.Focus()
            Call Move_Next_Panal(Grid1)
        End If
        Call Grand_Total()
    End Sub
    Private Sub lst_item_code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lst_item_code.KeyDown
        If e.KeyCode = Keys.Enter Then Call Show_Values_Data()
    End Sub
    ''' <summary>
    ''' Enter commits the amount. It first clears the opposite amount column so a row never carries
    ''' both a debit and a credit. It then formats the value, recomputes the totals, hides the
    ''' editor and moves on.
    ''' </summary>
    Private Sub txt_grid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_grid.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Grid1.Col = 4 Then
                Grid1.TextMatrix(Grid1.Row, 5) = ""
            Else
                Grid1.TextMatrix(Grid1.Row, 4) = ""
            End If
            ' Val reads the leading number, so "12.5" gives 12.5 and an empty box gives 0, which
            ' Currformat then formats.
            Grid1.TextMatrix(Grid1.Row, Grid1.Col) = Format(Val(txt_grid.Text), Currformat)
            Call Qty_multi_Rate()
            Call Show_Qty_Amount()
            txt_grid.Visible = False
            Call Grand_Total()
            Grid1.Focus()
            Call Move_Next_Panal(Grid1)
        End If
    End Sub
    Private Sub txt_grid_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_grid.KeyPress
        Check_Numeric(txt_grid, e)
    End Sub
    ''' <summary>
    ''' Leaving the editor commits the value the same way Enter does, but does not move to the next
    ''' cell. Because of On Error Resume Next, a failing step is skipped and the remaining steps
    ''' still run.
    ''' </summary>
    Private Sub txt_grid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_grid.LostFocus
        On Error Resume Next
        If Grid1.Col = 4 Then
            Grid1.TextMatrix(Grid1.Row, 5) = ""
        Else
            Grid1.TextMatrix(Grid1.Row, 4) = ""
        End If
        Grid1.TextMatrix(Grid1.Row, Grid1.Col) = Format(Val(txt_grid.Text), Currformat)
        Call Qty_multi_Rate()
        Call Show_Qty_Amount()
        txt_grid.Visible = False
        Call Grand_Total()
        txt_grid.Visible = False
    End Sub

    ''' <summary>
    ''' The trailing blank row cannot be removed. After a removal, rows 1 to Rows-2 are renumbered,
    ''' the totals are recomputed, and the selection returns to the blank row.
    ''' </summary>
    Private Sub cmd_remove_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_remove.Click
        Dim Iteratos As Integer
        If Grid1.Row = Grid1.Rows - 1 Then Exit Sub
        Grid1.RemoveItem(Grid1.Row)
        For Iteratos = 1 To Grid1.Rows - 2
            Grid1.TextMatrix(Iteratos, 0) = Iteratos
        Next
        Call Show_Qty_Amount()
        Grid1.Row = Grid1.Rows - 1
        Grid1.Focus()
    End Sub
    ''' <summary>
    ''' Grows the grid by one row and renumbers rows 1 to Rows-2. The former blank row gets a number
    ''' and the new last row stays blank. For example, Rows goes from 3 to 4 and rows 1 and 2 are
    ''' numbered.
    ''' </summary>
    Private Sub cmd_insert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_insert.Click
        Dim Iteratos As Integer
        Grid1.Rows = Grid1.Rows + 1
        For Iteratos = 1 To Grid1.Rows - 2
            Grid1.TextMatrix(Iteratos, 0) = Iteratos
        Next
    End Sub
    Private Sub Qty_multi_Rate()
    End Sub
    ''' <summary>
    ''' Sums every row from 1 to Rows-1; the blank last row adds 0. Column 5 (credit) goes to
    ''' lbl_amount and column 4 (debit) goes to lbl_qty. For example, debits of 100 and 50 with one
    ''' credit of 150 give 150 in both labels.
    ''' </summary>
    Private Sub Show_Qty_Amount()
        Dim Qty As Double, Amount As Double, Iteratos As Double
        For Iteratos = 1 To Grid1.Rows - 1
            Amount = Amount + Val(Grid1.TextMatrix(Iteratos, 5))
            Qty = Qty + Val(Grid1.TextMatrix(Iteratos, 4))
        Next
        lbl_amount.Text = Format(Amount, Currformat)
        lbl_qty.Text = Format(Qty, Currformat)
        Call Grand_Total()
    End Sub
    Private Sub Txt_Grid2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Call Grand_Total()
    End Sub
    Private Sub Txt_Grid2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    End Sub
    Private Sub txt_shipping_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then Cmd_Save.Focus()
    End Sub
    Private Sub cmb_Voucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_Voucher.KeyDown
        Call SendKeyss(e)
    End Sub
    ''' <summary>
    ''' Reads the numbering mode of the selected voucher type. Any mode other than Manual clears the
    ''' voucher number box, and so does a voucher name with no match, because Numbers stays "". A
    ''' Manual mode keeps whatever was typed.
    ''' </summary>
    Private Sub cmb_Voucher_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_Voucher.SelectedIndexChanged

        Dim Numbers As String
        Call OpenConnection()
        SQL = "Select * From Voucher_Creation where Voucher_Name='" & QuoteHandler(Trim(cmb_Voucher.Text)) & "'"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Numbers = ""
        If Reader.Read Then Numbers = Reader("Voucher_Numbering") & ""
        Reader.Close()
        If Numbers = "Manual" Then
        Else
            txt_voucher_no.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Returns without any change when User_Rights(2) is False. Otherwise it hides the back button,
    ''' shows GroupBox3, hides GroupBox5, 6 and 7, and focuses cmd_orderno.
    ''' </summary>
    Private Sub Cmd_update_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_update.Click
        If User_Rights(2) = False Then Exit Sub
        cmd_back.Visible = False
        GroupBox3.Visible = True
        GroupBox5.Visible = False
        GroupBox6.Visible = False
        GroupBox7.Visible = False
        cmd_orderno.Focus()
    End Sub
    ''' <summary>
    ''' The grand total is the amount label's value read back with Val and reformatted.
    ''' </summary>
    Private Sub Grand_Total()
        Dim Net As Double, TotalNet As Double
        Net = Val(lbl_amount.Text)
        lbl_total.Text = Format(Net, Currformat)
    End Sub
    ''' <summary>
    ''' Writes the master row keyed by lbl_serial, then one detail row per grid line under the same
    ''' S_no. Display_Records joins the two tables on that key.
    ''' </summary>
    Private Sub SAVE_Details()
        Dim Iteratos As Integer
        Call OpenConnection()
        ' The escaped slashes in the format string keep a literal slash whatever the culture's
        ' date separator is, so the date is always written as month/day/year.
        SQL = "Insert into Debit_Master(S_no,Voucher_no,Voucher_Type,Delivery_Date,Total_Qty,Total_Amount,Narration,GTotal,[Currency],Rate) values (" & Val(lbl_serial.Text) & "," & Val(txt_voucher_no.Text) & ", '" & QuoteHandler(cmb_Voucher.Text) & "','" & Format(dtp_Date.Value.Date, "MM\/dd\/yyyy") & "'," & Val(lbl_qty.Text) & "," & Val(lbl_amount.Text) & ",'" & QuoteHandler(txt_narration.Text) & "', " & Val(lbl_total.Text) & ",'" & QuoteHandler(cmb_currency.Text) & "'," & Conv_Rate & ")"
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.ExecuteNonQuery()

        ' The loop stops at Rows-2, which leaves out the trailing blank entry row.
        For Iteratos = 1 To Grid1.Rows - 2
            SQL = "Insert into Debit_Details(S_no,Nature,Account_No,Account_Name,Debit,Credit,Narration) values (" & Val(lbl_serial.Text) & ", '" & QuoteHandler(Grid1.TextMatrix(Iteratos, 1)) & "', '" & QuoteHandler(Grid1.TextMatrix(Iteratos, 2)) & "','" & QuoteHandler(Grid1.TextMatrix(Iteratos, 3)) & "'," & Val(Grid1.TextMatrix(Iteratos, 4)) & "," & Val(Grid1.TextMatrix(Iteratos, 5)) & ",'" & QuoteHandler(Grid1.TextMatrix(Iteratos, 6)) & "')"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteNonQuery()

        Next
    End Sub
    ''' <summary>
    ''' Filter picks the search: 1 matches the voucher number, 2 an inclusive date range, and 3 an
    ''' inclusive Total_Amount range. The join returns one row per detail line, so a voucher with
    ''' three lines fills three grid rows. Any error jumps to L0 and leaves quietly.
    ''' </summary>
    Private Sub Display_Records()
        On Error GoTo L0
        Dim Ctr As Integer
        Grid3.Rows = 1
        Ctr = 1
        Select Case Filter
            Case 1
                ' Val turns a non-numeric voucher entry into 0.
                SQL = "select a.*,b.* from Debit_Master as a,Debit_Details as b where a.S_no =b.s_no and a.voucher_no = " & Val(Rpt_voucher.Text) & ""
            Case 2
                ' Dates are wrapped in # delimiters as month/day/year literals. BETWEEN includes
                ' both end dates.
                SQL = "Select A.*,B.* from Debit_Master as A,Debit_Details as B where A.S_No = b.S_No and A.Delivery_Date between #" & Format(dtp1.Value.Date, "MM\/dd\/yyyy") & "# and #" & Format(DTP2.Value.Date, "MM\/dd\/yyyy") & "#"
            Case 3
                SQL = "Select A.*,B.* from Debit_Master As A,Debit_Details as B where A.S_no = B.S_no and A.Total_amount >= " & Val(txt_amt_from.Text) & " and A.Total_amount <= " & Val(txt_amt_to.Text) & ""
        End Select
        Call OpenConnection()
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Grid3.Rows = 1
        ' Ctr is always the newest row: each record grows the grid by one and fills row Ctr.
        While Reader.Read
            With Grid3
                .Rows = .Rows + 1
                .TextMatrix(Ctr, 0) = Ctr
                .TextMatrix(Ctr, 1) = Reader("Voucher_No") & ""
                .TextMatrix(Ctr, 2) = Reader("Delivery_Date") & ""
                ' A nonzero debit is shown with " Dr."; otherwise the credit is shown with " Cr.".
                ' A row with both amounts at 0 therefore shows "0 Cr."
                If Val(Reader("Debit") & "") <> 0 Then
                    .TextMatrix(Ctr, 5) = Reader("Debit") & "" & " Dr."
                Else
                    .TextMatrix(Ctr, 5) = Reader("Credit") & "" & " Cr."
                End If
                .TextMatrix(Ctr, 3) = Reader("Account_no") & ""
                .TextMatrix(Ctr, 4) = Reader("Account_name") & ""
                .TextMatrix(Ctr, 6) = Reader("S_no") & ""
                Ctr = Ctr + 1
            End With
        End While
        ' When no rows came back, a message is shown and the method returns before the result grid
        ' and back button are made visible.
        If Grid3.Rows = 1 Then
            If Reader.Read = False Then
                MsgBox("No Records Found.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                Exit Sub
            End If
        End If
        cmd_back.Visible = True
        Grid3.Visible = True
        Grid3.Focus()
        Exit Sub
L0:
    End Sub
    ''' <summary>
    ''' Tab or Enter moves focus straight to the save button.
    ''' </summary>
    Private Sub txt_narration_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_narration.KeyDown
        If e.KeyCode = Keys.Tab Or e.KeyCode = Keys.Enter Then
            Cmd_Save.Focus()
        Else
        End If
    End Sub
    Private Sub txt_narration_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_narration.TextChanged
    End Sub
    Private Sub dtp1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Call SendKeyss(e)
    End Sub
    Private Sub dtp1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtp1.ValueChanged
    End Sub
    Private Sub DTP2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Call SendKeyss(e)
    End Sub
    Private Sub DTP2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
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
    ''' These button handlers switch which of GroupBox4 to GroupBox7 is visible and focus the first
    ''' control of the panel that is now shown.
    ''' </summary>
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
        Call SendKeyss(e)
    End Sub
    Private Sub TextBox1_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub DateTimePicker4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Call SendKeyss(e)
    End Sub
    Private Sub DateTimePicker4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub DateTimePicker3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Call SendKeyss(e)
    End Sub
    Private Sub DateTimePicker3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub TextBox2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Call SendKeyss(e)
    End Sub
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub DateTimePicker2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Call SendKeyss(e)
    End Sub
    Private Sub DateTimePicker2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub DateTimePicker1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Call SendKeyss(e)
    End Sub
    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub txt_amt_from_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Call SendKeyss(e)
    End Sub
    ''' <summary>
    ''' Passes each key to Check_Numeric so the lower amount bound gets the same checking as the
    ''' grid's amount editor.
    ''' </summary>
    Private Sub txt_amt_from_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_amt_from.KeyPress
        Call Check_Numeric(txt_amt_from, e)
    End Sub
    Private Sub txt_amt_from_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub txt_amt_to_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Call SendKeyss(e)
    End Sub

End Class
