' Edits a debit voucher made of header fields (voucher number, date, currency, narration) and an
' MSFlexGrid of account lines with debit and credit columns. Load prepares a new entry by setting
' Adding to True, fetching the next voucher number, building the grid headers and filling the
' currency list. button_setting switches the Add, Save, Cancel, Update and Delete buttons between
' modes. Save validates the header and each grid row and rejects a duplicate voucher number. It
' then either allocates a new serial or deletes the rows already stored under lbl_serial, and
' writes the voucher through SAVE_Details. Adding and lbl_serial carry state between Add, Save and
' Cancel, and every query reuses the shared SQL, Cmd, Reader and Conn variables.
Imports System.Data.Odbc
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Debit
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Cmd_delete As System.Windows.Forms.Button
    Friend WithEvents Cmd_update As System.Windows.Forms.Button
    Friend WithEvents Cmd_Cancel As System.Windows.Forms.Button
    Friend WithEvents Cmd_Save As System.Windows.Forms.Button
    Friend WithEvents Cmd_Add As System.Windows.Forms.Button
    Friend WithEvents Grid1 As AxMSFlexGridLib.AxMSFlexGrid
    Friend WithEvents dtp_Date As System.Windows.Forms.DateTimePicker
    Friend WithEvents txt_voucher_no As System.Windows.Forms.TextBox
    Friend WithEvents txt_narration As System.Windows.Forms.TextBox
    Friend WithEvents Frm_list As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_amount As System.Windows.Forms.Label
    Friend WithEvents lbl_qty As System.Windows.Forms.Label
    Friend WithEvents lbl_serial As System.Windows.Forms.Label
    Friend WithEvents cmb_Voucher As System.Windows.Forms.ComboBox
    Private WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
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
    ''' <summary>
    ''' True sends Cmd_Save_Click down the insert path, and False sends it down the
    ''' delete-and-rewrite path. Load and Cmd_Add_Click both set it to True.
    ''' </summary>
    Public Adding As Boolean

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
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Cmd_exit As System.Windows.Forms.Button
    Friend WithEvents Cmd_Print As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmd_remove As System.Windows.Forms.Button
    Friend WithEvents cmd_insert As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lst_item_code As System.Windows.Forms.ListBox
    Friend WithEvents txt_search As System.Windows.Forms.TextBox
    Friend WithEvents lbl_error As System.Windows.Forms.Label
    Friend WithEvents txt_grid As System.Windows.Forms.TextBox
    Friend WithEvents lbl_total As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Txt_Grid_text As System.Windows.Forms.TextBox
    Friend WithEvents cmd_back As System.Windows.Forms.Button
    Friend WithEvents txt_amt_to As System.Windows.Forms.TextBox
    Friend WithEvents txt_amt_from As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents DTP2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtp1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Dim Identifier As Integer
    Dim Filter As Integer
#End Region

    ''' <summary>
    ''' Starts at 1 on Load and is replaced in Cmd_Save_Click with the rate for the selected
    ''' currency.
    ''' </summary>
    Dim Conv_Rate As Double
#Region "CALLING FUNCTIONS"

#Region "Form Activated"

    ''' <summary>
    ''' Runs each time the form regains focus, not just once. It reopens the connection and leaves a
    ''' Tax_Type reader in the shared Reader variable, and this handler reads no rows from it.
    ''' </summary>
    Private Sub Frm_Debit_Activated(ByVal sender As Object, _
            ByVal e As System.EventArgs) Handles Me.Activated

        OpenConnection()

        SQL = "Select * from Tax_Type where Tax_Type <> 'Purchase'"

        Cmd = New OdbcCommand(SQL, Conn)

        Reader = Cmd.ExecuteReader()

    End Sub

#End Region

