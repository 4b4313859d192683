''' <summary>
''' Tax Type master: the sale and purchase tax types (Tax_Type.Tax_name, Tax_Type.Tax_Type) that
''' the voucher forms offer in cmb_Sale_Type: the purchase forms list Tax_Type = 'Purchase', the
''' others the rest.
''' </summary>
Public Class Frm_TaxType
    ''' <summary>
    ''' True makes Save insert a new serial; False makes it update the row on lbl_serial.
    ''' </summary>
    Dim Adding As Boolean

    ''' <summary>
    ''' Button states as in fRM_fORM_TYPE. 1: entering a new record. 2: after saving. 3: idle
    ''' after cancel. 4: a listed record loaded.
    ''' </summary>
    Public Sub button_setting(ByVal button_n0 As Integer)
        ' Each command button's state follows from the mode number: for example, mode 4 enables
        ' Save, Cancel and Delete and turns off Add and Edit, while mode 3 enables only Add and
        ' Edit.
        Cmd_Add.Enabled = (button_n0 = 2 Or button_n0 = 3)
        Cmd_Save.Enabled = (button_n0 = 1 Or button_n0 = 4)
        Cmd_Cancel.Enabled = (button_n0 <> 3)
        Cmd_update.Enabled = (button_n0 = 2 Or button_n0 = 3)
        Cmd_delete.Enabled = (button_n0 = 2 Or button_n0 = 4)
    End Sub

    Private Sub Frm_TaxType_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape leaves the list while it is shown, and closes the form otherwise.
        If e.KeyCode = Keys.Escape And GroupBox3.Visible Then
            ' Button1 resets the form through Cancel, which also hides the list panel.
            Button1_Click(Button1, e)
        ElseIf e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub Frm_TaxType_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The list panel GroupBox3 is moved over the entry area, so showing it covers the fields
        ' until a row is picked or the list is cancelled.
        GroupBox3.Location = New Point(0, 53)
        Grid1_Setting()
        Clear_aLL()
        Adding = True
        button_setting(1)
    End Sub

    Private Sub Cmd_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Add.Click
        Clear_aLL()
        Adding = True
        button_setting(1)
        GroupBox1.Enabled = True
        txt_tax_name.Focus()
    End Sub

    Private Sub Cmd_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click
        Dim s_no As Integer
        If Trim(txt_tax_name.Text) = "" Then
            MsgBox("Tax Name is required.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_tax_name.Focus()
            Exit Sub
        End If
        ' The stored Tax_Type is the caption of the checked option button, and Show_Record
        ' compares against that same caption, so renaming a caption breaks reloading existing
        ' rows.
        Dim Tax_Type As String = IIf(PURCHASE.Checked, PURCHASE.Text, SALE.Text)

        OpenConnection()
        ' The row's own serial is excluded, so an edited record saved under its unchanged name is
        ' not reported as a duplicate of itself.
        SQL = "Select * From Tax_Type where Tax_name = ? and S_no <> ?"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Cmd.Parameters.AddWithValue("Tax_name", Trim(txt_tax_name.Text))
        Cmd.Parameters.AddWithValue("S_no", Val(lbl_serial.Text))
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            MsgBox("Tax Name already exist.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_tax_name.Focus()
            Exit Sub
        End If

        If Adding Then
            ' Each action checks its own right number: insert 1, list 2, update 3, delete 4, print
            ' 5.
            If Not User_Rights(1) Then Exit Sub
            SQL = "Select Max(S_no) as ver1 from Tax_Type"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            ' On an empty table, Max returns NULL, which the concatenation and Val turn into 0, so
            ' the first serial is 1; with serials 1, 2 and 5 present, the next one is 6.
            If Reader.Read Then s_no = Val(Reader("ver1") & "")
            s_no = s_no + 1
            ' The new serial stays on the label, so a later Delete in the same session targets the
            ' row just inserted.
            lbl_serial.Text = s_no
            SQL = "Insert into Tax_Type(S_no,Tax_name,Tax_Type) values (?,?,?)"
        Else
            If Not User_Rights(3) Then Exit Sub
            ' S_no is written back with the same label value it is matched on, so the key does not
            ' change.
            SQL = "Update Tax_Type Set S_no = ?,Tax_name = ?,Tax_Type = ? where S_no = " & Val(lbl_serial.Text)
        End If
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Cmd.Parameters.AddWithValue("S_no", Val(lbl_serial.Text))
        Cmd.Parameters.AddWithValue("Tax_name", Trim(txt_tax_name.Text))
        Cmd.Parameters.AddWithValue("Tax_Type", Tax_Type)
        Cmd.ExecuteReader()
        ' In mode 2 the just-saved row can still be deleted, because lbl_serial keeps its serial.
        button_setting(2)
        GroupBox1.Enabled = False
        Cmd_Add.Focus()
    End Sub

    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        GroupBox3.Visible = False
        GroupBox2.Enabled = True
        ' Clearing also resets the option buttons to Sale.
        Clear_aLL()
        button_setting(3)
        GroupBox1.Enabled = False
        Cmd_Add.Focus()
    End Sub

    Private Sub Clear_aLL()
        lbl_serial.Text = ""
        txt_tax_name.Text = ""
        SALE.Checked = True
    End Sub

    Private Sub Cmd_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_exit.Click
        Me.Close()
    End Sub

    Private Sub Grid1_Setting()
        With Grid1
            .Rows = 1
            .Cols = 4
            .TextMatrix(0, 0) = "S.No."
            .ColWidth(0) = 600
            .TextMatrix(0, 1) = "Tax Name"
            .ColWidth(1) = 4500
            .TextMatrix(0, 2) = "Tax Type"
            .ColWidth(2) = 4000
            .TextMatrix(0, 3) = "S_no"
            ' Column 0 shows a running count, not the serial, so the real S_no is kept in this
            ' zero-width column for Show_Record to read back.
            .ColWidth(3) = 0
        End With
    End Sub

    ''' <summary>
    ''' Edit and List fill Grid1; a double-click or Enter loads a row back.
    ''' </summary>
    Private Sub Cmd_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_update.Click, Button2.Click
        If Not User_Rights(2) Then Exit Sub
        Dim COUNTER As Integer = 1
        OpenConnection()
        Cmd = New Odbc.OdbcCommand("Select * From Tax_Type order by S_no", Conn)
        Reader = Cmd.ExecuteReader
        ' The grid is cut back to its header row before refilling, so repeated listing does not
        ' pile up rows.
        Grid1.Rows = 1
        Do While Reader.Read
            Grid1.Rows = Grid1.Rows + 1
            Grid1.TextMatrix(COUNTER, 0) = COUNTER
            Grid1.TextMatrix(COUNTER, 1) = Reader("Tax_name") & ""
            Grid1.TextMatrix(COUNTER, 2) = Reader("Tax_Type") & ""
            Grid1.TextMatrix(COUNTER, 3) = Reader("S_no") & ""
            COUNTER = COUNTER + 1
        Loop
        ' If the row count is still 1, no record was read.
        If Grid1.Rows = 1 Then
            MsgBox("No Records Found.", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
            Cmd_Add.Focus()
        Else
            ' GroupBox2 stays disabled while the list is shown; Cancel, Escape or picking a row
            ' enables it again.
            GroupBox2.Enabled = False
            GroupBox3.Visible = True
            Grid1.Focus()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs)
    End Sub

    Private Sub Grid1_DblClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grid1.DblClick
        Show_Record()
    End Sub

    Private Sub Grid1_KeyDownEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent) Handles Grid1.KeyDownEvent
        If e.keyCode = 13 Then Show_Record()
    End Sub

    Private Sub Show_Record()
        ' Row 0 is the header, so only data rows can be loaded.
        If Grid1.Row < 1 Then Exit Sub
        txt_tax_name.Text = Grid1.TextMatrix(Grid1.Row, 1)
        PURCHASE.Checked = (Grid1.TextMatrix(Grid1.Row, 2) = PURCHASE.Text)
        ' Any stored type other than the Purchase caption loads as Sale.
        SALE.Checked = Not PURCHASE.Checked
        lbl_serial.Text = Grid1.TextMatrix(Grid1.Row, 3)
        GroupBox3.Visible = False
        GroupBox2.Enabled = True
        GroupBox1.Enabled = True
        ' Clearing Adding makes the next Save update this serial instead of inserting a new one.
        Adding = False
        button_setting(4)
        txt_tax_name.Focus()
    End Sub

    Private Sub Cmd_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_delete.Click
        If Not User_Rights(4) Then Exit Sub
        If MsgBox("Are you want to Delete ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.Yes Then
            OpenConnection()
            Cmd = New Odbc.OdbcCommand("Delete from Tax_Type where S_no = ?", Conn)
            ' The row is deleted by the serial on the label, which Show_Record or a Save has set.
            Cmd.Parameters.AddWithValue("S_no", Val(lbl_serial.Text))
            Cmd.ExecuteReader()
            ' After deleting, the form is cleared and returned to idle mode 3.
            Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Prints the list shown in Grid1 through the report preview, as Frm_Account does.
    ''' </summary>
    Private Sub Cmd_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Print.Click
        If Not User_Rights(5) Then Exit Sub
        ' Print_List is given whatever Grid1 last held from Edit or List.
        Print_List(Me, Grid1)
    End Sub
End Class
