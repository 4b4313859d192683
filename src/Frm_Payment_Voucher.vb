' Enters, edits, deletes and searches payment vouchers made of debit and credit lines against
' accounts. Each voucher is stored as one Payment_Voucher_Master header row keyed by S_no, plus
' Payment_Details rows that share that S_no. In Grid1, a key pressed on a cell opens an overlay
' editor or the Frm_list picker. Pressing Enter in that editor writes the value back, recomputes
' the debit and credit totals into lbl_qty and lbl_amount, and moves on. Saving checks the lines
' and the balance, then either allocates a new S_no or deletes the rows for the current one,
' before SAVE_Details writes everything afresh. The search panel sets Filter, Display_Records
' fills Grid3, and Show_Record loads the chosen voucher and clears Adding so the next save
' replaces it; the database work shares Conn, SQL, Cmd and Reader, with OpenConnection called
' before each new command.
#Region " Importing Libraries "
Imports System.Data.Odbc
Imports AxMSFlexGridLib
Imports Microsoft.VisualBasic.Compatibility.VB6
#End Region

Public Class Frm_Payment_Voucher

#Region " Variables "
    '****************** Start Variables ***********************
    Dim Adding As Boolean
    ''' <summary>
    ''' Tells Show_Values_Data which Grid1 column opened the picker: 1 means the list holds account
    ''' numbers (column 2), and 9 means it holds account names (column 3).
    ''' </summary>
    Dim Identifier As Integer
    ''' <summary>
    ''' Chooses the query in Display_Records: 1 searches by voucher number, 2 by date range and 3 by
    ''' total amount range. cmd_close resets it to 0.
    ''' </summary>
    Dim Filter As Integer
#End Region

#Region " Form Activate,KeyDown,Load "
    '****************** Start Form Activate *******************
    Private Sub Frm_Payment_Voucher_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs every time the form is activated; the query's result is left in the shared Reader.
        OpenConnection()
        SQL = "Select * from Tax_Type where Tax_Type <> 'Purchase'"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
    End Sub
    '****************** End Form Activate *********************
    '****************** Start From Load ***********************
    Private Sub Frm_Payment_Voucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape abandons an account pick: the picker closes and focus returns to the header group
        ' without touching the grid.
        If e.KeyCode = Keys.Escape Then
            If Frm_list.Visible = True Then
                Frm_list.Visible = False
                GroupBox1.Focus()
            End If
        End If
    End Sub
    Private Sub Frm_Payment_Voucher_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The form opens in add mode: Adding is True, so a save allocates a new S_no, and
        ' button_setting(1) leaves only Save and Cancel enabled.
        Adding = True
        dtp_Date.Value = Get_Todays_date()
        Grid_Setting()
        button_setting(1)
        GroupBox3.Location = New Point(0, 43)
        Frm_list.Location = New Point(201, 110)
        OpenConnection()
        ' Only voucher names of type 'Sales' are offered. The chosen name is saved as Voucher_Type
        ' and forms part of the duplicate check on save. Appending "" turns a DBNull name into an
        ' empty string.
        SQL = "Select * from Voucher_Creation where Voucher_Type = 'Sales'"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Do While Reader.Read
            cmb_Voucher.Items.Add(Reader("Voucher_Name") & "")
        Loop
        ' The three search-criteria boxes share one position, so only the one made visible is
        ' seen.
        GroupBox6.Location = New Point(209, 134)
        GroupBox5.Location = New Point(209, 134)
        GroupBox7.Location = New Point(209, 134)
        GroupBox3.Location = New Point(3, 46)
        Grid3.Location = New Point(3, 46)
        Grid3_Setting()
    End Sub
    '****************** End From Load *************************
#End Region

#Region " Button Setting "
    '****************** Start Button Setting ******************
    Private Sub Grid_Setting()
        ' Grid1 starts with the fixed header row and one blank row. That trailing blank row is
        ' kept as the entry row, which is why loops over saved lines stop at Rows - 2.
        With Grid1
            .Rows = 2
            .Cols = 7
            .set_TextMatrix(0, 0, "S.No.") : .set_ColWidth(0, 600)
            .set_TextMatrix(0, 1, "Account No.") : .set_ColWidth(1, 2000)
            .set_TextMatrix(0, 2, "Account Name") : .set_ColWidth(2, 3500)
            .set_TextMatrix(0, 3, "Nature") : .set_ColWidth(3, 1500)
            .set_TextMatrix(0, 4, "Debit") : .set_ColWidth(4, 1500)
            .set_TextMatrix(0, 5, "Credit") : .set_ColWidth(5, 1500)
            .set_TextMatrix(0, 6, "Narration") : .set_ColWidth(6, 2500)
        End With
        ' MSFlexGrid's ColPosition moves the column labelled Nature to index 1 and shifts Account
        ' No. and Account Name to 2 and 3. Every other method indexes Grid1 this way: 1 Nature, 2
        ' account number, 3 account name, 4 debit, 5 credit, 6 narration.
        Grid1.set_ColPosition(3, 1)
    End Sub
    Private Sub Cmd_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_exit.Click
        Me.Close()
    End Sub
    'Buttons Setting 
    Public Sub button_setting(ByVal button_n0 As Integer)
        ' Mode 1 is new entry (Save, Cancel), 2 is after save (all but Save) and 3 is idle (Add,
        ' Update). Mode 4 is a loaded voucher (Save, Cancel, Delete) and mode 5 is Add, Cancel and
        ' Update. Any other number leaves the buttons as they are.
        On Error GoTo L0
        Select Case button_n0
            Case (1)
                Cmd_Add.Enabled = False
                Cmd_Save.Enabled = True
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = False
                Cmd_delete.Enabled = False
            Case (2)
                Cmd_Add.Enabled = True
                Cmd_Save.Enabled = False
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = True
                Cmd_delete.Enabled = True
            Case (3)
                Cmd_Add.Enabled = True
                Cmd_Save.Enabled = False
                Cmd_Cancel.Enabled = False
                Cmd_update.Enabled = True
                Cmd_delete.Enabled = False
            Case (4)
                Cmd_Add.Enabled = False
                Cmd_Save.Enabled = True
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = False
                Cmd_delete.Enabled = True
            Case (5)
                Cmd_Add.Enabled = True
                Cmd_Save.Enabled = False
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = True
                Cmd_delete.Enabled = False
        End Select
        Exit Sub