#Region "Form key Down"
    Private Sub Frm_Debit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Escape closes the Frm_list popup and returns focus to the header group. Escape does
        ' nothing when the popup is already hidden, and other keys are ignored.
        If e.KeyCode = Keys.Escape Then

            If Frm_list.Visible = True Then
                Frm_list.Visible = False
                GroupBox1.Focus()
            Else

            End If
        Else

        End If


    End Sub

#End Region

#Region "Form Load"

    Private Sub Frm_Debit_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Load always starts in add mode, matching button mode 1, in which only Save and Cancel
        ' are enabled.
        Adding = True
        dtp_Date.Value = Get_Todays_date()
        Call Grid_Setting()
        Call button_setting(1)

        ' Frm_list and the three popup groups share one spot near the grid. GroupBox3 is moved
        ' again a few lines below, and that later position is the one that takes effect.
        GroupBox3.Location = New Point(0, 43)
        Frm_list.Location = New Point(201, 110)
        GroupBox6.Location = New Point(209, 134)
        GroupBox5.Location = New Point(209, 134)
        GroupBox7.Location = New Point(209, 134)

        txt_voucher_no.Text = Get_max_Voucher_No()
        GroupBox3.Location = New Point(3, 46)
        Grid3.Location = New Point(3, 46)
        Call Grid3_Setting()

        ' Fetched a second time after the grid setup, and this value is what the user sees.
        txt_voucher_no.Text = Get_max_Voucher_No()

        Call OpenConnection()
        SQL = "select currency_symbol from Currency_Creation"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader()

        ' The blank first entry lets the currency be cleared, and Cmd_Save_Click then refuses to
        ' save until a real symbol is picked.
        cmb_currency.Items.Add("")

        While Reader.Read
            cmb_currency.Items.Add(Reader.Item("Currency_symbol") & "")
        End While
        ' Preselects the default currency, which is also the base Cmd_Save_Click passes to
        ' Get_Relation_Value when it checks that a rate exists.
        cmb_currency.Text = Get_Currency()
        Conv_Rate = 1

    End Sub

#End Region

#End Region

#Region "Grid Setting"

    ''' <summary>
    ''' Row 0 holds the headers and the last row is always a blank entry row. That is why
    ''' Cmd_Save_Click treats Rows = 2 as an empty voucher and validates only rows 1 to Rows - 2.
    ''' </summary>
    Private Sub Grid_Setting()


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

        ' Displays the Nature column directly after S.No., ahead of the account columns.
        Grid1.set_ColPosition(3, 1)

    End Sub

#End Region

#Region "Form Exit"

    Private Sub Cmd_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_exit.Click

        Me.Close()

    End Sub

#End Region

