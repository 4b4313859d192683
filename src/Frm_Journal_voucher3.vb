' Windows Forms screen for entering and saving a balanced journal voucher, a set of account lines
' each carrying a debit or a credit, into Journal_Master and Journal_Details over ODBC. Load fills
' the voucher-type and currency lists, lays out the entry grid and proposes the next voucher
' number. Cmd_Save checks the header, the totals and every grid row, then either inserts under a
' new serial or replaces the rows stored under the current serial, with Adding choosing the path.
' button_setting switches the Add/Save/Cancel/Update/Delete buttons between states as the user
' moves between adding, saving and cancelling. Every query reuses the shared SQL, Cmd and Reader
' variables, so each ExecuteReader replaces the Reader from the previous query.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports System.Data.OleDb
Imports System.Data.Odbc
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Journal_voucher3
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button4 As System.Windows.Forms.Button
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
        ' The container holds only designer-created components; it is released on explicit
        ' disposal and skipped when called from finalization.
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
    Friend WithEvents txt_voucher_no As System.Windows.Forms.TextBox
    ''' <summary>
    ''' True sends Cmd_Save down the insert path with a fresh serial; False makes it delete and
    ''' rewrite the rows stored under lbl_serial.
    ''' </summary>
    Public Adding As Boolean
    Dim Identifier As Integer
    Dim Filter As Integer
    ''' <summary>
    ''' Starts at 1 on load and is reset from the selected currency's relation value just before
    ''' saving.
    ''' </summary>
    Dim Conv_Rate As Double

    Private Sub Frm_Journal_voucher3_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated

        OpenConnection()
        SQL = "Select * from Tax_Type where Tax_Type <> 'Purchase'"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader

    End Sub

    Private Sub Frm_Journal_voucher3_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown

        ' Escape closes the lookup list only when it is showing and hands focus back to the header
        ' group; other keys are ignored here.
        If e.KeyCode = Keys.Escape Then
            If Frm_list.Visible = True Then
                Frm_list.Visible = False
                GroupBox1.Focus()
            Else
            End If
        Else
        End If

    End Sub

    Private Sub Frm_Journal_voucher3_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' The form opens straight into add mode, so button state 1 below leaves only Save and
        ' Cancel enabled.
        Adding = True
        dtp_Date.Value = Get_Todays_date()

        Grid_Setting()

        button_setting(1)

        GroupBox3.Location = New System.Drawing.Point(0, 43)
        Frm_list.Location = New System.Drawing.Point(201, 110)

        OpenConnection()
        ' Only voucher types stored under the 'Sales' type are offered in cmb_Voucher; an empty
        ' string is appended to each value so a null field adds a blank item instead of failing.
        SQL = "Select * from Voucher_Creation where Voucher_Type = 'Sales'"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Do While Reader.Read
            cmb_Voucher.Items.Add(Reader!Voucher_Name & "")
        Loop

        ' These three panels share one screen position, so only one is meant to be visible at a
        ' time over the grid area.
        GroupBox6.Location = New System.Drawing.Point(209, 134)
        GroupBox5.Location = New System.Drawing.Point(209, 134)
        GroupBox7.Location = New System.Drawing.Point(209, 134)
        GroupBox3.Location = New System.Drawing.Point(3, 46)

        Grid3.Location = New System.Drawing.Point(3, 46)

        txt_voucher_no.Text = Get_max_Voucher_No()
        Grid3_Setting()

        OpenConnection()
        SQL = "select currency_symbol from Currency_Creation"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' A blank first entry lets the currency box be emptied, which Cmd_Save then rejects with a
        ' message.
        cmb_currency.Items.Add("")
        Do While Reader.Read
            cmb_currency.Items.Add(Reader!Currency_symbol & "")
        Loop

        ' The default currency is preselected, and the conversion rate starts at 1 to match it.
        cmb_currency.Text = Get_Currency()
        Conv_Rate = 1

    End Sub

    Private Sub Grid_Setting()


        ' Row 0 holds headers and row 1 is the blank entry row, so a grid with no entered lines
        ' has Rows = 2. Widths are in twips, the MSFlexGrid unit.
        With Grid1
            .Rows = 2
            .Cols = 7
            .set_TextMatrix(0, 0, "S.No.")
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
        ' Moves the Nature column to position 1, shifting Account No. and Account Name right by
        ' one. Cmd_Save reads header text from row 0, so its messages follow this order.
        Grid1.set_ColPosition(3, 1)

    End Sub

    Private Sub Cmd_exit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cmd_exit.Click

        Close()

    End Sub

    ''' <summary>
    ''' Each case enables a fixed set: 1 gives Save and Cancel (entering), 2 gives everything but
    ''' Save (after a save), 3 gives Add and Update (after cancel), 4 gives Save, Cancel and Delete,
    ''' 5 gives Add, Cancel and Update. Any other value leaves the buttons unchanged.
    ''' </summary>
    Public Sub button_setting(ByVal button_n0 As Integer)
        On Error GoTo err_Renamed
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
err_Renamed:
        MsgBox(Err.Description, MsgBoxStyle.OkOnly, Err.Number)
    End Sub

    Private Sub txt_customer_name_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)

        sendKeyss(e)

    End Sub

    Private Sub cmb_customer_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)

        sendKeyss(e)

    End Sub

    Private Sub txt_Address_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)

        sendKeyss(e)

    End Sub

    Private Sub txt_voucher_no_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles txt_voucher_no.GotFocus

        ' Empties the system clipboard each time the voucher number box gains focus, so a paste
        ' there has nothing to insert.
        Clipboard.Clear()

    End Sub

    Private Sub txt_voucher_no_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txt_voucher_no.KeyDown

        sendKeyss(e)

    End Sub

    Private Sub dtp_Date_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles dtp_Date.KeyDown

        sendKeyss(e)

    End Sub

    Private Sub dtp_expiration_date_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)

        sendKeyss(e)

    End Sub

    Private Sub Cmd_Add_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cmd_Add.Click

        ' Clearing the serial before Clear_All matters because Cmd_Save's duplicate check excludes
        ' Val(lbl_serial.Text), which becomes 0 for a new voucher.
        lbl_serial.Text = ""
        Adding = True
        button_setting(1)
        Clear_All()
        GroupBox1.Enabled = True
        ' The proposed number is computed after clearing, so Clear_All does not wipe it.
        txt_voucher_no.Text = Get_max_Voucher_No()
        txt_voucher_no.Focus()

    End Sub

    Private Sub Cmd_Save_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cmd_Save.Click

        Dim Max_p_no, i, j As Integer

        ' Val returns 0 for an empty or non-numeric entry, so both are refused; "12A" gives 12 and
        ' passes.
        If Val(txt_voucher_no.Text) = 0 Then
            MsgBox("Please Enter Voucher No.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_voucher_no.Focus()
            Exit Sub
        End If

        If Not Check_Financial_Date(dtp_Date.Value.Date) Then
            Exit Sub
        End If

        If cmb_currency.Text = "" Then
            MsgBox("Please Select Currency.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            cmb_currency.Focus()
            Exit Sub
        End If

        ' A zero relation value between the default currency and the chosen one means no
        ' conversion rate is stored, and saving stops.
        If Get_Relation_Value(Get_Currency, cmb_currency.Text) = 0 Then
            MsgBox("Define currency conversion rate.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            cmb_currency.Focus()
            Exit Sub
        End If

        ' Rows of 2 or fewer means only the header and the blank entry row exist, so no account
        ' line has been entered.
        If Grid1.Rows <= 2 Then
            MsgBox("Please enter Item's Detail.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            Grid1.Focus()
            Exit Sub
        End If

        ' lbl_qty and lbl_amount hold the two column totals; debit 500 against credit 450 stops
        ' here, while 500 against 500 passes.
        If Val(lbl_qty.Text) <> Val(lbl_amount.Text) Then
            MsgBox("Debit credit amount should be equal.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            Grid1.Focus()
            Exit Sub
        End If


        ' Rows - 2 skips the trailing blank entry row; with Rows = 5 this checks rows 1 to 3.
        For i = 1 To Grid1.Rows - 2
            For j = 1 To Grid1.Cols - 1
                Select Case j
                    Case 1, 2, 3
                        If Grid1.get_TextMatrix(i, j) = "" Then
                            MsgBox("Please enter " & Grid1.get_TextMatrix(0, j), MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                            Grid1.Row = i
                            Grid1.Col = j
                            Grid1.Focus()
                            Exit Sub
                        End If

                        ' This amount test sits inside the column case, so it first runs at j = 1
                        ' and leaves the cursor on column 1. A line with both Debit and Credit at
                        ' 0 or blank is refused even if its account columns are filled.
                        If Val(Grid1.get_TextMatrix(i, 4)) = 0 And Val(Grid1.get_TextMatrix(i, 5)) = 0 Then
                            MsgBox("Please enter the amount.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                            Grid1.Row = i
                            Grid1.Col = j
                            Grid1.Focus()
                            Exit Sub
                        End If
                End Select
            Next j
        Next i

        Conv_Rate = Get_Relation_Value("", cmb_currency.Text)
        OpenConnection()
        ' Looks for another voucher with the same number but a different serial, so an update can
        ' keep its own number while a new voucher (serial 0) clashes with any existing one.
        SQL = "Select * From Journal_Master Where Voucher_NO=" & QuoteHandler(Trim(txt_voucher_no.Text)) & " and S_no <> " & Val(lbl_serial.Text) & ""
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            MsgBox("Voucher No. Already exist.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_voucher_no.Focus()
            Exit Sub
        End If
        '*********************** Adding record

        If Adding = True Then

            If Not User_Rights(1) Then
                Exit Sub
            End If

            OpenConnection()
            ' The new serial is one past the highest stored; an empty table yields DBNull, treated
            ' as 0, so the first voucher gets serial 1 and a table whose maximum is 41 gives 42.
            SQL = "Select Max(S_no) as var1 from Journal_Master"
            Cmd = New OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            If Reader.Read Then
                Max_p_no = IIf(Reader.IsDBNull(0), 0, Reader!var1)
            End If
            Max_p_no = Max_p_no + 1
            ' Writing the serial to the label before Trans_Summery and SAVE_Details lets those
            ' steps read it from the form.
            lbl_serial.Text = Max_p_no
            ' A False result stops the save before any detail rows are written.
            If Not Trans_Summery() Then
                Exit Sub
            End If

            SAVE_Details()

        Else '############## updating record

            If Not User_Rights(3) Then
                Exit Sub
            End If

            ' Trans_Summery runs before the old rows are deleted, so a False result leaves the
            ' stored voucher untouched.
            If Not Trans_Summery() Then
                Exit Sub
            End If

            OpenConnection()
            ' The update removes the master row and all detail rows under this serial and then
            ' writes them again through SAVE_Details under the same serial.
            SQL = "delete from Journal_Master where S_No = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()

            OpenConnection()
            SQL = "Delete From Journal_Details where S_No  = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()

            SAVE_Details()

        End If

        ' After either path the buttons switch to the post-save state and the header inputs are
        ' locked until Add or Update is used.
        button_setting(2)
        GroupBox1.Enabled = False

    End Sub

    Private Sub Cmd_Cancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cmd_Cancel.Click

        Frm_list.Visible = False
        button_setting(3)
        ' Hides the search panel and returns the form to idle, with header entry disabled and only
        ' Add and Update enabled.
        GroupBox3.Visible = False
        Clear_All()
        GroupBox1.Enabled = False
        Cmd_Add.Focus()

    End Sub

    Private Sub Clear_All()
        cmb_Voucher.Text = ""
        txt_voucher_no.Text = ""
        ' The date range is widened before Value is assigned, so today's date is always within
        ' MinDate and MaxDate even if an earlier step narrowed them.
        dtp_Date.MaxDate = #12/31/9998#
        dtp_Date.MinDate = #1/1/1753#
        dtp_Date.Value = Today.Date
        txt_narration.Text = ""
        ' Setting Rows to 1 drops every line below the header, then 2 restores one empty entry
        ' row, so no old cell text survives.
        Grid1.Rows = 1
        Grid1.Rows = 2
        lbl_total.Text = ""
        lbl_amount.Text = ""
        lbl_serial.Text = ""
        lbl_qty.Text = ""
    End Sub

    Private Sub Grid1_GotFocus(ByVal sender As Object, ByVal e As EventArgs) Handles Grid1.GotFocus

        ' Leaving the lookup list for the grid hides it, so it cannot stay open over the rows
        ' being edited.
        Frm_list.Visible = False

    End Sub

End Class
