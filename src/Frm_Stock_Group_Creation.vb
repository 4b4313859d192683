' Maintains the rows of the Store_Creation table: it adds new stores, edits or deletes one picked
' from a list, and prints a report. Adding decides whether Save inserts a row with the next serial
' number or updates the row whose S_No sits in lbl_serial. button_setting turns a mode number into
' which action buttons are enabled, and each handler calls it after changing state. GroupBox3
' holds the grid list; Cmd_update or Button2 fills and shows it, and picking a row, the back
' button or Escape hides it. All queries go through the shared SQL, Cmd, Reader and Conn fields,
' so each step replaces the previous command and reader.
Option Strict Off
Option Explicit On
Public Class Frm_Stock_Group_Creation
    ''' <summary>
    ''' True means Save inserts a new row; False means Save updates the row with the S_No in
    ''' lbl_serial. Load and Add set it True, and only Show_Record sets it False.
    ''' </summary>
    Dim Adding As Boolean
    Private Sub Cmd_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_exit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Activated fires every time the form regains focus, not just once, so the combo is cleared
    ''' first to avoid adding the same group names again; each activation also picks up groups added
    ''' since.
    ''' </summary>
    Private Sub Frm_Stock_Group_Creation_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        OpenConnection()
        cmb_store_group.Items.Clear()
        SQL = "Select * from Store_Group_Creation"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Do While Reader.Read = True
            ' Appending "" turns a DBNull field into an empty string before it is added.
            cmb_store_group.Items.Add(Reader("Store_Group") & "")
        Loop
    End Sub

    ''' <summary>
    ''' KeyPreview lets the form see Escape first. Escape leaves the store list while it is shown,
    ''' and closes the form otherwise.
    ''' </summary>
    Private Sub Frm_Stock_Group_Creation_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If GroupBox3.Visible = True Then
                ' Going through cmd_back_Click also runs the cancel handler, so Escape clears the
                ' fields and resets the buttons as well as hiding the list.
                cmd_back_Click(cmd_back, New System.EventArgs())
                Exit Sub
            End If
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' The form starts ready for a new entry: Adding is True and the buttons are in mode 1. The
    ''' list panel is moved to (1, 53) here; it stays hidden until a list is loaded.
    ''' </summary>
    Private Sub Frm_Item_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Adding = True
        Call Grid1_Setting()
        Call button_setting(1)
        GroupBox3.Location = New Point(1, 53)
    End Sub

    Private Sub txt_Store_group_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Store_group.KeyDown
        ' The four input controls all pass their key events to sendKeyss.
        Call sendKeyss(e)
    End Sub
    
    Private Sub txt_primary_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_store_group.KeyDown
        Call sendKeyss(e)
    End Sub

    Private Sub txt_primary_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_store_group.SelectedIndexChanged


    End Sub

    Private Sub cmb_under_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_under.KeyDown
        Call sendKeyss(e)
    End Sub

    Private Sub txt_comments_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_comments.KeyDown
        Call sendKeyss(e)
    End Sub
    ''' <summary>
    ''' Modes used in this form: 1 when a new entry starts, 2 after a save, 3 after cancel and 4
    ''' when a listed record is opened. For example, after a save mode 2 enables Add, Cancel, Update
    ''' and Delete but disables Save. On error the description is shown with the error number as the
    ''' title.
    ''' </summary>
    Public Sub button_setting(ByVal button_n0 As Integer)
        On Error GoTo Error_Renamed
        Select Case button_n0
            Case 1 'Adding
                Cmd_Add.Enabled = False
                Cmd_Save.Enabled = True
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = False
                Cmd_delete.Enabled = False
            Case 2 'after saving
                Cmd_Add.Enabled = True
                Cmd_Save.Enabled = False
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = True
                Cmd_delete.Enabled = True
            Case 3 'Cancel 
                Cmd_Add.Enabled = True
                Cmd_Save.Enabled = False
                Cmd_Cancel.Enabled = False
                Cmd_update.Enabled = True
                Cmd_delete.Enabled = False
            Case 4 'record opened for editing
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
Error_Renamed:
        MsgBox(Err.Description, , Err.Number)
    End Sub
   
    Private Sub Cmd_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Add.Click
        ' Clearing lbl_serial makes Val return 0 in the duplicate check, so during an add every
        ' row with the same name counts as a duplicate.
        lbl_serial.Text = ""
        Adding = True
        Call Clear_All()
        Call button_setting(1)
        GroupBox1.Enabled = True
        txt_Store_group.Focus()
    End Sub

    Private Sub Cmd_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click
        Dim Nextserial As Integer
        Dim rssys As Integer
        Dim Account_1 As String

        ' The checks run in order and stop at the first empty field, moving focus to it.
        If Trim(txt_Store_group.Text) = "" Then
            MsgBox("Store group name is required.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_Store_group.Focus()
            Exit Sub
        End If
        If Trim(cmb_store_group.Text) = "" Then
            MsgBox("Select Store group type.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            cmb_store_group.Focus()
            Exit Sub
        End If
        ' The primary store is required only while cmb_under is visible; this form never changes
        ' that visibility.
        If cmb_under.Visible And Trim(cmb_under.Text) = "" Then
            MsgBox("Please Select Primary store name.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            cmb_under.Focus()
            Exit Sub
        End If
        OpenConnection()
        ' Rows with the current S_No are excluded, so saving an edited record under its own name
        ' is not rejected. For example, editing S_No 7 named A only matches other rows named A.
        SQL = "Select * from Store_Creation where Store_Name ='" & QuoteHandler(Trim(txt_Store_group.Text)) & "' and S_no <> " & Val(lbl_serial.Text) & ""
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read() Then
            MsgBox("Store Name already exist.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_Store_group.Focus()
            Exit Sub
        End If
        ' A hidden cmb_under is saved as an empty Account.
        If cmb_under.Visible() Then
            Account_1 = Trim(cmb_under.Text)
        Else
            Account_1 = ""
        End If
        If Adding = True Then
            OpenConnection()
            ' The new serial is the table's largest S_No plus one: with 12 as the maximum the row
            ' gets 13, and an empty table returns NULL, which becomes 0 and then 1.
            Cmd = New Odbc.OdbcCommand("Select max(s_no) as ver1 from Store_Creation", Conn)
            Reader = Cmd.ExecuteReader
            rssys = 1
            Do While Reader.Read = True
                Nextserial = IIf(Reader.IsDBNull(0) = True, 0, Reader("ver1"))
            Loop
            Nextserial = Nextserial + 1
            ' The new serial is written to lbl_serial so a later Delete in this session targets
            ' the row just inserted.
            lbl_serial.Text = Nextserial
            OpenConnection()
            SQL = "insert into Store_Creation(S_No,Store_Name,Group_Name,Account,Comments) values (" & Nextserial & ",'" & QuoteHandler(Trim(txt_Store_group.Text)) & "','" & QuoteHandler(Trim(cmb_store_group.Text)) & "','" & QuoteHandler(Account_1) & "','" & QuoteHandler(txt_comments.Text) & "')"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
        Else
            ' The update is keyed by the S_No that Show_Record placed in lbl_serial.
            SQL = "Update Store_Creation set Store_Name ='" & QuoteHandler(Trim(txt_Store_group.Text)) & "',Group_Name ='" & QuoteHandler(Trim(cmb_store_group.Text)) & "',Account= '" & QuoteHandler(Account_1) & "',Comments ='" & QuoteHandler(txt_comments.Text) & "' where s_no =" & Val(lbl_serial.Text) & "  "
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
        End If
        ' After a save the input group is locked and Save is disabled until Add or a listed record
        ' unlocks it.
        Call button_setting(2)
        GroupBox1.Enabled = False
        Cmd_Add.Focus()
    End Sub
    Private Sub Clear_All()
        txt_Store_group.Text = ""
        cmb_store_group.Text = ""
        cmb_under.Text = ""
        txt_comments.Text = ""
    End Sub
    ''' <summary>
    ''' Cancel clears the fields and locks input, leaving Add and the list button as the next
    ''' actions; lbl_serial and Adding keep their values.
    ''' </summary>
    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        Call Clear_All()
        Call button_setting(3)
        GroupBox1.Enabled = False
        Cmd_Add.Focus()
    End Sub
    ''' <summary>
    ''' GroupBox2 was disabled while the list was shown, so it is re-enabled before cancelling.
    ''' </summary>
    Private Sub cmd_back_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_back.Click
        GroupBox3.Visible = False
        GroupBox2.Enabled = True
        Call Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' Row 0 is the header and Rows = 2 leaves one empty data row. Columns 3 and 4 have width 0, so
    ''' they are hidden; column 3 receives Account when the list loads, and column 4 is not filled
    ''' in this form.
    ''' </summary>
    Private Sub Grid1_Setting()
        With Grid1
            .Rows = 2
            .Cols = 5
            .TextMatrix(0, 0) = "S.No."
            .ColWidth(0) = 600
            .TextMatrix(0, 1) = "Store Name"
            .ColWidth(1) = 5500
            .TextMatrix(0, 2) = "Group"
            .ColWidth(2) = 3500
            .TextMatrix(0, 3) = ""
            .ColWidth(3) = 0
            .TextMatrix(0, 4) = "ID"
            .ColWidth(4) = 0
        End With
    End Sub

    ''' <summary>
    ''' This button loads every Store_Creation row into the grid instead of editing directly. Column
    ''' 0 numbers the rows 1, 2, 3… in read order, not by S_No.
    ''' </summary>
    Private Sub Cmd_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_update.Click
        OpenConnection()
        SQL = "Select * from Store_Creation"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Dim I As Integer = 1
        ' Resetting to 1 keeps only the header, and each row read adds one grid row, so a count
        ' still at 1 means the table is empty and the list stays hidden.
        Grid1.Rows = 1
        Do While Reader.Read = True
            Grid1.Rows = Grid1.Rows + 1
            Grid1.TextMatrix(I, 0) = I
            Grid1.TextMatrix(I, 1) = Reader("Store_Name") & ""
            Grid1.TextMatrix(I, 2) = Reader("Group_Name") & ""
            Grid1.TextMatrix(I, 3) = Reader("Account") & ""
            I = I + 1
        Loop

        If Grid1.Rows = 1 Then
            MsgBox("No Records Found.", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
            Cmd_Add.Focus()
            Exit Sub
        End If
        ' GroupBox2 stays disabled while the list is shown, until a row is picked or the list is
        ' closed.
        GroupBox2.Enabled = False
        GroupBox3.Visible = True
        Grid1.Focus()
    End Sub

    Private Sub Show_Record()
        On Error GoTo Error_Renamed
        OpenConnection()
        ' The record is found by the store name in column 1 of the selected grid row, not by S_No;
        ' Save's duplicate check keeps names unique. If nothing matches, the fields keep their old
        ' values but the form still switches to editing.
        SQL = "Select * from Store_Creation where Store_Name ='" & QuoteHandler(Grid1.TextMatrix(Grid1.Row, 1)) & "'"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            txt_Store_group.Text = Reader("Store_name") & ""
            cmb_store_group.Text = Reader("Group_name") & ""
            cmb_under.Text = Reader("Account") & ""
            txt_comments.Text = Reader("Comments") & ""
            lbl_serial.Text = Reader("S_no") & ""
        End If
        GroupBox3.Visible = False
        GroupBox2.Enabled = True
        GroupBox1.Enabled = True
        ' Adding is False from here, so the next Save updates the row with the S_No just loaded
        ' into lbl_serial.
        Adding = False
        Call button_setting(4)
        txt_Store_group.Focus()
        Exit Sub
Error_Renamed:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, Err.Number)
    End Sub

    Private Sub Grid1_DblClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.DblClick
        Call Show_Record()
    End Sub

    Private Sub Grid1_KeyDownEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent) Handles Grid1.KeyDownEvent
        ' Key code 13 is Enter, so Enter on a grid row opens it the same way a double-click does.
        If e.keyCode = 13 Then Call Show_Record()
    End Sub

    Private Sub Cmd_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_delete.Click
        ' Delete returns silently unless User_Rights(4) is True.
        If User_Rights(4) = False Then Exit Sub
        If MsgBox("Are you sure want to Delete ?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.Yes Then
            OpenConnection()
            ' The row is deleted by S_No, then the cancel handler clears the fields and resets the
            ' buttons.
            SQL = "Delete From Store_Creation where S_No  = " & Val(lbl_serial.Text) & ""
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
            Call Cmd_Cancel_Click(Cmd_Cancel, e)
        End If
    End Sub

    Private Sub cmd_prnt_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmd_prnt.Click
        If User_Rights(5) = False Then Exit Sub
        Dim P_name As String = ""
        Dim C_Address As String = ""
        Dim C_id As String = ""
        Dim emailid As String = ""

        ' Crpt_Form is set to this form's name before the report opens.
        Crpt_Form = Me.Name
        OpenConnection()
        SQL = "Select * from Company_Creation"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read = True Then
            P_name = Reader("Company_Name") & ""
            C_id = Reader("Company_id") & ""
            ' Street2 gets a trailing space only when it is not blank, to avoid a double space.
            ' For example, Street A, empty Street2 and City C give "A C", and Street2 B gives "A B
            ' C".
            C_Address = Reader("Street") & "" & " " & Reader("Street2") & "" & IIf(Trim(Reader("Street2") & "") = "", "", " ") & Reader("City") & "" & " " & Reader("Zip_Code") & "" & " " & Reader("State") & " "
            C_Address = Trim(C_Address & " " & Reader("Country") & "")
        End If

        Dim M_d As New CRDataSet
        Dim trname As String = ""
        Dim addr1 As String = ""
        Dim addr2 As String = ""
        Dim addr3 As String = ""
        Dim addr4 As String = ""
        Dim addr5 As String = ""
        Dim addr6 As String = ""
        Dim phone_fax As String = ""

        'filling main report table 
        FillDataSet(P_name, C_Address, C_id, emailid, trname, addr1, addr2, addr3, addr4, addr5, addr6, phone_fax, Grid1, M_d)

        ' The same dataset backs both the main and the detail binding source, and the report opens
        ' modally with this form as owner.
        Frm_Reporter.MainTableBindingSource.DataSource = M_d
        Frm_Reporter.DetailTableBindingSource.DataSource = M_d

        Frm_Reporter.ShowDialog(Me)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Opens Frm_Store as a child of MDI.
        Frm_Store.MdiParent = MDI
        Frm_Store.Show()
        Frm_Store.Refresh()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Loads the same list as Cmd_update_Click, with the same empty-table message and panel
        ' switching.
        OpenConnection()
        SQL = "Select * from Store_Creation"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Dim I As Integer = 1
        Grid1.Rows = 1
        Do While Reader.Read = True
            Grid1.Rows = Grid1.Rows + 1
            Grid1.TextMatrix(I, 0) = I
            Grid1.TextMatrix(I, 1) = Reader("Store_Name") & ""
            Grid1.TextMatrix(I, 2) = Reader("Group_Name") & ""
            Grid1.TextMatrix(I, 3) = Reader("Account") & ""
            I = I + 1
        Loop

        If Grid1.Rows = 1 Then
            MsgBox("No Records Found.", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
            Cmd_Add.Focus()
            Exit Sub
        End If
        GroupBox2.Enabled = False
        GroupBox3.Visible = True
        Grid1.Focus()
    End Sub
End Class
