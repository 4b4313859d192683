' Runs a bank voucher entry form: header fields for voucher number, date and currency, plus a flex
' grid of account lines with debit and credit amounts. Load fills the voucher-type and currency
' lists from ODBC queries, lays out the grids and puts the buttons into entry mode. Save checks
' the header and every grid row, rejects a voucher number already used by another serial, then
' either takes the next S_No or deletes the current serial's Bank_Master and Bank_Details rows
' before writing them again. The Adding flag and lbl_serial carry the mode and record identity
' between Add, Save and Cancel, and each query reuses the shared SQL, Cmd and Reader after calling
' OpenConnection.
Imports System.Data.Odbc
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Bank
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Rpt_voucher As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents cmd_amount As System.Windows.Forms.Button
    Friend WithEvents cmd_close As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmd_datewise As System.Windows.Forms.Button
    Friend WithEvents cmd_orderno As System.Windows.Forms.Button
    Friend WithEvents Grid3 As AxMSFlexGridLib.AxMSFlexGrid
    Friend WithEvents cmb_nature As System.Windows.Forms.ComboBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents CMD_READ As System.Windows.Forms.Button
    Friend WithEvents txt_barread As System.Windows.Forms.TextBox
    Friend WithEvents cmb_currency As System.Windows.Forms.ComboBox
    Friend WithEvents Label35 As System.Windows.Forms.Label

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Cmd_exit As System.Windows.Forms.Button
    Friend WithEvents Cmd_delete As System.Windows.Forms.Button
    Friend WithEvents Cmd_update As System.Windows.Forms.Button
    Friend WithEvents Cmd_Cancel As System.Windows.Forms.Button
    Friend WithEvents Cmd_Save As System.Windows.Forms.Button
    Friend WithEvents Cmd_Add As System.Windows.Forms.Button
    Friend WithEvents Cmd_Print As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmd_remove As System.Windows.Forms.Button
    Friend WithEvents cmd_insert As System.Windows.Forms.Button
    Friend WithEvents dtp_Date As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txt_narration As System.Windows.Forms.TextBox
    Friend WithEvents Frm_list As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lst_item_code As System.Windows.Forms.ListBox
    Friend WithEvents txt_search As System.Windows.Forms.TextBox
    Friend WithEvents lbl_error As System.Windows.Forms.Label
    Friend WithEvents txt_grid As System.Windows.Forms.TextBox
    Friend WithEvents lbl_amount As System.Windows.Forms.Label
    Friend WithEvents lbl_total As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lbl_qty As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lbl_serial As System.Windows.Forms.Label
    Friend WithEvents cmb_Voucher As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Txt_Grid_text As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmd_back As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_amt_to As System.Windows.Forms.TextBox
    Friend WithEvents txt_amt_from As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents DTP2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtp1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents txt_voucher_no As System.Windows.Forms.TextBox
    ''' <summary>
    ''' When True, Cmd_Save inserts a new record under a fresh serial; when False it replaces the
    ''' rows for the serial in lbl_serial.
    ''' </summary>
    Public Adding As Boolean
    Dim Identifier As Integer
    Dim Filter As Integer
    ''' <summary>
    ''' Starts at 1 on load and is set from Get_Relation_Value for the chosen currency when a
    ''' voucher is saved.
    ''' </summary>
    Dim Conv_Rate As Double

    Private Sub Frm_Bank_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Call OpenConnection()
        SQL = "Select * from Tax_Type where Tax_Type <> 'Purchase'"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader

    End Sub
    ''' <summary>
    ''' Escape (key code 27) closes the lookup list if it is open and returns focus to the entry
    ''' group; every other key falls through with no action here.
    ''' </summary>
    Private Sub Frm_Bank_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = 27 Then

            If Frm_list.Visible = True Then
                Frm_list.Visible = False
                GroupBox1.Focus()

            Else

            End If
        Else

        End If
    End Sub
    ''' <summary>
    ''' Sets up the form in add mode, with today's date and a fresh voucher number, and fills the
    ''' lookup combos; button_setting(1) leaves only Save and Cancel enabled.
    ''' </summary>
    Private Sub Frm_Bank_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Adding = True
        dtp_Date.Value = Get_Todays_date()


        Call Grid_Setting()
        Call button_setting(1)
        Me.GroupBox3.Location = New Point(0, 43)
        Me.Frm_list.Location = New Point(201, 110)
        Call OpenConnection()
        SQL = "Select * from Voucher_Creation where Voucher_Type = 'Sales'"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Do While Reader.Read
            ' Concatenating with "" turns a DBNull Voucher_Name into an empty string, so Items.Add
            ' never receives a null value.
            cmb_Voucher.Items.Add(Reader("Voucher_Name") & "")

        Loop

        ' All three group boxes get the same point, so they occupy the same spot on the form.
        GroupBox6.Location = New Point(209, 134)
        GroupBox5.Location = New Point(209, 134)
        GroupBox7.Location = New Point(209, 134)


        GroupBox3.Location = New Point(3, 46)
        Grid3.Location = New Point(3, 46)
        Call Grid3_Setting()
        Adding = True
        txt_voucher_no.Text = Get_max_Voucher_No()
        Call OpenConnection()
        SQL = "select currency_symbol from Currency_Creation"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' The blank first entry lets the currency be left empty, and Cmd_Save rejects an empty
        ' currency.
        cmb_currency.Items.Add("")
        Do While Reader.Read
            cmb_currency.Items.Add(Reader("Currency_symbol") & "")
        Loop
        ' Preselects the value from Get_Currency; Cmd_Save later compares that value with the
        ' chosen currency through Get_Relation_Value.
        cmb_currency.Text = Get_Currency()
        Conv_Rate = 1

    End Sub
    ''' <summary>
    ''' Row 0 holds the headers and row 1 is the single blank entry row; Cmd_Save and Clear_All both
    ''' rely on the last row being that blank row. Widths are in twips, as MSFlexGrid uses.
    ''' </summary>
    Private Sub Grid_Setting()
        With Grid1
            .Rows = 2
            .Cols = 7
            .set_TextMatrix(0, 0, "S. No.")
            .set_ColWidth(0, 600)
            .set_TextMatrix(0, 1, "Account No.")
            .set_ColWidth(1, 2000)
            .set_TextMatrix(0, 2, "Account Name")
            .set_ColWidth(2, 3500)
            .set_TextMatrix(0, 3, "Nature")
            .set_ColWidth(3, 1500)
            .set_TextMatrix(0, 4, "Debit")
            .set_ColWidth(4, 1500)
            .set_TextMatrix(0, 5, "Credit")
            .set_ColWidth(5, 1500)
            .set_TextMatrix(0, 6, "Narration")
            .set_ColWidth(6, 2500)
        End With
        ' Moves the Nature column to index 1, after the serial column, so Account No. and Account
        ' Name shift one place right. Save validation reads header text from row 0, so its
        ' messages name whatever column sits at each index.
        Grid1.set_ColPosition(3, 1)
    End Sub
    Private Sub Cmd_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_exit.Click
        Me.Close()

    End Sub
    ''' <summary>
    ''' Maps a mode number to the enabled state of Add, Save, Cancel, Update and Delete. In this
    ''' file mode 1 is used for entry (only Save and Cancel enabled), 2 after a save (all but Save
    ''' enabled) and 3 after a cancel (only Add and Update enabled). Modes 4 and 5 are also defined,
    ''' and any other number leaves the buttons as they are.
    ''' </summary>
    Sub button_setting(ByVal button_n0 As Integer)


        On Error GoTo PROC_ERR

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

