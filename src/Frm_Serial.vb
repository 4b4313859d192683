' Maintains rows of the Serial_Creation table from one form: entry fields in GroupBox1, command
' buttons in GroupBox2, and a pick-list grid in GroupBox3. The Adding flag and the record key held
' in LBl_Serial carry state between handlers, and Cmd_Save_Click reads both to choose between
' insert and update. A record reaches the fields either through Add or through a grid pick, then
' goes to Save, Cancel or Delete. button_setting enables the buttons for each stage. Database work
' goes through OpenConnection and the SQL, Cmd, Reader and Conn variables, which every handler
' reassigns.
Imports System.Data.Odbc
Imports System.Data.Oledb
Public Class Frm_Serial
    ''' <summary>
    ''' True while a new record is being entered. Load and Add set it, and Show_Record clears it so
    ''' the next Save updates the row keyed by LBl_Serial.
    ''' </summary>
    Dim Adding As Boolean

    ''' <summary>
    ''' Maps a stage code from 1 to 5 to the enabled state of the Add, Save, Cancel, Update and
    ''' Delete buttons. Any other code leaves the buttons as they are. An error is shown with its
    ''' number as the message box title.
    ''' </summary>
    Public Sub button_setting(ByVal button_n0 As Integer)
        On Error GoTo err_dd
       
        Select Case button_n0
            Case 1 'after load
                Cmd_Add.Enabled = False
                Cmd_Save.Enabled = True
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = False
                Cmd_delete.Enabled = False
              
            Case 2 'after save
                Cmd_Add.Enabled = True
                Cmd_Save.Enabled = False
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = True
                Cmd_delete.Enabled = True
               
            Case 3 'after cancel
                Cmd_Add.Enabled = True
                Cmd_Save.Enabled = False
                Cmd_Cancel.Enabled = False
                Cmd_update.Enabled = True
                Cmd_delete.Enabled = False
           
            Case 4 'for edit
                Cmd_Add.Enabled = False
                Cmd_Save.Enabled = True
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = False
                Cmd_delete.Enabled = True
              
            Case 5 ' after delete and update
                Cmd_Add.Enabled = True
                Cmd_Save.Enabled = False
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = True
                Cmd_delete.Enabled = False
              

        End Select
        Exit Sub
err_dd:
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, Err.Number)

    End Sub

    ''' <summary>
    ''' Emptying LBl_Serial makes Val return 0 in Save's duplicate check, so the new name is
    ''' compared against every row that has a nonzero S_no.
    ''' </summary>
    Private Sub Cmd_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Add.Click
        Clear_All()
        button_setting(1)
        Adding = True
        LBl_Serial.Text = ""
        GroupBox1.Enabled = True
        txt_serial.Focus()
    End Sub

    ''' <summary>
    ''' Also reached after a delete and when the grid panel is closed. It neither resets Adding nor
    ''' clears LBl_Serial, but Save stays disabled until Add or a grid pick.
    ''' </summary>
    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        button_setting(3)
        Clear_All()
        GroupBox1.Enabled = False
        Cmd_Add.Focus()
    End Sub

    Private Sub Cmd_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_exit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Escape closes the grid panel first if it is showing. Otherwise it asks before closing the
    ''' form.
    ''' </summary>
    Private Sub Frm_Serial_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If GroupBox3.Visible = True Then
                Button1_Click(Button1, New System.EventArgs())
            Else
                If MsgBox("Are you want to exit ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.Yes Then
                    Me.Close()
                End If
            End If
         End If
    End Sub

    ''' <summary>
    ''' Opens in adding mode. GroupBox3 is moved to (2,53) so the grid panel overlays the form when
    ''' it is shown.
    ''' </summary>
    Private Sub Frm_Serial_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Adding = True
        button_setting(1)
        Grid_Setting()
        GroupBox3.Location = New Point(2, 53)
    End Sub
    Private Sub Clear_All()

        txt_comments.Text = ""
        txt_postfix.Text = ""
        txt_prefix.Text = ""
        txt_serial.Text = ""
        ' Reset to "0" rather than blank, so the value saved by Val stays 0 if the user leaves it
        ' alone.
        txt_start_from.Text = "0"
        cmb_Voucher.Text = ""

    End Sub

    Private Sub txt_serial_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_serial.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub cmb_Voucher_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_Voucher.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_prefix_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_prefix.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_start_from_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_start_from.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_postfix_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_postfix.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_comments_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_comments.KeyDown
        sendKeyss(e)
    End Sub

    ''' <summary>
    ''' Checks that the required fields are filled, rejects a name used by any other row, then
    ''' inserts or updates depending on Adding.
    ''' </summary>
    Private Sub Cmd_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click
        Dim pCode, val_no As Integer
        If Trim(txt_serial.Text) = "" Then
            MsgBox("Serial Name is Required.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_serial.Focus()
            Exit Sub
        End If
        If Trim(cmb_Voucher.Text) = "" Then
            MsgBox("Please select Voucher Name.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            cmb_Voucher.Focus()
            Exit Sub
        End If
        OpenConnection()
        ' Excluding the current S_no lets an edited record keep its own name. For example, when
        ' row 5 is saved still named "Sales", only other rows count as duplicates.
        SQL = "Select * from Serial_Creation where Serial_Name = ? and S_no <> " & Val(LBl_Serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.Parameters.AddWithValue("@Serial_Name", Trim(txt_serial.Text))
        Reader = Cmd.ExecuteReader

        If Reader.Read Then
            MsgBox("Serial Name already Exist.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_serial.Focus()
            Exit Sub
        Else
            If Adding = True Then
                OpenConnection()
                ' The new key is max(S_no)+1. An empty table gives NULL, which is read as 0, so
                ' the key becomes 1. A table whose max is 7 gives 8.
                Cmd = New OdbcCommand("Select max(s_no) as ver1 from Serial_Creation", Conn)
                Reader = Cmd.ExecuteReader
                val_no = 1
                Do While Reader.Read
                    pCode = IIf(Reader.IsDBNull(0) = True, 0, Reader.Item("ver1"))
                Loop
                pCode = pCode + 1
                ' Storing the new key lets Delete, enabled by stage 2, act on the row just
                ' inserted.
                LBl_Serial.Text = pCode
                OpenConnection()

                ' ODBC binds ? placeholders by position, so the AddWithValue calls must follow the
                ' placeholder order; the parameter names are not matched. Start_From is embedded
                ' through Val, so "12abc" becomes 12 and "" becomes 0.
                SQL = "insert into Serial_Creation(S_no,Serial_name,Voucher_name,Prefix,Start_From,Postfix,Comments) values (" & pCode & " ,?,?,?," & Val(txt_start_from.Text) & ",?,?)"
                Cmd = New OdbcCommand(SQL, Conn)
                Cmd.Parameters.AddWithValue("@Serial_name", Trim(txt_serial.Text))
                Cmd.Parameters.AddWithValue("@Voucher_name", Trim(cmb_Voucher.Text))
                Cmd.Parameters.AddWithValue("@Prefix", txt_prefix.Text)
                Cmd.Parameters.AddWithValue("@Postfix", txt_postfix.Text)
                Cmd.Parameters.AddWithValue("@Comments", txt_comments.Text)
                Cmd.ExecuteReader()

            Else
                OpenConnection()

                ' The five parameters below fill the ? marks in order: Serial_name, Voucher_Name,
                ' Prefix, Postfix, Comments.
                Cmd = New OdbcCommand("Update Serial_Creation set Serial_name =?,Voucher_Name =?,Prefix =?,Start_From = " & Val(txt_start_from.Text) & ",Postfix =?,Comments =? where s_no = " & Val(LBl_Serial.Text) & "", Conn)
                Cmd.Parameters.AddWithValue("@Serial_name", Trim(txt_serial.Text))
                Cmd.Parameters.AddWithValue("@Voucher_Name", cmb_Voucher.Text)
                Cmd.Parameters.AddWithValue("@Prefix", txt_prefix.Text)
                Cmd.Parameters.AddWithValue("@Postfix", Trim(txt_postfix.Text))
                Cmd.Parameters.AddWithValue("@Comments", txt_comments.Text)
                Cmd.ExecuteReader()
            End If

            ' Locks the fields and moves to stage 2 after either branch succeeds.
            GroupBox1.Enabled = False
            button_setting(2)
            Cmd_Add.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Lists every row in the grid. Column 0 is a running count, not the key. The hidden column 4
    ''' holds S_no for Show_Record. With three rows, Rows ends at 4: the header plus rows 1 to 3.
    ''' </summary>
    Private Sub Cmd_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_update.Click
        OpenConnection()
        SQL = "Select * from Serial_Creation"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Grid1.Rows = 1
        Dim Val1 As Integer = 1
        Do While Reader.Read
            Grid1.Rows = Grid1.Rows + 1
            Grid1.set_TextMatrix(Val1, 0, Val1)
            Grid1.set_TextMatrix(Val1, 1, "" & (Reader.Item("Serial_Name") & ""))
            Grid1.set_TextMatrix(Val1, 2, "" & (Reader.Item("Voucher_name") & ""))
            Grid1.set_TextMatrix(Val1, 3, "" & (Reader.Item("Prefix") & ""))
            Grid1.set_TextMatrix(Val1, 4, Reader.Item("S_no"))
            Val1 = Val1 + 1
        Loop
        GroupBox3.Visible = True
        ' The command buttons stay disabled while the pick list is open, until Button1 or a pick
        ' re-enables them.
        GroupBox2.Enabled = False
    End Sub

    ''' <summary>
    ''' Column widths are in twips. Width 0 hides the ID column, which holds the key. Rows = 2 gives
    ''' one blank data row under the header.
    ''' </summary>
    Private Sub Grid_Setting()


        With Grid1
            .Rows = 2
            .Cols = 5
            Grid1.set_TextMatrix(0, 0, "S.No.")
            .set_ColWidth(0, 600)
            Grid1.set_TextMatrix(0, 1, "Serial Name")
            .set_ColWidth(1, 3500)
            Grid1.set_TextMatrix(0, 2, "Voucher Name")
            .set_ColWidth(2, 3500)
            Grid1.set_TextMatrix(0, 3, "Prefix")
            .set_ColWidth(3, 3000)
            Grid1.set_TextMatrix(0, 4, "ID")
            .set_ColWidth(4, 0)

        End With
    End Sub

    ''' <summary>
    ''' Closes the pick list and resets the form as Cancel does.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        GroupBox3.Visible = False
        GroupBox2.Enabled = True
        Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs())
    End Sub
    ''' <summary>
    ''' Loads the record whose key is in hidden column 4 of the selected grid row. If no row
    ''' matches, for example on a blank row where Val gives 0, the fields and LBl_Serial keep their
    ''' previous contents. The form still switches to edit mode.
    ''' </summary>
    Private Sub Show_Record()

        OpenConnection()
        SQL = "Select * From Serial_Creation where S_No = " & Val(Grid1.get_TextMatrix(Grid1.Row, 4)) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            txt_serial.Text = Reader.Item("Serial_name") & ""
            txt_start_from.Text = Reader.Item("Start_From") & ""
            txt_prefix.Text = Reader.Item("Prefix") & ""
            txt_postfix.Text = Reader.Item("Postfix") & ""
            txt_comments.Text = Reader.Item("Comments") & ""
            LBl_Serial.Text = Reader.Item("S_no")
            cmb_Voucher.Text = Reader.Item("Voucher_name") & ""
        End If
        button_setting(4)
        GroupBox3.Visible = False
        GroupBox2.Enabled = True
        GroupBox1.Enabled = True
        ' With Adding False, Save runs the update branch against LBl_Serial.
        Adding = False
        txt_serial.Focus()
    End Sub

    Private Sub Grid1_DblClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.DblClick
        Show_Record()

    End Sub

    Private Sub Grid1_KeyDownEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent) Handles Grid1.KeyDownEvent
        ' Key code 13 is Enter, which opens the selected row the same way a double-click does.
        If e.keyCode = 13 Then
            Show_Record()
        End If
    End Sub

    ''' <summary>
    ''' Deletes the row keyed by LBl_Serial after confirmation, then resets the form through the
    ''' Cancel handler.
    ''' </summary>
    Private Sub Cmd_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_delete.Click
        If MsgBox("Are you want to delete ?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.Yes Then
            OpenConnection()
            SQL = "Delete from Serial_Creation where S_no = " & Val(LBl_Serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
            Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs())

        End If
    End Sub

End Class
