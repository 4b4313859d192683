' A cash voucher entry form. The user picks a voucher name, number, date and currency, then enters
' account lines in Grid1 with separate debit and credit columns. Load fills the voucher and
' currency lists, proposes the next voucher number and builds the grid headers. Save validates the
' header and every grid row, rejects a voucher number used by another record, and then writes the
' voucher through Trans_Summery and SAVE_Details. The Adding flag and the serial held in
' lbl_serial carry the mode and record identity between Add, Save and Cancel, and button_setting
' codes switch the toolbar buttons for each state.
Imports System.Data.Odbc

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Cash_voucher3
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
    ''' True makes Save insert a new voucher under a fresh serial; False makes Save replace the
    ''' record whose serial is shown in lbl_serial. Load and Add set it to True.
    ''' </summary>
    Public Adding As Boolean
    Dim Identifier As Integer
    Dim Filter As Integer
    ''' <summary>
    ''' Conversion rate for the selected currency. It starts at 1 on Load and Save refreshes it from
    ''' Get_Relation_Value before the details are written.
    ''' </summary>
    Dim Conv_Rate As Double

    ''' <summary>
    ''' Each time the form is activated, this opens the connection and runs a query for Tax_Type
    ''' rows other than 'Purchase' into the shared Reader.
    ''' </summary>
    Private Sub Frm_Cash_voucher3_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        OpenConnection()
        SQL = "Select * from Tax_Type where Tax_Type <> 'Purchase'"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader

    End Sub

    ''' <summary>
    ''' Escape (key code 27) hides the search list Frm_list when it is showing and returns focus to
    ''' GroupBox1. Every other key is ignored here.
    ''' </summary>
    Private Sub Frm_Cash_voucher3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = 27 Then
            If Frm_list.Visible = True Then
                Frm_list.Visible = False
                GroupBox1.Focus()
            Else
                Exit Sub
            End If

        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' The form opens in adding mode with today's date and entry buttons enabled. The voucher list
    ''' is filled only with Voucher_Creation rows of type 'Sales'.
    ''' </summary>
    Private Sub Frm_Cash_voucher3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Adding = True
        dtp_Date.Value = Get_Todays_date()


        Grid_Setting()
        button_setting(1)


        GroupBox3.Location = New Point(0, 43)
        Frm_list.Location = New Point(201, 110)

        OpenConnection()
        OpenConnection()
        SQL = "Select * from Voucher_Creation where Voucher_Type = 'Sales'"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader

        While Reader.Read = True
            cmb_Voucher.Items.Add(Reader.Item("Voucher_Name") & "")
        End While

        ' GroupBox5, GroupBox6 and GroupBox7 are placed at the same point, so they overlap one
        ' another.
        GroupBox6.Location = New Point(209, 134)
        GroupBox5.Location = New Point(209, 134)

        GroupBox7.Location = New Point(209, 134)
        ' This replaces the position GroupBox3 was given earlier in Load, and puts it at the same
        ' point as Grid3.
        GroupBox3.Location = New Point(3, 46)
        Grid3.Location = New Point(3, 46)

        ' Get_max_Voucher_No supplies the proposed number, which the user may still change before
        ' saving.
        txt_voucher_no.Text = Get_max_Voucher_No()

        Grid3_Setting()
        OpenConnection()
        SQL = "select currency_symbol from Currency_Creation"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' A blank first entry lets the currency be cleared; Save refuses a blank currency.
        cmb_currency.Items.Add("")
        Do While Reader.Read = True
            cmb_currency.Items.Add(Reader("Currency_symbol") & "")
        Loop

        ' The currency defaults to the value returned by Get_Currency.
        cmb_currency.Text = Get_Currency()

        Conv_Rate = 1

    End Sub

    ''' <summary>
    ''' Builds Grid1 with a header row plus one empty entry row and seven columns, 0 to 6. Widths
    ''' are in MSFlexGrid units (twips).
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
            .set_ColWidth(2, 3000)

            .set_TextMatrix(0, 3, "Nature")
            .set_ColWidth(3, 1500)

            .set_TextMatrix(0, 4, "Debit")
            .set_ColWidth(4, 1600)

            .set_TextMatrix(0, 5, "Credit")
            .set_ColWidth(5, 1600)

            .set_TextMatrix(0, 6, "Narration")
            .set_ColWidth(6, 2500)

        End With
        ' Moves the Nature column from index 3 to index 1. Account No. and Account Name shift one
        ' place right, so the header text read back later follows the new order.
        Grid1.set_ColPosition(3, 1)

    End Sub

    Private Sub Cmd_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_exit.Click
        Close()

    End Sub

    ''' <summary>
    ''' Code 1 allows only Save and Cancel (new entry). Code 2 allows everything but Save. Code 3
    ''' allows only Add and Update. Code 4 allows Save, Cancel and Delete. Code 5 is like 2 but
    ''' without Delete. Any other code leaves the buttons unchanged, and an error is shown with its
    ''' number as the message box title.
    ''' </summary>
    Sub button_setting(ByVal button_n0 As Integer)

        On Error GoTo Err1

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
Err1:
        MsgBox(Err.Description, , Err.Number)
    End Sub

    Private Sub txt_customer_name_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        sendKeyss(e)
    End Sub

    Private Sub cmb_customer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        sendKeyss(e)

    End Sub

    Private Sub txt_Address_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        sendKeyss(e)
    End Sub


    Private Sub txt_voucher_no_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_voucher_no.GotFocus
        ' Empties the clipboard whenever the voucher number box gains focus, so nothing is
        ' available to paste into it.
        System.Windows.Forms.Clipboard.Clear()
    End Sub

    ''' <summary>
    ''' Key handling is passed to the shared sendKeyss routine.
    ''' </summary>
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
    ''' Clears the serial so the next Save treats the voucher as new. Clear_All empties the voucher
    ''' number, so it is refilled afterwards.
    ''' </summary>
    Private Sub Cmd_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Add.Click

        lbl_serial.Text = ""
        Adding = True
        button_setting(1)
        Clear_All()
        GroupBox1.Enabled = True
        txt_voucher_no.Text = Get_max_Voucher_No()

        cmb_Voucher.Focus()
    End Sub

    Private Sub Cmd_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click
        Dim max As Integer
        If Val(txt_voucher_no.Text) = 0 Then
            MsgBox("Please Enter Voucher No.", vbInformation + vbOKOnly, "Financial Accounting (Enterprise Edition)")
            txt_voucher_no.Focus()
            Exit Sub
        End If
        ' Check_Financial_Date decides whether the voucher date is acceptable; on False, Save
        ' stops without a message of its own.
        If Check_Financial_Date(dtp_Date.Value.Date) = False Then Exit Sub

        If cmb_currency.Text = "" Then
            MsgBox("Please Select Currency.", vbInformation + vbOKOnly, "Financial Accounting (Enterprise Edition)")
            cmb_currency.Focus()
            Exit Sub
        End If
        ' A currency with no conversion relation to the base currency from Get_Currency, reported
        ' as 0, cannot be saved.
        If Get_Relation_Value(Get_Currency, cmb_currency.Text) = 0 Then
            MsgBox("Define currency conversion rate.", vbInformation + vbOKOnly, "Financial Accounting (Enterprise Edition)")
            cmb_currency.Focus()
            Exit Sub
        End If

        ' The last grid row is always the blank entry row. Two rows therefore means only the
        ' header plus that blank row, with no data entered.
        If Grid1.Rows <= 2 Then
            MsgBox("Please enter Item's Detail.", vbInformation + vbOKOnly, "Financial Accounting (Enterprise Edition)")
            Grid1.Focus()
            Exit Sub
        End If

        ' The two total labels are compared as the debit and credit totals. For example, 500
        ' against 500 passes, while 500 against 450 stops the save.
        If Val(lbl_qty.Text) <> Val(lbl_amount.Text) Then
            MsgBox("Debit credit amount should be equal.", vbInformation + vbOKOnly, "Financial Accounting (Enterprise Edition)")
            Grid1.Focus()
            Exit Sub
        End If

        ' Rows run from 1 to Rows - 2 so the trailing blank entry row is skipped. Only columns 1
        ' to 3 are checked. The amount test sits inside that case, so a row with both amounts at 0
        ' is stopped at column 1, once that column is filled.
        For i = 1 To Grid1.Rows - 2
            For j = 1 To Grid1.Cols - 1
                Select Case j
                    Case 1 To 3
                        If Grid1.get_TextMatrix(i, j) = "" Then
                            MsgBox("Please enter " & Grid1.get_TextMatrix(0, j), vbInformation + vbOKOnly, "Financial Accounting (Enterprise Edition)")
                            Grid1.Row = i
                            Grid1.Col = j
                            Grid1.Focus()
                            Exit Sub
                        End If
                        If Val(Grid1.get_TextMatrix(i, 4)) = 0 And Val(Grid1.get_TextMatrix(i, 5)) = 0 Then
                            MsgBox("Please enter the amount.", vbInformation + vbOKOnly, "Financial Accounting (Enterprise Edition)")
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
        ' Looks for the same voucher number on any other serial. When editing serial 7 with
        ' voucher 12, a record with S_no 9 and voucher 12 is a clash, while the record being
        ' edited is excluded. For a new voucher, lbl_serial is empty, Val gives 0, and every
        ' existing record is compared.
        SQL = ("Select * From Cash_Master Where Voucher_NO=" & Val(txt_voucher_no.Text) & " and S_no <> " & Val(lbl_serial.Text) & "")
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            MsgBox("Voucher No. already exist.", vbInformation + vbOKOnly, "Financial Accounting (Enterprise Edition)")
            txt_voucher_no.Focus()
            Exit Sub
        End If
        ' User_Rights is asked with 1 for adding and with 3 for editing, and a False result stops
        ' the save.
        If Adding = True Then
            If Not User_Rights(1) Then Exit Sub

            OpenConnection()
            SQL = ("Select Max(S_no) as var1 from Cash_Master")
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            If Reader.Read Then
                ' On an empty table Max returns null, which gives 0 and a first serial of 1. If
                ' the maximum is 41, the new voucher gets serial 42.
                max = IIf(Reader.IsDBNull(0), 0, Reader.Item("var1"))
            End If
            max += 1
            lbl_serial.Text = max

            ' If Trans_Summery returns False, nothing further is written and the buttons stay in
            ' their entry state.
            If Trans_Summery() = False Then Exit Sub
            SAVE_Details()
        Else
            If Not User_Rights(3) Then Exit Sub

            If Trans_Summery() = False Then Exit Sub
            OpenConnection()
            ' Editing removes the master and detail rows for the serial, and SAVE_Details then
            ' writes them again. The record keeps its original S_No.
            SQL = ("delete from Cash_Master where S_No = " & Val(lbl_serial.Text) & "")
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
            OpenConnection()
            SQL = "Delete From Cash_Details where S_No  = " & Val(lbl_serial.Text) & ""
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
            SAVE_Details()
        End If
        ' After a successful save, the entry area is locked and Add, Update and Delete become
        ' available.
        button_setting(2)
        GroupBox1.Enabled = False
    End Sub

    ''' <summary>
    ''' Discards the entry, hides the search list and the GroupBox3 panel, and leaves only Add and
    ''' Update enabled.
    ''' </summary>
    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click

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
        ' The picker's limits are widened to their full range before today's date is assigned, so
        ' the assignment stays within MinDate and MaxDate.
        dtp_Date.MaxDate = #12/31/9998#
        dtp_Date.MinDate = #1/1/1753#
        dtp_Date.Value = Today.Date
        txt_narration.Text = ""
        lbl_serial.Text = ""

        ' Setting the grid to one row drops every data row. Setting it back to two restores one
        ' fresh blank entry row under the header.
        Grid1.Rows = 1
        Grid1.Rows = 2
        lbl_total.Text = ""
        lbl_amount.Text = ""
        lbl_qty.Text = ""
    End Sub

    ''' <summary>
    ''' Moving into the grid hides the search list.
    ''' </summary>
    Private Sub Grid1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.GotFocus
        Frm_list.Visible = False
    End Sub

End Class
