' Records a sales return on a Windows form. The header fields and two flex grids are checked
' first: Grid1 holds item lines and Grid2 holds bill sundries. A master row is then written, or
' deleted and rewritten, in Sales_Return_master and Sales_Return_details. Each grid always keeps
' one blank entry row at the bottom. Typing in a grid opens either a search list (Frm_list) or an
' overlay text box on the cell. The shared Identifier value tells Show_Values_Data which grid and
' column a list pick fills. After each edit, Qty_multi_Rate, Show_Qty_Amount and Grand_Total run
' in that order so line amounts and totals stay current.
Imports System.Data.Odbc
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Frm_Sales_Return
    Inherits System.Windows.Forms.Form

    Private Sub Cmd_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click
        Dim SNO As Integer
        ' Val turns non-numeric text into 0, so "abc", "0" and an empty box are all rejected here.
        If Val(txt_voucher_no.Text) = 0 Then
            MsgBox("Please Enter Voucher No.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_voucher_no.Focus()
            Exit Sub
        End If
        ' Length is checked on the raw text after the numeric test, so "12" is rejected while
        ' "012" passes, even though both give Val 12.
        If Len(txt_voucher_no.Text) < 3 Then
            MsgBox("Voucher No. should be minimum 3 characters.")
            txt_voucher_no.Focus()
            Exit Sub
        End If
        If Trim(cmb_customer.Text) = "" Then
            MsgBox("Please Select Account Number.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            cmb_customer.Focus()
            Exit Sub
        End If

        If Trim(txt_customer_name.Text) = "" Then
            MsgBox("Customer Name is Required.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_customer_name.Focus()
            Exit Sub
        End If
        ' now it is our responsibility to enter the date in financial date range
        If Check_Financial_Date(dtp_Date.Value.Date) = False Then
            Exit Sub
        End If

        If cmb_store.Text = "" Then
            MsgBox("Please Select Store Name.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            cmb_store.Focus()
            Exit Sub
        End If
        If cmb_currency.Text = "" Then
            MsgBox("Please Select Currency.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            cmb_currency.Focus()
            Exit Sub
        End If
        ' A currency whose Get_Relation_Value result is 0 blocks the save before any grid checks
        ' run.
        If Get_Relation_Value(Get_Currency, cmb_currency.Text) = 0 Then
            MsgBox("Define currency conversion rate.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            cmb_currency.Focus()
            Exit Sub
        End If

        ' Row 0 is the header and the last row is always the blank entry row, so at least three
        ' rows are needed for one real item line.
        If Grid1.Rows <= 2 Then
            MsgBox("Please enter Item's Detail.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            Grid1.Focus()
            Exit Sub
        End If

        ' Only rows 1 to Rows-2 are checked, which skips the header and the trailing blank row;
        ' the message names the column by its header text in row 0.
        For i = 1 To Grid1.Rows - 2
            For j = 1 To Grid1.Cols - 1
                Select Case j
                    Case Is = 1
                        If Grid1.get_TextMatrix(i, j) = "" Then
                            MsgBox("Please enter " & Grid1.get_TextMatrix(0, j), MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                            Grid1.Row = i
                            Grid1.Col = j
                            Grid1.Focus()
                            Exit Sub
                        End If
                    ' Quantity (3), rate (5) and amount (6) must all be non-zero; column 6 is the
                    ' product written by Qty_multi_Rate, so a zero quantity or rate also makes it
                    ' fail.
                    Case 3, 5, 6

                        If Val(Grid1.get_TextMatrix(i, j)) = 0 Then
                            MsgBox("Please enter " & Grid1.get_TextMatrix(0, j), MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                            Grid1.Row = i
                            Grid1.Col = j
                            Grid1.Focus()
                            Exit Sub
                        End If


                End Select

            Next
        Next
        ' Sundry rows only need a name in column 1; their values are not checked.
        For i = 1 To Grid2.Rows - 2
            For j = 1 To Grid2.Cols - 1

                Select Case j
                    Case Is = 1
                        If Grid2.get_TextMatrix(i, j) = "" Then
                            MsgBox("Please enter " & Grid2.get_TextMatrix(0, j), MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                            Grid2.Row = i
                            Grid2.Col = j
                            Grid2.Focus()
                            Exit Sub
                        End If

                End Select
            Next
        Next

        ' Conv_Rate is assigned here, before Trans_Summery and SAVE_Details run in either branch.
        Conv_Rate = Get_Relation_Value("", cmb_currency.Text)

        Call OpenConnection()
        ' Rows with the current serial are excluded, so re-saving an edited voucher does not match
        ' itself. While adding, lbl_serial is empty and Val gives 0, so any existing row with this
        ' voucher number blocks the save.
        SQL = "Select * From Sales_Return_master Where Voucher_NO=" & Val(txt_voucher_no.Text) & " and S_no <> " & Val(lbl_serial.Text) & ""
        'update on 2 Aug 2012
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read = True Then
            MsgBox("Voucher No. already exist.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_voucher_no.Focus()
            Exit Sub
        End If
        ' When adding, User_Rights(1) must return True; when editing, User_Rights(3) must.
        If Adding = True Then
            If User_Rights(1) = False Then Exit Sub
            Call OpenConnection()

            SQL = "Select Max(S_no) as var1 from Sales_Return_master"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            If Reader.Read = True Then
                ' An empty table returns DBNull for Max, which becomes 0, so the first serial is
                ' 1; otherwise it is the highest existing S_no plus one.
                SNO = IIf(Reader.IsDBNull(0), 0, Reader("var1"))
            End If
            SNO = SNO + 1
            ' The new serial is shown in lbl_serial before Trans_Summery and SAVE_Details are
            ' called. If Trans_Summery returns False, the label keeps this number, but nothing is
            ' saved here.
            lbl_serial.Text = SNO
            If Trans_Summery = False Then
                Exit Sub
            End If
            SAVE_Details()


        Else
            If User_Rights(3) = False Then Exit Sub
            'modification according to discussions:
            If Trans_Summery() = False Then
                Exit Sub
            End If
            '----
            Call OpenConnection()
            ' An edit replaces the record: master and detail rows for this serial are deleted,
            ' then SAVE_Details writes them again.
            SQL = "delete from Sales_Return_master where S_No = " & Val(lbl_serial.Text) & ""
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteNonQuery()
            SQL = "Delete From Sales_Return_Details where S_No  = " & Val(lbl_serial.Text) & ""
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteNonQuery()
            SAVE_Details()
        End If
        ' After a successful save the entry group is disabled, so the saved values cannot be
        ' changed until another button re-enables it.
        button_setting(2)
        Me.GroupBox1.Enabled = False

    End Sub

    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        ' Cancel discards unsaved input: it hides the search list, resets the buttons and empties
        ' every field and both grids.
        Frm_list.Visible = False
        button_setting(3)
        GroupBox3.Visible = False
        Call Clear_All()
        Me.GroupBox1.Enabled = False
        Cmd_Add.Focus()
    End Sub

    ''' <summary>
    ''' Resets the form to a blank voucher and leaves each grid as header plus one empty entry row.
    ''' </summary>
    Private Sub Clear_All()
        cmb_Voucher.Text = ""
        lbl_serial.Text = ""
        txt_customer_name.Text = ""
        cmb_customer.Text = ""

        txt_Address.Text = ""
        cmb_Sale_Type.Text = ""

        txt_voucher_no.Text = ""

        ' The date limits are widened before Value is set, because a DateTimePicker throws when
        ' Value falls outside MinDate..MaxDate.
        dtp_Date.MaxDate = #12/31/9998#
        dtp_Date.MinDate = #1/1/1753#
        dtp_Date.Value = Today.Date
        dtp_expiration_date.Value = Today.Date

        txt_narration.Text = ""
        ' Shrinking to the header row deletes all data rows; growing back to 2 then gives one
        ' clean blank entry row.
        Grid1.Rows = 1
        Grid1.Rows = 2
        Grid2.Rows = 1
        Grid2.Rows = 2
        lbl_amount.Text = ""
        lbl_qty.Text = ""
        cmb_store.Text = ""
    End Sub

    Private Sub Grid1_KeyPressEvent(ByVal sender As System.Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid1.KeyPressEvent
        '---------------------------------------------------------------------------------'
        ' Should not Escape anything from here. Important for code to set focus'.
        '---------------------------------------------------------------------------------'

        If e.keyAscii = 27 Then Exit Sub
        ' Enter on the blank last row does nothing; on any other row it hands focus to
        ' Move_Next_Panal.
        If e.keyAscii = 13 Then
            If Grid1.Row = Grid1.Rows - 1 Then Exit Sub
            Call Move_Next_Panal(Grid1)
            Exit Sub
        Else
            ' Typing on the blank last row numbers it in column 0 and appends a fresh blank row,
            ' which keeps the trailing blank row in place.
            If Grid1.Row = Grid1.Rows - 1 Then
                Grid1.set_TextMatrix(Grid1.Row, 0, Grid1.Row)
                Grid1.Rows = Grid1.Rows + 1
            End If
            Select Case Grid1.Col
                Case Is = 1

                    ' Identifier 1 tells Show_Values_Data that the pick is an item code; the typed
                    ' key becomes the first search character.
                    Identifier = 1
                    Label9.Text = "Select Item Code"
                    Frm_list.Visible = True
                    Call Adding_Items_To_List(Me, lst_item_code, "Item_Creation", "Item_Code", "")

                    txt_search.Text = Chr(e.keyAscii)
                    txt_search.SelectionStart = Len(txt_search.Text)
                    txt_search.Focus()
                    Exit Sub
                Case Is = 2

                    ' Identifier 555 means the pick is an item name, and Show_Values_Data fills in
                    ' the code from it.
                    Identifier = 555
                    Label9.Text = "Select Item Name"
                    Frm_list.Visible = True
                    Call Adding_Items_To_List(Me, lst_item_code, "Item_Creation", "Item_Name", "")

                    txt_search.Text = Chr(e.keyAscii)
                    txt_search.SelectionStart = Len(txt_search.Text)
                    txt_search.Focus()
                    Exit Sub

                Case Is = 3, 5
                    txt_grid.Visible = True
                    ' Only a digit keystroke seeds the overlay box; any other key opens it empty.
                    txt_grid.Text = IIf(IsNumeric(Chr(e.keyAscii)), Chr(e.keyAscii), "")
                    txt_grid.SelectionStart = Len(txt_grid.Text)
                    ''------------------------------------------------------------------------------
                    '' This portion is to show text box on the run time position of cell'
                    ''------------------------------------------------------------------------------
                    txt_grid.Top = TwipsToPixelsY(PixelsToTwipsY(Grid1.Top) + Grid1.CellTop)
                    txt_grid.Left = TwipsToPixelsX(PixelsToTwipsX(Grid1.Left) + Grid1.CellLeft)
                    txt_grid.Width = TwipsToPixelsX(Grid1.CellWidth)
                    txt_grid.Height = TwipsToPixelsY(Grid1.CellHeight)
                    txt_grid.Focus()
                    ''------------------------------------------------------------------------------
                Case Is = 6
                    Exit Sub

            End Select
        End If
    End Sub

    Private Sub Grid2_KeyPressEvent(ByVal sender As System.Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid2.KeyPressEvent
        If e.keyAscii = 27 Then Exit Sub
        If e.keyAscii = 13 Then
            ' Same blank-row rule as Grid1: Enter on the last row is ignored, and typing there
            ' appends a new blank row.
            If Grid2.Row = Grid2.Rows - 1 Then Exit Sub
            Call Move_Next_Panal(Grid2)
            Exit Sub
        Else
            If Grid2.Row = Grid2.Rows - 1 Then
                Grid2.set_TextMatrix(Grid2.Row, 0, Grid2.Row)
                Grid2.Rows = Grid2.Rows + 1
            End If
            Select Case Grid2.Col

                Case Is = 1
                    ' Any Identifier other than 1 or 555 sends the list pick to Grid2, so the
                    ' value 2 selects the sundry branch.
                    Identifier = 2
                    Label9.Text = "Select Bill Sundry"
                    Frm_list.Visible = True
                    Call Adding_Items_To_List(Me, lst_item_code, "Bill_Sundry_Master", "Sundry_Name", "")

                    txt_search.Text = Chr(e.keyAscii)
                    txt_search.SelectionStart = Len(txt_search.Text)
                    txt_search.Focus()
                    Exit Sub
                Case Is = 2
                    ' Column 2 can be typed into only when column 3 reads "Percentage", and column
                    ' 5 only when it does not. For a given row, just one of the two is editable.
                    If Trim(Grid2.get_TextMatrix(Grid2.Row, 3)) <> "Percentage" Then Exit Sub
                    Txt_Grid2.Visible = True
                    Txt_Grid2.Text = ""
                    ' Unlike txt_grid, this box is seeded with whatever key was pressed, digit or
                    ' not.
                    Txt_Grid2.Text = Chr(e.keyAscii)
                    Txt_Grid2.SelectionStart = Len(Txt_Grid2.Text)
                    ''------------------------------------------------------------------------------
                    '' This portion is to show text box on the run time position of cell'
                    ''------------------------------------------------------------------------------
                    Txt_Grid2.Top = TwipsToPixelsY(PixelsToTwipsY(Grid2.Top) + Grid2.CellTop)
                    Txt_Grid2.Left = TwipsToPixelsX(PixelsToTwipsX(Grid2.Left) + Grid2.CellLeft)
                    Txt_Grid2.Width = TwipsToPixelsX(Grid2.CellWidth)
                    Txt_Grid2.Height = TwipsToPixelsY(Grid2.CellHeight)
                    Txt_Grid2.Focus()

                Case Is = 5
                    If Trim(Grid2.get_TextMatrix(Grid2.Row, 3)) = "Percentage" Then Exit Sub
                    Txt_Grid2.Visible = True
                    Txt_Grid2.Text = ""
                    Txt_Grid2.Text = Chr(e.keyAscii)
                    Txt_Grid2.SelectionStart = Len(Txt_Grid2.Text)
                    ''------------------------------------------------------------------------------
                    '' This portion is to show text box on the run time position of cell'
                    ''------------------------------------------------------------------------------
                    Txt_Grid2.Top = TwipsToPixelsY(PixelsToTwipsY(Grid2.Top) + Grid2.CellTop)
                    Txt_Grid2.Left = TwipsToPixelsX(PixelsToTwipsX(Grid2.Left) + Grid2.CellLeft)
                    Txt_Grid2.Width = TwipsToPixelsX(Grid2.CellWidth)
                    Txt_Grid2.Height = TwipsToPixelsY(Grid2.CellHeight)
                    Txt_Grid2.Focus()

                Case Is = 6
                    Exit Sub

            End Select

        End If
    End Sub

    Private Sub txt_search_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_search.KeyDown
        ' Arrow keys move focus into the list so the user can choose a match; Enter takes the
        ' current list item as the choice.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then lst_item_code.Focus()
        If e.KeyCode = Keys.Enter Then
            Call Show_Qty_Amount()
            Show_Values_Data()
        End If
    End Sub

    Private Sub txt_search_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_search.TextChanged
        ' Each change to the search text re-runs Find_Record against the list, and lbl_error is
        ' passed in for its messages.
        Call Find_Record(Me, txt_search, lst_item_code, lbl_error)
    End Sub
    Private Sub lst_item_code_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lst_item_code.DoubleClick
        Call Show_Values_Data()
    End Sub

    ''' <summary>
    ''' Puts the chosen list value into the grid that opened the list, decided by Identifier, and
    ''' looks up related fields. If no row matches, only the picked text is written.
    ''' </summary>
    Private Sub Show_Values_Data()
        Dim Code As String
        Dim B_type As String
        Dim Percentage As Double
        If Identifier = 1 Then
            Grid1.set_TextMatrix(Grid1.Row, 1, lst_item_code.Text)
            Code = lst_item_code.Text
            Call OpenConnection()
            SQL = "Select * from Item_Creation where item_Code = ?"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("@Code", Code)
            Reader = Cmd.ExecuteReader()
            If Reader.Read Then
                ' The item's Sale_Price goes into the rate column (5), and the line amount and
                ' totals are then recalculated from it.
                Grid1.set_TextMatrix(Grid1.Row, 2, (Reader("Item_Name") & ""))
                Grid1.set_TextMatrix(Grid1.Row, 5, Format(Val(Reader("Sale_Price") & ""), Currformat))

            End If
            Frm_list.Visible = False
            Call Qty_multi_Rate()
            Call Show_Qty_Amount()
            Call Grand_Total()
            Grid1.Focus()
            Call Move_Next_Panal(Grid1)
        ElseIf Identifier = 555 Then

            Grid1.set_TextMatrix(Grid1.Row, 2, lst_item_code.Text)
            Code = lst_item_code.Text
            Call OpenConnection()
            SQL = "Select * from Item_Creation where item_Name = ?"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("@Name", Code)
            Reader = Cmd.ExecuteReader()
            If Reader.Read Then
                ' Picking by name fills the code column from the same Item_Creation row; the rest
                ' of the flow matches the code branch.
                Grid1.set_TextMatrix(Grid1.Row, 1, (Reader("Item_Code") & ""))
                Grid1.set_TextMatrix(Grid1.Row, 5, Format(Val(Reader("Sale_Price") & ""), Currformat))

            End If
            Frm_list.Visible = False
            Call Qty_multi_Rate()
            Call Show_Qty_Amount()
            Call Grand_Total()
            Grid1.Focus()
            Call Move_Next_Panal(Grid1)
        Else
            Grid2.set_TextMatrix(Grid2.Row, 1, lst_item_code.Text)
            '-----------------------------
            Code = lst_item_code.Text
            Call OpenConnection()
            SQL = "Select * From Bill_Sundry_Master where Sundry_Name = ?"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("@Sundry", Code)
            Reader = Cmd.ExecuteReader()
            If Reader.Read Then
                ' Amount_Type decides the row layout. With "Percentage", column 6 gets the stored
                ' percentage; otherwise column 2 is cleared. Column 3 gets the type in both cases,
                ' and that value is what Grid2's key handler tests.
                B_type = (Reader("Amount_Type") & "")
                Grid2.set_TextMatrix(Grid2.Row, 4, (Reader("Amt_Type") & ""))
                If B_type = "Percentage" Then
                    Grid2.set_TextMatrix(Grid2.Row, 6, (Reader("Percentage") & ""))
                    Grid2.set_TextMatrix(Grid2.Row, 3, B_type)
                Else
                    Grid2.set_TextMatrix(Grid2.Row, 2, "")
                    Grid2.set_TextMatrix(Grid2.Row, 3, B_type)
                End If
                Percentage = Val(Reader("Percentage") & "")
            End If
            ' No line amount is recalculated for sundries; only Grand_Total is refreshed.
            Call Grand_Total()
            Frm_list.Visible = False
            Grid2.Focus()
            Call Move_Next_Panal(Grid2)
        End If
    End Sub
    ''' <summary>
    ''' Enter in the list commits the highlighted entry the same way a double-click does.
    ''' </summary>
    Private Sub lst_item_code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lst_item_code.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        Show_Values_Data()
    End Sub

    Private Sub txt_grid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_grid.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        If Grid1.Col = 3 Then
            ' Quantity uses "#.00", so 2.5 is shown as "2.50". The rate column uses the shared
            ' Currformat.
            Grid1.set_TextMatrix(Grid1.Row, Grid1.Col, Format(Val(txt_grid.Text), "#.00"))
        Else
            Grid1.set_TextMatrix(Grid1.Row, Grid1.Col, Format(Val(txt_grid.Text), Currformat))
        End If
        ' The order matters: the line amount is recalculated from the new value before the totals
        ' that sum it.
        Call Qty_multi_Rate()
        Call Show_Qty_Amount()
        txt_grid.Visible = False
        Call Grand_Total()
        Grid1.Focus()
        Call Move_Next_Panal(Grid1)

    End Sub

    Private Sub txt_grid_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_grid.KeyPress
        Call Check_Numeric(txt_grid, e)
    End Sub

    ''' <summary>
    ''' Commits the overlay value when focus leaves without Enter, so a typed value is not lost. On
    ''' Error Resume Next makes any failing step fall through to the next one.
    ''' </summary>
    Private Sub txt_grid_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_grid.LostFocus
        On Error Resume Next
        If Grid1.Col = 3 Then
            Grid1.set_TextMatrix(Grid1.Row, Grid1.Col, Format(Val(txt_grid.Text), "#.00"))
        Else
            Grid1.set_TextMatrix(Grid1.Row, Grid1.Col, Format(Val(txt_grid.Text), Currformat))
        End If

        Call Qty_multi_Rate()
        Call Show_Qty_Amount()
        txt_grid.Visible = False
        Call Grand_Total()
    End Sub

    Private Sub cmd_remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_remove.Click
        ' The blank entry row cannot be removed. After a removal, data rows are renumbered
        ' 1..Rows-2 and totals are recalculated.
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
        ' A new row is appended at the end. The former blank row now falls inside 1..Rows-2, so it
        ' gets a number, and the new last row becomes the blank entry row.
        Grid1.Rows = Grid1.Rows + 1
        For i = 1 To Grid1.Rows - 2
            Grid1.set_TextMatrix(i, 0, i)

        Next
    End Sub
    ''' <summary>
    ''' Sets the current row's amount to quantity times rate; for example, 4 × 12.50 gives 50
    ''' formatted with Currformat.
    ''' </summary>
    Private Sub Qty_multi_Rate()
        '+++++++++++++ Calculation of Unit Amount and its SHOWING in the text box '++++++++++++++++++++++
        ' Here we are calculating Qty. * Rate to show Exact Amount in Grid Total column '
        Grid1.set_TextMatrix(Grid1.Row, 6, Format(Val(Grid1.get_TextMatrix(Grid1.Row, 3)) * Val(Grid1.get_TextMatrix(Grid1.Row, 5)), Currformat))
    End Sub
    ''' <summary>
    ''' Sums amounts (column 6) and quantities (column 3) over every row, including the blank one,
    ''' which adds 0 through Val(""). For example, quantities 2 and 3 with amounts 20 and 45 give 5
    ''' and 65.
    ''' </summary>
    Private Sub Show_Qty_Amount()
        Dim Value, Value2 As Double
        ''+++++++++++++++++ Calculation of ToTal Amount ++++++++++++++++++++++++++++++++++++++++++''
        For i As Double = 1 To Grid1.Rows - 1
            Value = Value + Val(Grid1.get_TextMatrix(i, 6))
            Value2 = Value2 + Val(Grid1.get_TextMatrix(i, 3))
        Next
        lbl_amount.Text = Format(Value, Currformat)
        lbl_qty.Text = Value2
        ' Grand_Total is refreshed last, so it sees the updated item totals.
        Call Grand_Total()
    End Sub

End Class
