' Maintains the Voucher_Creation table, adding, editing and deleting voucher definitions (name,
' type, numbering mode, prefix, postfix, start number and comments) through ODBC commands on the
' shared Conn, Cmd and Reader. Two pieces of state link the steps: the Adding flag, and the hidden
' lbl_serial label that holds the S_no of the current record. Cmd_update fills Grid1 on the
' GroupBox3 panel, and picking a row runs Show_Record, which loads that record, stores its S_no
' and clears Adding. Cmd_Save then either inserts a new row or updates that S_no. button_setting
' decides which command buttons are enabled at each stage, and GroupBox1 holds the input fields,
' which are enabled only while a record is being entered or edited.
Imports System.Data.Odbc
Public Class Frm_Voucher
    ''' <summary>
    ''' True means the next save inserts a row with a fresh S_no; False means it updates the row
    ''' whose S_no is in lbl_serial.
    ''' </summary>
    Dim Adding As Boolean
    Private Sub Frm_Voucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' While the list panel is showing, Escape acts as the Back button instead of offering
            ' to close the form.
            If GroupBox3.Visible = True Then
                cmd_back_Click(cmd_back, New System.EventArgs())
            Else
                If (MsgBox(CStr("Do you want to exit ?"), MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.Yes) Then Me.Close()
            End If
        End If
    End Sub
    Private Sub Frm_Voucher_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The form opens in new-entry mode, so the first save is an insert.
        button_setting(1)
        Adding = True
        ' The list panel is moved to the form's top-left corner so that, when made visible, it
        ' lies over the main controls.
        GroupBox3.Location = New Point(-1, -5)
        Call Grid_Setting()
    End Sub
    ''' <summary>
    ''' State 1 enables Save and Cancel; 2, used after a save, enables all but Save; 3 enables Add
    ''' and Update; 4, used once a record is opened, enables Save, Cancel and Delete; 5 enables Add,
    ''' Cancel and Update.
    ''' </summary>
    Sub button_setting(ByVal button_n0 As Integer) '1 = new ,2=save,3 = normal edit,4 = delete
        ' An error inside the switch is reported in a message box, with the error number as its
        ' title, and is not raised to the caller.
        On Error GoTo PROCERR
        Select Case button_n0
            Case Is = 1
                Cmd_Add.Enabled = False
                Cmd_Save.Enabled = True
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = False
                Cmd_delete.Enabled = False
            Case Is = 2
                Cmd_Add.Enabled = True
                Cmd_Save.Enabled = False
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = True
                Cmd_delete.Enabled = True
            Case Is = 3
                Cmd_Add.Enabled = True
                Cmd_Save.Enabled = False
                Cmd_Cancel.Enabled = False
                Cmd_update.Enabled = True
                Cmd_delete.Enabled = False
            Case Is = 4 'delete
                Cmd_Add.Enabled = False
                Cmd_Save.Enabled = True
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = False
                Cmd_delete.Enabled = True
            Case Is = 5
                Cmd_Add.Enabled = True
                Cmd_Save.Enabled = False
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = True
                Cmd_delete.Enabled = False
        End Select
        Exit Sub
PROCERR:
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, Err.Number)
    End Sub
    Private Sub Cmd_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Add.Click
        button_setting(1)
        ' Clearall leaves lbl_serial untouched; the insert path overwrites it with the new S_no
        ' once the row is written.
        Call Clearall()
        Adding = True
        GroupBox1.Enabled = True
        txt_vouchername.Focus()
    End Sub
    Private Sub Cmd_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click
        Dim Count As Integer
        Dim serial As Integer
        ' Trim makes a name made only of spaces count as missing.
        If Trim(txt_vouchername.Text) = "" Then
            Call MsgBox("Voucher Name is required.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_vouchername.Focus()
            Exit Sub
        End If
        If Trim(txt_vouchertype.Text) = "" Then
            Call MsgBox("Please select Voucher Type.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_vouchertype.Focus()
            Exit Sub
        End If
        ' Adding is set on load and by Cmd_Add and cleared by Show_Record, and it chooses between insert and
        ' update. Adding a new record checks right 1, and saving an edit checks right 3.
        If Adding = True Then
            'For login user rights
            If Not User_Rights(1) Then Exit Sub
            'For login user rights
            Call OpenConnection()
            ' The exact name is looked up before inserting; on a match the save stops and no row
            ' is written.
            Cmd = New OdbcCommand("Select * from Voucher_Creation where Voucher_Name = ?", Conn)
            Cmd.Parameters.AddWithValue("@Voucher_Name", Trim(txt_vouchername.Text))
            Reader = Cmd.ExecuteReader
            If Reader.Read = True Then
                Call MsgBox("Voucher Name already exist.", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
                txt_vouchername.Focus()
                Exit Sub
            End If
            'Auto Increase Serial Number
            Cmd = New OdbcCommand("Select max(s_no) as ver1 from Voucher_Creation", Conn)
            Reader = Cmd.ExecuteReader
            Count = 1
            Do While Reader.Read
                ' MAX over an empty table gives NULL, which is taken as 0, so the first voucher
                ' gets S_no 1. With existing S_no values 1, 2 and 5 the next is 6, and gaps left
                ' by deletes are never refilled.
                serial = IIf(Reader.IsDBNull(0), 0, Reader("ver1"))
            Loop
            serial = serial + 1
            Call OpenConnection()

            ' Start_From is written as Val of the text box: blank or non-numeric text gives 0, and
            ' "12abc" gives 12.
            SQL = "insert into Voucher_Creation(S_no,Voucher_name,Voucher_type,Voucher_Numbering,Comments,Prefix,Postfix,Start_From) values (" & serial & " ,?,?,?,?,?,?,'" & Val(Txt_startfrom.Text) & "')"
            Cmd = New OdbcCommand(SQL, Conn)
            ' ODBC binds ? placeholders by position, so these six calls must stay in the column
            ' order of the statement; the @ names are not used for matching.
            Cmd.Parameters.AddWithValue("@Voucher_name", Trim(txt_vouchername.Text))
            Cmd.Parameters.AddWithValue("@Voucher_type", Trim(txt_vouchertype.Text))
            Cmd.Parameters.AddWithValue("@Voucher_Numbering", cmb_voucher.Text)
            Cmd.Parameters.AddWithValue("@Comments", txt_comments.Text)
            Cmd.Parameters.AddWithValue("@Prefix", Trim(txt_prefix.Text))
            Cmd.Parameters.AddWithValue("@Postfix", Trim(txt_postfix.Text))
            Cmd.ExecuteReader()
            ' Keeping the new S_no here lets Delete, or a later edit, act on the row just
            ' inserted.
            lbl_serial.Text = serial
        Else
            If Not User_Rights(3) Then Exit Sub
            Call OpenConnection()
            ' The record's own S_no is excluded, so saving an edit that keeps the same name does
            ' not count as a duplicate.
            Cmd = New OdbcCommand("Select * from Voucher_Creation where Voucher_Name = ? and S_no <> " & Val(lbl_serial.Text) & "", Conn)
            Cmd.Parameters.AddWithValue("@Voucher_Name", Trim(txt_vouchername.Text))
            Reader = Cmd.ExecuteReader
            If Reader.Read = True Then
                Call MsgBox("Voucher Name already exist.", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
                txt_vouchername.Focus()
                Exit Sub
            End If
            Call OpenConnection()
            SQL = "update Voucher_Creation set Voucher_name = ?,Voucher_type=?,voucher_numbering = ?,Comments = ?,Prefix = ?,Postfix =?,Start_From = '" & Val(Txt_startfrom.Text) & "' where S_no= " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("@Voucher_name", Trim(txt_vouchername.Text))
            ' The voucher type is stored as typed here, without the Trim applied on the insert
            ' path.
            Cmd.Parameters.AddWithValue("@Voucher_type", txt_vouchertype.Text)
            Cmd.Parameters.AddWithValue("@voucher_numbering", cmb_voucher.Text)
            Cmd.Parameters.AddWithValue("@Comments", txt_comments.Text)
            Cmd.Parameters.AddWithValue("@Prefix", Trim(txt_prefix.Text))
            Cmd.Parameters.AddWithValue("@Postfix", Trim(txt_postfix.Text))
            Cmd.ExecuteReader()
        End If
        ' After either path the saved values remain on screen but locked, and Add, Update and
        ' Delete become available.
        Call button_setting(2)
        GroupBox1.Enabled = False
    End Sub
    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        ' Adding is left unchanged here; Cmd_Add sets it again before the next new entry.
        Call button_setting(3)
        Call Clearall()
        GroupBox1.Enabled = False
    End Sub
    Private Sub Cmd_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_exit.Click
        Me.Close()
    End Sub
    Private Sub Clearall()
        txt_vouchertype.Text = ""
        txt_comments.Text = ""
        txt_vouchername.Text = ""
        cmb_voucher.Text = ""
        txt_postfix.Text = ""
        txt_prefix.Text = ""
        Txt_startfrom.Text = ""
    End Sub
    Private Sub txt_vouchername_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_vouchername.KeyDown
        sendKeyss(e)
    End Sub
    Private Sub txt_vouchertype_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_vouchertype.KeyDown
        sendKeyss(e)
    End Sub
    Private Sub cmb_voucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_voucher.KeyDown
        sendKeyss(e)
    End Sub
    Private Sub cmd_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_back.Click
        ' Back hides the list without loading any record and restores the main buttons.
        GroupBox2.Enabled = True
        button_setting(3)
        GroupBox3.Visible = False
    End Sub
    Private Sub Cmd_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_update.Click
        Dim Count As Integer
        'For login user rights
        If Not User_Rights(2) Then
            Exit Sub
        End If

        Call OpenConnection()
        ' Every voucher is listed. Column 0 holds a running number from 1, and column 4 holds the
        ' S_no.
        Cmd = New OdbcCommand("Select * from Voucher_Creation", Conn)
        Reader = Cmd.ExecuteReader
        Count = 1
        ' Cutting the grid back to one row keeps the header row 0 and drops any earlier listing
        ' before the grid grows one row per record.
        Grid1.Rows = 1
        Do While Reader.Read
            Grid1.Rows = Grid1.Rows + 1
            Grid1.TextMatrix(Count, 0) = Count
            Grid1.TextMatrix(Count, 1) = Reader("Voucher_Name")
            Grid1.TextMatrix(Count, 2) = Reader("Voucher_Type")
            Grid1.TextMatrix(Count, 3) = Reader("Comments")
            Grid1.TextMatrix(Count, 4) = Reader("S_no")
            Count = Count + 1
        Loop
        ' The main button group is disabled while the list is open, so those buttons cannot act
        ' beneath the panel.
        GroupBox2.Enabled = False
        GroupBox3.Visible = True
        Grid1.Focus()
    End Sub
    Private Sub Grid_Setting()
        With Grid1
            ' Only header row 0 is created here. Widths are in twips, and column 4, which holds
            ' the S_no, is kept narrow.
            .Rows = 1
            .Cols = 5
            .TextMatrix(0, 0) = "S.No."
            .ColWidth(0) = 500
            .TextMatrix(0, 1) = "Voucher Name"
            .ColWidth(1) = 5000
            .TextMatrix(0, 2) = "Voucher Type"
            .ColWidth(2) = 5000
            .TextMatrix(0, 3) = "Comments"
            .ColWidth(3) = 2000
            .TextMatrix(0, 4) = "ID"
            .ColWidth(4) = 200
        End With
    End Sub
    Private Sub Show_Record()
        Call OpenConnection()
        ' The record is fetched again by the name in column 1 of the selected row, not by the S_no
        ' in column 4; the duplicate checks in Cmd_Save keep names unique, so at most one row is
        ' expected.
        Cmd = New OdbcCommand("Select * from Voucher_Creation where Voucher_Name   = ?", Conn)
        Cmd.Parameters.AddWithValue("@Voucher_Name", Trim(Grid1.TextMatrix(Grid1.Row, 1)))
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            txt_vouchername.Text = Reader("Voucher_Name")
            txt_vouchertype.Text = Reader("Voucher_Type")
            ' Setting the combo text can change its selection and trigger
            ' cmb_voucher_SelectedIndexChanged, which blanks the prefix, postfix and start fields.
            ' Loading those fields after this line keeps their stored values.
            cmb_voucher.Text = Reader("Voucher_Numbering")
            ' Appending "" turns a DBNull value into an empty string before it is assigned.
            txt_prefix.Text = Reader("Prefix") & ""
            Txt_startfrom.Text = Reader("Start_from") & ""
            txt_postfix.Text = Reader("Postfix") & ""
            txt_comments.Text = Reader("Comments")
            lbl_serial.Text = Reader("S_No")
        End If
        GroupBox3.Visible = False
        GroupBox2.Enabled = True
        GroupBox1.Enabled = True
        ' State 4 enables Save and Delete for the opened record, and clearing Adding sends the
        ' next save down the update path.
        button_setting(4)
        txt_vouchername.Focus()
        Adding = False
    End Sub
    Private Sub Grid1_DblClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.DblClick
        Call Show_Record()
    End Sub
    Private Sub Grid1_KeyDownEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent) Handles Grid1.KeyDownEvent
        ' Key code 13 is Enter, which opens the selected row just as a double-click does.
        If e.keyCode = 13 Then Call Show_Record()
    End Sub
    Private Sub Grid1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.Enter

    End Sub
    Private Sub Cmd_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_delete.Click
        'For login user rights
        If Not User_Rights(4) Then
            Exit Sub
        End If
        'For login user rights
        If MsgBox("Are you want to delete this record.", MsgBoxStyle.Critical + MsgBoxStyle.YesNo + MsgBoxStyle.Question, " Financial Accounting (Enterprise Edition)") = MsgBoxResult.Yes Then
            Call OpenConnection()
            ' Delete uses the same hidden S_no as the update path, so a record must have been
            ' opened or saved first.
            SQL = "delete from voucher_creation where s_no = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
            Call Clearall()
            button_setting(3)
            GroupBox1.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Returns a two-letter code for the exact type names listed, for example "Purchase Return"
    ''' gives "PR". An empty type returns the empty text, and any other text returns "" from the
    ''' first assignment.
    ''' </summary>
    Function Voucher_Type() As String
        Voucher_Type = ""
        Select Case txt_vouchertype.Text
            Case Is = "Sales"
                Voucher_Type = "SA"
            Case Is = "Purchase"
                Voucher_Type = "PA"
            Case Is = "Sale Return"
                Voucher_Type = "SR"
            Case Is = "Purchase Return"
                Voucher_Type = "PR"
            Case Is = "Credit Note"
                Voucher_Type = "CN"
            Case Is = "Debit Note"
                Voucher_Type = "DN"
            Case Is = ""
                Voucher_Type = txt_vouchertype.Text
        End Select
    End Function

    Private Sub Label7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label7.Click

    End Sub

    Private Sub txt_prefix_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_prefix.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_prefix_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_prefix.TextChanged

    End Sub

    Private Sub txt_postfix_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_postfix.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_postfix_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_postfix.TextChanged

    End Sub

    Private Sub Txt_startfrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txt_startfrom.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub Txt_startfrom_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Txt_startfrom.KeyPress
        Call Check_Numeric(Txt_startfrom, e)
    End Sub

    Private Sub Txt_startfrom_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_startfrom.LostFocus
        ' On leaving the box, the value is reformatted as a whole number: "007" becomes "7" and
        ' "12.6" becomes "13", while 0 or blank becomes "" because the "#" format shows nothing
        ' for zero.
        Txt_startfrom.Text = Format(Val(Txt_startfrom.Text), "#")
    End Sub

    Private Sub cmb_voucher_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_voucher.SelectedIndexChanged
        ' Only "Automated", in any case and ignoring surrounding spaces, enables the prefix,
        ' postfix and start fields. In both branches the three fields are cleared, so switching
        ' the numbering mode never carries over old values.
        If UCase(Trim(cmb_voucher.Text)) = "AUTOMATED" Then
            txt_postfix.Text = ""
            txt_prefix.Text = ""
            Txt_startfrom.Text = ""
            txt_postfix.Enabled = True
            txt_prefix.Enabled = True
            Txt_startfrom.Enabled = True
        Else
            txt_postfix.Text = ""
            txt_prefix.Text = ""
            Txt_startfrom.Text = ""
            txt_postfix.Enabled = False
            txt_prefix.Enabled = False
            Txt_startfrom.Enabled = False
        End If
    End Sub

    Private Sub cmd_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_print.Click
        If Not User_Rights(5) Then Exit Sub
    End Sub
End Class
