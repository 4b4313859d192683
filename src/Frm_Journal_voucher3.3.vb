' This part of the journal voucher form finds saved vouchers, loads one into the entry grid, edits
' grid cells through floating editors, deletes, prints, and rewrites the summary rows for a
' voucher. Search buttons set the shared Filter code and call Display_Records to fill Grid3. A
' double-click or Enter on a Grid3 row passes that row's hidden ID column to Show_Record, which
' reloads the header fields and Grid1. Most methods share the SQL, Cmd, Reader and Conn variables
' and call OpenConnection before querying. Grid1 always keeps a blank last row, so the row loops
' stop at Rows - 2.
Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports Microsoft.VisualBasic
Imports System.Data.Odbc
Imports Microsoft.VisualBasic.Compatibility
Partial Public Class Frm_Journal_voucher3
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Passes each keystroke in the upper amount box to Check_Numeric together with the box, so
    ''' that routine decides whether the character is kept.
    ''' </summary>
    Private Sub txt_amt_to_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_amt_to.KeyPress

        Check_Numeric(txt_amt_to, e)
    End Sub

    Private Sub txt_amt_to_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_amt_to.TextChanged

    End Sub

    ''' <summary>
    ''' Lays out the search results grid: a header row, one data row and seven columns. Header text
    ''' is set column by column, and columns 3 to 5 are set after 5 is placed, so the order of the
    ''' calls does not matter.
    ''' </summary>
    Private Sub Grid3_Setting()

        With Grid3
            .Rows = 2
            .Cols = 7
            .set_TextMatrix(0, 0, "S.No.")
            .set_ColWidth(0, 600)

            .set_TextMatrix(0, 1, "Voucher No.")
            .set_ColWidth(1, 2000)

            .set_TextMatrix(0, 2, "Date")
            .set_ColWidth(2, 1500)

            .set_TextMatrix(0, 5, "Amount")
            .set_ColWidth(5, 2200)

            .set_TextMatrix(0, 3, "Account No.")
            .set_ColWidth(3, 3000)

            .set_TextMatrix(0, 4, "Account Name")
            .set_ColWidth(4, 3000)

            .set_TextMatrix(0, 6, "ID")
            ' A width of zero hides the voucher ID while keeping it readable through
            ' get_TextMatrix(row, 6), which the Grid3 double-click and Enter handlers pass to
            ' Show_Record.
            .set_ColWidth(6, 0)

            ' Voucher number and date are marked mergeable, so consecutive lines of one voucher
            ' can share a cell when merging is switched on for the grid.
            .set_MergeCol(1, True)
            .set_MergeCol(2, True)
        End With
    End Sub

    Private Sub Rpt_voucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        sendKeyss(e)
    End Sub

    Private Sub Rpt_voucher_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rpt_voucher.TextChanged
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A blank or all-space voucher number stops the search here with a message and returns
        ' focus to the box.
        If Trim(Rpt_voucher.Text) = "" Then
            MsgBox("Please enter Voucher No.", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
            Rpt_voucher.Focus()
        Else
            ' Filter tells Display_Records which search to run. cmd_back_Click reads the same
            ' codes to put focus back: 1 goes to the voucher box, 2 to the first date picker and 5
            ' to the lower amount box.
            Filter = 1
            Display_Records()
        End If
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

    ''' <summary>
    ''' Deletes the voucher shown, but only if User_Rights(4) allows it and the voucher date is not
    ''' frozen. The master row, the detail lines and the JOURNAL summary rows are removed as three
    ''' separate commands, all keyed on the numeric value of lbl_serial; a label of "15" gives
    ''' "where s_no = 15". Cancel then resets the form.
    ''' </summary>
    Private Sub Cmd_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_delete.Click

        If User_Rights(4) = False Then Exit Sub


        ' When Check_Freez returns False for the voucher's date, the delete is refused before any
        ' confirmation is asked.
        If Check_Freez(dtp_Date.Value.Date) = False Then MsgBox("Date has been freeze.", vbInformation, "Financial Accounting (Enterprise Edition)") : Exit Sub


        If MsgBox("Are you sure want to Delete ?", MsgBoxStyle.YesNo + MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.Yes Then
            OpenConnection()
            SQL = "Delete from Journal_Master where s_no = " & Val(lbl_serial.Text) & ""
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
            '=====================================================
            SQL = "Delete From Journal_Details where S_No  = " & Val(lbl_serial.Text) & ""
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
            '=====================================================
            SQL = "Delete From SUMMERY_Record Where Transaction_Type ='JOURNAL' and ID = " & Val(lbl_serial.Text) & ""
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()

            Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs())
        End If
    End Sub
    ''' <summary>
    ''' Loads one saved voucher into the entry area. The ID goes into lbl_serial first because save,
    ''' delete and both summary routines key on that label. If no master row matches, the header
    ''' fields keep their previous values, but Grid1 is still rebuilt from Journal_Details.
    ''' </summary>
    Private Sub Show_Record(ByVal Var_Id As String)
        Dim i As Integer

        lbl_serial.Text = Var_Id
        OpenConnection()
        SQL = "Select * from Journal_Master where S_no = " & Val(Var_Id) & ""
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If (Reader.Read()) Then
            cmb_Voucher.Text = Reader("Voucher_Type") & ""
            txt_voucher_no.Text = Reader("Voucher_No") & ""
            ' The date picker range is widened before the stored date is assigned, because a
            ' frozen voucher loaded earlier may have pinned MinDate and MaxDate to a single day.
            dtp_Date.MaxDate = #12/31/9998#
            dtp_Date.MinDate = #1/1/1753#
            dtp_Date.Text = Reader("Delivery_Date") & ""
            txt_narration.Text = Reader("Narration") & ""
            cmb_currency.Text = Reader("Currency") & ""
            Conv_Rate = Val(Reader("Rate") & "")
        End If

        OpenConnection()
        SQL = "Select * from Journal_Details where S_no = " & Val(Var_Id) & ""
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        With Grid1
            ' Setting Rows to 1 and then 2 clears the old lines and leaves the header plus one
            ' blank row. Each record adds a row before filling row i, so the blank row stays last.
            ' With three detail lines, Rows ends at 5, rows 1 to 3 are filled and row 4 is blank.
            .Rows = 1
            .Rows = 2
            i = 1
            Do While (Reader.Read())
                .Rows = .Rows + 1
                ' Grid1 columns are 0 line number, 1 nature (Debit or otherwise), 2 account
                ' number, 3 account name, 4 debit, 5 credit and 6 line narration. The summary and
                ' print routines rely on this layout.
                .set_TextMatrix(i, 0, i)

                .set_TextMatrix(i, 1, Reader("Nature") & "")

                .set_TextMatrix(i, 2, Reader("Account_NO") & "")

                .set_TextMatrix(i, 3, Reader("Account_Name") & "")

                .set_TextMatrix(i, 4, Reader("Debit") & "")

                .set_TextMatrix(i, 5, Reader("Credit") & "")

                .set_TextMatrix(i, 6, Reader("Narration") & "")

                i = i + 1
            Loop
        End With

        GroupBox3.Visible = False
        GroupBox4.Visible = True
        Grid3.Visible = False
        ' Show_Qty_Amount runs after the grid is filled, so it works on the loaded lines.
        Show_Qty_Amount()

        GroupBox2.Enabled = True
        GroupBox1.Enabled = True
        Call Button_Setting(4)
        ' Adding = False marks this as an edit of an existing voucher. Trans_Summery and
        ' Trans_Summery2 then delete the voucher's old summary rows before writing.
        Adding = False
        ' A frozen date locks the picker to the loaded date, so the voucher cannot be moved;
        ' otherwise the full range is restored.
        If Check_Freez(dtp_Date.Value.Date) = False Then
            dtp_Date.MaxDate = dtp_Date.Value.Date
            dtp_Date.MinDate = dtp_Date.Value.Date
        Else
            dtp_Date.MaxDate = #12/31/9998#
            dtp_Date.MinDate = #1/1/1753#
        End If
        cmb_Voucher.Focus()

    End Sub
    Private Sub cmd_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Grid3.Visible = False
        cmd_back.Visible = False
        ' Filters 3 and 4 have no case here, so focus stays where it was.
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

        Call Show_Record(Grid3.get_TextMatrix(Grid3.Row, 6))
    End Sub
    Private Sub Grid3_Enter(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub Grid3_KeyDownEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent)

        ' Key code 13 is Enter, so Enter opens the selected voucher the same way a double-click
        ' does.
        If e.keyCode = 13 Then
            Call Show_Record(Grid3.get_TextMatrix(Grid3.Row, 6))
        End If
    End Sub

    Private Sub cmb_Sale_Type_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        sendKeyss(e)
    End Sub
    ''' <summary>
    ''' Enter commits the editor text into the current Grid1 cell before Show_Qty_Amount and
    ''' Grand_Total run, so the totals include the edit. Move_Next_Panal is called last, once Grid1
    ''' has focus again.
    ''' </summary>
    Private Sub Txt_Grid_text_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txt_Grid_text.KeyDown

        If e.KeyCode = Keys.Enter Then
            Grid1.set_TextMatrix(Grid1.Row, Grid1.Col, Txt_Grid_text.Text)
            Show_Qty_Amount()
            Txt_Grid_text.Visible = False
            Grand_Total()
            Grid1.Focus()

            Call Move_Next_Panal(Grid1)
        End If
    End Sub
    Private Sub Txt_Grid_text_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Grid_text.LostFocus
        ' Errors in any step are skipped, so a failure does not stop the cell from being written
        ' or the box from being hidden. After an Enter commit, this handler may run again with the
        ' same text, which leaves the cell unchanged.
        On Error Resume Next
        Grid1.set_TextMatrix(Grid1.Row, Grid1.Col, Txt_Grid_text.Text)
        Show_Qty_Amount()
        Txt_Grid_text.Visible = False
        Grand_Total()
        Txt_Grid_text.Visible = False


    End Sub
    Private Sub cmb_nature_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_nature.KeyDown
        ' Picking a nature clears columns 2 to 6 of that row, so a line switched to another nature
        ' keeps none of its old account, amounts or narration. The line number in column 0 is
        ' kept.
        If e.KeyCode = Keys.Enter Then
            Grid1.set_TextMatrix(Grid1.Row, Grid1.Col, cmb_nature.Text)
            Grid1.set_TextMatrix(Grid1.Row, 2, "")
            Grid1.set_TextMatrix(Grid1.Row, 3, "")
            Grid1.set_TextMatrix(Grid1.Row, 4, "")
            Grid1.set_TextMatrix(Grid1.Row, 5, "")
            Grid1.set_TextMatrix(Grid1.Row, 6, "")
            cmb_nature.Visible = False
            Grid1.Focus()
            Call Move_Next_Panal(Grid1)
        End If
    End Sub
    Private Sub cmb_nature_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_nature.LostFocus
        On Error Resume Next
        ' On losing focus, the choice is applied through Set_Line_Nature instead of the direct
        ' cell writes used for Enter.
        Set_Line_Nature(Grid1, cmb_nature.Text)
        cmb_nature.Visible = False

    End Sub


    Private Sub Grid1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.Enter
    End Sub
    ''' <summary>
    ''' GroupBox4 holds the search menu. Each menu button hides it and shows one search panel: 5 for
    ''' voucher number, 6 for date and 7 for amount. Button3, Button4 and Button6 reverse this and
    ''' focus the matching menu button.
    ''' </summary>
    Private Sub cmd_orderno_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_orderno.Click
        GroupBox4.Visible = False
        GroupBox5.Visible = True
        Rpt_voucher.Focus()
    End Sub

    Private Sub cmd_datewise_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_datewise.Click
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
        GroupBox4.Visible = False
        GroupBox7.Visible = True
        txt_amt_from.Focus()
    End Sub

    ''' <summary>
    ''' Closing the search area resets Filter to 0 and then runs Cancel, so the form returns to its
    ''' idle state.
    ''' </summary>
    Private Sub cmd_close_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_close.Click
        GroupBox2.Enabled = True
        GroupBox3.Visible = False
        Filter = 0
        Call Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs())
    End Sub

    Private Sub Button6_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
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
        ' Runs the voucher number search with no blank check, unlike Button2_Click.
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
        Filter = 2
        Display_Records()

    End Sub

    Private Sub Button7_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Filter = 3
        Display_Records()

    End Sub

    ''' <summary>
    ''' Hides the results and the back button without moving focus.
    ''' </summary>
    Private Sub cmd_back_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_back.Click
        Grid3.Visible = False
        cmd_back.Visible = False

    End Sub
    Private Sub Grid3_DblClick1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid3.DblClick
        Call Show_Record(Grid3.get_TextMatrix(Grid3.Row, 6))
    End Sub
    Private Sub Grid3_Enter_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid3.Enter
    End Sub
    Private Sub Grid3_KeyDownEvent1(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent) Handles Grid3.KeyDownEvent
        If e.keyCode = 13 Then
            Call Show_Record(Grid3.get_TextMatrix(Grid3.Row, 6))
        End If
    End Sub
    ''' <summary>
    ''' When editing, deletes the voucher's JOURNAL rows from SUMMERY_Saving. It then walks every
    ''' filled Grid1 line, looking up the account's Super_Group and splitting the amount into
    ''' P_Amount (Debit lines) or R_Amount (others). These values stay local to the loop.
    ''' </summary>
    Private Function Trans_Summery2() As Boolean
        On Error GoTo L0
        Dim Counter As Integer
        Dim R_Amount, P_Amount As Double
        Dim i As Integer
        Dim TType As String
        Trans_Summery2 = False

        If Adding = False Then
            OpenConnection()
            ' ODBC binds ? markers by position, so the name given to AddWithValue is not matched;
            ' only the order of parameters counts.
            SQL = "Delete From SUMMERY_Saving Where Transaction_Type ='JOURNAL' and S_No = ?"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("@S_No", Trim(lbl_serial.Text))
            Cmd.ExecuteReader()
        End If

        TType = ""
        Counter = 0
        For i = 1 To Grid1.Rows - 2
            '=================================================
            OpenConnection()
            SQL = "Select Account_Group,Super_Group From Account_Creation wHere Account_No = '" & QuoteHandler(Trim(Grid1.get_TextMatrix(i, 2))) & "'"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            If Reader.Read() Then
                ' TType is not reset per line, so an account with no match keeps the previous
                ' line's Super_Group.
                TType = Reader("Super_Group") & ""
            End If

            R_Amount = 0
            P_Amount = 0

            If Grid1.get_TextMatrix(i, 1) = "Debit" Then
                P_Amount = Val(Grid1.get_TextMatrix(i, 4))


            Else
                R_Amount = Val(Grid1.get_TextMatrix(i, 5))
            End If
            Counter = Counter + 1
        Next
        Return True
