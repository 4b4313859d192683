' Runs a sales voucher entry form. Grid1 holds item lines and Grid2 holds bill sundry lines; in
' each grid row 0 is headers and the last row is a blank entry row, so data rows run from 1 to
' Rows - 2. Typing in a lookup column opens a search list, and the shared field Identifier records
' which lookup opened it so Show_Values_Data knows where to write the choice. Numeric cells are
' edited through overlay text boxes that commit on Enter or when focus leaves, and each commit
' recomputes the line amount and totals. Cmd_Save validates the form, checks that the voucher
' number is unique and that stock is available, then inserts a new voucher or replaces the stored
' one.
Imports System.Data.Odbc
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class Frm_Sales_Register
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by the grid key handlers just before the search list opens, and read by
    ''' Show_Values_Data. The value 1 is set for a Grid1 item-code lookup and 555 for a Grid1
    ''' item-name lookup. Any other value, such as the 2 set by Grid2, takes the sundry branch.
    ''' </summary>
    Dim Identifier As Integer
    Private Sub Cmd_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click

        Dim Max_Serial As Integer

        ' Val reads only the leading number, so blank text, "0" or text like "AB12" stops here. A
        ' nonzero number must still pass the length check below, so "7" is rejected there.
        If Val(txt_voucher_no.Text) = 0 Then
            MsgBox("Please Enter Voucher No.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_voucher_no.Focus()
            Exit Sub
        End If

        If Len(txt_voucher_no.Text) < 3 Then
            MsgBox("Voucher No. should be minimum 3 characters.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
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

        ' The save stops here without showing a message of its own when the date check returns
        ' False.
        If Check_Financial_Date(dtp_Date.Value.Date) = False Then Exit Sub

        If cmb_store.Text = "" Then
            MsgBox("Please Select Store Name.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            cmb_store.Focus()
            Exit Sub
        End If

        If CmB_cURRENCY.Text = "" Then
            MsgBox("Please Select Currency.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            CmB_cURRENCY.Focus()
            Exit Sub
        End If

        ' A conversion value of zero for the chosen currency counts as undefined, so the save
        ' stops before any database work.
        If Get_Relation_Value(Get_Currency, CmB_cURRENCY.Text) = 0 Then
            MsgBox("Define currency conversion rate.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            CmB_cURRENCY.Focus()
            Exit Sub
        End If
        ' Rows = 2 means only the header and the blank entry row exist, so no item line has been
        ' entered.
        If Grid1.Rows <= 2 Then
            MsgBox("Please enter Item's Detail.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            Grid1.Focus()
            Exit Sub
        End If

        ' Only data rows are checked, which skips the trailing entry row. Column 1 must be
        ' non-blank, and columns 3, 5 and 6 must be nonzero, so a line with quantity 2 and rate 0
        ' is rejected at column 5.
        For Mrow = 1 To Grid1.Rows - 2
            For Mcol = 1 To Grid1.Cols - 1
                Select Case Mcol
                    Case 1
                        If Grid1.TextMatrix(Mrow, Mcol) = "" Then
                            MsgBox("Please enter " & Grid1.TextMatrix(0, Mcol), MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                            Grid1.Row = Mrow
                            Grid1.Col = Mcol
                            Grid1.Focus()
                            Exit Sub
                        End If
                    Case 3, 5, 6
                        If Val(Grid1.TextMatrix(Mrow, Mcol)) = 0 Then
                            MsgBox("Please enter " & Grid1.TextMatrix(0, Mcol), MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                            Grid1.Row = Mrow
                            Grid1.Col = Mcol
                            Grid1.Focus()
                            Exit Sub
                        End If
                End Select
            Next

        Next


        ' Sundry lines are optional, so an empty Grid2 passes; each filled row needs only column
        ' 1.
        For Mrow = 1 To Grid2.Rows - 2
            For Mcol = 1 To Grid2.Cols - 1
                Select Case Mcol
                    Case 1
                        If Grid2.TextMatrix(Mrow, Mcol) = "" Then
                            MsgBox("Please enter " & Grid2.TextMatrix(0, Mcol), MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                            Grid2.Row = Mrow
                            Grid2.Col = Mcol
                            Grid2.Focus()
                            Exit Sub
                        End If

                End Select
            Next
        Next

        ' Conv_Rate is a variable shared outside this class. It is set only after every validation
        ' has passed and before the insert or replace steps.
        Conv_Rate = Get_Relation_Value("", CmB_cURRENCY.Text)

        OpenConnection()

        ' Leaving out the form's own serial lets an edited voucher keep its number, while any
        ' other record with the same Voucher_NO blocks the save. After Clear_All, lbl_serial is
        ' blank, so Val gives 0 and every stored record is compared.
        SQL = "Select * From Sales_Master Where Voucher_NO=" & Val(txt_voucher_no.Text) & " and S_no <> " & Val(lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader()
        If Reader.Read = True Then
            Reader.Close()
            MsgBox("Voucher No. already exist.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_voucher_no.Focus()
            Exit Sub
        End If
        Reader.Close()

        ' Stock is checked for every line before anything is written. A True from Check_item_Stock
        ' for any line aborts the whole save.
        For Mrow = 1 To Grid1.Rows - 2

            ' Stock  updation
            If Check_item_Stock(Grid1.TextMatrix(Mrow, 1), Val(Grid1.TextMatrix(Mrow, 3)), cmb_store.Text) = True Then Exit Sub
        Next

        ' Adding chooses between insert and replace. Each path checks the user's rights and
        ' Trans_Summery first, and gives up if either returns False.
        If Adding = True Then


            If User_Rights(1) = False Then Exit Sub

            ' The new serial is the current maximum S_no plus one. On an empty table the maximum
            ' is DBNull, which is treated as 0, so the first voucher gets serial 1.
            SQL = "Select Max(S_no) as var1 from Sales_Master"
            Cmd = New OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader()

            If Reader.Read = True Then
                Max_Serial = IIf(Reader.IsDBNull(0), 0, Reader("var1"))
            End If

            Max_Serial = Max_Serial + 1
            ' The new serial goes into lbl_serial, the field that the duplicate check and the
            ' replace branch key on.
            lbl_serial.Text = Max_Serial

            If Trans_Summery() = False Then Exit Sub


            SAVE_Details()
        Else


            'rights for modifications
            If User_Rights(3) = False Then Exit Sub

            If Trans_Summery() = False Then Exit Sub
            OpenConnection()

            ' A replace is done as delete then reinsert: the master and detail rows for this
            ' serial are removed, then SAVE_Details writes the current form contents.
            ' Trans_Summery runs before the deletes, so when it returns False nothing stored is
            ' touched.
            SQL = "delete from Sales_Master where S_No = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteNonQuery()

            SQL = "Delete From Sales_Details where S_No  = " & Val(lbl_serial.Text) & ""

            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteNonQuery()


            SAVE_Details()

        End If
        ' Once the save completes, the header group is locked again.
        button_setting(2)
        GroupBox1.Enabled = False
    End Sub
    ''' <summary>
    ''' Abandons the current entry: hides the lookup list and the GroupBox3 panel, clears every
    ''' field and both grids, and locks the header group.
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
        txt_customer_name.Text = ""
        cmb_customer.Text = ""
        txt_Address.Text = ""
        cmb_Sale_Type.Text = ""
        txt_voucher_no.Text = ""
        ' The bounds are widened to the full DateTimePicker range before Value is assigned,
        ' because setting Value outside the current MinDate and MaxDate throws an exception.
        dtp_Date.MaxDate = #12/31/9998#
        dtp_Date.MinDate = #1/1/1753#
        dtp_Date.Value = Get_Todays_date()
        dtp_expiration_date.Value = Get_Todays_date()
        txt_narration.Text = ""
        ' Setting Rows to 1 drops every line below the header, and raising it to 2 adds back one
        ' blank entry row. Grid2 is reset the same way.
        Grid1.Rows = 1
        Grid1.Rows = 2
        Grid2.Rows = 1
        Grid2.Rows = 2
        lbl_amount.Text = ""
        lbl_serial.Text = ""
        lbl_qty.Text = ""
        cmb_store.Text = ""
        lbl_total.Text = ""
    End Sub
    ''' <summary>
    ''' Keys typed on a Grid1 cell either move the cursor on (Enter) or start an edit suited to the
    ''' column: a search list for code or name, or the numeric overlay for quantity and rate.
    ''' </summary>
    Private Sub Grid1_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid1.KeyPressEvent

        If e.keyAscii = Windows.Forms.Keys.Escape Then Exit Sub

        ' Enter on the blank entry row does nothing; on any other row it moves to the next cell
        ' through Move_Next_Panal.
        If e.keyAscii = Windows.Forms.Keys.Enter Then
            If Grid1.Row = Grid1.Rows - 1 Then
                Exit Sub
            Else
                Move_Next_Panal(Grid1)
            End If
        Else

            ' Typing into the blank entry row numbers it as a data row and appends a new blank
            ' row, so an entry row always stays last.
            If Grid1.Row = Grid1.Rows - 1 Then
                Grid1.TextMatrix(Grid1.Row, 0) = Grid1.Row
                Grid1.Rows = Grid1.Rows + 1
            End If

            Select Case Grid1.Col
                Case 1
                    Identifier = 1
                    Label9.Text = "Select Item Code"
                    Frm_list.Visible = True
                    Adding_Items_To_List(Me, lst_item_code, "Item_Creation", "Item_Code", "")
                    ' The typed character seeds the search box. Its TextChanged handler then
                    ' filters the list through Find_Record.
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

                Case 3, 5
                    txt_grid.Visible = True
                    ' A digit is carried into the editor as the first character; any other first
                    ' key starts the editor empty.
                    txt_grid.Text = IIf(IsNumeric(Chr(e.keyAscii)), Chr(e.keyAscii), "")
                    txt_grid.SelectionStart = Len(txt_grid.Text)
                    ' FlexGrid cell offsets are in twips while form coordinates are in pixels. The
                    ' grid's pixel position is converted to twips, the cell offset is added, and
                    ' the sum is converted back, which lays the editor exactly over the cell.
                    txt_grid.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Grid1.Top) + Grid1.CellTop)
                    txt_grid.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grid1.Left) + Grid1.CellLeft)
                    txt_grid.Width = VB6.TwipsToPixelsX(Grid1.CellWidth)
                    txt_grid.Height = VB6.TwipsToPixelsY(Grid1.CellHeight)
                    txt_grid.Focus()
            End Select

        End If
    End Sub
    ''' <summary>
    ''' Follows the same pattern as Grid1, but column 1 looks up bill sundries, and which of columns
    ''' 2 and 5 can be edited depends on the type held in column 3.
    ''' </summary>
    Private Sub Grid2_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid2.KeyPressEvent


        If e.keyAscii = Windows.Forms.Keys.Escape Then Exit Sub

        If e.keyAscii = Windows.Forms.Keys.Enter Then
            If Grid2.Row = Grid2.Rows - 1 Then
                Exit Sub
            Else
                Move_Next_Panal(Grid2)
            End If
        Else

            If Grid2.Row = Grid2.Rows - 1 Then

                Grid2.TextMatrix(Grid2.Row, 0) = Grid2.Row
                Grid2.Rows = Grid2.Rows + 1

            End If

            Select Case Grid2.Col

                Case 1
                    Identifier = 2
                    Label9.Text = "Select Bill Sundry"
                    Frm_list.Visible = True
                    Adding_Items_To_List(Me, lst_item_code, "Bill_Sundry_Master", "Sundry_Name", "")
                    txt_search.Text = Chr(e.keyAscii)
                    txt_search.SelectionStart = Len(txt_search.Text)
                    txt_search.Focus()
                Case 2

                    ' The percentage cell accepts input only when column 3 reads "Percentage", and
                    ' column 5 only in the other case. Each sundry line therefore takes either a
                    ' rate or a fixed amount, never both.
                    If Not Trim(Grid2.TextMatrix(Grid2.Row, 3)) = "Percentage" Then Exit Sub
                    Txt_Grid2.Visible = True
                    Txt_Grid2.Text = ""
                    Txt_Grid2.Text = Chr(e.keyAscii)
                    Txt_Grid2.SelectionStart = Len(Txt_Grid2.Text)
                    Txt_Grid2.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Grid2.Top) + Grid2.CellTop)
                    Txt_Grid2.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grid2.Left) + Grid2.CellLeft)
                    Txt_Grid2.Width = VB6.TwipsToPixelsX(Grid2.CellWidth)
                    Txt_Grid2.Height = VB6.TwipsToPixelsY(Grid2.CellHeight)
                    Txt_Grid2.Focus()
                Case 5

                    If Trim(Grid2.TextMatrix(Grid2.Row, 3)) = "Percentage" Then Exit Sub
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

    Private Sub txt_search_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_search.KeyDown
        ' Arrow keys hand focus to the list so the user can move through the matches.
        If e.KeyCode = Windows.Forms.Keys.Down Or e.KeyCode = Windows.Forms.Keys.Up Then
            lst_item_code.Focus()
        End If
        ' Enter accepts the highlighted list entry; the quantity summary is refreshed before the
        ' lookup fills the row.
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            Show_Qty_Amount()
            Show_Values_Data()

        End If

    End Sub

    Private Sub txt_search_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_search.TextChanged
        Find_Record(Me, txt_search, lst_item_code, lbl_error)
    End Sub

    Private Sub lst_item_code_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lst_item_code.DoubleClick
        Show_Values_Data()
    End Sub
    ''' <summary>
    ''' Writes the list selection into the active grid row according to Identifier, fills related
    ''' columns from the matching master record, recalculates, then hides the list and moves on.
    ''' </summary>
    Private Sub Show_Values_Data()
        Dim item_code As String
        Dim Amount_Type As String
        Dim Perc As Double

        If Identifier = 1 Then

            Grid1.TextMatrix(Grid1.Row, 1) = lst_item_code.Text
            item_code = lst_item_code.Text


            OpenConnection()

            ' The chosen code fills the name into column 2 and the sale price into column 5. An
            ' unmatched code leaves those cells as they were, but the list still closes.
            SQL = "Select * from Item_Creation where item_Code ='" & QuoteHandler(item_code) & "'"
            Cmd = New OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader()

            If Reader.Read = True Then

                Grid1.TextMatrix(Grid1.Row, 2) = Reader("Item_Name") & ""
                Grid1.TextMatrix(Grid1.Row, 5) = Format(Val(Reader("Sale_Price") & ""), Currformat)

            End If
            Reader.Close()
            Frm_list.Visible = False

            ' The order matters here: the line amount is recomputed from the new rate first, so
            ' the quantity summary and grand total include it.
            Qty_multi_Rate()
            Show_Qty_Amount()
            Grand_Total()

            Grid1.Focus()
            Move_Next_Panal(Grid1)

        ElseIf Identifier = 555 Then
            Grid1.TextMatrix(Grid1.Row, 2) = lst_item_code.Text
            item_code = lst_item_code.Text


            OpenConnection()

            ' Mirrors the code branch: a name lookup fills the code into column 1 and the price
            ' into column 5.
            SQL = "Select * from Item_Creation where item_Name ='" & QuoteHandler(item_code) & "'"
            Cmd = New OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader()
            If Reader.Read = True Then

                Grid1.TextMatrix(Grid1.Row, 1) = Reader("Item_Code") & ""
                Grid1.TextMatrix(Grid1.Row, 5) = Format(Val(Reader("Sale_Price") & ""), Currformat)

            End If
            Reader.Close()
            Frm_list.Visible = False
            Qty_multi_Rate()
            Show_Qty_Amount()
            Grand_Total()
            Grid1.Focus()
            Move_Next_Panal(Grid1)
        Else
            Grid2.TextMatrix(Grid2.Row, 1) = lst_item_code.Text

            item_code = lst_item_code.Text

            ' 'get amt_type variables

            OpenConnection()

            SQL = "Select * From Bill_Sundry_Master where Sundry_Name ='" & QuoteHandler(item_code) & "'"
            Cmd = New OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader()

            If Reader.Read = True Then

                ' Amount_Type decides the layout. A percentage sundry gets the master Percentage
                ' in column 6, while other types have column 2 cleared. Column 3 keeps the type,
                ' which Grid2_KeyPressEvent later checks to pick the editable cell.
                Amount_Type = Reader("Amount_Type") & ""

                Grid2.TextMatrix(Grid2.Row, 4) = Reader("Amt_Type") & ""
                If Amount_Type = "Percentage" Then
                    Grid2.TextMatrix(Grid2.Row, 6) = Reader("Percentage") & ""
                    Grid2.TextMatrix(Grid2.Row, 3) = Amount_Type
                Else
                    Grid2.TextMatrix(Grid2.Row, 2) = ""
                    Grid2.TextMatrix(Grid2.Row, 3) = Amount_Type
                End If

                Perc = Val(Reader("Percentage") & "")

            End If
            Reader.Close()
            Grand_Total()

            Frm_list.Visible = False
            Grid2.Focus()
            Move_Next_Panal(Grid2)
        End If

    End Sub
    Private Sub lst_item_code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lst_item_code.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            Show_Values_Data()
        End If

    End Sub

    Private Sub txt_grid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_grid.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            If Grid1.Col = 3 Then
                ' Quantity uses "#.00", so 5 becomes "5.00", and 0 becomes ".00", which Val still
                ' reads as 0. Rate uses Currformat.
                Grid1.TextMatrix(Grid1.Row, Grid1.Col) = Format(Val(txt_grid.Text), "#.00")
            Else
                Grid1.TextMatrix(Grid1.Row, Grid1.Col) = Format(Val(txt_grid.Text), Currformat)
            End If
            ' Recomputes the line amount, the quantity summary and the grand total, hides the
            ' editor, then advances to the next cell.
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
    ''' Commits the value in the same way when focus leaves without Enter. After an Enter commit
    ''' this handler runs again and writes the same value. On Error Resume Next skips any failing
    ''' step instead of raising it.
    ''' </summary>
    Private Sub txt_grid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_grid.LostFocus
        On Error Resume Next
        If Grid1.Col = 3 Then
            Grid1.TextMatrix(Grid1.Row, Grid1.Col) = Format(Val(txt_grid.Text), "#.00")
        Else
            Grid1.TextMatrix(Grid1.Row, Grid1.Col) = Format(Val(txt_grid.Text), Currformat)
        End If
        Qty_multi_Rate()
        Show_Qty_Amount()
        txt_grid.Visible = False
        Grand_Total()

    End Sub
    Private Sub cmd_remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_remove.Click
        ' The blank entry row cannot be removed. After a removal, column 0 is renumbered, so
        ' removing row 2 of 3 data rows leaves rows numbered 1 and 2.
        If Grid1.Row = Grid1.Rows - 1 Then Exit Sub
        Grid1.RemoveItem(Grid1.Row)
        For i = 1 To Grid1.Rows - 2
            Grid1.TextMatrix(i, 0) = i
        Next
        Show_Qty_Amount()
        Grid1.Row = Grid1.Rows - 1
        Grid1.Focus()
    End Sub

    Private Sub cmd_insert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_insert.Click
        ' Appends a row at the bottom and renumbers rows 1 to Rows - 2. The previous entry row
        ' gets a number, and the new last row becomes the entry row.
        Grid1.Rows = Grid1.Rows + 1
        For i = 1 To Grid1.Rows - 2
            Grid1.TextMatrix(i, 0) = i
        Next
    End Sub

    ''' <summary>
    ''' Sets the amount in column 6 to quantity (column 3) times rate (column 5) for the current row
    ''' only. For example, 2.50 × 40 gives 100, formatted with Currformat.
    ''' </summary>
    Private Sub Qty_multi_Rate()
        Grid1.TextMatrix(Grid1.Row, 6) = Format((Val(Grid1.TextMatrix(Grid1.Row, 3)) * Val(Grid1.TextMatrix(Grid1.Row, 5))), Currformat)
    End Sub

End Class
