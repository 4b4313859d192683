' Stock-transfer entry form built on two flex grids: Grid1 holds item rows (code, name, quantity,
' rate, amount) and Grid2 holds bill-sundry rows that add to or subtract from the total. A
' keystroke in a grid cell either opens the shared pick list (Frm_list, lst_item_code, txt_search)
' or floats an edit textbox over the cell. The Identifier field tells Show_Values_Data which grid
' and columns the chosen list entry fills. After each edit, Qty_multi_Rate, Show_Qty_Amount and
' Grand_Total recompute the row amount, the totals and the grand total, in that order.
' SAVE_Details writes one master row and one detail row per item, then calls the tax and stock
' routines.
Imports System.Data.Odbc
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Partial Public Class Frm_Stock_Transfer
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmd_orderno As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents cmd_back As System.Windows.Forms.Button
    Friend WithEvents cmb_Sale_Type As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Selects the target of the pick list: 1 is an item-code lookup, 555 an item-name lookup, and
    ''' any other value (2 is what Grid2 sets) a bill-sundry lookup into Grid2.
    ''' </summary>
    Dim Identifier As Integer
    Dim Filter As Integer
    ''' <summary>
    ''' When True, SAVE_Details stores Symbology and the BARLABEL colours; otherwise those three
    ''' columns are saved as empty strings.
    ''' </summary>
    Dim Isshow As Boolean
    Dim Symbology As String
    ''' <summary>
    ''' Concatenated directly into the master insert as the Rate column.
    ''' </summary>
    Dim Conv_Rate As Double

    ''' <summary>
    ''' Esc (27) is ignored. Enter (13) advances to the next cell except on the last row. Any other
    ''' key typed on the last row numbers it in column 0 and appends a row, so Grid1 always ends
    ''' with a blank entry row.
    ''' </summary>
    Private Sub Grid1_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid1.KeyPressEvent

        If e.keyAscii = 27 Then
            Exit Sub
        End If

        If e.keyAscii = 13 Then
            If Grid1.Row = Grid1.Rows - 1 Then
            Else
                Move_Next_Panal(Grid1)
            End If
        Else
            If Grid1.Row = Grid1.Rows - 1 Then
                Grid1.TextMatrix(Grid1.Row, 0) = Grid1.Row
                Grid1.Rows = Grid1.Rows + 1
            End If

            ' Columns 1 and 2 open the pick list seeded with the typed character. Columns 3 and 5
            ' (quantity and rate) open the floating editor. Column 6 is computed, so typing there
            ' does nothing.
            Select Case Grid1.Col
                Case 1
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
                Case 3, 5
                    txt_grid.Visible = True
                    ' Only a digit is carried into the editor as its first character; any other
                    ' key starts it empty.
                    txt_grid.Text = IIf(IsNumeric(Chr(e.keyAscii)), Chr(e.keyAscii), "")
                    txt_grid.SelectionStart = Len(txt_grid.Text)
                    ' CellTop and CellLeft are twips relative to the grid, so the grid's pixel
                    ' position is converted to twips, the offset is added, and the sum is
                    ' converted back to pixels.
                    txt_grid.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Grid1.Top) + Grid1.CellTop)
                    txt_grid.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grid1.Left) + Grid1.CellLeft)
                    txt_grid.Width = VB6.TwipsToPixelsX(Grid1.CellWidth)
                    txt_grid.Height = VB6.TwipsToPixelsY(Grid1.CellHeight)
                    txt_grid.Focus()
                Case 6
            End Select
        End If


    End Sub

    Private Sub Grid2_KeyDownEvent(ByVal sender As System.Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent) Handles Grid2.KeyDownEvent
    End Sub

    ''' <summary>
    ''' Follows the same Esc, Enter and append-row rules as Grid1, applied to the bill-sundry grid.
    ''' </summary>
    Private Sub Grid2_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid2.KeyPressEvent
        If e.keyAscii = 27 Then
            Exit Sub
        End If

        If e.keyAscii = 13 Then
            If Grid2.Row = Grid2.Rows - 1 Then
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
                    Label9.Text = "Select Bill Sundry"
                    Identifier = 2
                    Frm_list.Visible = True
                    Adding_Items_To_List(Me, lst_item_code, "Bill_Sundry_Master", "Sundry_Name", "")
                    txt_search.Text = Chr(e.keyAscii)
                    txt_search.SelectionStart = Len(txt_search.Text)
                    txt_search.Focus()
                Case 2
                    ' Column 2 holds the rate applied to a percentage sundry, so it can be edited
                    ' only when column 3 says "Percentage".
                    If Trim(Grid2.TextMatrix(Grid2.Row, 3)) <> "Percentage" Then Exit Sub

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
                    ' Column 5 is the amount; for percentage sundries Grand_Total computes it, so
                    ' only fixed sundries accept typed amounts.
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

    ''' <summary>
    ''' Arrow keys hand focus to the list. Enter commits whatever entry the list currently has
    ''' selected.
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

    Private Sub txt_search_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_search.TextChanged
        Find_Record(Me, txt_search, lst_item_code, lbl_error)
    End Sub

    Private Sub lst_item_code_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lst_item_code.DoubleClick

        Show_Values_Data()

    End Sub
    ''' <summary>
    ''' Reads lst_item_code.Text and writes the looked-up fields into the current row of the grid
    ''' chosen by Identifier. Sale_Price is formatted "#.00", so 12.5 becomes "12.50" and a missing
    ''' price becomes ".00".
    ''' </summary>
    Private Sub Show_Values_Data()
        Dim Item, Item_Type As String
        Dim Vat_Per As Double
        If Identifier = 1 Then
            Grid1.TextMatrix(Grid1.Row, 1) = lst_item_code.Text
            Item = lst_item_code.Text
            OpenConnection()
            SQL = "Select * from Item_Creation where item_Code =?"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("@Item_Code", Item)
            Reader = Cmd.ExecuteReader
            If Reader.Read Then
                Grid1.TextMatrix(Grid1.Row, 2) = Reader("Item_Name") & ""
                Grid1.TextMatrix(Grid1.Row, 5) = Format(Val(Reader("Sale_Price") & ""), "#.00")
            End If
            Frm_list.Visible = False
            ' Must run in this order: the row amount first, then the column sums that fill
            ' lbl_amount, because Grand_Total reads lbl_amount.
            Qty_multi_Rate()
            Show_Qty_Amount()
            Grand_Total()

            Grid1.Focus()
            Move_Next_Panal(Grid1)
        Else
            If Identifier = 555 Then
                Grid1.TextMatrix(Grid1.Row, 2) = lst_item_code.Text
                Item = lst_item_code.Text
                OpenConnection()
                SQL = "Select * from Item_Creation where item_Name =?"
                Cmd = New OdbcCommand(SQL, Conn)
                Cmd.Parameters.AddWithValue("@Item_Name", Item)
                Reader = Cmd.ExecuteReader
                If Reader.Read Then
                    Grid1.TextMatrix(Grid1.Row, 1) = Reader("Item_Code") & ""
                    Grid1.TextMatrix(Grid1.Row, 5) = Format(Val(Reader("Sale_Price") & ""), "#.00")
                End If
                Frm_list.Visible = False
                Qty_multi_Rate()
                Show_Qty_Amount()
                Grand_Total()

                Grid1.Focus()
                Move_Next_Panal(Grid1)
            Else
                ' Sundry branch: column 3 receives Amount_Type and column 4 receives Amt_Type,
                ' which Grand_Total treats as adding only when it equals "Additive".
                Grid2.TextMatrix(Grid2.Row, 1) = lst_item_code.Text

                Item = lst_item_code.Text
                OpenConnection()
                SQL = "Select * From Bill_Sundry_Master where Sundry_Name =?"
                Cmd = New OdbcCommand(SQL, Conn)
                Cmd.Parameters.AddWithValue("@Sundry_Name", Item)
                Reader = Cmd.ExecuteReader


                If Reader.Read Then
                    Item_Type = Reader("Amount_Type") & ""
                    Grid2.TextMatrix(Grid2.Row, 4) = Reader("Amt_Type") & ""

                    ' Percentage sundries take their base percentage from the master into column
                    ' 6. Fixed ones clear the rate column instead.
                    If Item_Type = "Percentage" Then
                        Grid2.TextMatrix(Grid2.Row, 6) = Reader("Percentage") & ""
                        Grid2.TextMatrix(Grid2.Row, 3) = Item_Type
                    Else
                        Grid2.TextMatrix(Grid2.Row, 2) = ""
                        Grid2.TextMatrix(Grid2.Row, 3) = Item_Type
                    End If
                    Vat_Per = Reader("Percentage") & ""
                End If
                Grid2.Focus()
                Grand_Total()
                Frm_list.Visible = False
                Move_Next_Panal(Grid2)
            End If
        End If
    End Sub
    Private Sub lst_item_code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lst_item_code.KeyDown
        If e.KeyCode = Keys.Enter Then
            Show_Values_Data()
        End If
    End Sub
    ''' <summary>
    ''' Enter commits the edited value, recomputes the row and the totals, hides the editor and
    ''' moves on to the next cell.
    ''' </summary>
    Private Sub txt_grid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_grid.KeyDown
        If e.KeyCode = Keys.Enter Then
            Grid1.TextMatrix(Grid1.Row, Grid1.Col) = Format(Val(txt_grid.Text), "#.00")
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
    ''' Leaving the editor by other means commits the value the same way, so the grid cell and
    ''' totals stay in step. Any error raised during the commit is skipped.
    ''' </summary>
    Private Sub txt_grid_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_grid.LostFocus
        On Error Resume Next

        Grid1.TextMatrix(Grid1.Row, Grid1.Col) = Format(Val(txt_grid.Text), "#.00")
        Qty_multi_Rate()
        Show_Qty_Amount()
        txt_grid.Visible = False
        Grand_Total()

    End Sub
    ''' <summary>
    ''' The trailing blank row cannot be removed. After removal, column 0 is renumbered 1..Rows-2,
    ''' leaving the blank row unnumbered, and the totals are recomputed.
    ''' </summary>
    Private Sub cmd_remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_remove.Click
        Dim Ros As Integer
        If Grid1.Row = Grid1.Rows - 1 Then Exit Sub
        Grid1.RemoveItem(Grid1.Row)
        For Ros = 1 To Grid1.Rows - 2
            Grid1.TextMatrix(Ros, 0) = Ros
        Next
        Show_Qty_Amount()
        Grid1.Row = Grid1.Rows - 1
        Grid1.Focus()
    End Sub

    ''' <summary>
    ''' Appends a new blank trailing row; renumbering then gives the previous trailing row its
    ''' number.
    ''' </summary>
    Private Sub cmd_insert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_insert.Click
        Dim ros As Integer

        Grid1.Rows = Grid1.Rows + 1
        For ros = 1 To Grid1.Rows - 2
            Grid1.TextMatrix(ros, 0) = ros
        Next
    End Sub
    ''' <summary>
    ''' Amount is quantity times rate; for example, quantity "3" and rate "12.50" give "37.50" in
    ''' column 6.
    ''' </summary>
    Private Sub Qty_multi_Rate()
        Grid1.TextMatrix(Grid1.Row, 6) = Format(Val(Grid1.TextMatrix(Grid1.Row, 3)) * Val(Grid1.TextMatrix(Grid1.Row, 5)), "#.00")
    End Sub
    ''' <summary>
    ''' Sums the amount and quantity columns over every row, including the blank trailing row (which
    ''' adds zero), and then refreshes the grand total.
    ''' </summary>
    Private Sub Show_Qty_Amount()
        Dim Total, Tota_Qty, Indix As Double
        For Indix = 1 To Grid1.Rows - 1
            Total += Val(Grid1.TextMatrix(Indix, 6))
            Tota_Qty += Val(Grid1.TextMatrix(Indix, 3))
        Next
        lbl_amount.Text = Format(Total, "#.00")
        lbl_qty.Text = Tota_Qty
        Grand_Total()

    End Sub
    ''' <summary>
    ''' A percentage rate of 100 or more is rejected and the editor stays open with its text.
    ''' Otherwise the value is committed formatted "#.00" and the grand total is recomputed.
    ''' </summary>
    Private Sub Txt_Grid2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txt_Grid2.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Grid2.Col = 2 And Val(Txt_Grid2.Text) >= 100 Then
                MsgBox("Please enter valid rate amount.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                Grid2.Focus()
                Exit Sub
            End If
            Grid2.TextMatrix(Grid2.Row, Grid2.Col) = Format(Val(Txt_Grid2.Text), "#.00")
            Txt_Grid2.Visible = False
            Grid2.Focus()
            Move_Next_Panal(Grid2)
            Grand_Total()
        End If
    End Sub
    Private Sub Txt_Grid2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_Grid2.KeyPress
        Check_Numeric(Txt_Grid2, e)
    End Sub
    Private Sub txt_shipping_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_shipping.KeyDown
        If e.KeyCode = Keys.Enter Then
            Cmd_Save.Focus()
        End If
    End Sub
    Private Sub cmb_Voucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_Voucher.KeyDown
        sendKeyss(e)
    End Sub

    ''' <summary>
    ''' If the chosen voucher uses "Manual" numbering, the typed voucher number is kept. Any other
    ''' numbering, or a voucher not found, clears it.
    ''' </summary>
    Private Sub cmb_Voucher_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_Voucher.SelectedIndexChanged
        Dim S_Type As String = ""
        OpenConnection()
        SQL = "Select * From Voucher_Creation where Voucher_Name=?"
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.Parameters.AddWithValue("@Voucher_Name", Trim(cmb_Voucher.Text))
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            S_Type = Reader("Voucher_Numbering") & ""
        End If
        If S_Type = "Manual" Then
            Exit Sub
        End If
        txt_voucher_no.Text = ""
    End Sub
    Private Sub Cmd_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_update.Click
        ' Does nothing without right 2; otherwise it shows GroupBox3 and hides the other entry
        ' panels.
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
    ''' <summary>
    ''' Starts from lbl_amount and walks every sundry row except the trailing blank one. A
    ''' percentage row gets amount × column 6 / 100 × column 2 / 100; for example, 1000 × 12 / 100 ×
    ''' 50 / 100 = 60. An Additive row adds its column 5, so 1000 becomes 1060; any other type
    ''' subtracts it.
    ''' </summary>
    Private Sub Grand_Total()
        Dim Grand, Rate As Double
        Grand = Val(lbl_amount.Text)
        Dim Ros As Integer
        Dim Sundry_Type As String
        For Ros = 1 To Grid2.Rows - 2


            If Grid2.TextMatrix(Ros, 3) = "Percentage" Then
                Rate = Val(Val(lbl_amount.Text) * Val(Grid2.TextMatrix(Ros, 6)) / 100) * Val(Grid2.TextMatrix(Ros, 2)) / 100
                Grid2.TextMatrix(Ros, 5) = Format(Rate, "#.00")
            End If
            Sundry_Type = Trim(Grid2.TextMatrix(Ros, 4))
            If Sundry_Type = "Additive" Then
                Grand += Val(Grid2.TextMatrix(Ros, 5))
            Else
                Grand -= Val(Grid2.TextMatrix(Ros, 5))
            End If
        Next
        lbl_total.Text = Format(Grand, "#.00")
    End Sub
    ''' <summary>
    ''' Unlike txt_grid, losing focus only hides this editor, so a value is kept only when Enter is
    ''' pressed.
    ''' </summary>
    Private Sub Txt_Grid2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Grid2.LostFocus
        Txt_Grid2.Visible = False
    End Sub

    ''' <summary>
    ''' Numbers and dates are concatenated into the SQL; text values use ? placeholders. The
    ''' backslash in "MM\/dd\/yyyy" forces a literal slash whatever the culture's date separator is.
    ''' </summary>
    Private Sub SAVE_Details()
        Dim Bar_Code As String = ""
        Dim Bar_Forcolor As String = ""
        Dim Bar_Bakcol As String = ""
        If Isshow = True Then
            Bar_Code = Symbology
            Bar_Forcolor = GET_COLOR_VALUE(BARLABEL.ForeColor)
            Bar_Bakcol = GET_COLOR_VALUE(BARLABEL.BackColor)
        Else
            Bar_Code = ""
            Bar_Forcolor = ""
            Bar_Bakcol = ""
        End If
        OpenConnection()
        ' Shipping_Charge is always saved as 0, and S_no comes from lbl_serial, which ties the
        ' master row to its detail rows.
        SQL = "Insert into Stock_Transfer_Master(S_no,Trans_From,Trans_To,Address,Voucher_Type,Voucher_no,Delivery_Date,Expiration_Date,Total_Qty,Total_Amount,Shipping_Charge,Grand_Total,Memo,Sale_Type,Fontname,Forcol,Bakcol,[Currency],Rate) values (" & Val(lbl_serial.Text) & ",?,?,?,?," & Val(txt_voucher_no.Text) & ",'" & Format(dtp_Date.Value.Date, "MM\/dd\/yyyy") & "','" & Format(dtp_expiration_date.Value.Date, "MM\/dd\/yyyy") & "'," & Val(lbl_qty.Text) & "," & Val(lbl_amount.Text) & ",0, " & Val(lbl_total.Text) & ",?,?,?,?,?,?," & Conv_Rate & ")"
        Cmd = New OdbcCommand(SQL, Conn)
        ' ODBC binds ? markers by position, not by name, so these AddWithValue calls must stay in
        ' the same order as the placeholders in the SQL.
        Cmd.Parameters.AddWithValue("@Trans_From", cmb_customer.Text)
        Cmd.Parameters.AddWithValue("@Trans_To", Trans_To.Text)
        Cmd.Parameters.AddWithValue("@Address", txt_Address.Text)
        Cmd.Parameters.AddWithValue("@Voucher_Type", cmb_Voucher.Text)
        Cmd.Parameters.AddWithValue("@Memo", txt_narration.Text)
        Cmd.Parameters.AddWithValue("@Sale_Type", Trim(cmb_Sale_Type.Text))
        Cmd.Parameters.AddWithValue("@Fontname", Bar_Code)
        Cmd.Parameters.AddWithValue("@Forcol", Bar_Forcolor)
        Cmd.Parameters.AddWithValue("@Bakcol", Bar_Bakcol)
        Cmd.Parameters.AddWithValue("@Currency", cmb_currency.Text)
        Cmd.ExecuteReader()

        Dim R As Integer
        ' Rows 1..Rows-2 skip the blank trailing entry row; each saved row repeats the master's
        ' S_no.
        For R = 1 To Grid1.Rows - 2
            SQL = "Insert into Stock_Transfer_Details(S_no,Item_COde,Item_Name,Qty,Rate,Amount) values (" & Val(lbl_serial.Text) & ", ?, ?," & Val(Grid1.TextMatrix(R, 3)) & "," & Val(Grid1.TextMatrix(R, 5)) & "," & Val(Grid1.TextMatrix(R, 6)) & ")"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("@Item_Code", Grid1.TextMatrix(R, 1))
            Cmd.Parameters.AddWithValue("@Item_Name", Grid1.TextMatrix(R, 2))
            Cmd.ExecuteReader()
        Next
        ' Tax and stock postings run only after the master row and all detail rows are written.
        Call Save_Tax_Detail()
        Call Go_For_Stock()
    End Sub
    ''' <summary>
    ''' Re-enables GroupBox2, hides GroupBox3 and resets Filter, then runs the cancel handler to
    ''' finish resetting the form.
    ''' </summary>
    Private Sub cmd_close_Click(sender As System.Object, e As System.EventArgs) Handles cmd_close.Click
        GroupBox2.Enabled = True
        GroupBox3.Visible = False
        Filter = 0
        Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs)
    End Sub
End Class