L0:
        ' On any error, control lands here, shows the message, and the function returns the False
        ' set at the start, because the Return True is skipped.
        MsgBox(Err.Description, MsgBoxStyle.Critical, Err.Number)
    End Function

    ''' <summary>
    ''' Prints the current voucher. If Save is still enabled, the user is warned and may cancel, and
    ''' User_Rights(5) is required. Company details come from the first Company_Creation row; the
    ''' address joins street, street2, city, zip, state and country with spaces, and Trim removes
    ''' only the outer ones.
    ''' </summary>
    Private Sub Cmd_Print_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmd_Print.Click
        Dim BlankRemoved As Boolean

        If Cmd_Save.Enabled = True Then
            If MsgBox("You have not saved the records yet." & vbCrLf & "Do you want to continue print anyway?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.No Then Cmd_Save.Focus() : Exit Sub
        End If
        If User_Rights(5) = False Then Exit Sub

        Dim Rowwss As Integer
        '======Declaration for section Header=============================
        Dim company, Cmp_Address, Cmp_City, Cmp_State, Cmp_Country, Cmp_Zip, Cmp_Tel, Cmp_Fax, Cmp_Email, Remarks, Cmp_id As String

        company = ""
        Cmp_Address = ""
        Cmp_id = ""
        Cmp_City = ""
        Crpt_Form = Me.Name
        OpenConnection()
        SQL = "Select * from Company_Creation"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read() Then
            company = Reader("Company_Name") & ""
            Cmp_id = Reader("Company_id") & ""
            Cmp_Address = Reader("Street") & ""
            Cmp_Address = Trim(Cmp_Address & " " & Reader("Street2") & "" & " " & Reader("City") & "" & " " & Reader("Zip_Code") & "" & " " & Reader("State") & "" & " " & Reader("Country") & "")
        End If

        '=========================================================================================================================================================
        Dim S_ds As CRDataSet
        S_ds = New CRDataSet

        ' The trailing blank row is removed so it does not reach the report dataset, but only when
        ' a filled line sits above it. With Rows = 5, RemoveItem(4) leaves 4.
        If Grid1.Rows > 2 Then
            Grid1.RemoveItem(Grid1.Rows - 1) 'Delete Blank Last Row 
            BlankRemoved = True
        End If
        Dim ALL_Report_name As String
        ALL_Report_name = "Journal Voucher"
        FillDataSetCBSE(ALL_Report_name, txt_voucher_no.Text, dtp_Date.Value.Date, lbl_qty.Text, lbl_amount.Text, txt_narration.Text, "", "", cmb_currency.Text, company, Cmp_Address, Label8.Text, Grid1, S_ds)

        Frm_Reporter.MainTableBindingSource.DataSource = S_ds
        Frm_Reporter.DetailTableBindingSource.DataSource = S_ds

        ' The blank entry row is restored before the modal report opens, so Grid1 again ends in a
        ' blank row; 4 rows go back to 5.
        If BlankRemoved Then Grid1.Rows = Grid1.Rows + 1
        Frm_Reporter.ShowDialog(Me)
    End Sub
    ''' <summary>
    ''' Rewrites the SUMMERY_Record rows for this voucher. When editing, the old JOURNAL rows for
    ''' the ID are deleted first; then each filled Grid1 line is passed to Summery_Saving with its
    ''' account's group, super group and Under value. On error, it shows the message and returns
    ''' False.
    ''' </summary>
    Private Function Trans_Summery() As Boolean
        On Error GoTo L0
        Dim Counter As Integer
        Dim R_Amount, P_Amount As Double
        Dim i As Integer
        Dim TType, Nature, ACNature As String
        Dim Under As String = ""
        Dim Super_Group As String
        Dim sel_roww As Integer
        Trans_Summery = False

        ACNature = ""
        Nature = ""
        OpenConnection()
        If Adding = False Then
            SQL = "Delete From SUMMERY_Record Where Transaction_Type ='JOURNAL' and ID = " & Val(lbl_serial.Text) & ""
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
        End If

        TType = ""
        Counter = 0
        For i = 1 To Grid1.Rows - 2
            '=================================================
            Nature = ""
            TType = ""
            Under = ""
            SQL = "Select Account_Group,Super_Group,Under From Account_Creation wHere Account_No = '" & QuoteHandler(Trim(Grid1.get_TextMatrix(i, 2))) & "'"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            If Reader.Read() Then
                Nature = Reader("Account_Group") & ""
                TType = Reader("Super_Group") & ""
                Under = Reader("Under") & ""
            End If

            R_Amount = 0
            P_Amount = 0

            ' Debit lines store the negated column 4 and all other lines store column 5. The saved
            ' amount is then multiplied by Conv_Rate: a 500 debit at rate 1 gives -500, and a 200
            ' credit at rate 2 gives 400.
            If Grid1.get_TextMatrix(i, 1) = "Debit" Then
                P_Amount = -Val(Grid1.get_TextMatrix(i, 4))

            Else
                P_Amount = Val(Grid1.get_TextMatrix(i, 5))
            End If
            Counter = Counter + 1

            Call Summery_Saving(lbl_serial.Text, dtp_Date.Value.Date, Trim(Grid1.get_TextMatrix(i, 2)), Trim(Grid1.get_TextMatrix(i, 3)), "", txt_voucher_no.Text, "JOURNAL", Val(P_Amount) * Conv_Rate, Nature, TType, Under, txt_narration.Text)
        Next
        Return True
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, Err.Number)
    End Function

    Private Sub Label3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label3.Click

    End Sub
    ''' <summary>
    ''' Returns one more than the largest Voucher_No in Journal_Master. An empty table gives NULL,
    ''' which is treated as 0, so the result is 1; a maximum of 41 gives 42.
    ''' </summary>
    Private Function Get_max_Voucher_No() As Integer
        OpenConnection()
        SQL = "Select max(Voucher_No) as ver1 from Journal_Master"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then Get_max_Voucher_No = IIf(Reader.IsDBNull(0), 0, Reader("ver1"))
        Get_max_Voucher_No = Get_max_Voucher_No + 1
    End Function

    Private Sub cmb_nature_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_nature.SelectedIndexChanged

    End Sub

    Private Sub txt_grid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_grid.TextChanged

    End Sub

    Private Sub Txt_Grid_text_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Grid_text.TextChanged

    End Sub

    Private Sub txt_voucher_no_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_voucher_no.KeyPress
        ' Only the digits 0 to 9 and backspace get through when typed; any other key press is
        ' discarded.
        If e.KeyChar = "1" Or e.KeyChar = "2" Or e.KeyChar = "3" Or e.KeyChar = "4" Or e.KeyChar = "5" Or e.KeyChar = "6" Or e.KeyChar = "7" Or e.KeyChar = "8" Or e.KeyChar = "9" Or e.KeyChar = "0" Or e.KeyChar = vbBack Then
            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txt_voucher_no_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_voucher_no.LostFocus
        ' Val normalises the text on leaving the box: "007" becomes 7 and a blank box becomes 0.
        txt_voucher_no.Text = Val(txt_voucher_no.Text)
    End Sub

    Private Sub txt_voucher_no_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_voucher_no.TextChanged

    End Sub

    Private Sub dtp_Date_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp_Date.ValueChanged

    End Sub
End Class