#Region "FORM SETTING OF CONTROLS"

    ''' <summary>
    ''' Mode table for the command buttons. Mode 1 is a new entry (Save and Cancel). Mode 2 follows
    ''' a save (everything except Save). Mode 3 follows a cancel (Add and Update). Mode 4 allows
    ''' Save, Cancel and Delete, and mode 5 allows Add, Cancel and Update. Any other value leaves
    ''' the buttons as they are, and an error is shown with Err.Number as the message title.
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
        MsgBox(Err.Description, 0, Err.Number)
    End Sub

#End Region

#Region "Customer Site controls"
    ''' <summary>
    ''' These three handlers have no Handles clause, so designer events are not routed to them. Each
    ''' one only forwards the key event to sendKeyss.
    ''' </summary>
    Private Sub txt_customer_name_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        Call sendKeyss(e)

    End Sub

#Region "Customer Combo box Key down"
    Private Sub cmb_customer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        Call sendKeyss(e)

    End Sub

#End Region

#Region "Address Key down"
    Private Sub txt_Address_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        Call sendKeyss(e)

    End Sub

#End Region

#End Region

#Region "Sale site controls"

#Region "Voucher No Got focus"
    Private Sub txt_voucher_no_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_voucher_no.GotFocus

        ' Empties the system-wide clipboard every time the voucher box gains focus, so a paste
        ' into it has nothing to insert. Anything the user copied in other programs is lost as
        ' well.
        Clipboard.Clear()

    End Sub

#End Region

#Region "Voucher No Key down"
    Private Sub txt_voucher_no_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_voucher_no.KeyDown

        ' Header fields share their key handling through sendKeyss, which receives the raw
        ' KeyEventArgs.
        Call sendKeyss(e)

    End Sub

#End Region

#Region "Voucher Date Key down"

    Private Sub dtp_Date_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtp_Date.KeyDown

        Call sendKeyss(e)

    End Sub

#End Region

#Region "Expiration date Key down"

    Private Sub dtp_expiration_date_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        Call sendKeyss(e)

    End Sub
#End Region

#End Region

#Region "Command Buttons"
#Region "Command add"

    Private Sub Cmd_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Add.Click


        ' Clearing the serial makes the next save count as new. The duplicate check then compares
        ' against S_no 0 and the insert branch assigns a fresh serial.
        lbl_serial.Text = ""
        Adding = True

        Call button_setting(1)
        Call Clear_All()

        GroupBox1.Enabled = True
        ' Has to follow Clear_All, because Clear_All blanks the voucher number box.
        txt_voucher_no.Text = Get_max_Voucher_No()
        cmb_Voucher.Focus()

    End Sub

#End Region

#Region "Command Save"

    Private Sub Cmd_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click

        Dim S_no As Integer
        Dim i As Integer
        Dim j As Integer
        ' Val returns 0 for blank or non-numeric text, so "abc" is rejected the same way as an
        ' empty box.
        If Val(txt_voucher_no.Text) = 0 Then
            MsgBox("Please Enter Voucher No.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_voucher_no.Focus()
            Exit Sub
        End If

        If Check_Financial_Date(dtp_Date.Value.Date) = False Then
            Exit Sub
        End If

        If cmb_currency.Text = "" Then
            MsgBox("Please Select Currency.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            cmb_currency.Focus()
            Exit Sub
        Else
            ' A result of 0 from Get_Relation_Value means no conversion rate exists between the
            ' default currency and the chosen one.
            If Get_Relation_Value(Get_Currency, cmb_currency.Text) = 0 Then
                MsgBox("Define currency conversion rate.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                cmb_currency.Focus()
                Exit Sub
            End If
        End If

        ' Two rows means only the header and the blank entry row exist, so no account line has
        ' been entered yet.
        If Grid1.Rows <= 2 Then
            MsgBox("Please enter Item's Detail.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            Grid1.Focus()
            Exit Sub
        End If
        ' The two totals are compared numerically, so "1500" and "1500.00" count as equal, while
        ' an empty label counts as 0.
        If Val(lbl_qty.Text) <> Val(lbl_amount.Text) Then
            MsgBox("Debit credit amount should be equal.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            Grid1.Focus()
            Exit Sub
        End If
        ' Skips the last row because it is the blank entry row. With Rows = 5, rows 1 to 3 are
        ' checked. Columns 1 to 3 must be filled, narration is optional, and a row passes the
        ' amount check if either column 4 or column 5 is nonzero.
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
                    Case 4
                        If Val(Grid1.get_TextMatrix(i, 4)) = 0 And Val(Grid1.get_TextMatrix(i, 5)) = 0 Then
                            MsgBox("Please enter the amount.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                            Grid1.Row = i
                            Grid1.Col = j
                            Grid1.Focus()
                            Exit Sub
                        End If
                End Select
            Next
        Next

        ' The first argument here is an empty string rather than the default currency used in the
        ' rate check above.
        Conv_Rate = Get_Relation_Value("", cmb_currency.Text)

        Call OpenConnection()
        ' Excludes the voucher's own serial so that editing keeps its number. Example: editing
        ' serial 7 with voucher 12 queries Voucher_NO=12 and S_no <> 7. When adding, lbl_serial is
        ' blank, Val gives 0, and every stored voucher is compared.
        SQL = "Select * From Debit_Master Where Voucher_NO=" & Val(txt_voucher_no.Text) & " and S_no <> " & Val(lbl_serial.Text) & ""


        Cmd = New OdbcCommand(SQL, Conn)

        Reader = Cmd.ExecuteReader()

        If Reader.Read Then
            MsgBox("Voucher No. already exist.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_voucher_no.Focus()
            Exit Sub
        End If

        If Adding = True Then
            ' The add path checks right 1, and the edit path below checks right 3. A False result
            ' returns without a message from this method.
            If User_Rights(1) = False Then
                Exit Sub
            End If
            Call OpenConnection()
            SQL = "Select Max(S_no) as var1 from Debit_Master"
            Cmd = New OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader()
            If Reader.Read Then
                ' Max over an empty table returns NULL, which is mapped to 0, so the first voucher
                ' gets serial 1. A table whose highest serial is 41 gives 42.
                S_no = IIf(Reader.IsDBNull(0), 0, Reader("var1"))
            End If

            S_no = S_no + 1
            ' The new serial is written to lbl_serial before Trans_Summery and SAVE_Details run.
            ' If Trans_Summery fails, the label keeps that serial even though nothing was saved.
            lbl_serial.Text = S_no

            If Trans_Summery() = False Then
                Exit Sub
            End If

            SAVE_Details()


        Else
            If User_Rights(3) = False Then
                Exit Sub
            End If
            ' Trans_Summery runs before the deletes, so a False result leaves the stored master
            ' and detail rows untouched.
            If Trans_Summery() = False Then
                Exit Sub
            End If
            Call OpenConnection()
            ' An edit replaces the voucher: its master and detail rows are deleted by S_No and
            ' then written again by SAVE_Details under the same serial.
            SQL = "delete from Debit_Master where S_No = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            ' ExecuteReader is used for the DELETE, and the statement runs even though no rows
            ' come back.
            Cmd.ExecuteReader()

            Call OpenConnection()
            SQL = "Delete From Debit_Details where S_No  = " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()

            SAVE_Details()


        End If

        ' After a successful save the header is locked, and Add, Update, Delete and Cancel become
        ' available.
        Call button_setting(2)
        GroupBox1.Enabled = False

    End Sub

#End Region

#Region "Command cancel"

    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click

        ' Cancel hides the lookup popup and clears every field. It then leaves the header
        ' disabled, so the user has to press Add before editing again.
        Frm_list.Visible = False
        Call button_setting(3)
        GroupBox3.Visible = False
        Call Clear_All()
        GroupBox1.Enabled = False
        Cmd_Add.Focus()

    End Sub

#End Region

#End Region

#Region "Clear"

    Private Sub Clear_All()


        cmb_Voucher.Text = ""
        ' Resets the picker to its widest range before assigning Value. Setting a value outside
        ' MinDate or MaxDate would throw, so this order matters if the range was narrowed earlier.
        dtp_Date.MaxDate = #12/31/9998#
        dtp_Date.MinDate = #1/1/1753#
        txt_voucher_no.Text = ""

        ' Uses the machine date here, whereas Load uses Get_Todays_date.
        dtp_Date.Value = Today.Date
        txt_narration.Text = ""


        ' Dropping to one row discards every data row, and raising it back to two adds one fresh
        ' blank entry row under the headers.
        Grid1.Rows = 1
        Grid1.Rows = 2

        lbl_serial.Text = ""
        ' These labels feed the equality check in Cmd_Save_Click, so clearing them resets both
        ' totals to 0.
        lbl_amount.Text = ""
        lbl_qty.Text = ""

    End Sub

#End Region

#Region "GridStation all"

    Private Sub Grid1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.GotFocus
        ' Focusing the grid closes the lookup list so it cannot cover the cells being edited.
        Frm_list.Visible = False

    End Sub

#End Region

End Class