L0:
        ' Shows the error text with the error number as the box's title.
        MsgBox(Err.Description, , Err.Number)
    End Sub
#End Region

#Region " Key Down Validation "
    '****************** Start Key Down Validation *************
    Private Sub txt_customer_name_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub
    Private Sub cmb_customer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub
    Private Sub txt_Address_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub
    Private Sub txt_voucher_no_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_voucher_no.KeyDown
        sendKeyss(e)
    End Sub
    Private Sub dtp_Date_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtp_Date.KeyDown
        sendKeyss(e)
    End Sub
    Private Sub dtp_expiration_date_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub
    '****************** End Key Down Validation ***************
#End Region

#Region " Buttons Click Event "
    '****************** Start Add Button **********************
    Private Sub Cmd_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Add.Click
        ' Clearing lbl_serial and setting Adding makes the next save insert a new voucher under a
        ' freshly computed S_no.
        lbl_serial.Text = ""
        Adding = True
        button_setting(1)
        Clear_All()
        GroupBox1.Enabled = True
        cmb_Voucher.Focus()
    End Sub
    '****************** End Add Button ************************
    '****************** Start Save Button *********************
    Private Sub Cmd_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click
        ' Two rows means only the header and the blank entry row, so no line has been entered.
        If Grid1.Rows <= 2 Then
            MsgBox("Please enter Item's Detail.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            Grid1.Focus()
            Exit Sub
        End If

        ' lbl_qty holds the debit total and lbl_amount the credit total (see Show_Qty_Amount). For
        ' example, debits of 500.00 against credits of 450.00 are refused here.
        If Val(lbl_qty.Text) <> Val(lbl_amount.Text) Then
            MsgBox("Debit credit amount should be equal.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            Grid1.Focus()
            Exit Sub
        End If

        'Check Code If Exist or not 
        Dim i As Integer
        Dim j As Integer
        ' Walks every line except the trailing entry row. Only the j = 1 case acts, so each line
        ' must have a Nature and a non-zero debit or credit. For example, a Debit line with both
        ' amounts blank stops on "Please enter the amount.", with the cursor on that row.
        For i = 1 To Grid1.Rows - 2
            For j = 1 To Grid1.Cols - 1
                Select Case j
                    Case 1

                        If Grid1.get_TextMatrix(i, j) = "" Then
                            ' Row 0 of column 1 holds the moved "Nature" header, so the message
                            ' reads "Please enter Nature".
                            MsgBox("Please enter " & Grid1.get_TextMatrix(0, j), MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                            Grid1.Row = i : Grid1.Col = j
                            Grid1.Focus()
                            Exit Sub
                        End If

                        If Val(Grid1.get_TextMatrix(i, 4)) = 0 And Val(Grid1.get_TextMatrix(i, 5)) = 0 Then
                            MsgBox("Please enter the amount.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                            Grid1.Row = i : Grid1.Col = j
                            Grid1.Focus()
                            Exit Sub
                        End If

                End Select
            Next
        Next
        ' A new voucher is refused if the same voucher number already exists under the same
        ' voucher type; trimmed text is compared.
        If Adding = True Then
            OpenConnection()
            SQL = "Select * From Payment_Voucher_Master Where Voucher_NO=? and Voucher_Type  = ?"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("?", Trim(txt_voucher_no.Text))
            Cmd.Parameters.AddWithValue("?", Trim(cmb_Voucher.Text))
            Reader = Cmd.ExecuteReader
            If Reader.Read Then
                MsgBox("Voucher No. Already exist.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                txt_voucher_no.Focus()
                Exit Sub
            End If
            ' The new S_no is the table's maximum plus one; for example, a maximum of 41 gives 42.
            ' An empty table returns DBNull, which becomes 0 and then 1. lbl_serial carries the
            ' value into SAVE_Details.
            Dim Max_No As Integer
            OpenConnection()
            SQL = "Select Max(S_no) as var1 from Payment_Voucher_Master"
            Cmd = New OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            If Reader.Read Then
                Max_No = IIf(Reader.IsDBNull(0), 0, Reader("var1"))
            End If
            Max_No += 1
            lbl_serial.Text = Max_No
            SAVE_Details()

        Else
            ' On an edit, the header and all detail rows for the loaded S_no are deleted and then
            ' re-inserted by SAVE_Details. The voucher keeps its serial, and lines removed in the
            ' grid disappear from the database. No duplicate-number check runs on this path.
            OpenConnection()
            SQL = "delete from Payment_Voucher_Master where S_No = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
            OpenConnection()
            SQL = "Delete From Payment_Details where S_No  = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
            SAVE_Details()
        End If
        ' After a successful save, mode 2 applies and the header fields are locked until Add or a
        ' loaded record re-enables them.
        button_setting(2)
        GroupBox1.Enabled = False
    End Sub
    '****************** End Save Button ***********************
    '****************** Start Cancel Button *******************
    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        ' Cancel leaves any picker or search panel, empties the voucher and returns to idle mode
        ' 3.
        Frm_list.Visible = False
        button_setting(3)
        GroupBox3.Visible = False
        Clear_All()
        GroupBox1.Enabled = False
        Cmd_Add.Focus()
    End Sub
    Private Sub Clear_All()
        cmb_Voucher.Text = ""
        txt_voucher_no.Text = ""
        dtp_Date.Value = Today.Date
        txt_narration.Text = ""
        ' Setting Rows to 1 drops every line, and setting it back to 2 recreates the single blank
        ' entry row under the header.
        Grid1.Rows = 1 : Grid1.Rows = 2
        ' Empty totals read as 0 through Val wherever they are used.
        lbl_amount.Text = ""
        lbl_qty.Text = ""
    End Sub
    '****************** End Cancel Button *********************
#End Region

#Region " Grid 1 Events "
    '****************** Start Grid 1 **************************
    Private Sub Grid1_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid1.KeyPressEvent
        ' Enter (13) moves to the next cell through Move_Next_Panal, except on the entry row. Any
        ' other key opens the editor that belongs to the current column.
        If e.keyAscii = 13 Then
            If Grid1.Row = Grid1.Rows - 1 Then
            Else
                Move_Next_Panal(Grid1)
            End If
        Else
            If Grid1.Row = Grid1.Rows - 1 Then
                ' Typing on the entry row numbers it and appends a new blank row, so the last row
                ' is always blank. For example, with a header and three rows, typing in row 3
                ' writes "3" in column 0 and grows the grid to 5 rows.
                Grid1.set_TextMatrix(Grid1.Row, 0, Grid1.Row) : Grid1.Rows = Grid1.Rows + 1
            End If
            Select Case Grid1.Col
                ' Cell positions are in twips while form controls use pixels. The grid's pixel
                ' origin is converted to twips, the cell offset is added, and the result is
                ' converted back so the combo lies over the cell.
                Case 1
                    cmb_nature.Visible = True
                    cmb_nature.Top = TwipsToPixelsY(PixelsToTwipsY(Grid1.Top) + Grid1.CellTop)
                    cmb_nature.Left = TwipsToPixelsX(PixelsToTwipsX(Grid1.Left) + Grid1.CellLeft)
                    cmb_nature.Width = TwipsToPixelsX(Grid1.CellWidth)
                    cmb_nature.Height = TwipsToPixelsY(Grid1.CellHeight)
                    cmb_nature.Focus()
                ' The account columns need a Nature first. Debit lines list accounts outside the
                ' BANK and CASH groups, and Credit lines list only BANK or CASH accounts. The key
                ' just typed seeds txt_search, whose TextChanged runs Find_Record.
                Case 2
                    If Grid1.get_TextMatrix(Grid1.Row, 1) = "" Then Exit Sub
                    Identifier = 1
                    Frm_list.Visible = True
                    If Trim(Grid1.get_TextMatrix(Grid1.Row, 1)) = "Debit" Then
                        Adding_Items_To_List(Me, lst_item_code, "Account_Creation", "Account_No", "where Account_group<>'BANK' and Account_Group <>'CASH'")
                    Else
                        Adding_Items_To_List(Me, lst_item_code, "Account_Creation", "Account_No", "where Account_group='BANK' or Account_Group ='CASH'")
                    End If
                    Try
                        ' An empty list closes the picker and shows a message instead of opening
                        ' the search box; the Catch shows the same message if this step fails.
                        If lst_item_code.Items.Count = 0 Then Frm_list.Visible = False : MsgBox("No Cash or Bank account exist.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)") : Exit Sub
                        txt_search.Text = Chr(e.keyAscii)
                    Catch
                        MsgBox("No Cash or Bank account exist.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)") : Exit Sub
                    End Try
                    txt_search.SelectionStart = Len(txt_search.Text)
                    txt_search.Focus()
                ' Same as column 2, but the list holds account names and Identifier 9 tells
                ' Show_Values_Data to look up the number.
                Case 3
                    If Grid1.get_TextMatrix(Grid1.Row, 1) = "" Then Exit Sub
                    Identifier = 9
                    Frm_list.Visible = True
                    If Grid1.get_TextMatrix(Grid1.Row, 1) = "Debit" Then
                        Adding_Items_To_List(Me, lst_item_code, "Account_Creation", "Account_Name", "where Account_group<>'BANK' and Account_Group <>'CASH'")
                    Else
                        Adding_Items_To_List(Me, lst_item_code, "Account_Creation", "Account_Name", "where Account_group='BANK' or Account_Group ='CASH'")
                    End If
                    txt_search.Text = Chr(e.keyAscii)
                    txt_search.SelectionStart = Len(txt_search.Text)
                    txt_search.Focus()
                ' A Debit line accepts an amount only in column 4 and a Credit line only in column
                ' 5; a key in the other column is ignored. The typed key is carried into the
                ' editor only when it is a digit: '7' starts it as "7", while a letter starts it
                ' empty.
                Case 4, 5
                    If Grid1.get_TextMatrix(Grid1.Row, 1) = "" Then Exit Sub
                    If Grid1.get_TextMatrix(Grid1.Row, 1) = "Credit" And Grid1.Col = 4 Then Exit Sub
                    If Grid1.get_TextMatrix(Grid1.Row, 1) = "Debit" And Grid1.Col = 5 Then Exit Sub
                    txt_grid.Visible = True
                    txt_grid.Text = IIf(IsNumeric(Chr(e.keyAscii)), Chr(e.keyAscii), "")
                    txt_grid.SelectionStart = Len(txt_grid.Text)
                    txt_grid.Top = TwipsToPixelsY(PixelsToTwipsY(Grid1.Top) + Grid1.CellTop)
                    txt_grid.Left = TwipsToPixelsX(PixelsToTwipsX(Grid1.Left) + Grid1.CellLeft)
                    txt_grid.Width = TwipsToPixelsX(Grid1.CellWidth)
                    txt_grid.Height = TwipsToPixelsY(Grid1.CellHeight)
                    txt_grid.Focus()

                ' Backspace (8) starts the narration editor with "0"; any other key starts it with
                ' that character.
                Case 6
                    If Grid1.get_TextMatrix(Grid1.Row, 1) = "" Then Exit Sub
                    Txt_Grid_text.Visible = True
                    Txt_Grid_text.Text = IIf(e.keyAscii = 8, 0, Chr(e.keyAscii))
                    Txt_Grid_text.SelectionStart = Len(Txt_Grid_text.Text)
                    Txt_Grid_text.Top = TwipsToPixelsY(PixelsToTwipsY(Grid1.Top) + Grid1.CellTop)
                    Txt_Grid_text.Left = TwipsToPixelsX(PixelsToTwipsX(Grid1.Left) + Grid1.CellLeft)
                    Txt_Grid_text.Width = TwipsToPixelsX(Grid1.CellWidth)
                    Txt_Grid_text.Height = TwipsToPixelsY(Grid1.CellHeight)
                    Txt_Grid_text.Focus()

            End Select
        End If
    End Sub
    Private Sub txt_search_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_search.KeyDown
        ' Up or Down hands focus to the list so the user can step through matches.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then lst_item_code.Focus()
        ' Enter takes whatever is currently selected in the list, the same as a double-click.
        If e.KeyCode = Keys.Enter Then
            Show_Qty_Amount()
            Show_Values_Data()
        End If
    End Sub
    Private Sub txt_search_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_search.TextChanged
        ' Every edit of the search text re-runs Find_Record against lst_item_code, with lbl_error
        ' passed for its messages.
        Find_Record(Me, txt_search, lst_item_code, lbl_error)
    End Sub
    Private Sub lst_item_code_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lst_item_code.DoubleClick
        Show_Values_Data()
    End Sub
    ''' <summary>
    ''' Writes the picked text into the column that opened the picker, then fills the other account
    ''' column from Account_Creation. If no account matches, that other cell keeps its old text.
    ''' Both paths close the picker, refresh totals and move the grid cursor on. An Identifier of
    ''' neither 1 nor 9 only refreshes lbl_total.
    ''' </summary>
    Private Sub Show_Values_Data()
        Dim CODE As String
        If Identifier = 1 Then
            Grid1.set_TextMatrix(Grid1.Row, 2, lst_item_code.Text)
            CODE = lst_item_code.Text
            OpenConnection()
            SQL = "Select * from Account_Creation where Account_No =?"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("?", Trim(CODE))
            Reader = Cmd.ExecuteReader
            If Reader.Read Then
                Grid1.set_TextMatrix(Grid1.Row, 3, Reader("Account_Name") & "")
            End If
            Frm_list.Visible = False
            Qty_multi_Rate()
            Show_Qty_Amount()
            Grand_Total()
            Grid1.Focus()
            Move_Next_Panal(Grid1)

        ElseIf Identifier = 9 Then
            Grid1.set_TextMatrix(Grid1.Row, 3, lst_item_code.Text)
            CODE = lst_item_code.Text
            OpenConnection()
            SQL = "Select * from Account_Creation where Account_Name =?"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("?", Trim(CODE))
            Reader = Cmd.ExecuteReader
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
        Grand_Total()
    End Sub
    Private Sub lst_item_code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lst_item_code.KeyDown
        ' Enter in the list accepts the selected entry.
        If e.KeyCode = 13 Then Show_Values_Data()
    End Sub
    Private Sub txt_grid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_grid.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Blanks the opposite amount column so that a line carries either a debit or a credit,
            ' never both.
            If Grid1.Col = 4 Then Grid1.set_TextMatrix(Grid1.Row, 5, "") Else Grid1.set_TextMatrix(Grid1.Row, 4, "")
            ' The "#.00" format drops a zero integer part: "1250" becomes "1250.00", "0.5" becomes
            ' ".50" and an empty entry becomes ".00". These still read back correctly through Val,
            ' so an empty entry counts as 0 at save time.
            Grid1.set_TextMatrix(Grid1.Row, Grid1.Col, Format(Val(txt_grid.Text), "#.00"))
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
        ' Losing focus hides the editor without writing to the grid, so only Enter commits a
        ' value.
        txt_grid.Visible = False
    End Sub
    Private Sub cmd_remove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_remove.Click
        ' The blank entry row cannot be removed.
        If Grid1.Row = Grid1.Rows - 1 Then Exit Sub
        Grid1.RemoveItem((Grid1.Row))
        Dim j As Integer
        For j = 1 To Grid1.Rows - 2
            Grid1.set_TextMatrix(j, 0, j)
        Next
        Show_Qty_Amount()
        Grid1.Row = Grid1.Rows - 1
        Grid1.Focus()
    End Sub
    Private Sub cmd_insert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_insert.Click
        ' Appends a blank row at the end. The previous blank row becomes a line that save checks,
        ' so it must be filled in or removed before Save succeeds.
        Grid1.Rows = Grid1.Rows + 1
    End Sub
    Private Sub Qty_multi_Rate()

    End Sub
    ''' <summary>
    ''' Sums every row, including the blank entry row, which adds 0 through Val. For example, debits
    ''' of 300 and 200 against a credit of 500 give lbl_qty "500.00" and lbl_amount "500.00", which
    ''' passes the balance check.
    ''' </summary>
    Private Sub Show_Qty_Amount()
        Dim TAmount As Double
        Dim i As Integer
        Dim TQty As Double
        For i = 1 To Grid1.Rows - 1
            TAmount += Val(Grid1.get_TextMatrix(i, 5))
            TQty += Val(Grid1.get_TextMatrix(i, 4))
        Next
        lbl_amount.Text = Format(TAmount, "#.00")
        lbl_qty.Text = Format(TQty, "#.00")
        Grand_Total()
    End Sub
    Private Sub Txt_Grid2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Grand_Total()
    End Sub
    Private Sub Txt_Grid2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
    End Sub
#End Region

    Private Sub txt_shipping_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = 13 Then Cmd_Save.Focus()
    End Sub

    Private Sub cmb_Voucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_Voucher.KeyDown
        sendKeyss(e)
    End Sub
    ''' <summary>
    ''' Looks up the chosen voucher's numbering setting. "Manual" keeps the number the user typed;
    ''' any other value, or no matching voucher, clears txt_voucher_no.
    ''' </summary>
    Private Sub cmb_Voucher_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_Voucher.SelectedIndexChanged
        OpenConnection()
        SQL = "Select * From Voucher_Creation where Voucher_Name=?"
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.Parameters.AddWithValue("?", Trim(cmb_Voucher.Text))
        Reader = Cmd.ExecuteReader
        Dim Num_Type As String = ""
        If Reader.Read Then
            Num_Type = Reader("Voucher_Numbering") & ""
        End If
        If Num_Type = "Manual" Then Return Else txt_voucher_no.Text = ""
    End Sub

    ''' <summary>
    ''' Update opens the search panel on its criteria chooser, with every criteria box and the back
    ''' button hidden.
    ''' </summary>
    Private Sub Cmd_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_update.Click
        cmd_back.Visible = False
        GroupBox3.Visible = True
        GroupBox5.Visible = False
        GroupBox6.Visible = False
        GroupBox7.Visible = False
        cmd_orderno.Focus()
    End Sub

    ''' <summary>
    ''' lbl_total mirrors the credit total and is saved as GTotal.
    ''' </summary>
    Private Sub Grand_Total()
        Dim N_Amnt As Double = Val(lbl_amount.Text)
        lbl_total.Text = Format(N_Amnt, "#.00")
    End Sub

    ''' <summary>
    ''' S_no is built into the SQL text, and every ? is an ODBC positional parameter bound in the
    ''' order added, so the AddWithValue calls must follow the column list. Total_Qty receives the
    ''' debit total and Total_Amount the credit total.
    ''' </summary>
    Private Sub SAVE_Details()
        OpenConnection()
        SQL = "Insert into Payment_Voucher_Master(S_no,Voucher_no,Voucher_Type,Delivery_Date,Total_Qty,Total_Amount,Narration,GTotal) values (" & Val(lbl_serial.Text) & ",?, ?, ?, ?, ?, ?, ?)"
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.Parameters.AddWithValue("?", txt_voucher_no.Text)
        Cmd.Parameters.AddWithValue("?", cmb_Voucher.Text)
        Cmd.Parameters.AddWithValue("?", dtp_Date.Value.Date)
        Cmd.Parameters.AddWithValue("?", Val(lbl_qty.Text))
        Cmd.Parameters.AddWithValue("?", Val(lbl_amount.Text))
        Cmd.Parameters.AddWithValue("?", txt_narration.Text)
        Cmd.Parameters.AddWithValue("?", Val(lbl_total.Text))
        Cmd.ExecuteReader()
        Dim i As Integer
        ' Writes one detail row per line, skipping the trailing entry row. Debit and Credit go
        ' through Val, so a blank amount is stored as 0.
        For i = 1 To Grid1.Rows - 2
            OpenConnection()
            SQL = "Insert into Payment_Details(S_no,Nature,Account_No,Account_Name,Debit,Credit,Narration) values (" & Val(lbl_serial.Text) & ", ?, ?,?," & Val(Grid1.get_TextMatrix(i, 4)) & "," & Val(Grid1.get_TextMatrix(i, 5)) & ",?)"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("?", Grid1.get_TextMatrix(i, 1))
            Cmd.Parameters.AddWithValue("?", Grid1.get_TextMatrix(i, 2))
            Cmd.Parameters.AddWithValue("?", Grid1.get_TextMatrix(i, 3))
            Cmd.Parameters.AddWithValue("?", Grid1.get_TextMatrix(i, 6))
            Cmd.ExecuteReader()
        Next
    End Sub

    Private Sub Display_Records()
        On Error GoTo Line1

        ' Clearing Grid3 down to its header is what lets icount start at row 1.
        Grid3.Rows = 1
        Dim icount As Integer = 1

        Select Case Filter

            Case 1
                ' Joining header to details yields one result row per voucher line, so a voucher
                ' with three lines appears three times.
                SQL = "select a.*,b.* from Payment_Voucher_Master as a,Payment_Details as b where a.S_no =b.s_no and a.voucher_no = ?"
            Case 2
                ' The backslashes force a literal '/' whatever the culture's date separator. The
                ' dates sit inside # delimiters as date literals, and both ends of the range are
                ' inclusive.
                SQL = "Select A.*,B.* from Payment_Voucher_Master as A,Payment_Details as B where A.S_No = b.S_No and A.Delivery_Date between #" & Format(dtp1.Value.Date, "MM\/dd\/yyyy") & "# and #" & Format(DTP2.Value.Date, "MM\/dd\/yyyy") & "#"
            Case 3
                ' The range is inclusive and applies to Total_Amount, which holds the credit
                ' total.
                SQL = "Select A.*,B.* from Payment_Voucher_Master As A,Payment_Details as B where A.S_no = B.S_no and A.Total_amount >= " & Val(txt_amt_from.Text) & " and A.Total_amount <= " & Val(txt_amt_to.Text) & ""
        End Select
        OpenConnection()
        Cmd = New OdbcCommand(SQL, Conn)
        ' Only the voucher-number search binds a parameter; the other two queries carry their
        ' values in the text.
        If Filter = 1 Then Cmd.Parameters.AddWithValue("?", Trim(Rpt_voucher.Text))
        Reader = Cmd.ExecuteReader
        Grid3.Rows = 1
        ' Each result row grows Grid3 by one. The Amount column shows the debit when it is
        ' non-zero and the credit otherwise. The hidden column 6 keeps S_no for Show_Record.
        While Reader.Read
            With Grid3
                .Rows = .Rows + 1

                .set_TextMatrix(icount, 0, icount)
                .set_TextMatrix(icount, 1, Reader("Voucher_No") & "")
                .set_TextMatrix(icount, 2, Reader("Voucher_Type") & "")
                If Val(Reader("Debit") & "") <> 0 Then
                    .set_TextMatrix(icount, 5, Reader("Debit") & "")
                Else
                    .set_TextMatrix(icount, 5, Reader("Credit") & "")
                End If

                .set_TextMatrix(icount, 3, Reader("Account_no") & "")
                .set_TextMatrix(icount, 4, Reader("Account_name") & "")
                .set_TextMatrix(icount, 6, Reader("S_no") & "")

                icount = icount + 1
            End With
        End While
        ' With no rows found, a message is shown and Grid3 stays as it was rather than being
        ' brought forward.
        If Grid3.Rows = 1 Then
            If Not Reader.Read Then
                MsgBox("No Records Found.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                Exit Sub
            End If
        End If
        cmd_back.Visible = True
        Grid3.Visible = True : Grid3.Focus()
        Exit Sub
' Any runtime error above lands here and the method returns without a message.
Line1:
    End Sub

    Private Sub txt_narration_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_narration.KeyDown
        ' Tab or Enter in the narration moves focus straight to Save.
        If e.KeyCode = Keys.Tab Or e.KeyCode = Keys.Return Then
            Cmd_Save.Focus()
        End If
    End Sub

    Private Sub txt_narration_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_narration.TextChanged

    End Sub

#Region "Filter Records"

    Private Sub dtp1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub
    Private Sub dtp1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub DTP2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub
    Private Sub DTP2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub Label20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
#End Region

    Private Sub Label18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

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

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub

    Private Sub TextBox1_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub DateTimePicker4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub

    Private Sub DateTimePicker4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub DateTimePicker3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub

    Private Sub DateTimePicker3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub DateTimePicker2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub

    Private Sub DateTimePicker2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub DateTimePicker1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub

    Private Sub DateTimePicker1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txt_amt_from_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub

    Private Sub txt_amt_from_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Check_Numeric(txt_amt_from, e)
    End Sub

    Private Sub txt_amt_from_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub txt_amt_to_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub

    Private Sub txt_amt_to_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Check_Numeric(txt_amt_to, e)
    End Sub

    Private Sub txt_amt_to_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Column 6 has width 0, so S_no stays in the grid for Show_Record to read while the user never
    ''' sees it.
    ''' </summary>
    Private Sub Grid3_Setting()
        With Grid3
            .Rows = 2
            .Cols = 7
            .set_TextMatrix(0, 0, "S.No.") : .set_ColWidth(0, 600)
            .set_TextMatrix(0, 1, "Voucher No.") : .set_ColWidth(1, 2000)
            .set_TextMatrix(0, 2, "Voucher Type") : .set_ColWidth(2, 3000)
            .set_TextMatrix(0, 5, "Amount") : .set_ColWidth(5, 1500)
            .set_TextMatrix(0, 3, "Account No.") : .set_ColWidth(3, 2500)
            .set_TextMatrix(0, 4, "Account Name") : .set_ColWidth(4, 4000)
            .set_TextMatrix(0, 6, "ID") : .set_ColWidth(6, 0)

        End With
    End Sub
    Private Sub Rpt_voucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub

    Private Sub Rpt_voucher_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Filter = 1
        Display_Records()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Filter = 2
        Display_Records()
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Filter = 3
        Display_Records()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Filter = 4
        Display_Records()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Filter = 5
        Display_Records()
    End Sub

    Private Sub Cmd_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_delete.Click
        ' After confirmation, the header and all detail rows for the loaded S_no are removed, then
        ' Cancel clears the form and returns to idle mode.
        If MsgBox("Are you sure want to Delete ?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.Yes Then
            OpenConnection()
            SQL = "Delete from Payment_Voucher_Master where s_no = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
            OpenConnection()
            SQL = "Delete From Payment_Details where S_No  = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
            Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs)
        End If
    End Sub

    Private Sub Show_Record()
        ' S_no comes from the hidden column 6 of the selected Grid3 row.
        lbl_serial.Text = Grid3.get_TextMatrix(Grid3.Row, 6)

        OpenConnection()
        SQL = "Select * from Payment_Voucher_Master where S_no = " & Val(lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            cmb_Voucher.Text = Reader("Voucher_Type") & ""
            txt_voucher_no.Text = Reader("Voucher_No") & ""
            dtp_Date.Text = Reader("Delivery_Date") & ""

        End If

        OpenConnection()
        SQL = "Select * from Payment_Details where S_no = " & Val(lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' Resets Grid1 to the header and entry row. Each detail row read then appends one row and
        ' fills the row above the blank one, so the blank row stays last; two saved lines give
        ' Rows = 4.
        Grid1.Rows = 1 : Grid1.Rows = 2
        Dim Count As Integer = 1
        While Reader.Read
            Grid1.Rows = Grid1.Rows + 1
            Grid1.set_TextMatrix(Count, 0, Count)
            Grid1.set_TextMatrix(Count, 1, Reader("Nature") & "")
            Grid1.set_TextMatrix(Count, 2, Reader("Account_NO") & "")
            Grid1.set_TextMatrix(Count, 3, Reader("Account_Name") & "")
            Grid1.set_TextMatrix(Count, 4, Reader("Debit") & "")
            Grid1.set_TextMatrix(Count, 5, Reader("Credit") & "")
            Grid1.set_TextMatrix(Count, 6, Reader("Narration") & "")
            Count += 1
        End While

        OpenConnection()
        SQL = "Select * From Sale_Tax_Details where S_no =" & Val(lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader

        ' Closes the search view and unlocks the header for editing.
        GroupBox3.Visible = False
        GroupBox4.Visible = True
        Grid3.Visible = False


        GroupBox2.Enabled = True
        GroupBox1.Enabled = True

        ' Mode 4 allows Save and Delete. Recomputing the totals restores the balance that the save
        ' check needs.
        button_setting(4)
        Show_Qty_Amount()

        ' With Adding False, the next save deletes and rewrites this S_no instead of allocating a
        ' new one.
        Adding = False
        cmb_Voucher.Focus()
    End Sub

    Private Sub cmd_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Grid3.Visible = False
        cmd_back.Visible = False
        Select Case Filter
            Case 1
                Rpt_voucher.Focus()
            Case 2
                dtp1.Focus()
            Case 5
                txt_amt_from.Focus()
        End Select

    End Sub

    Private Sub Grid3_DblClick(ByVal sender As Object, ByVal e As System.EventArgs)

        Show_Record()

    End Sub

    Private Sub Grid3_Enter(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub Grid3_KeyDownEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent)
        If e.keyCode = 13 Then
            Show_Record()
        End If
    End Sub
    Private Sub cmb_Sale_Type_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub
    Private Sub Txt_Grid_text_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txt_Grid_text.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Narration text is stored exactly as typed, with no numeric formatting.
            Grid1.set_TextMatrix(Grid1.Row, Grid1.Col, Txt_Grid_text.Text)
            Show_Qty_Amount()
            Txt_Grid_text.Visible = False
            Grand_Total()
            Grid1.Focus()
            Move_Next_Panal(Grid1)
        End If
    End Sub
    Private Sub Txt_Grid_text_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Grid_text.LostFocus
        ' As with txt_grid, losing focus discards the narration edit.
        Txt_Grid_text.Visible = False
    End Sub
    Private Sub cmb_nature_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_nature.KeyDown
        ' Changing Nature clears the account, amount and narration cells, because the account list
        ' offered and the amount column allowed both depend on Nature.
        If e.KeyCode = Keys.Enter Then
            Grid1.set_TextMatrix(Grid1.Row, Grid1.Col, cmb_nature.Text)
            Grid1.set_TextMatrix(Grid1.Row, 2, "")
            Grid1.set_TextMatrix(Grid1.Row, 3, "")
            Grid1.set_TextMatrix(Grid1.Row, 4, "")
            Grid1.set_TextMatrix(Grid1.Row, 5, "")
            Grid1.set_TextMatrix(Grid1.Row, 6, "")
            cmb_nature.Visible = False
            Grid1.Focus()
            Move_Next_Panal(Grid1)
        End If
    End Sub

    Private Sub cmb_nature_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_nature.LostFocus
        cmb_nature.Visible = False
    End Sub

    Private Sub Grid1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.Enter

    End Sub

    Private Sub cmd_orderno_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_orderno.Click
        ' Opens the voucher-number search box (GroupBox5) in place of the criteria chooser.
        GroupBox4.Visible = False
        GroupBox5.Visible = True
        Rpt_voucher.Focus()
    End Sub

    Private Sub cmd_datewise_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_datewise.Click
        ' Opens the date-range search box (GroupBox6).
        GroupBox4.Visible = False
        GroupBox6.Visible = True
        dtp1.Focus()
    End Sub

    Private Sub Cmd_item_wise_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GroupBox4.Visible = False
    End Sub

    Private Sub cmd_customer_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        GroupBox4.Visible = False
    End Sub

    Private Sub cmd_amount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_amount.Click
        ' Opens the amount-range search box (GroupBox7).
        GroupBox4.Visible = False
        GroupBox7.Visible = True
        txt_amt_from.Focus()
    End Sub

    Private Sub cmd_close_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_close.Click

        ' Leaves the search panel, resets Filter and runs Cancel, so the form returns to idle with
        ' an empty voucher.
        GroupBox2.Enabled = True
        GroupBox3.Visible = False

        Filter = 0
        Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs)
    End Sub

    Private Sub Button6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' This back button returns from the amount box to the criteria chooser.
        GroupBox4.Visible = True
        GroupBox7.Visible = False
        cmd_amount.Focus()
    End Sub

    Private Sub Button3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        GroupBox4.Visible = True
        GroupBox5.Visible = False
        cmd_orderno.Focus()
    End Sub

    Private Sub Rpt_voucher_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Rpt_voucher.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Searches by the voucher number typed in Rpt_voucher.
        Filter = 1
        Display_Records()
    End Sub

    Private Sub dtp1_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtp1.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub DTP2_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DTP2.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub DTP2_ValueChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTP2.ValueChanged

    End Sub

    Private Sub Button4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        ' This back button returns from the date box to the criteria chooser.
        GroupBox4.Visible = True
        GroupBox6.Visible = False
        cmd_datewise.Focus()
    End Sub

    Private Sub txt_amt_from_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_amt_from.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_amt_from_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_amt_from.TextChanged

    End Sub

    Private Sub txt_amt_to_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_amt_to.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub Button5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Searches by the dtp1 to DTP2 date range.
        Filter = 2
        Display_Records()
    End Sub

    Private Sub Button7_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Searches by the txt_amt_from to txt_amt_to amount range.
        Filter = 3
        Display_Records()
    End Sub

    Private Sub cmd_back_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_back.Click
        ' Hides the result list, exposing the criteria box that was last used.
        Grid3.Visible = False
        cmd_back.Visible = False
    End Sub

    Private Sub Grid3_DblClick1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid3.DblClick
        ' Copies the hidden S_no into lbl_serial; Show_Record reads the same cell again itself.
        lbl_serial.Text = Val(Grid3.get_TextMatrix(Grid3.Row, 6))
        Show_Record()
    End Sub

    Private Sub Grid3_Enter_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid3.Enter

    End Sub
    Private Sub Grid3_KeyDownEvent1(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent) Handles Grid3.KeyDownEvent
        ' Enter on a result row opens that voucher, the same as a double-click.
        If e.keyCode = 13 Then
            lbl_serial.Text = Val(Grid3.get_TextMatrix(Grid3.Row, 6))
            Show_Record()
        End If
    End Sub
End Class
