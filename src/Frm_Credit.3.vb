' Manages a voucher entry grid and a search grid. In Grid1 each row has a Debit or Credit nature,
' an account picked from a searchable list, one amount and a narration. Key presses in Grid1 open
' an editor over the current cell: a combo, the list panel, an amount box or a text box. Each
' editor writes back into Grid1 and calls Show_Qty_Amount and Grand_Total, so lbl_qty, lbl_amount
' and lbl_total stay in step with the grid. Rows are saved to Credit_Master and Credit_Details
' through ODBC, and saved vouchers can be searched into Grid3. The Identifier field tells
' Show_Values_Data whether the list holds account numbers or names, and SQL, Cmd, Reader and Conn
' are shared query state that each query overwrites.
Imports System.Data.Odbc
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Frm_Credit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Grid1.Col - 1 selects the editor. Column 1 (nature) is case 0, columns 2 and 3 (account
    ''' number and name) are cases 1 and 2, columns 4 and 5 (debit and credit amounts) share cases 3
    ''' and 4, and column 6 (narration) is case 5. The typed key is carried into the editor so the
    ''' first character is not lost.
    ''' </summary>
    Private Sub Grid1_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid1.KeyPressEvent

        ' Esc (27) never opens an editor.
        If e.keyAscii = 27 Then
            Exit Sub
        End If
        ' Enter moves to the next cell, except on the trailing entry row, where it does nothing.
        If e.keyAscii = Keys.Enter Then
            If Grid1.Row = Grid1.Rows - 1 Then
            Else
                Move_Next_Panal(Grid1)
            End If
            Exit Sub
        End If
        ' Typing on the trailing blank row numbers it and appends a new blank row, which keeps an
        ' empty row at the bottom. For example, with Rows = 3, typing on row 2 labels it 2 and
        ' makes Rows = 4.
        If Grid1.Row = Grid1.Rows - 1 Then
            Grid1.TextMatrix(Grid1.Row, 0) = Grid1.Row
            Grid1.Rows = Grid1.Rows + 1
        End If
        Select Case Grid1.Col - 1
            Case 0
                cmb_nature.Visible = True
                ' CellTop, CellLeft, CellWidth and CellHeight are in twips while Grid1.Top and
                ' Left are in pixels. The grid position is therefore converted to twips, the cell
                ' offset is added, and the sum is converted back to pixels so the combo sits
                ' exactly over the cell.
                cmb_nature.Top = TwipsToPixelsY(PixelsToTwipsY(Grid1.Top) + Grid1.CellTop)
                cmb_nature.Left = TwipsToPixelsX(PixelsToTwipsX(Grid1.Left) + Grid1.CellLeft)
                cmb_nature.Width = TwipsToPixelsX(Grid1.CellWidth)
                cmb_nature.Height = TwipsToPixelsY(Grid1.CellHeight)
                cmb_nature.Focus()
            Case 1
                ' An account can be chosen only after the row's nature is set.
                If Grid1.TextMatrix(Grid1.Row, 1) = "" Then Exit Sub
                ' Identifier 1 tells Show_Values_Data that the list holds account numbers.
                Identifier = 1
                Label9.Text = "Select Account Number"
                Frm_list.Visible = True
                'Open list box and Add cash and bank account in it.
                If Trim(Grid1.TextMatrix(Grid1.Row, 1)) = "Debit" Then
                    ' Debit rows list accounts whose Under is neither '27' nor '28'; Credit rows
                    ' list only accounts with Under '27' or '28'.
                    Call Adding_Items_To_List(Me, lst_item_code, "Account_Creation", "Account_No", "Where Under not in ('27','28')")
                Else
                    Call Adding_Items_To_List(Me, lst_item_code, "Account_Creation", "Account_No", "Where Under in ('27','28')")
                End If
                Try
                    If lst_item_code.Items.Count = 0 Then
                        Exit Sub
                    End If
                    ' Seeding the search box with the typed character starts the search at once
                    ' through txt_search_TextChanged. Putting the caret at the end lets further
                    ' typing append.
                    txt_search.Text = Chr(e.keyAscii)
                Catch
                    MsgBox("No Cash or Bank account exist.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                    Exit Sub
                End Try
                txt_search.SelectionStart = Len(txt_search.Text)
                txt_search.Focus()
            Case 2
                If Grid1.TextMatrix(Grid1.Row, 1) = "" Then Exit Sub
                ' Identifier 9 means the list holds account names, so Show_Values_Data fills the
                ' number from the chosen name; the list uses the same Debit/Credit filter as
                ' above.
                Identifier = 9
                Label9.Text = "Select Account Name"
                Frm_list.Visible = True
                If Grid1.TextMatrix(Grid1.Row, 1) = "Debit" Then
                    Call Adding_Items_To_List(Me, lst_item_code, "Account_Creation", "Account_Name", "Where Under not in ('27','28')")
                Else
                    Call Adding_Items_To_List(Me, lst_item_code, "Account_Creation", "Account_Name", "Where Under in ('27','28')")
                End If
                txt_search.Text = Chr(e.keyAscii)
                txt_search.SelectionStart = Len(txt_search.Text)
                txt_search.Focus()
            Case 3, 4
                If Grid1.TextMatrix(Grid1.Row, 1) = "" Then Exit Sub
                ' A Credit row may take an amount only in column 5 and a Debit row only in column
                ' 4.
                If (Grid1.TextMatrix(Grid1.Row, 1) = "Credit" And Grid1.Col = 4) Then Exit Sub
                If (Grid1.TextMatrix(Grid1.Row, 1) = "Debit" And Grid1.Col = 5) Then Exit Sub

                txt_grid.Visible = True
                ' Only a digit is carried into the amount box; any other key opens it empty.
                txt_grid.Text = IIf(IsNumeric(Chr(e.keyAscii)), Chr(e.keyAscii), "")
                txt_grid.SelectionStart = Len(txt_grid.Text)
                txt_grid.Top = TwipsToPixelsY(PixelsToTwipsY(Grid1.Top) + Grid1.CellTop)
                txt_grid.Left = TwipsToPixelsX(PixelsToTwipsX(Grid1.Left) + Grid1.CellLeft)
                txt_grid.Width = TwipsToPixelsX(Grid1.CellWidth)
                txt_grid.Height = TwipsToPixelsY(Grid1.CellHeight)
                txt_grid.Focus()
            Case 5
                If Grid1.TextMatrix(Grid1.Row, 1) = "" Then Exit Sub
                Txt_Grid_text.Visible = True
                ' Backspace (8) opens the narration box holding "0"; any other key seeds its own
                ' character.
                Txt_Grid_text.Text = IIf(e.keyAscii = 8, 0, Chr(e.keyAscii))
                Txt_Grid_text.SelectionStart = Len(Txt_Grid_text.Text)
                Txt_Grid_text.Top = TwipsToPixelsY(PixelsToTwipsY(Grid1.Top) + Grid1.CellTop)
                Txt_Grid_text.Left = TwipsToPixelsX(PixelsToTwipsX(Grid1.Left) + Grid1.CellLeft)
                Txt_Grid_text.Width = TwipsToPixelsX(Grid1.CellWidth)
                Txt_Grid_text.Height = TwipsToPixelsY(Grid1.CellHeight)
                Txt_Grid_text.Focus()

        End Select

    End Sub
    Private Sub txt_search_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_search.KeyDown
        ' Up or Down moves focus into the list so an item can be picked with the arrows.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then lst_item_code.Focus()
        ' Enter commits the selected list item, the same as Enter or a double click in the list.
        If e.KeyCode = Keys.Enter Then
            Show_Qty_Amount()
            Call Show_Values_Data()
        End If
    End Sub
    Private Sub txt_search_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_search.TextChanged
        ' An emptied box runs no search, so the list keeps its last selection.
        If txt_search.Text = "" Then Exit Sub
        Find_Record(Me, txt_search, lst_item_code, lbl_error)
    End Sub
    Private Sub lst_item_code_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lst_item_code.DoubleClick
        Call Show_Values_Data()
    End Sub
    ''' <summary>
    ''' Writes the chosen list value into one account column and reads Account_Creation to fill the
    ''' other column. It then hides the list panel, refreshes the totals and moves to the next cell.
    ''' For example, with Identifier 1 and "1001" selected, column 2 gets "1001" and column 3 gets
    ''' that account's name; if no row matches, column 3 is left as it was. With any other
    ''' Identifier only the final Grand_Total runs.
    ''' </summary>
    Private Sub Show_Values_Data()
        If Identifier = 1 Then
            Grid1.TextMatrix(Grid1.Row, 2) = lst_item_code.Text
            Dim acc_no As String = lst_item_code.Text
            OpenConnection()
            SQL = "Select * from Account_Creation where Account_No = ?"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            ' ODBC binds ? markers by position, so the parameter name is only a label.
            Cmd.Parameters.AddWithValue("@Account_No", acc_no)
            Reader = Cmd.ExecuteReader
            If Reader.Read() Then Grid1.TextMatrix(Grid1.Row, 3) = Reader("Account_Name") & ""
            Frm_list.Visible = False
            Qty_multi_Rate()
            Show_Qty_Amount()
            Grand_Total()
            Grid1.Focus()
            Move_Next_Panal(Grid1)
        ElseIf Identifier = 9 Then
            Grid1.TextMatrix(Grid1.Row, 3) = lst_item_code.Text
            Dim item As String = lst_item_code.Text
            OpenConnection()
            SQL = "Select * from Account_Creation where Account_Name = ?"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("@Account_Name", item)
            Reader = Cmd.ExecuteReader
            If Reader.Read() Then Grid1.TextMatrix(Grid1.Row, 2) = Reader("Account_No") & ""
            Frm_list.Visible = False
            Qty_multi_Rate()
            Show_Qty_Amount()
            Grand_Total()
            Grid1.Focus()
            Move_Next_Panal(Grid1)
        End If

        Grand_Total()
    End Sub
    Private Sub lst_item_code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lst_item_code.KeyDown
        If e.KeyCode = Keys.Enter Then
            Show_Values_Data()

        End If
    End Sub
    Private Sub txt_grid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_grid.KeyDown
        ' Only Enter commits; other keys just type into the box.
        If e.KeyCode <> Keys.Enter Then Exit Sub
        ' A row holds one amount: entering a debit in column 4 clears the credit in column 5, and
        ' the reverse.
        If Grid1.Col = 4 Then
            Grid1.TextMatrix(Grid1.Row, 5) = ""
        Else
            Grid1.TextMatrix(Grid1.Row, 4) = ""
        End If
        ' Val gives 0 for text that is not numeric, so "250" is stored as 250 formatted with
        ' Currformat and an empty box stores 0.
        Grid1.TextMatrix(Grid1.Row, Grid1.Col) = Format(Val(txt_grid.Text), Currformat)
        Qty_multi_Rate()
        Show_Qty_Amount()
        txt_grid.Visible = False
        Grand_Total()
        Grid1.Focus()
        Move_Next_Panal(Grid1)
    End Sub
    Private Sub txt_grid_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_grid.KeyPress
        Check_Numeric(txt_grid, e)
    End Sub
    ''' <summary>
    ''' Leaving the box commits the amount the same way Enter does, so clicking away keeps the
    ''' value, but focus is not moved here. On Error Resume Next carries on past any failing step.
    ''' </summary>
    Private Sub txt_grid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_grid.LostFocus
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
    Private Sub cmd_remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_remove.Click
        ' The trailing entry row cannot be removed.
        If Grid1.Row = Grid1.Rows - 1 Then Exit Sub
        Grid1.RemoveItem(Grid1.Row)
        ' Renumbers column 0 after the removal; the trailing blank row stays unnumbered.
        For I As Integer = 1 To Grid1.Rows - 2
            Grid1.TextMatrix(I, 0) = I
        Next
        Call Show_Qty_Amount()
        Grid1.Row = Grid1.Rows - 1
        Grid1.Focus()
    End Sub
    Private Sub cmd_insert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_insert.Click
        ' The new row is appended at the bottom. Renumbering then labels the former blank row, so
        ' the new last row becomes the blank entry row.
        Grid1.Rows = Grid1.Rows + 1
        For I As Integer = 1 To Grid1.Rows - 2
            Grid1.TextMatrix(I, 0) = I
        Next
    End Sub
    Private Sub Qty_multi_Rate()

    End Sub
    ''' <summary>
    ''' Sums column 5 (credit) into Tot_Qty and column 4 (debit) into Tot_Amount over all rows; the
    ''' blank row adds 0. Tot_Qty goes to lbl_amount and Tot_Amount to lbl_qty. With a debit of 100
    ''' and a credit of 40, lbl_qty shows 100, lbl_amount shows 40, and Grand_Total copies 40 into
    ''' lbl_total.
    ''' </summary>
    Private Sub Show_Qty_Amount()
        Dim Tot_Qty, Tot_Amount As Double
        For I As Double = 1 To Grid1.Rows - 1
            Tot_Qty += Val(Grid1.TextMatrix(I, 5))
            Tot_Amount += Val(Grid1.TextMatrix(I, 4))
        Next
        lbl_amount.Text = Format(Tot_Qty, Currformat)
        lbl_qty.Text = Format(Tot_Amount, Currformat)
        Grand_Total()
    End Sub
    Private Sub Txt_Grid2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Grand_Total()
    End Sub
    Private Sub Txt_Grid2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    End Sub
    Private Sub txt_shipping_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            ' Enter moves straight to the Save button.
            Cmd_Save.Focus()
        End If
    End Sub
    Private Sub cmb_Voucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_Voucher.KeyDown
        sendKeyss(e)
    End Sub
    ''' <summary>
    ''' Reads the chosen voucher type's numbering mode. For "Manual" the typed voucher number is
    ''' kept; for any other mode, or an unknown type, the box is cleared.
    ''' </summary>
    Private Sub cmb_Voucher_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_Voucher.SelectedIndexChanged
        Call OpenConnection()
        SQL = "Select * From Voucher_Creation where Voucher_Name = ?"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Cmd.Parameters.AddWithValue("@Voucher_Name", Trim(cmb_Voucher.Text))
        Reader = Cmd.ExecuteReader
        Dim Voucher_Numbering As String = ""
        If Reader.Read() Then Voucher_Numbering = Reader("Voucher_Numbering") & ""
        If Voucher_Numbering = "Manual" Then Exit Sub
        txt_voucher_no.Text = ""
    End Sub
    Private Sub Cmd_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_update.Click
        ' Needs the right at index 2 of User_Rights. It then shows GroupBox3 and hides the other
        ' panels and the back button.
        If User_Rights(2) = False Then Exit Sub
        cmd_back.Visible = False
        GroupBox3.Visible = True
        GroupBox5.Visible = False
        GroupBox6.Visible = False
        GroupBox7.Visible = False
        cmd_orderno.Focus()
    End Sub
    ''' <summary>
    ''' lbl_total mirrors lbl_amount: Val parses the label text and the result is reformatted with
    ''' Currformat.
    ''' </summary>
    Private Sub Grand_Total()
        Dim Tot_Amount As Double = Val(lbl_amount.Text)
        lbl_total.Text = Format(Tot_Amount, Currformat)
    End Sub
    ''' <summary>
    ''' Writes the voucher header to Credit_Master keyed by lbl_serial. It then writes one
    ''' Credit_Details row under the same S_no for each grid row from 1 to Rows - 2, which leaves
    ''' out the blank entry row. Numbers enter the SQL text through Val, so non-numeric text becomes
    ''' 0; text fields go through ? parameters.
    ''' </summary>
    Private Sub SAVE_Details()
        Call OpenConnection()
        ' The escaped slashes in "MM\/dd\/yyyy" give literal slashes whatever the culture's date
        ' separator. Total_Qty takes lbl_qty (the debit sum), Total_Amount takes lbl_amount (the
        ' credit sum) and GTotal takes lbl_total.
        SQL = "Insert into Credit_Master(S_no,Voucher_no,Voucher_Type,Delivery_Date,Total_Qty,Total_Amount,Narration,GTotal,[Currency],Rate) values (" & Val(lbl_serial.Text) & "," & Val(txt_voucher_no.Text) & ",?,'" & Format(dtp_Date.Value.Date, "MM\/dd\/yyyy") & "'," & Val(lbl_qty.Text) & "," & Val(lbl_amount.Text) & ",?, " & Val(lbl_total.Text) & ",?," & Conv_Rate & ")"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        ' Parameters must be added in the order of their ? markers: voucher type, narration,
        ' currency.
        Cmd.Parameters.AddWithValue("@Voucher_Type", cmb_Voucher.Text)
        Cmd.Parameters.AddWithValue("@Narration", txt_narration.Text)
        Cmd.Parameters.AddWithValue("@Currency", cmb_currency.Text)
        Cmd.ExecuteNonQuery()

        For I As Integer = 1 To Grid1.Rows - 2
            SQL = "Insert into Credit_Details(S_no,Nature,Account_No,Account_Name,Debit,Credit,Narration) values (" & Val(lbl_serial.Text) & ", ?, ?, ?," & Val(Grid1.TextMatrix(I, 4)) & "," & Val(Grid1.TextMatrix(I, 5)) & ",?)"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            ' Parameter order follows the ? markers: nature, account number, account name, then
            ' the narration from column 6.
            Cmd.Parameters.AddWithValue("@Nature", Grid1.TextMatrix(I, 1))
            Cmd.Parameters.AddWithValue("@Account_No", Grid1.TextMatrix(I, 2))
            Cmd.Parameters.AddWithValue("@Account_Name", Grid1.TextMatrix(I, 3))
            Cmd.Parameters.AddWithValue("@Narration", Grid1.TextMatrix(I, 6))
            Cmd.ExecuteNonQuery()
        Next
    End Sub
    ''' <summary>
    ''' Fills Grid3 with saved voucher lines matching Filter: 1 by voucher number, 2 by
    ''' Delivery_Date range, 3 by Total_amount range. The join pairs each Credit_Master row with its
    ''' Credit_Details rows, so a voucher with three lines shows as three grid rows.
    ''' </summary>
    Private Sub Display_Records()
        ' Any error jumps to L0, which clears the grid and shows the error.
        On Error GoTo L0
        Grid3.Rows = 1
        Dim I As Integer = 1
        Select Case Filter
            Case 1
                SQL = "select a.*,b.* from Credit_Master as a,Credit_Details as b where a.S_no =b.s_no and a.voucher_no = " & Val(Rpt_voucher.Text) & ""
            Case 2
                ' Dates are written as #month/day/year# literals.
                SQL = "Select A.*,B.* from Credit_Master as A,Credit_Details as B where A.S_No = b.S_No and A.Delivery_Date between #" & Format(dtp1.Value.Date, "MM\/dd\/yyyy") & "# and #" & Format(DTP2.Value.Date, "MM\/dd\/yyyy") & "#"
            Case 3
                SQL = "Select A.*,B.* from Credit_Master As A,Credit_Details as B where A.S_no = B.S_no and A.Total_amount >= " & Val(txt_amt_from.Text) & " and A.Total_amount <= " & Val(txt_amt_to.Text) & ""
        End Select
        Call OpenConnection()
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Grid3.Rows = 1
        Do While Reader.Read
            With Grid3
                .Rows += 1
                .TextMatrix(I, 0) = I
                .TextMatrix(I, 1) = Reader("Voucher_No") & ""
                .TextMatrix(I, 2) = Reader("Delivery_Date") & ""
                ' Column 5 shows the debit with " Dr." when it is non-zero, otherwise the credit
                ' with " Cr."; for example, Debit 0 and Credit 40 shows "40 Cr.".
                If Val(Reader("Debit") & "") <> 0 Then
                    .TextMatrix(I, 5) = Reader("Debit") & "" & " Dr."
                Else
                    .TextMatrix(I, 5) = Reader("Credit") & "" & " Cr."
                End If
                .TextMatrix(I, 3) = Reader("Account_no") & ""
                .TextMatrix(I, 4) = Reader("Account_name") & ""
                ' Column 6 keeps S_no so a grid row can be tied back to its voucher.
                .TextMatrix(I, 6) = Reader("S_no") & ""
                I += 1
            End With
        Loop
        ' When no row was added, a message is shown and Grid3 and the back button are left as they
        ' were.
        If Grid3.Rows = 1 Then
            If Reader.Read = False Then
                MsgBox("No Records Found.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                Exit Sub
            End If
        End If
        cmd_back.Visible = True
        Grid3.Visible = True
        Grid3.Focus()
' Normal completion also falls through to L0, where Err.Number is 0, so nothing more happens.
L0:
        If Err.Number <> 0 Then
            Grid3.Rows = 1
            MsgBox(Err.Description, MsgBoxStyle.Critical, "Financial Accounting (Enterprise Edition)")
        End If

    End Sub
    Private Sub txt_narration_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_narration.KeyDown
        ' Tab or Enter in the narration moves to the Save button.
        If e.KeyCode = Keys.Tab Or e.KeyCode = Keys.Enter Then
            Cmd_Save.Focus()
        Else
        End If
    End Sub
    Private Sub txt_narration_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_narration.TextChanged
    End Sub
    Private Sub dtp1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub
    Private Sub dtp1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtp1.ValueChanged

    End Sub
    Private Sub DTP2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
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

    ''' <summary>
    ''' Swaps GroupBox4 for GroupBox7, which holds the amount range boxes used by filter 3, and
    ''' focuses the start box.
    ''' </summary>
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

    ''' <summary>
    ''' Closes GroupBox7 and returns to GroupBox4 with focus on cmd_amount.
    ''' </summary>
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
    ''' Key presses go through Check_Numeric, the same check the grid's amount box uses.
    ''' </summary>
    Private Sub txt_amt_from_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_amt_from.KeyPress
        Check_Numeric(txt_amt_from, e)
    End Sub

    Private Sub txt_amt_from_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

End Class
