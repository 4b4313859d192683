' Runs data entry for a stock-in voucher on a form with two flex grids. Grid1 holds item lines
' (code, name, quantity, rate, amount) and Grid2 holds bill sundries that are added to or taken
' from the subtotal. A keystroke in a grid cell either opens a searchable lookup list or floats an
' editor textbox over the cell. Show_Values_Data reads the list choice back from the database,
' using the shared Identifier field to know which grid and column asked for it. After each edit,
' Qty_multi_Rate, Show_Qty_Amount and Grand_Total recompute the row amount, the labels and the
' final total. SAVE_Details then writes one master row and one detail row per item line.
Imports System.Data.Odbc
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Public Class Frm_stock_in
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents cmd_back As System.Windows.Forms.Button
    Friend WithEvents cmb_Sale_Type As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Set by the grid key handlers before the lookup list opens: 1 for an item-code lookup, 555
    ''' for an item-name lookup and 2 for a sundry lookup. Show_Values_Data treats any value other
    ''' than 1 or 555 as a sundry pick.
    ''' </summary>
    Dim Identifier As Integer
    Dim Filter As Integer
    ''' <summary>
    ''' When True, SAVE_Details stores Symbology and the BARLABEL colours; otherwise those three
    ''' columns are saved as empty strings.
    ''' </summary>
    Dim ISShow As Boolean
    Dim Symbology As String
    ''' <summary>
    ''' Written unchanged into the Rate column of Stock_in_Master.
    ''' </summary>
    Dim Conv_Rate As Double
    Dim Adding As Boolean

    ''' <summary>
    ''' Escape (27) is ignored. Enter (13) moves on through Move_Next_Panal, except on the trailing
    ''' blank row, where it does nothing.
    ''' </summary>
    Private Sub Grid1_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid1.KeyPressEvent
        If e.keyAscii = 27 Then Exit Sub
        If e.keyAscii = 13 Then
            If Grid1.Row = Grid1.Rows - 1 Then
                Exit Sub
            Else
                Call Move_Next_Panal(Grid1)
                Exit Sub
            End If
        End If
        ' Typing in the trailing row makes it a numbered line and appends a fresh blank row. For
        ' example, with Rows = 4 and Row = 3, column 0 gets 3 and Rows becomes 5, so the grid
        ' always ends in an empty row.
        If Grid1.Row = Grid1.Rows - 1 Then
            Grid1.TextMatrix(Grid1.Row, 0) = Grid1.Row
            Grid1.Rows = Grid1.Rows + 1
        End If
        ' Columns 1 and 2 open the lookup list. Columns 3 and 5 are quantity and rate, which
        ' Qty_multi_Rate multiplies, and they get the floating editor.
        Select Case Grid1.Col
            Case 1
                Identifier = 1
                Label9.Text = "Select Item Code"
                Frm_list.Visible = True
                Call Adding_Items_To_List(Me, lst_item_code, "Item_Creation", "Item_Code", "")
                ' The typed key becomes the start of the search text; setting Text raises
                ' TextChanged, which filters the list at once.
                txt_search.Text = Chr(e.keyAscii)
                txt_search.SelectionStart = Len(txt_search.Text)
                txt_search.Focus()
            Case 2
                Identifier = 555
                Label9.Text = "Select Item Name"
                Frm_list.Visible = True
                Call Adding_Items_To_List(Me, lst_item_code, "Item_Creation", "Item_Name", "")
                txt_search.Text = Chr(e.keyAscii)
                txt_search.SelectionStart = Len(txt_search.Text)
                txt_search.Focus()
            Case 3, 5
                txt_grid.Visible = True
                ' Only a digit keystroke seeds the editor; any other key opens it empty.
                txt_grid.Text = IIf(IsNumeric(Chr(e.keyAscii)), Chr(e.keyAscii), "")
                txt_grid.SelectionStart = Len(txt_grid.Text)
                ' Flex grid cell positions are in twips while the form uses pixels. The grid's
                ' pixel position is therefore converted to twips, the cell offset is added, and
                ' the sum is converted back so the editor sits exactly over the cell.
                txt_grid.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.Grid1.Top) + Grid1.CellTop)
                txt_grid.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Me.Grid1.Left) + Grid1.CellLeft)
                txt_grid.Width = VB6.TwipsToPixelsX(Grid1.CellWidth)
                txt_grid.Height = VB6.TwipsToPixelsY(Grid1.CellHeight)
                txt_grid.Focus()
            Case 6
        End Select
    End Sub

    ''' <summary>
    ''' Follows the same pattern as Grid1: Escape is ignored, Enter advances, and typing in the
    ''' trailing row numbers it and appends a new blank row.
    ''' </summary>
    Private Sub Grid2_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid2.KeyPressEvent
        If e.keyAscii = 27 Then Exit Sub
        If e.keyAscii = 13 Then
            If Grid2.Row = Grid2.Rows - 1 Then
                Exit Sub
            Else
                Call Move_Next_Panal(Grid2)
                Exit Sub
            End If
        End If
        If Grid2.Row = Grid2.Rows - 1 Then
            Grid2.TextMatrix(Grid2.Row, 0) = Grid2.Row
            Grid2.Rows = Grid2.Rows + 1
        End If

        Select Case Grid2.Col
            Case 1
                Identifier = 2
                Label9.Text = "Select Bill Sundry"
                Frm_list.Visible = True
                Call Adding_Items_To_List(Me, lst_item_code, "Bill_Sundry_Master", "Sundry_Name", "")
                txt_search.Text = Chr(e.keyAscii)
                txt_search.SelectionStart = Len(txt_search.Text)
                txt_search.Focus()
            Case 2


                ' Column 2 holds the multiplier Grand_Total applies to percentage sundries, so it
                ' is editable only when column 3 reads "Percentage".
                If Trim(Grid2.TextMatrix(Grid2.Row, 3)) <> "Percentage" Then Exit Sub
                Txt_Grid2.Visible = True
                Txt_Grid2.Text = ""
                ' Unlike txt_grid, the typed character is used whether or not it is a digit.
                Txt_Grid2.Text = Chr(e.keyAscii)
                Txt_Grid2.SelectionStart = Len(Txt_Grid2.Text)
                Txt_Grid2.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.Grid2.Top) + Grid2.CellTop)
                Txt_Grid2.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Me.Grid2.Left) + Grid2.CellLeft)
                Txt_Grid2.Width = VB6.TwipsToPixelsX(Grid2.CellWidth)
                Txt_Grid2.Height = VB6.TwipsToPixelsY(Grid2.CellHeight)
                Txt_Grid2.Focus()
            Case 5
                ' Column 5 is typed in only for non-percentage sundries; for percentage rows,
                ' Grand_Total computes it.
                If Trim(Grid2.TextMatrix(Grid2.Row, 3)) = "Percentage" Then Exit Sub
                Txt_Grid2.Visible = True
                Txt_Grid2.Text = ""
                Txt_Grid2.Text = Chr(e.keyAscii)
                Txt_Grid2.SelectionStart = Len(Txt_Grid2.Text)
                Txt_Grid2.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.Grid2.Top) + Grid2.CellTop)
                Txt_Grid2.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Me.Grid2.Left) + Grid2.CellLeft)
                Txt_Grid2.Width = VB6.TwipsToPixelsX(Grid2.CellWidth)
                Txt_Grid2.Height = VB6.TwipsToPixelsY(Grid2.CellHeight)
                Txt_Grid2.Focus()
        End Select
    End Sub

    Private Sub txt_search_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_search.KeyDown
        ' Arrow keys hand focus to the list for selection; Enter recalculates the item totals and
        ' then accepts the current list entry.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then lst_item_code.Focus()
        If e.KeyCode = Keys.Enter Then
            Call Show_Qty_Amount()
            Call Show_Values_Data()
        End If
    End Sub

    Private Sub txt_search_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_search.TextChanged
        ' Each text change refilters lst_item_code through Find_Record, which also receives
        ' lbl_error.
        Call Find_Record(Me, txt_search, lst_item_code, lbl_error)
    End Sub

    Private Sub lst_item_code_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lst_item_code.DoubleClick
        Call Show_Values_Data()
    End Sub
    ''' <summary>
    ''' Copies the selected list text into the requesting grid row and fills the related columns
    ''' from the database. The two item branches exit early, so the closing Grand_Total and
    ''' Move_Next_Panal(Grid2) run only for sundries.
    ''' </summary>
    Private Sub Show_Values_Data()
        If Identifier = 1 Then
            Grid1.TextMatrix(Grid1.Row, 1) = lst_item_code.Text
            Dim Value As String = lst_item_code.Text
            OpenConnection()
            SQL = "Select * from Item_Creation where item_Code ='" & QuoteHandler(Value) & "'"
            Cmd = New OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            If Reader.Read Then
                Grid1.TextMatrix(Grid1.Row, 2) = Reader("Item_Name") & ""
                ' "#.00" gives two decimals and no leading zero: 12.5 becomes "12.50", and a
                ' missing price (Val of "" is 0) becomes ".00".
                Grid1.TextMatrix(Grid1.Row, 5) = Format(Val(Reader("Sale_Price") & ""), "#.00")
            End If
            Frm_list.Visible = False
            ' Order matters: the row amount must exist before Show_Qty_Amount sums column 6, and
            ' Grand_Total reads the lbl_amount that the sum produces.
            Call Qty_multi_Rate()
            Call Show_Qty_Amount()
            Call Grand_Total()
            Grid1.Focus()
            Call Move_Next_Panal(Grid1)
            Exit Sub
        ElseIf Identifier = 555 Then
            Grid1.TextMatrix(Grid1.Row, 2) = lst_item_code.Text
            Dim Value As String = lst_item_code.Text
            OpenConnection()
            SQL = "Select * from Item_Creation where item_Name ='" & QuoteHandler(Value) & "'"
            Cmd = New OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            If Reader.Read Then
                Grid1.TextMatrix(Grid1.Row, 1) = Reader("Item_Code") & ""
                Grid1.TextMatrix(Grid1.Row, 5) = Format(Val(Reader("Sale_Price") & ""), "#.00")
            End If
            Frm_list.Visible = False
            Call Qty_multi_Rate()
            Call Show_Qty_Amount()
            Call Grand_Total()
            Grid1.Focus()
            Call Move_Next_Panal(Grid1)
            Exit Sub
        Else
            Grid2.TextMatrix(Grid2.Row, 1) = lst_item_code.Text
            Dim Value As String = lst_item_code.Text
            Dim Rate As Double
            OpenConnection()
            SQL = "Select * From Bill_Sundry_Master where Sundry_Name ='" & QuoteHandler(Value) & "'"
            Cmd = New OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            If Reader.Read Then
                ' Amount_Type decides between a percentage and a fixed sundry. Column 4 receives
                ' Amt_Type, which Grand_Total compares with "Additive" to choose between adding
                ' and subtracting.
                Dim Amount_Type As String = Reader("Amount_Type") & ""
                Grid2.TextMatrix(Grid2.Row, 4) = Reader("Amt_Type") & ""
                If Amount_Type = "Percentage" Then
                    Grid2.TextMatrix(Grid2.Row, 6) = Reader("Percentage") & ""
                    Grid2.TextMatrix(Grid2.Row, 3) = Amount_Type
                Else
                    ' A fixed sundry clears column 2, so no multiplier from an earlier choice
                    ' stays in the row.
                    Grid2.TextMatrix(Grid2.Row, 2) = ""
                    Grid2.TextMatrix(Grid2.Row, 3) = Amount_Type
                End If
                Rate = Val(Reader("Percentage") & "")
            End If
            Grid2.Focus()
        End If

        Call Grand_Total()
        Frm_list.Visible = False
        Call Move_Next_Panal(Grid2)
    End Sub

    Private Sub lst_item_code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lst_item_code.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call Show_Values_Data()
        End If
    End Sub
    Private Sub txt_grid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_grid.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter commits the editor value in "#.00" form, recomputes the row and the totals,
            ' hides the editor and advances to the next cell.
            Grid1.TextMatrix(Grid1.Row, Grid1.Col) = Format(Val(txt_grid.Text), "#.00")
            Call Qty_multi_Rate()
            Call Show_Qty_Amount()
            txt_grid.Visible = False
            Call Grand_Total()
            Grid1.Focus()
            Call Move_Next_Panal(Grid1)
        End If
    End Sub

    Private Sub txt_grid_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_grid.KeyPress
        Call Check_Numeric(txt_grid, e)
    End Sub

    Private Sub txt_grid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_grid.LostFocus
        ' Leaving the editor by mouse still commits its value through this handler; On Error
        ' Resume Next lets any error here pass without stopping the remaining steps.
        On Error Resume Next
        Grid1.TextMatrix(Grid1.Row, Grid1.Col) = Format(Val(txt_grid.Text), "#.00")
        Call Qty_multi_Rate()
        Call Show_Qty_Amount()
        txt_grid.Visible = False
        Call Grand_Total()
    End Sub
    Private Sub cmd_remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_remove.Click
        ' The trailing blank row cannot be removed. After a removal, rows 1 to Rows-2 are
        ' renumbered, totals are recomputed through Show_Qty_Amount, and the cursor goes back to
        ' the blank row.
        If Grid1.Row = Grid1.Rows - 1 Then Exit Sub
        Grid1.RemoveItem(Grid1.Row)
        For index As Integer = 1 To Grid1.Rows - 2
            Grid1.TextMatrix(index, 0) = index
        Next
        Call Show_Qty_Amount()
        Grid1.Row = Grid1.Rows - 1
        Grid1.Focus()
    End Sub
    Private Sub cmd_insert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_insert.Click
        ' Adds one row at the end and renumbers. For example, Rows goes from 5 to 6 and rows 1–4
        ' are numbered, so the old blank row becomes a numbered line.
        Grid1.Rows = Grid1.Rows + 1
        For index As Integer = 1 To Grid1.Rows - 2
            Me.Grid1.TextMatrix(index, 0) = index
        Next
    End Sub
    Private Sub Qty_multi_Rate()
        ' Sets column 6 of the current row to quantity times rate; for example, 3 × 12.50 gives
        ' "37.50".
        Grid1.TextMatrix(Grid1.Row, 6) = Format(Val(Grid1.TextMatrix(Grid1.Row, 3)) * Val(Grid1.TextMatrix(Grid1.Row, 5)), "#.00")
    End Sub
    Private Sub Show_Qty_Amount()
        Dim SUbTotalAmount As Double
        Dim Totalstock As Double
        ' Sums rows 1 to Rows-1; the trailing blank row adds nothing because Val("") is 0. lbl_qty
        ' shows the raw sum without formatting.
        For index As Double = 1 To Grid1.Rows - 1
            SUbTotalAmount = SUbTotalAmount + Val(Grid1.TextMatrix(index, 6))
            Totalstock = Totalstock + Val(Grid1.TextMatrix(index, 3))
        Next
        lbl_amount.Text = Format(SUbTotalAmount, "#.00")
        lbl_qty.Text = Totalstock
        Call Grand_Total()
    End Sub
    Private Sub Txt_Grid2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txt_Grid2.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' In column 2, values of 100 or more are rejected and the editor stays open, so the
            ' percentage multiplier stays below 100.
            If Grid2.Col = 2 And Val(Txt_Grid2.Text) >= 100 Then
                MsgBox("Please enter valid rate amount.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                Grid2.Focus()
                Exit Sub
            End If
            Grid2.TextMatrix(Grid2.Row, Grid2.Col) = Format(Val(Txt_Grid2.Text), "#.00")
            Txt_Grid2.Visible = False
            Grid2.Focus()
            Call Move_Next_Panal(Grid2)
            Call Grand_Total()
        End If
    End Sub
    Private Sub Txt_Grid2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Grid2.KeyPress
        Call Check_Numeric(Txt_Grid2, e)
    End Sub
    Private Sub txt_shipping_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_shipping.KeyDown
        If e.KeyCode = Keys.Enter Then
            Cmd_Save.Focus()
            Exit Sub
        End If
    End Sub
    Private Sub cmb_Voucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_Voucher.KeyDown
        sendKeyss(e)
    End Sub
    Private Sub cmb_Voucher_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_Voucher.SelectedIndexChanged
        ' Loads the chosen voucher's numbering mode. Unless that mode is "Manual", the voucher
        ' number box is cleared; it is also cleared when no matching voucher row exists, because
        ' Voucher_Type stays "".
        OpenConnection()
        SQL = "Select * From Voucher_Creation where Voucher_Name='" & QuoteHandler(Trim(cmb_Voucher.Text)) & "'"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Dim Voucher_Type As String = ""
        If Reader.Read Then
            Voucher_Type = Reader("Voucher_Numbering") & ""
        End If
        If Voucher_Type = "Manual" Then Exit Sub
        txt_voucher_no.Text = ""
    End Sub
    Private Sub Cmd_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_update.Click
        ' Needs User_Rights(2). It swaps the entry group boxes for GroupBox3 and moves focus to
        ' cmd_orderno.
        If User_Rights(2) = False Then Exit Sub
        cmd_back.Visible = False
        GroupBox3.Visible = True
        GroupBox5.Visible = False
        GroupBox6.Visible = False
        GroupBox7.Visible = False
        GroupBox8.Visible = False
        GroupBox9.Visible = False
        cmd_orderno.Focus()
    End Sub
    Private Sub Grand_Total()
        ' Starts from the item subtotal and walks sundry rows 1 to Rows-2, skipping the trailing
        ' blank row. Percentage rows first get column 5 = subtotal × column 6 / 100 × column 2 /
        ' 100. For example, 1000 × 18 / 100 × 50 / 100 = 90.00.
        Dim Total As Double = Val(lbl_amount.Text)
        For Index As Integer = 1 To Grid2.Rows - 2
            If Grid2.TextMatrix(Index, 3) = "Percentage" Then
                Dim Cal_Total As Double = Val(Val(lbl_amount.Text) * Val(Grid2.TextMatrix(Index, 6)) / 100) * Val(Grid2.TextMatrix(Index, 2)) / 100
                Grid2.TextMatrix(Index, 5) = Format(Cal_Total, "#.00")
            End If
            Dim Amounts As String = Trim(Grid2.TextMatrix(Index, 4))
            ' Only the exact text "Additive" adds. Any other text, blank included, subtracts: with
            ' a 1000 subtotal and the 90 sundry above, "Additive" gives 1090.00 and anything else
            ' gives 910.00.
            If Amounts = "Additive" Then
                Total += Val(Grid2.TextMatrix(Index, 5))
            Else
                Total -= Val(Grid2.TextMatrix(Index, 5))
            End If
        Next
        lbl_total.Text = Format(Total, "#.00")
    End Sub

    Private Sub Txt_Grid2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Grid2.LostFocus
        ' Only hides the editor; a Txt_Grid2 value is stored only when Enter is pressed.
        Txt_Grid2.Visible = False
    End Sub
    ''' <summary>
    ''' Writes one Stock_in_Master row and one Stock_in_Details row per item line, all keyed by
    ''' Val(lbl_serial.Text). Save_Tax_Detail and Go_For_Stock then run in that order.
    ''' </summary>
    Private Sub SAVE_Details()
        Dim Image_Symbology As String = ""
        Dim Symbol_Color As String = ""
        Dim Back_Color As String = ""

        If ISShow = True Then
            Image_Symbology = Symbology
            Symbol_Color = GET_COLOR_VALUE(BARLABEL.ForeColor)
            Back_Color = GET_COLOR_VALUE(BARLABEL.BackColor)
        Else
            Image_Symbology = ""
            Symbol_Color = ""
            Back_Color = ""
        End If
        Call OpenConnection()
        ' The escaped slashes in "MM\/dd\/yyyy" force a literal "/" whatever the current culture's
        ' date separator; Shipping_Charge is always written as 0.
        SQL = "Insert into Stock_in_Master(S_no,Receive_From,Receive_To,Address,Voucher_Type,Voucher_no,Delivery_Date,Expiration_Date,Total_Qty,Total_Amount,Shipping_Charge,Grand_Total,Memo,Sale_Type,Fontname,Forcol,Bakcol,[Currency],Rate) " & _
        "values (" & Val(lbl_serial.Text) & ",'" & QuoteHandler(Me.cmb_customer.Text) & "','" & QuoteHandler(ComboBox1.Text) & "','" & QuoteHandler(Me.txt_Address.Text) & "', '" & QuoteHandler(Me.cmb_Voucher.Text) & "'," & _
              Val(Me.txt_voucher_no.Text) & ",'" & Format(dtp_Date.Value.Date, "MM\/dd\/yyyy") & "','" & Format(dtp_expiration_date.Value.Date, "MM\/dd\/yyyy") & "'," & _
              Val(lbl_qty.Text) & "," & Val(lbl_amount.Text) & ",0, " & Val(lbl_total.Text) & ",'" & QuoteHandler(txt_narration.Text) & "','" & QuoteHandler(Trim(cmb_Sale_Type.Text)) & "', '" & QuoteHandler(Image_Symbology) & "', '" & Symbol_Color & "', '" & Back_Color & "','" & QuoteHandler(Me.cmb_currency.Text) & "'," & Conv_Rate & ")"

        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.ExecuteReader()

        ' Stops at Rows-2, so the trailing blank row is never saved as a detail line.
        For Counter As Integer = 1 To Grid1.Rows - 2
            SQL = "Insert into Stock_in_Details(S_no,Item_COde,Item_Name,Qty,Rate,Amount) " & _
            "values (" & Val(lbl_serial.Text) & ", '" & QuoteHandler(Grid1.TextMatrix(Counter, 1)) & "', '" & QuoteHandler(Grid1.TextMatrix(Counter, 2)) & "'," & _
                  Val(Grid1.TextMatrix(Counter, 3)) & "," & Val(Grid1.TextMatrix(Counter, 5)) & "," & Val(Grid1.TextMatrix(Counter, 6)) & ")"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
        Next
        Call Save_Tax_Detail()
        Call Go_For_Stock()


    End Sub

    Private Sub cmd_close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_close.Click
        ' Re-enables GroupBox2, hides GroupBox3 and resets Filter, then runs the cancel handler
        ' directly to reset the rest of the form.
        GroupBox2.Enabled = True
        GroupBox3.Visible = False
        Filter = 0
        Call Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs())
    End Sub
End Class
