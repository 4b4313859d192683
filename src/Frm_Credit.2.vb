' Enters and edits credit vouchers: a header with voucher number, date, currency and narration,
' and a grid of account lines with debit and credit amounts. Load prepares the grid, the default
' date, the next voucher number and the currency list. Add, Save and Cancel move the form between
' entry and view states through button_setting. Save checks the header and every grid row and
' rejects a voucher number held by another record. It then allocates a new serial, or deletes the
' current serial's master and detail rows, before SAVE_Details writes them. Every query goes
' through the shared Conn, Cmd, Reader and SQL variables, so each new query replaces the previous
' reader.
Imports System.Data.Odbc
Imports AxMSFlexGridLib.AxMSFlexGrid
Partial Public Class Frm_Credit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs each time the form is activated; it opens the Tax_Type query for every type except
    ''' 'Purchase' and leaves the reader in the shared Reader, where the next query replaces it.
    ''' </summary>
    Private Sub Frm_Credit_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Call OpenConnection()
        SQL = "Select * from Tax_Type where Tax_Type <> 'Purchase'"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
    End Sub

    Private Sub Frm_Credit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape only closes the list popup when it is showing and returns focus to the header
        ' group; every other key is ignored here.
        If e.KeyCode = Keys.Escape Then
            If Frm_list.Visible = True Then
                Frm_list.Visible = False
                GroupBox1.Focus()
            Else
            End If
        Else
        End If
    End Sub

    Private Sub Frm_Credit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Adding starts True so that the first Save on a fresh form inserts a new voucher rather
        ' than replacing one.
        Adding = True
        dtp_Date.Value = Get_Todays_date()
        Grid_Setting()
        ' State 1 is entry mode: only Save and Cancel are enabled.
        Call button_setting(1)
        GroupBox3.Location = New Point(0, 43)
        Frm_list.Location = New Point(201, 110)
        GroupBox6.Location = New Point(209, 134)
        GroupBox5.Location = New Point(209, 134)
        GroupBox7.Location = New Point(209, 134)
        ' GroupBox3 is positioned twice; this later point (3, 46) is the one that holds.
        GroupBox3.Location = New Point(3, 46)
        Grid3.Location = New Point(3, 5)
        Grid3_Setting()
        txt_voucher_no.Text = Get_max_Voucher_No()
        Call OpenConnection()
        SQL = "select currency_symbol from Currency_Creation"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' The blank first item lets the currency be cleared, which Save then rejects.
        cmb_currency.Items.Add("")
        Do While Reader.Read
            cmb_currency.Items.Add(Reader.Item("Currency_symbol") & "")
        Loop
        cmb_currency.Text = Get_Currency()
        ' Starts at 1 until Save recomputes it from the chosen currency.
        Conv_Rate = 1
    End Sub

    ''' <summary>
    ''' Builds a header row plus one blank entry row; Save treats the last grid row as this blank
    ''' row and never validates it.
    ''' </summary>
    Private Sub Grid_Setting()
        With Grid1
            .Rows = 2
            .Cols = 7
            .TextMatrix(0, 0) = "S.No."
            .ColWidth(0) = 600
            .TextMatrix(0, 1) = "Account No."
            .ColWidth(1) = 2000
            .TextMatrix(0, 2) = "Account Name"
            .ColWidth(2) = 3500
            .TextMatrix(0, 3) = "Nature"
            .ColWidth(3) = 1500
            .TextMatrix(0, 4) = "Debit"
            .ColWidth(4) = 1500
            .TextMatrix(0, 5) = "Credit"
            .ColWidth(5) = 1500
            .TextMatrix(0, 6) = "Narration"
            .ColWidth(6) = 2500

        End With
        ' Moves the Nature column to display right after S.No.
        Grid1.ColPosition(3) = 1
    End Sub

    Private Sub Cmd_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_exit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Enables the action buttons for a form state: 1 entry, 2 after a save, 3 after cancel, 4
    ''' Save/Cancel/Delete, 5 Add/Cancel/Update; any other number changes nothing. Errors are shown
    ''' with the error number as the box title.
    ''' </summary>
    Sub button_setting(ByVal button_n0 As Integer)
        On Error GoTo L0
        Select Case button_n0
            Case 1
                Cmd_Add.Enabled = False
                Cmd_Save.Enabled = True
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = False
                Cmd_delete.Enabled = False
            Case 2
                Cmd_Add.Enabled = True
                Cmd_Save.Enabled = False
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = True
                Cmd_delete.Enabled = True
            Case 3
                Cmd_Add.Enabled = True
                Cmd_Save.Enabled = False
                Cmd_Cancel.Enabled = False
                Cmd_update.Enabled = True
                Cmd_delete.Enabled = False
            Case 4
                Cmd_Add.Enabled = False
                Cmd_Save.Enabled = True
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = False
                Cmd_delete.Enabled = True
            Case 5
                Cmd_Add.Enabled = True
                Cmd_Save.Enabled = False
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = True
                Cmd_delete.Enabled = False
        End Select
        Exit Sub
L0:
        MsgBox(Err.Description, , Err.Number)
    End Sub

    Private Sub txt_customer_name_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Call sendKeyss(e)
    End Sub

    Private Sub cmb_customer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Call sendKeyss(e)
    End Sub

    Private Sub txt_Address_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Call sendKeyss(e)
    End Sub

    Private Sub txt_voucher_no_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_voucher_no.GotFocus
        ' Clears the system clipboard, not just this field, whenever the voucher number gains
        ' focus.
        Clipboard.Clear()
    End Sub

    Private Sub txt_voucher_no_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_voucher_no.KeyDown
        ' Hands the key to sendKeyss, the shared key handling used by the header fields.
        Call sendKeyss(e)
    End Sub

    Private Sub dtp_Date_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtp_Date.KeyDown
        Call sendKeyss(e)
    End Sub

    Private Sub dtp_expiration_date_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Call sendKeyss(e)
    End Sub

    Private Sub Cmd_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Add.Click
        ' An empty serial marks the record as new, so the duplicate check in Save excludes only
        ' serial 0.
        lbl_serial.Text = ""
        Adding = True
        button_setting(1)
        Call Clear_All()
        GroupBox1.Enabled = True
        txt_voucher_no.Text = Get_max_Voucher_No()
        txt_voucher_no.Focus()
    End Sub

    Private Sub Cmd_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click
        Dim serial_no As Integer
        Dim i As Integer
        Dim j As Integer

        If Val(txt_voucher_no.Text) = 0 Then
            MsgBox("Please Enter Voucher No.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_voucher_no.Focus()
            Exit Sub
        End If

        If Val(txt_voucher_no.Text) = 0 Then
            MsgBox("Please Enter Voucher No.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_voucher_no.Focus()
            Exit Sub
        End If

        ' Check_Financial_Date decides whether the date is accepted; a False result stops the save
        ' with no message here.
        If Not Check_Financial_Date(dtp_Date.Value.Date) Then Exit Sub

        If cmb_currency.Text = "" Then
            MsgBox("Please Select Currency.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            cmb_currency.Focus()
            Exit Sub
        ElseIf Get_Relation_Value(Get_Currency(), cmb_currency.Text) = 0 Then
            MsgBox("Define currency conversion rate.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            cmb_currency.Focus()
            Exit Sub
        End If

        ' Two rows are only the header and the blank entry row, so no lines have been entered.
        If Grid1.Rows <= 2 Then
            MsgBox("Please enter Item's Detail.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            Grid1.Focus()
            Exit Sub
        End If
        ' Both totals go through Val, so a blank label counts as 0 and must match the other total.
        If Val(lbl_qty.Text) <> Val(lbl_amount.Text) Then
            MsgBox("Debit credit amount should be equal.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            Grid1.Focus()
            Exit Sub
        End If

        ' Walks rows 1 to Rows-2, skipping the trailing blank row. For columns 1 to 3 each cell
        ' must hold text, and the row needs a nonzero debit or credit. For example, a row with all
        ' three cells filled but 0 in both amounts stops at column 1 with "enter the amount".
        ' Columns 4 to 6 fall outside the Select, so narration is optional.
        For i = 1 To Grid1.Rows - 2
            For j = 1 To Grid1.Cols - 1
                Select Case j

                    Case 1, 2, 3
                        If Grid1.TextMatrix(i, j) = "" Then
                            MsgBox("Please enter " & Grid1.TextMatrix(0, j), MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                            Grid1.Row = i
                            Grid1.Col = j
                            Grid1.Focus()
                            Exit Sub
                        ElseIf Val(Grid1.TextMatrix(i, 4)) = 0 And Val(Grid1.TextMatrix(i, 5)) = 0 Then
                            MsgBox("Please enter the amount.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                            Grid1.Row = i
                            Grid1.Col = j
                            Grid1.Focus()
                            Exit Sub
                        End If
                End Select
            Next
        Next
        ' Recomputes the shared Conv_Rate for the chosen currency before any record is written.
        Conv_Rate = Get_Relation_Value("", cmb_currency.Text)
        Call OpenConnection()
        ' Excludes the record's own serial, so an edited voucher keeps its number; for example,
        ' editing serial 7 with voucher 15 is blocked only by another serial holding voucher 15.
        SQL = "Select * From Credit_Master Where Voucher_NO=" & Val(txt_voucher_no.Text) & " and S_no <> " & Val(lbl_serial.Text) & ""
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read = True Then
            MsgBox("Voucher No. already exist.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_voucher_no.Focus()
            Exit Sub
        End If
        If Adding = True Then
            If User_Rights(1) = False Then Exit Sub
            Call OpenConnection()
            SQL = "Select Max(S_no) as var1 from Credit_Master"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            If Reader.Read Then
                ' An empty table yields NULL, which becomes 0, so the first voucher gets serial 1;
                ' a maximum of 41 gives 42.
                serial_no = IIf(Reader.IsDBNull(0) = True, 0, Reader.Item("var1"))
            End If
            serial_no = serial_no + 1
            ' The new serial is stored on the form before Trans_Summery and SAVE_Details run.
            lbl_serial.Text = serial_no
            If Trans_Summery() = False Then Exit Sub
            Call SAVE_Details()
        Else
            ' An edit needs right 3 and removes the master and detail rows for the current serial.
            ' SAVE_Details then writes them again, so the serial stays the same.
            If User_Rights(3) = False Then Exit Sub
            If Trans_Summery() = False Then Exit Sub

            Call OpenConnection()
            SQL = "delete from Credit_Master where S_No = " & Val(lbl_serial.Text) & ""
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
            SQL = "Delete From Credit_Details where S_No  = " & Val(lbl_serial.Text) & ""
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()

            Call SAVE_Details()
        End If
        ' After a successful save the form switches to view state and locks the header fields.
        Call button_setting(2)
        GroupBox1.Enabled = False
    End Sub

    Private Sub Grid1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.GotFocus
        Frm_list.Visible = False
    End Sub

    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        ' Cancel hides the popups, clears the entry and leaves only Add and Update enabled.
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
        ' The date range is widened before setting the value, so today's date cannot fall outside
        ' a narrower range set elsewhere, which would make the picker throw.
        dtp_Date.MaxDate = #12/31/9998#
        dtp_Date.MinDate = #1/1/1753#
        dtp_Date.Value = Today.Date
        txt_narration.Text = ""
        ' Dropping to the header row and then adding one row removes every entered line but keeps
        ' a single blank entry row.
        Grid1.Rows = 1
        Grid1.Rows = 2
        lbl_amount.Text = ""
        lbl_qty.Text = ""
        lbl_serial.Text = ""
    End Sub
End Class