PROC_ERR:
        ' Shows the error text, with the error number as the box title.
        MsgBox(Err.Description, , Err.Number)
    End Sub
    Private Sub txt_customer_name_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        ' Hands the key to the shared sendKeyss helper, as the other KeyDown handlers below do.
        sendKeyss(e)

    End Sub
    Private Sub cmb_customer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        sendKeyss(e)

    End Sub
    Private Sub txt_Address_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        sendKeyss(e)

    End Sub


    Private Sub txt_voucher_no_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_voucher_no.GotFocus
        ' Empties the system clipboard each time the voucher number gains focus, so a paste into
        ' the field has nothing to insert.
        Clipboard.Clear()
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
    ''' <summary>
    ''' Clearing lbl_serial makes Val give 0, so the duplicate-number check in Cmd_Save compares
    ''' against every existing voucher.
    ''' </summary>
    Private Sub Cmd_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Add.Click

        lbl_serial.Text = ""
        Adding = True
        Call button_setting(1)
        Call Clear_All()
        GroupBox1.Enabled = True
        txt_voucher_no.Text = Get_max_Voucher_No()
        cmb_Voucher.Focus()


    End Sub

    ''' <summary>
    ''' Each check stops the save at the first failure and moves focus to the field to correct. A
    ''' record is written only after every check passes and the user right for that mode is granted.
    ''' </summary>
    Private Sub Cmd_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click
        Dim SrNo As Integer

        ' Val returns 0 for an empty or non-numeric entry, so "abc" is treated as a missing
        ' voucher number.
        If Val(txt_voucher_no.Text) = 0 Then
            MsgBox("Please Enter Voucher No.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_voucher_no.Focus()
            Exit Sub
        End If

        Dim DD As New DateTime
        DD = dtp_Date.Value
        If Check_Financial_Date(DD.Date) = False Then

            Exit Sub
        End If
        If cmb_currency.Text = "" Then
            MsgBox("Please Select Currency.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            cmb_currency.Focus()
            Exit Sub
        End If

        ' A relation value of 0 between the default currency and the chosen one means no
        ' conversion rate is defined, so the voucher cannot be valued.
        If Get_Relation_Value(Get_Currency, cmb_currency.Text) = 0 Then
            MsgBox("Define currency conversion rate.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            cmb_currency.Focus()
            Exit Sub
        End If


        ' Two rows means only the header and the blank entry row, so no account line has been
        ' entered.
        If Grid1.Rows <= 2 Then
            MsgBox("Please enter Item's Detail.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            Grid1.Focus()
            Exit Sub
        End If

        ' The two labels hold the debit and credit totals. Comparing them with Val makes "1500"
        ' and "1500.00" equal.
        If Val(lbl_qty.Text) <> Val(lbl_amount.Text) Then
            MsgBox("Debit credit amount should be equal.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            Grid1.Focus()
            Exit Sub
        End If

        Dim X, s As Integer

        ' Rows 1 to Rows-2 are the entered lines; the last row is the blank entry row and is
        ' skipped. For example, with Rows = 4, rows 1 and 2 are checked.
        For X = 1 To Grid1.Rows - 2
            For s = 1 To Grid1.Cols - 1
                Select Case s

                    Case 1, 2, 3
                        If Grid1.get_TextMatrix(X, s) = "" Then
                            MsgBox("Please enter " & Grid1.get_TextMatrix(0, s), MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                            Grid1.Row = X
                            Grid1.Col = s
                            Grid1.Focus()
                            Exit Sub
                        End If
                        ' A row passes if either its debit or its credit is nonzero. This check
                        ' repeats for each of columns 1 to 3, but only the first failure is
                        ' reported.
                        If Val(Grid1.get_TextMatrix(X, 4)) = 0 And Val(Grid1.get_TextMatrix(X, 5)) = 0 Then
                            MsgBox("Please enter the amount.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                            Grid1.Row = X
                            Grid1.Col = s
                            Grid1.Focus()
                            Exit Sub
                        End If
                End Select
            Next
        Next

        Conv_Rate = Get_Relation_Value("", cmb_currency.Text)

        Call OpenConnection()

        ' Excluding the current serial lets an update keep its own number. During an add the
        ' serial is 0, so any existing voucher with this number blocks the save.
        SQL = "Select * From Bank_Master Where Voucher_NO=" & Val(txt_voucher_no.Text) & " and S_No <> " & Val(lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read = True Then
            MsgBox("Voucher No. already exist.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_voucher_no.Focus()
            Exit Sub
        End If

        If Adding = True Then 'Save Record

            If User_Rights(1) = False Then Exit Sub
            Call OpenConnection()
            SQL = "Select Max(S_no) as var1 from Bank_Master"

            Cmd = New OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader()

            If Reader.Read() = True Then
                ' Max returns DBNull on an empty table, which is taken as 0, so the first voucher
                ' gets serial 1.
                SrNo = IIf(Reader.IsDBNull(0), 0, Reader("var1"))
            End If

            SrNo += 1

            ' The new serial is stored in the label before Trans_Summery and SAVE_Details run, so
            ' later steps read the same serial.
            lbl_serial.Text = SrNo

            If Trans_Summery() = False Then Exit Sub
            Call SAVE_Details()

        Else 'Update Record

            If User_Rights(3) = False Then Exit Sub
            ' Trans_Summery runs before the deletes, so if it returns False the existing rows are
            ' left untouched.
            If Trans_Summery() = False Then Exit Sub
            Call OpenConnection()

            ' Both the master and the detail rows for this serial are removed, so SAVE_Details
            ' writes the whole voucher again instead of merging with old lines.
            SQL = "delete from Bank_Master where S_No = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()

            Call OpenConnection()
            SQL = "Delete From Bank_Details where S_No  = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()

            Call SAVE_Details()

        End If

        ' After a successful save the entry group is locked and the buttons switch to mode 2.
        Call button_setting(2)
        GroupBox1.Enabled = False
    End Sub

    ''' <summary>
    ''' Hides the lookup list and GroupBox3, clears all fields, and leaves only Add and Update
    ''' enabled.
    ''' </summary>
    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        Frm_list.Visible = False
        Call button_setting(3)
        GroupBox3.Visible = False
        Call Clear_All()
        GroupBox1.Enabled = False
        Cmd_Add.Focus()

    End Sub
    Private Sub Clear_All()
        cmb_Voucher.Text = ""
        lbl_serial.Text = ""
        txt_voucher_no.Text = ""
        ' Resets the picker range to wide bounds before setting the value, so today's date always
        ' falls inside the allowed range.
        dtp_Date.MaxDate = #12/31/9998#
        dtp_Date.MinDate = #1/1/1753#
        dtp_Date.Value = Today.Date
        txt_narration.Text = ""
        ' Cutting to the header row and then adding one row removes every entered line and leaves
        ' one blank entry row.
        Grid1.Rows = 1
        Grid1.Rows = 2
        lbl_amount.Text = ""
        lbl_qty.Text = ""
    End Sub

    Private Sub Grid1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.GotFocus
        Frm_list.Visible = False
    End Sub
End Class
