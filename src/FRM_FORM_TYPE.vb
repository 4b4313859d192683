''' <summary>
''' Maintains the rows of the Form_Creation table (serial number, form name, area, comments) over
''' the shared ODBC connection, with add, edit, delete, list and print actions. The Adding flag and
''' the serial in lbl_serial carry state between handlers: Load and Add set insert mode, Show_Record
''' switches to edit mode for a row picked from the grid, and Save, Update and Delete all act on the
''' serial in lbl_serial. button_setting switches the five command buttons to match each state.
''' Every database action first passes a numbered User_Rights check.
''' </summary>
Public Class fRM_fORM_TYPE
    ''' <summary>
    ''' True makes Save insert a new row under the next serial; False makes Save update the row
    ''' whose S_no is in lbl_serial. Load and Add set it to True, and Show_Record sets it to False.
    ''' </summary>
    Dim Adding As Boolean


    ''' <summary>
    ''' Each code enables one set of the five buttons. 1 leaves only Save and Cancel for a new
    ''' entry, 2 follows a save, 3 follows a cancel, and 4 (Save, Cancel, Delete) follows loading a
    ''' record. Any other number leaves the buttons as they are.
    ''' </summary>
    Public Sub button_setting(ByVal button_n0 As Integer)
        On Error GoTo err_
        Select Case button_n0
            Case 1 'add status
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
err_:
        MsgBox(Err.Description, vbOKOnly, Err.Number)
    End Sub
    Private Sub fRM_fORM_TYPE_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape leaves the list while it is shown, and closes the form otherwise.
        If e.KeyCode = Keys.Escape Then
            If GroupBox3.Visible = True Then Button1_Click(Button1, e) Else Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' The list panel is put at a fixed spot and the grid headers are built before the form opens
    ''' in add mode.
    ''' </summary>
    Private Sub fRM_fORM_TYPE_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GroupBox3.Location = New Point(0, 53)
        Grid1_Setting()

        OpenConnection()

        SQL = "Create Table Form_Creation(S_no integer,Form_Name Text(100),Area text(100),Comments text(100))"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)

        Adding = True
        button_setting(1)
    End Sub

    Private Sub Cmd_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Add.Click
        Clear_aLL()
        Adding = True
        button_setting(1)
        GroupBox1.Enabled = True
        TXT_FORM_NAME.Focus()


    End Sub

    Private Sub Cmd_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click
        Dim s_no As Integer
        ' Trim makes a name of only spaces count as empty.
        If Trim(TXT_FORM_NAME.Text) = "" Then
            MsgBox("Form Name is required.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            TXT_FORM_NAME.Focus()
            Exit Sub

        End If

        Dim Area_Type As String
        If LOCAL.Checked = True Then
            Area_Type = LOCAL.Text
        Else
            Area_Type = CENTRAL.Text
        End If

        OpenConnection()
        ' Excluding the current serial keeps an edited record from matching itself. For example,
        ' when record 3 named Sales is saved unchanged, row 3 is skipped, so only another row
        ' named Sales raises the message. During an add, lbl_serial is empty and Val gives 0, so
        ' no row is skipped.
        SQL = "Select * From Form_Creation where Form_name = ? and S_no <> " & Val(lbl_serial.Text) & " "
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Cmd.Parameters.AddWithValue("Form_name", Trim(TXT_FORM_NAME.Text))
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            MsgBox("Form Name already exist.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            TXT_FORM_NAME.Focus()
            Exit Sub
        End If

        ' Insert and update each pass their own rights number first. When the check fails, the
        ' handler returns with the form still in its editing state.
        If Adding Then
            If Not User_Rights(1) Then Exit Sub

            OpenConnection()
            ' The next serial is the highest S_no plus one. With rows 1, 2 and 5, the new row gets
            ' 6, and gaps are not reused. On an empty table Max is NULL, so it becomes 0 and the
            ' first serial is 1.
            SQL = "Select Max(S_no) as ver1 from form_creation"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            If Reader.Read Then
                s_no = IIf(Reader.IsDBNull(0), 0, Reader("ver1"))
            End If
            s_no = s_no + 1
            ' Storing the new serial lets a later Delete act on the row just inserted.
            lbl_serial.Text = s_no
            OpenConnection()
            SQL = "Insert into Form_Creation(S_no,Form_Name,Area,Comments) values (" & s_no & ",?,?,?)"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("Form_Name", Trim(TXT_FORM_NAME.Text))
            Cmd.Parameters.AddWithValue("Area", Area_Type)
            Cmd.Parameters.AddWithValue("Comments", txt_comments.Text)
            Cmd.ExecuteReader()
        Else
            If Not User_Rights(3) Then Exit Sub

            OpenConnection()
            ' The row to change is found by the serial in lbl_serial, so the name itself can be
            ' edited.
            SQL = "Update Form_creation Set Form_name  = ?,Area = ?,Comments = ? where S_no = " & Val(lbl_serial.Text) & ""
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("Form_name", Trim(TXT_FORM_NAME.Text))
            Cmd.Parameters.AddWithValue("Area", Area_Type)
            Cmd.Parameters.AddWithValue("Comments", txt_comments.Text)
            Cmd.ExecuteReader()
        End If
        ' After a save the fields are locked until Add or a record pick opens them again.
        button_setting(2)
        GroupBox1.Enabled = False
        Cmd_Add.Focus()


    End Sub
    ''' <summary>
    ''' Resets the form to idle: list hidden, fields cleared, input disabled. Button1 and Delete
    ''' reuse it. Adding is left unchanged.
    ''' </summary>
    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        GroupBox3.Visible = False
        Clear_aLL()
        button_setting(3)
        GroupBox1.Enabled = False
        Cmd_Add.Focus()
    End Sub
    ''' <summary>
    ''' Leaves LOCAL selected and the serial blank, so Val of the serial then gives 0.
    ''' </summary>
    Private Sub Clear_aLL()
        lbl_serial.Text = ""
        TXT_FORM_NAME.Text = ""
        LOCAL.Checked = True
        txt_comments.Text = ""

    End Sub

    Private Sub Cmd_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_exit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' All four input fields pass their key presses to the same sendKeyss routine.
    ''' </summary>
    Private Sub TXT_FORM_NAME_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TXT_FORM_NAME.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub LOCAL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LOCAL.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub CENTRAL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CENTRAL.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_comments_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_comments.KeyDown
        sendKeyss(e)
    End Sub

    ''' <summary>
    ''' Row 0 holds the headers. Column 0 shows a running number, not the record serial. The real
    ''' S_no sits in column 3, whose width of 0 hides it.
    ''' </summary>
    Private Sub Grid1_Setting()
        With Grid1
            .Rows = 2
            .Cols = 4
            .TextMatrix(0, 0) = "S.No."
            .ColWidth(0) = 600
            .TextMatrix(0, 1) = "Form Name"
            .ColWidth(1) = 4500
            .TextMatrix(0, 2) = "Area"
            .ColWidth(2) = 4000
            .TextMatrix(0, 3) = "S_no"
            .ColWidth(3) = 0

        End With
    End Sub

    ''' <summary>
    ''' Lists every record in the grid. The grid is cut back to the header row and grows by one row
    ''' per record, so COUNTER always equals the row being filled. If Rows is still 1, the table is
    ''' empty. Otherwise GroupBox2 is disabled while the list panel is shown.
    ''' </summary>
    Private Sub Cmd_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_update.Click
        If Not User_Rights(2) Then Exit Sub

        Dim COUNTER As Integer
        OpenConnection()
        SQL = "Select * From Form_Creation"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)

        Reader = Cmd.ExecuteReader

        COUNTER = 1
        Grid1.Rows = 1
        Do While Reader.Read
            Grid1.Rows = Grid1.Rows + 1
            Grid1.TextMatrix(COUNTER, 0) = COUNTER
            Grid1.TextMatrix(COUNTER, 1) = Reader("Form_name") & ""
            Grid1.TextMatrix(COUNTER, 2) = Reader("Area") & ""
            Grid1.TextMatrix(COUNTER, 3) = Reader("S_no") & ""
            COUNTER = COUNTER + 1
        Loop
        If Grid1.Rows = 1 Then
            MsgBox("No Records Found.", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
            Cmd_Add.Focus()
        Else
            GroupBox2.Enabled = False
            GroupBox3.Visible = True
            Grid1.Focus()
        End If


    End Sub

    ''' <summary>
    ''' Closes the list and then runs Cancel, so the form returns to idle with empty fields.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        GroupBox2.Enabled = True
        GroupBox3.Visible = False
        Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs)
    End Sub

    Private Sub Grid1_DblClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Grid1.DblClick
        Show_Record()
    End Sub
    ''' <summary>
    ''' Looks up the row by the name in column 1 of the selected grid row, not by the hidden serial.
    ''' Any Area other than the exact text "Local" selects CENTRAL. The form then opens for editing
    ''' with Adding False and button state 4.
    ''' </summary>
    Private Sub Show_Record()
        OpenConnection()
        SQL = "Select * From Form_Creation where Form_Name = ?"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Cmd.Parameters.AddWithValue("Form_Name", Grid1.TextMatrix(Grid1.Row, 1))
        Reader = Cmd.ExecuteReader

        If Reader.Read Then
            TXT_FORM_NAME.Text = Reader("Form_Name") & ""

            If Reader("Area") = "Local" Then
                LOCAL.Checked = True
            Else
                CENTRAL.Checked = True
            End If

            txt_comments.Text = Reader("Comments") & ""
            lbl_serial.Text = Reader("S_no") & ""
        End If
        GroupBox3.Visible = False
        GroupBox2.Enabled = True
        GroupBox1.Enabled = True
        Adding = False
        button_setting(4)
        TXT_FORM_NAME.Focus()


    End Sub

    ''' <summary>
    ''' Key code 13 (Enter) opens the selected row, the same as a double-click.
    ''' </summary>
    Private Sub Grid1_KeyDownEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent) Handles Grid1.KeyDownEvent
        If e.keyCode = 13 Then
            Show_Record()
        End If
    End Sub

    ''' <summary>
    ''' Deletes by the serial of the loaded record only after the user answers Yes, then resets the
    ''' form through Cancel.
    ''' </summary>
    Private Sub Cmd_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_delete.Click
        If Not User_Rights(4) Then Exit Sub

        If MsgBox("Are you want to Delete ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.Yes Then
            OpenConnection()
            SQL = "Delete from Form_Creation where S_no =" & Val(lbl_serial.Text) & ""
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
            Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs)
        End If
    End Sub


    ''' <summary>
    ''' Hands the form and its grid to Print_List, after rights check 5.
    ''' </summary>
    Private Sub Cmd_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Print.Click
        If Not User_Rights(5) Then Exit Sub
        Print_List(Me, Grid1)
    End Sub

    ''' <summary>
    ''' Fills and shows the list the same way as Cmd_update_Click, under the same rights number.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If Not User_Rights(2) Then Exit Sub

        Dim COUNTER As Integer
        OpenConnection()
        SQL = "Select * From Form_Creation"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader

        COUNTER = 1
        Grid1.Rows = 1
        Do While Reader.Read
            Grid1.Rows = Grid1.Rows + 1
            Grid1.TextMatrix(COUNTER, 0) = COUNTER
            Grid1.TextMatrix(COUNTER, 1) = Reader("Form_name") & ""
            Grid1.TextMatrix(COUNTER, 2) = Reader("Area") & ""
            Grid1.TextMatrix(COUNTER, 3) = Reader("S_no") & ""
            COUNTER = COUNTER + 1
        Loop
        If Grid1.Rows = 1 Then
            MsgBox("No Records Found.", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
            Cmd_Add.Focus()
        Else
            GroupBox2.Enabled = False
            GroupBox3.Visible = True
            Grid1.Focus()
        End If
    End Sub


End Class
