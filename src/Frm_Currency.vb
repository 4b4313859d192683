''' <summary>
''' Maintains the Currency_Creation table from one form: a details panel (GroupBox1), a row of
''' command buttons whose enabled pattern comes from button_setting, and a list panel (GroupBox3)
''' holding the flex grid Grid1. Listing with Cmd_update or Button3 fills Grid1 from the table and
''' shows the list. Choosing a row by double-click or Enter runs Show_Record, which loads that row
''' and clears Adding, so the next Save updates instead of inserting. Cmd_Add sets Adding again and
''' clears the fields. The current record's S_No travels between these steps in lbl_serial, and S_No
''' 1 is refused for update and delete.
''' </summary>
Public Class Frm_Currency

    ''' <summary>
    ''' When True, Save inserts a new row with the next serial; when False, Save updates the row
    ''' whose S_No is in lbl_serial. It is set True on load and by Cmd_Add, and set False only by
    ''' Show_Record.
    ''' </summary>
    Dim Adding As Boolean

    Private Sub Frm_Currency_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape leaves the list while it is shown, and closes the form otherwise.
        If e.KeyCode = Keys.Escape Then
            ' Button1_Click hides the list and then runs Cancel, so leaving the list with Escape
            ' also clears the entry fields.
            If GroupBox3.Visible = True Then Button1_Click(Button1, e) Else Me.Close()
        End If
    End Sub

    Private Sub Frm_Currency_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The form opens in add mode: pattern 1 enables only Save and Cancel, and the list panel
        ' is given a fixed position for when it is later shown.
        button_setting(1)
        Grid1_setting()
        GroupBox3.Location = New Point(3, 53)
        Adding = True
    End Sub


    Private Sub txt_vouchername_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_currency_name.KeyDown
        ' Each entry field passes its key events to the same sendKeyss routine.
        sendKeyss(e)
    End Sub

    Private Sub txt_vouchername_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_currency_name.TextChanged

    End Sub

    Private Sub txt_vouchertype_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Call sendKeyss(e)

    End Sub

    Private Sub cmb_voucher_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_decimal_place.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_comments_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_comments.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_comments_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_comments.TextChanged

    End Sub

    ''' <summary>
    ''' Sets Add, Save, Cancel, Update and Delete together from a pattern number. Pattern 1 is new
    ''' entry (Save, Cancel), 2 is after saving (all but Save), 3 is after cancelling (Add, Update),
    ''' 4 is a loaded record (Save, Cancel, Delete), and 5 is like 2 without Delete. Any other
    ''' number leaves the buttons unchanged.
    ''' </summary>
    Sub button_setting(ByVal button_n0 As Integer)
        ' An error is shown in a message box with its number as the title.
        On Error GoTo line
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
line:
        MsgBox(Err.Description, , Err.Number)
    End Sub

    Private Sub Cmd_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_exit.Click
        Me.Close()
    End Sub

    Private Sub Cmd_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click


        ' Name and symbol are required; both are trimmed first, so a field holding only spaces
        ' counts as empty.
        If Trim(txt_currency_name.Text) = "" Then
            MsgBox("Please enter currency name.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_currency_name.Focus()
            Exit Sub
        End If

        If Trim(txt_currency_symbol.Text) = "" Then
            MsgBox("Please enter Currency symbol.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_currency_symbol.Focus()
            Exit Sub
        End If


        OpenConnection()
        ' The duplicate check skips the row being edited through S_no <> serial. When adding,
        ' lbl_serial is empty, Val gives 0, and every stored row is compared. Example: editing
        ' S_No 3 and keeping its own symbol finds no clash, because row 3 is excluded.
        SQL = "Select * from Currency_Creation where Currency_Symbol = ? and S_no <> " & Val(lbl_serial.Text) & ""
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Cmd.Parameters.AddWithValue("?", Trim(txt_currency_symbol.Text))
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            MsgBox("Currency already exist.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_currency_symbol.Focus()
            Exit Sub
        End If


        If Adding = True Then
            If User_Rights(1) = False Then Exit Sub
            OpenConnection()
            ' The new serial is the largest S_No plus one. On an empty table MAX returns NULL,
            ' which is taken as 0, so the first record gets 1; if the largest is 7, the new row
            ' gets 8.
            Cmd = New Odbc.OdbcCommand("Select max(s_no) as ver1 from Currency_Creation", Conn)
            Reader = Cmd.ExecuteReader
            Dim s_no As Integer
            Dim srno As Integer = 1
            While Reader.Read
                s_no = IIf(Reader.IsDBNull(0), 0, Reader("ver1"))
            End While
            s_no = s_no + 1
            ' The serial is written back to the label so that it holds the stored row's S_No after
            ' the insert.
            lbl_serial.Text = s_no
            OpenConnection()
            ' ODBC "?" parameters are positional, so the AddWithValue calls below must follow the
            ' placeholder order: name, symbol, abbreviation, sub currency, comments. Val turns
            ' non-numeric decimal-place text into 0.
            SQL = "insert into Currency_Creation(S_No,Currency_Name,Currency_Symbol,Abbreviation,Sub_currency,decimal_place,Comments) values (" & s_no & ",?,?,?,?," & Val(cmb_decimal_place.Text) & ",?)"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("?", Trim(txt_currency_name.Text))
            Cmd.Parameters.AddWithValue("?", Trim(txt_currency_symbol.Text))
            Cmd.Parameters.AddWithValue("?", txt_abbriviation.Text)
            Cmd.Parameters.AddWithValue("?", txt_sub_currency.Text)
            Cmd.Parameters.AddWithValue("?", txt_comments.Text)
            Cmd.ExecuteReader()

        Else
            ' An update needs right 3, and S_No 1 cannot be changed.
            If User_Rights(3) = False Then Exit Sub
            If Val(lbl_serial.Text) = 1 Then
                MsgBox("Company Currency Can't Delete or Update.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                Exit Sub
            End If
            ' The parameters are bound in the same positional order as in the insert; the row is
            ' chosen by the serial in lbl_serial.
            SQL = "Update Currency_Creation set Currency_name = ?,Currency_Symbol = ?,Abbreviation= ?,Sub_Currency = ?,Decimal_place =" & Val(cmb_decimal_place.Text) & ",Comments = ? where s_no =" & Val(lbl_serial.Text) & ""
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("?", Trim(txt_currency_name.Text))
            Cmd.Parameters.AddWithValue("?", Trim(txt_currency_symbol.Text))
            Cmd.Parameters.AddWithValue("?", txt_abbriviation.Text)
            Cmd.Parameters.AddWithValue("?", txt_sub_currency.Text)
            Cmd.Parameters.AddWithValue("?", txt_comments.Text)
            Cmd.ExecuteReader()
        End If

        ' After either write, pattern 2 disables Save and the details panel is locked. Adding is
        ' therefore still True after an insert, but Save stays off until Add or a loaded record
        ' enables it again.
        Call button_setting(2)
        GroupBox1.Enabled = False


    End Sub

    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        ' Cancel locks the panel and clears the fields. It leaves lbl_serial and Adding unchanged.
        button_setting(3)
        Clear_All()
        Me.GroupBox1.Enabled = False

    End Sub

    Private Sub Clear_All()


        txt_comments.Text = ""
        txt_currency_name.Text = ""
        txt_sub_currency.Text = ""
        ' The decimal-place box is reset to 0. lbl_serial is not touched here, so Cmd_Add clears
        ' it separately.
        cmb_decimal_place.Text = 0
        txt_abbriviation.Text = ""
        txt_currency_symbol.Text = ""


    End Sub

    Private Sub txt_currency_symbol_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_currency_symbol.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_currency_symbol_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_currency_symbol.TextChanged

    End Sub

    Private Sub txt_abbriviation_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_abbriviation.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_abbriviation_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_abbriviation.TextChanged

    End Sub

    Private Sub txt_sub_currency_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_sub_currency.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_sub_currency_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_sub_currency.TextChanged

    End Sub

    Private Sub Cmd_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Add.Click
        Adding = True
        ' An empty serial makes Val return 0 in Save, so the duplicate check compares the new
        ' symbol against every row.
        lbl_serial.Text = ""
        Call Clear_All()
        button_setting(1)
        GroupBox1.Enabled = True
        txt_currency_name.Focus()
    End Sub

    Private Sub Cmd_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_update.Click
        ' Without right 2 nothing happens.
        If User_Rights(2) = False Then
        Else

            OpenConnection()
            SQL = "Select * from Currency_Creation"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            Dim srno As Integer = 1
            ' The grid is cut back to its header row, and each record read adds one row. srno is
            ' both the row index and the displayed number, so the third record lands in row 3,
            ' shown as 3.
            Grid1.Rows = 1
            While Reader.Read
                Grid1.Rows = Grid1.Rows + 1
                Grid1.TextMatrix(srno, 0) = srno
                Grid1.TextMatrix(srno, 1) = Reader("Currency_name") & ""
                Grid1.TextMatrix(srno, 2) = Reader("Currency_symbol") & ""
                Grid1.TextMatrix(srno, 3) = Reader("Abbreviation") & ""
                Grid1.TextMatrix(srno, 4) = Reader("Sub_Currency") & ""
                ' The hidden ID column keeps each row's S_No for Show_Record.
                Grid1.TextMatrix(srno, 5) = Reader("S_no") & ""
                srno = srno + 1
            End While

            ' If the grid still has only the header row, no record was read, and the list stays
            ' hidden.
            If Grid1.Rows = 1 Then
                MsgBox("No Records Found.", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
                Cmd_Add.Focus()
                Exit Sub
            End If
            ' While the list is visible, GroupBox2 stays disabled. It is enabled again only by
            ' Button1 or by choosing a record.
            GroupBox2.Enabled = False
            GroupBox3.Visible = True
            Grid1.Focus()

        End If
    End Sub


    ''' <summary>
    ''' Closes the list and then runs Cancel, which returns the buttons to pattern 3 and clears the
    ''' fields.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        GroupBox3.Visible = False
        GroupBox2.Enabled = True
        Call Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs)

    End Sub

    ''' <summary>
    ''' The grid is set to seven columns, with headers on the first six. Column 5 has width 0, so it
    ''' holds the ID without showing it. The two starting rows are the header and one empty row.
    ''' </summary>
    Private Sub Grid1_setting()
        With Grid1
            .Rows = 2
            .Cols = 7
            .TextMatrix(0, 0) = "S.No."
            .ColWidth(0) = 600
            .TextMatrix(0, 1) = "Currency Name"
            .ColWidth(1) = 3000
            .TextMatrix(0, 2) = "Currency Symbol"
            .ColWidth(2) = 2000
            .TextMatrix(0, 3) = "Abbreviation"
            .ColWidth(3) = 2000
            .TextMatrix(0, 4) = "Sub Currency"
            .ColWidth(4) = 1500
            .TextMatrix(0, 5) = "ID"
            .ColWidth(5) = 0

        End With
    End Sub

    ''' <summary>
    ''' Loads the row selected in the grid into the details panel and switches to edit mode. If no
    ''' stored row matches the ID, the loop copies nothing and the fields keep their previous
    ''' contents.
    ''' </summary>
    Private Sub Show_Record()

        OpenConnection()
        Cmd = New Odbc.OdbcCommand("Select * from Currency_Creation where S_no = ?", Conn)
        ' The record is looked up by the hidden ID in column 5, so rows sharing a name are
        ' told apart.
        Cmd.Parameters.AddWithValue("?", Val(Grid1.TextMatrix(Grid1.Row, 5)))
        Reader = Cmd.ExecuteReader
        While Reader.Read
            lbl_serial.Text = Reader("S_No") & ""
            txt_currency_name.Text = Reader("Currency_Name") & ""
            txt_currency_symbol.Text = Reader("Currency_Symbol") & ""
            txt_abbriviation.Text = Reader("Abbreviation") & ""
            txt_sub_currency.Text = Reader("Sub_Currency") & ""
            cmb_decimal_place.Text = Reader("Decimal_Place")
            txt_comments.Text = Reader("Comments") & ""
        End While

        ' From here, Save updates this S_No rather than inserting.
        Adding = False
        GroupBox1.Enabled = True
        GroupBox3.Visible = False
        GroupBox2.Enabled = True
        button_setting(4)
        txt_currency_name.Focus()
    End Sub

    Private Sub Grid1_DblClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grid1.DblClick
        Show_Record()
    End Sub

    Private Sub Grid1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grid1.Enter

    End Sub

    Private Sub Grid1_KeyDownEvent(ByVal sender As System.Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent) Handles Grid1.KeyDownEvent
        ' Enter in the grid opens the selected record, the same as a double-click.
        If e.keyCode = Keys.Enter Then
            Call Show_Record()
        End If
    End Sub

    Private Sub Cmd_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_delete.Click
        ' A delete needs right 4, cannot remove S_No 1, and asks for confirmation. It deletes by
        ' the serial of the loaded record and then runs Cancel to clear the form.
        If User_Rights(4) = False Then
        Else
            If Val(lbl_serial.Text) = 1 Then
                MsgBox("Company Currency Can't Delete or Update.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                Exit Sub
            End If
            If MsgBox("Are you want to Delete ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.Yes Then

                OpenConnection()
                SQL = "Delete from Currency_Creation where S_no = " & Val(lbl_serial.Text) & ""
                Cmd = New Odbc.OdbcCommand(SQL, Conn)
                Cmd.ExecuteReader()
                Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs)
            End If
        End If

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' With right 5, Print_List is passed the form and the grid as it is currently filled.
        If User_Rights(5) = False Then
        Else
            Print_List(Me, Grid1)
        End If
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Fills and shows the list the same way as Cmd_update_Click, with the same right-2 check.
        Dim srno As Integer
        If User_Rights(2) = False Then
        Else

            OpenConnection()
            SQL = "Select * from Currency_Creation"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            srno = 1
            Grid1.Rows = 1
            While Reader.Read
                Grid1.Rows = Grid1.Rows + 1
                Grid1.TextMatrix(srno, 0) = srno
                Grid1.TextMatrix(srno, 1) = Reader("Currency_name") & ""
                Grid1.TextMatrix(srno, 2) = Reader("Currency_symbol") & ""
                Grid1.TextMatrix(srno, 3) = Reader("Abbreviation") & ""
                Grid1.TextMatrix(srno, 4) = Reader("Sub_Currency") & ""
                Grid1.TextMatrix(srno, 5) = Reader("S_no") & ""
                srno = srno + 1
            End While

            If Grid1.Rows = 1 Then
                MsgBox("No Records Found.", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
                Cmd_Add.Focus()
                Exit Sub
            End If
            GroupBox2.Enabled = False
            GroupBox3.Visible = True
            Grid1.Focus()

        End If
    End Sub

End Class
