' Runs the debit-note voucher screen: it finds saved vouchers, loads one for editing, deletes it,
' prints it and posts its lines into summary tables. A search button sets Filter and calls
' Display_Records, which fills Grid3. Enter or a double-click on a Grid3 row leads to Show_Record,
' which loads Debit_Master and Debit_Details by the serial into the header controls and Grid1.
' Delete, print and the Trans_Summery functions all use the state Show_Record leaves behind:
' lbl_serial, Adding, Conv_Rate and the Grid1 rows. They also share the SQL, Cmd, Reader and Conn
' fields. Grid1 always ends with one blank entry row, which the line loops and the print step
' skip.
Option Explicit On
Imports System.Data.Odbc

Partial Public Class Frm_Debit
    Inherits System.Windows.Forms.Form

    Private Sub txt_amt_to_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_amt_to.KeyPress

        ' Sends each keystroke in the upper amount bound to Check_Numeric along with its event
        ' args, the same way other numeric inputs are handled.
        Check_Numeric(txt_amt_to, e)
    End Sub
    Private Sub txt_amt_to_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_amt_to.TextChanged

    End Sub
    ''' <summary>
    ''' Sets up the search-result grid with seven columns, header in row 0. Column 6 holds the
    ''' voucher serial at width 0, so it stays hidden while the Grid3 handlers still read it to open
    ''' a voucher. Columns 1 and 2 allow merging, so a voucher number or date repeated on adjacent
    ''' rows can show as one cell.
    ''' </summary>
    Private Sub Grid3_Setting()
        With Grid3
            ' Two rows give the header plus one empty data row until results arrive.
            .Rows = 2
            .Cols = 7
            .set_TextMatrix(0, 0, "S.No.")
            .set_ColWidth(0, 600)
            .set_TextMatrix(0, 1, "Voucher No.")
            .set_ColWidth(1, 2000)
            .set_TextMatrix(0, 2, "Date")
            .set_ColWidth(2, 1800)
            .set_TextMatrix(0, 5, "Amount")
            .set_ColWidth(5, 2200)
            .set_TextMatrix(0, 3, "Account No.")
            .set_ColWidth(3, 3000)
            .set_TextMatrix(0, 4, "Account Name")
            .set_ColWidth(4, 3000)
            .set_TextMatrix(0, 6, "ID")
            .set_ColWidth(6, 0)
            .set_MergeCol(1, True)
            .set_MergeCol(2, True)
        End With
    End Sub

    Private Sub Rpt_voucher_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        sendKeyss(e)

    End Sub

    Private Sub Rpt_voucher_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rpt_voucher.TextChanged

    End Sub

    ''' <summary>
    ''' Refuses an empty voucher number before searching, so Display_Records never runs the
    ''' voucher-number search with a blank key.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Trim(Rpt_voucher.Text) = "" Then
            MsgBox("Please enter Voucher No.", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
            Rpt_voucher.Focus()
        Else
            ' Display_Records reads Filter to choose its search, and cmd_back_Click reads the same
            ' code to put focus back on the matching input.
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
    ''' Deletion needs right 4 and a date that Check_Freez accepts; a frozen date stops it with only
    ''' a message. After confirmation it removes the master row, then the detail lines, then the
    ''' DEBIT summary rows, all keyed by the loaded serial.
    ''' </summary>
    Private Sub Cmd_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_delete.Click
        Dim a As DateTime

        If Not User_Rights(4) Then Exit Sub
        a = dtp_Date.Value
        If Not Check_Freez(a.Date) Then
            MsgBox("Date has been freeze.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
        Else
            If MsgBox("Are you sure want to Delete ?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.Yes Then
                OpenConnection()
                ' Val turns the label text into a number, for example "17" becomes 17 and an empty
                ' label becomes 0, so the key inside the SQL is always numeric.
                SQL = "Delete from Debit_Master where s_no = " & Val(lbl_serial.Text) & ""
                Cmd = New OdbcCommand(SQL, Conn)
                Cmd.ExecuteReader()

                SQL = "Delete From Debit_Details where S_No  = " & Val(lbl_serial.Text) & ""
                Cmd = New OdbcCommand(SQL, Conn)
                Cmd.ExecuteReader()

                SQL = "Delete From SUMMERY_Record Where Transaction_Type ='DEBIT' and ID = " & Val(lbl_serial.Text) & ""
                Cmd = New OdbcCommand(SQL, Conn)
                Cmd.ExecuteReader()

                ' Reuses the Cancel handler to clear the form once the voucher is gone.
                Call Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs())
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the voucher whose serial sits in the hidden column 6 of the selected Grid3 row. It
    ''' fills the header fields, rebuilds Grid1 from the detail lines and switches the screen from
    ''' search to edit mode.
    ''' </summary>
    Private Sub Show_Record()
        Dim a As Integer

        lbl_serial.Text = Grid3.get_TextMatrix(Grid3.Row, 6)
        OpenConnection()
        SQL = "Select * from Debit_Master where S_no = " & Val(lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader()
        If Reader.Read Then
            cmb_Voucher.Text = Reader("Voucher_Type") & ""
            txt_voucher_no.Text = Reader("Voucher_No") & ""
            ' The range is widened before the date is assigned because an earlier load of a frozen
            ' voucher may have pinned MinDate and MaxDate to one day. A date outside the current
            ' range cannot be set on the picker.
            dtp_Date.MaxDate = #12/31/9998#
            dtp_Date.MinDate = #1/1/1753#
            dtp_Date.Text = (Reader("Delivery_Date") & "")
            txt_narration.Text = Reader("Narration") & ""
            cmb_currency.Text = Reader("Currency") & ""
            ' The stored rate is kept in Conv_Rate, and Trans_Summery later multiplies every
            ' posted amount by it.
            Conv_Rate = Val(Reader("Rate") & "")
        End If

        OpenConnection()
        SQL = "Select * from Debit_Details where S_no = " & Val(lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader()
        ' Setting Rows to 1 and then 2 drops all old lines and leaves one blank row. Each detail
        ' record then adds one row, so three records give Rows = 5, with data in rows 1 to 3 and
        ' row 4 blank.
        Grid1.Rows = 1
        Grid1.Rows = 2
        a = 1
        Do While Reader.Read
            Grid1.Rows = Grid1.Rows + 1
            Grid1.set_TextMatrix(a, 0, a)
            Grid1.set_TextMatrix(a, 1, Reader("Nature") & "")
            Grid1.set_TextMatrix(a, 2, Reader("Account_NO") & "")
            Grid1.set_TextMatrix(a, 3, Reader("Account_Name") & "")
            Grid1.set_TextMatrix(a, 4, Reader("Debit") & "")
            Grid1.set_TextMatrix(a, 5, Reader("Credit") & "")
            Grid1.set_TextMatrix(a, 6, Reader("Narration") & "")

            a = a + 1
        Loop

        OpenConnection()
        SQL = "Select * From Sale_Tax_Details where S_no =" & Val(lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader()
        a = a
        ' Hides the search panels and results, then enables the entry groups so the loaded voucher
        ' can be edited.
        GroupBox3.Visible = False
        GroupBox4.Visible = True
        Grid3.Visible = False
        Call Show_Qty_Amount()
        GroupBox2.Enabled = True
        GroupBox1.Enabled = True
        Call button_setting(4)

        ' False marks the form as editing an existing voucher, so the summary functions first
        ' delete the rows already posted for this serial.
        Adding = False
        ' When Check_Freez rejects the voucher date, both bounds are pinned to that date so the
        ' user cannot move it; otherwise the full range is restored.
        If Not Check_Freez(dtp_Date.Value.Date) Then
            dtp_Date.MaxDate = dtp_Date.Value.Date
            dtp_Date.MinDate = dtp_Date.Value.Date
        Else
            dtp_Date.MaxDate = #12/31/9998#
            dtp_Date.MinDate = #1/1/1753#
        End If
        cmb_Voucher.Focus()
    End Sub

    ''' <summary>
    ''' Hides the results and returns focus to the input of the search that produced them. Filter
    ''' codes 3 and 4 match no case, so focus stays where it is.
    ''' </summary>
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

    Private Sub Grid3_DblClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Show_Record()
    End Sub

    Private Sub Grid3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Grid3_KeyDownEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent)

        ' Key code 13 is Enter, which opens the selected row the same way a double-click does.
        If e.keyCode = 13 Then
            Show_Record()

        End If

    End Sub

    Private Sub cmb_Sale_Type_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        sendKeyss(e)

    End Sub

    ''' <summary>
    ''' Txt_Grid_text edits one Grid1 cell in place. Enter commits the text to the current cell,
    ''' refreshes the quantity and amount labels and the grand total, hides the editor and moves to
    ''' the next cell.
    ''' </summary>
    Private Sub Txt_Grid_text_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txt_Grid_text.KeyDown
        If e.KeyCode = 13 Then
            Grid1.set_TextMatrix(Grid1.Row, Grid1.Col, Txt_Grid_text.Text)
            Call Show_Qty_Amount()
            Txt_Grid_text.Visible = False
            Grand_Total()
            Grid1.Focus()
            Call Move_Next_Panal(Grid1)
        End If
    End Sub

    ''' <summary>
    ''' Commits the edit the same way when focus leaves, so clicking away keeps what was typed.
    ''' Resume Next lets each remaining step run even if an earlier one raises.
    ''' </summary>
    Private Sub Txt_Grid_text_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Grid_text.LostFocus
        On Error Resume Next
        Grid1.set_TextMatrix(Grid1.Row, Grid1.Col, Txt_Grid_text.Text)
        Call Show_Qty_Amount()
        Txt_Grid_text.Visible = False
        Grand_Total()
        Txt_Grid_text.Visible = False

    End Sub

    ''' <summary>
    ''' Changing a line's nature blanks columns 2 to 6 of that row. Which amount column applies
    ''' depends on the nature: Debit lines use column 4 and the rest use column 5 when summaries are
    ''' posted.
    ''' </summary>
    Private Sub cmb_nature_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_nature.KeyDown

        If e.KeyCode = 13 Then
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

    ''' <summary>
    ''' On leaving the combo, Set_Line_Nature applies the text to the current Grid1 row.
    ''' </summary>
    Private Sub cmb_nature_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_nature.LostFocus
        On Error Resume Next
        Set_Line_Nature(Grid1, cmb_nature.Text)
        cmb_nature.Visible = False
    End Sub

    Private Sub Grid1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.Enter

    End Sub

    ''' <summary>
    ''' GroupBox4 is the menu of search types. Each choice hides it, shows that search's input panel
    ''' and focuses the first field. Button3, Button4 and Button6 reverse the swap.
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
    ''' Clearing Filter to 0 means no search is active when the form is reset through Cancel.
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
        If Trim(Rpt_voucher.Text) = "" Then
            MsgBox("Please enter Voucher No.", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
            Rpt_voucher.Focus()
            Exit Sub
        End If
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

    Private Sub cmd_back_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_back.Click
        Grid3.Visible = False
        cmd_back.Visible = False
    End Sub

    Private Sub Grid3_DblClick1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grid3.DblClick
        ' Copies the numeric serial from the hidden ID column before loading that voucher.
        lbl_serial.Text = Val(Grid3.get_TextMatrix(Grid3.Row, 6))
        Show_Record()
    End Sub

    Private Sub Grid3_Enter_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grid3.Enter

    End Sub

    Private Sub Grid3_KeyDownEvent1(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent) Handles Grid3.KeyDownEvent
        If e.keyCode = 13 Then
            lbl_serial.Text = Val(Grid3.get_TextMatrix(Grid3.Row, 6))
            Show_Record()

        End If


    End Sub

    Private Sub cmb_nature_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_nature.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' When editing, this removes the SUMMERY_Saving rows of type DEBIT for this serial through a
    ''' bound parameter. It then walks every Grid1 line except the trailing blank row, reading the
    ''' account's super group and working out its signed amount. It returns True only if the loop
    ''' finishes.
    ''' </summary>
    Private Function Trans_Summery2() As Boolean
        On Error GoTo L0
        Dim I As Integer
        Dim CR_Amt As Double
        Dim DR_Amt As Double
        Dim Counter As Integer
        Dim Sup_Grp As String

        Trans_Summery2 = False
        If Adding = False Then
            OpenConnection()
            SQL = "Delete From SUMMERY_Saving Where Transaction_Type ='DEBIT' and S_No = ?"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("S_No", Trim(lbl_serial.Text))
            Cmd.ExecuteReader()
        End If

        Sup_Grp = ""

        I = 0
        OpenConnection()

        For Counter = 1 To Grid1.Rows - 2
            SQL = "Select Account_Group,Super_Group From Account_Creation wHere Account_No = '" & QuoteHandler(Trim(Grid1.get_TextMatrix(Counter, 2))) & "'"
            Cmd = New OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            If Reader.Read = True Then
                Sup_Grp = Reader("Super_Group") & ""

            End If

            CR_Amt = 0
            DR_Amt = 0
            ' A "Debit" line takes the negated column 4 value, for example 250 becomes -250. Any
            ' other nature takes column 5 as a positive credit.
            If Grid1.get_TextMatrix(Counter, 1) = "Debit" Then
                DR_Amt = -Val(Grid1.get_TextMatrix(Counter, 4))
            Else
                CR_Amt = Val(Grid1.get_TextMatrix(Counter, 5))
            End If


            I = I + 1
        Next
        Trans_Summery2 = True
Out:
        Exit Function

' Any runtime error shows its description with the error number as the title. The function then
' leaves with the False set at the start.
L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, Err.Number)
        GoTo Out
    End Function

    ''' <summary>
    ''' Printing asks for confirmation while Save is still enabled and needs right 5. It reads
    ''' company details from the first Company_Creation row and fills a CRDataSet through
    ''' FillDataSetCBSE. Both report binding sources get that dataset before the report form opens
    ''' modally over this form.
    ''' </summary>
    Private Sub Cmd_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Print.Click
        Dim RecAffected As CRDataSet
        Dim ComName As String, Street As String, HeaderStreet As String, TelNo As String
        Dim Rpt_Head As String
        Dim VoucherDate As String
        Dim BlankRemoved As Boolean

        If Cmd_Save.Enabled = True Then
            If MsgBox("You have not saved the records yet." & vbNewLine & "Do you want to continue print anyway?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.No Then
                Cmd_Save.Focus()
                Exit Sub
            End If

        End If

        If Not User_Rights(5) Then Exit Sub

        ComName = ""
        Street = ""
        HeaderStreet = ""
        TelNo = ""


        Crpt_Form = Me.Name

        OpenConnection()
        SQL = "Select * from Company_Creation"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read = True Then
            ComName = Reader("Company_Name") & ""
            HeaderStreet = Reader("Company_id") & ""
            Street = Reader("Street") & ""
            ' Joins the address parts with single spaces and trims only the ends. With Street "A",
            ' an empty Street2 and City "B", the middle of the result is "A  B" with two spaces.
            Street = Trim(Street & " " & Reader("Street2") & "" & " " & Reader("City") & "" & " " & Reader("Zip_Code") & "" & " " & Reader("State") & "" & " " & Reader("Country") & "")
        End If


        ' Rows above 2 means at least one line besides the header and the blank entry row. Only
        ' then is the blank row removed, so it does not reach the report.
        If Grid1.Rows > 2 Then
            Grid1.RemoveItem((Grid1.Rows - 1))
            BlankRemoved = True
        End If


        RecAffected = New CRDataSet


        Rpt_Head = "Debit Note"
        VoucherDate = CStr(dtp_Date.Value.Date)
        FillDataSetCBSE(Rpt_Head, txt_voucher_no.Text, VoucherDate, lbl_qty.Text, lbl_amount.Text, txt_narration.Text, "", "", cmb_currency.Text, ComName, Street, Label8.Text, Grid1, RecAffected)


        Frm_Reporter.MainTableBindingSource.DataSource = RecAffected
        Frm_Reporter.DetailTableBindingSource.DataSource = RecAffected

        ' Appends an empty row to restore the blank entry row taken off before the dataset was
        ' filled.
        If BlankRemoved Then
            Grid1.Rows = Grid1.Rows + 1
        End If

        Frm_Reporter.ShowDialog(Me)
    End Sub

    ''' <summary>
    ''' Reposts the voucher into SUMMERY_Record. On an edit it first deletes the DEBIT rows for this
    ''' ID. Then, for each Grid1 line except the trailing blank, it looks up the account's group,
    ''' super group and parent group and calls Summery_Saving with the signed amount converted by
    ''' Conv_Rate. It returns True only when every line has been posted.
    ''' </summary>
    Private Function Trans_Summery() As Boolean
        On Error GoTo L0
        Dim I As Integer
        Dim CR_Amt As Double
        Dim DR_Amt As Double
        Dim Group_Name As String, GroupSeq As String
        Dim Counter As Integer
        Dim Sup_Grp As String, UnderGroup As String

        Trans_Summery = False
        Group_Name = ""
        UnderGroup = ""
        GroupSeq = ""

        OpenConnection()
        If Adding = False Then
            SQL = "Delete From SUMMERY_Record Where Transaction_Type ='DEBIT' and ID = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
        End If
        Sup_Grp = ""

        I = 0
        OpenConnection()

        For Counter = 1 To Grid1.Rows - 2
            ' Group values are reset for each line, so an account number missing from
            ' Account_Creation posts with empty groups instead of the previous line's values.
            GroupSeq = ""
            Sup_Grp = ""
            UnderGroup = ""
            SQL = "Select Account_Group,Super_Group,Under From Account_Creation wHere Account_No = '" & QuoteHandler(Trim(Grid1.get_TextMatrix(Counter, 2))) & "'"
            Cmd = New OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            If Reader.Read = True Then
                GroupSeq = Reader("Account_Group") & ""
                Sup_Grp = Reader("Super_Group") & ""
                UnderGroup = Reader("Under") & ""

            End If
            ' Closes the lookup reader before Summery_Saving runs and before the next line's query
            ' opens another reader on the same connection.
            Reader.Close()

            CR_Amt = 0
            DR_Amt = 0
            ' Both natures end up in DR_Amt, debits negative and others positive. At Conv_Rate
            ' 1.5, a Debit line of 100 posts -150 and a Credit line of 100 posts 150.
            If Grid1.get_TextMatrix(Counter, 1) = "Debit" Then
                DR_Amt = -Val(Grid1.get_TextMatrix(Counter, 4))
            Else
                DR_Amt = Val(Grid1.get_TextMatrix(Counter, 5))
            End If

            I = I + 1

            Call Summery_Saving(lbl_serial.Text, dtp_Date.Value.Date, _
            Trim(Grid1.get_TextMatrix(Counter, 2)), Trim(Grid1.get_TextMatrix(Counter, 3)), "", txt_voucher_no.Text, _
            "DEBIT", Val(DR_Amt) * Conv_Rate, GroupSeq, Sup_Grp, UnderGroup, txt_narration.Text)

        Next
        Trans_Summery = True
Out:
        Exit Function

L0:
        MsgBox(Err.Description, MsgBoxStyle.Critical, Err.Number)
        GoTo Out
    End Function

    ''' <summary>
    ''' Proposes the next voucher number as the highest stored one plus one, so a maximum of 41
    ''' gives 42. An empty table makes MAX return NULL, which is treated as 0, so the first voucher
    ''' is 1.
    ''' </summary>
    Private Function Get_max_Voucher_No() As Integer
        OpenConnection()
        SQL = "Select max(Voucher_No) as ver1 from Debit_Master"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read() Then
            Get_max_Voucher_No = IIf(Reader.IsDBNull(0), 0, Reader("ver1"))
        End If
        Get_max_Voucher_No = Get_max_Voucher_No + 1

    End Function

    Private Sub GroupBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub

    Private Sub txt_grid_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_grid.TextChanged

    End Sub

    Private Sub Txt_Grid_text_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Grid_text.TextChanged

    End Sub

    ''' <summary>
    ''' Lets only the digits 0 to 9 and Backspace (Chr(8)) through. Every other key is marked
    ''' handled and discarded.
    ''' </summary>
    Private Sub txt_voucher_no_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_voucher_no.KeyPress
        If e.KeyChar = "1" Or e.KeyChar = "2" Or e.KeyChar = "3" Or e.KeyChar = "4" Or e.KeyChar = "5" Or e.KeyChar = "6" Or _
       e.KeyChar = "7" Or e.KeyChar = "8" Or e.KeyChar = "9" Or e.KeyChar = "0" Or e.KeyChar = Chr(8) Then

            e.Handled = False
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub txt_voucher_no_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_voucher_no.LostFocus
        ' Val normalises the number on leaving the field, for example "0042" becomes "42" and an
        ' empty box becomes "0".
        txt_voucher_no.Text = Val(txt_voucher_no.Text)
    End Sub

    Private Sub txt_voucher_no_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_voucher_no.TextChanged

    End Sub

    Private Sub dtp_Date_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtp_Date.ValueChanged

    End Sub

End Class
