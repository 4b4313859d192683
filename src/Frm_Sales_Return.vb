' Loads lookup lists from an ODBC database into the combo boxes, lays out the item and bill-sundry
' grids, and sets up a new sales-return voucher with a suggested number and an optional barcode
' label. Every query reuses the shared SQL, Cmd, Reader and Conn variables and calls
' OpenConnection first, so each query replaces the previous reader. Load and Cmd_Add_Click run the
' same barcode and voucher-number sequence. button_setting switches the Add, Save, Cancel, Update
' and Delete buttons between fixed modes. Activated reloads the sale-type list each time the form
' gains focus.
Imports System.Data.Odbc
Imports VB = Microsoft.VisualBasic
Partial Public Class Frm_Sales_Return
    Inherits System.Windows.Forms.Form

    Friend WithEvents cmb_Sale_Type As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents cmb_store As System.Windows.Forms.ComboBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents BARLABEL As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents CMD_READ As System.Windows.Forms.Button
    Friend WithEvents txt_barread As System.Windows.Forms.TextBox
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents cmb_currency As System.Windows.Forms.ComboBox
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    ''' <summary>
    ''' Set True on Load when Show_Status is empty, and again by Cmd_Add_Click.
    ''' </summary>
    Public Adding As Boolean
    ''' <summary>
    ''' Records whether the barcode label is currently shown.
    ''' </summary>
    Dim Isshow As Boolean
    ''' <summary>
    ''' Barcode font name copied from BFONT. "CODE11" limits the voucher number to 10 characters;
    ''' any other value, including never being assigned, allows 15.
    ''' </summary>
    Dim Symbology As String
    ''' <summary>
    ''' Reset to 1 at the end of Load.
    ''' </summary>
    Dim Conv_Rate As Double
    Dim Identifier As Integer
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Grid3 As AxMSFlexGridLib.AxMSFlexGrid

    ''' <summary>
    ''' Runs on every activation. The current text is saved before the list is cleared and restored
    ''' after the reload, so the user's choice survives the refresh.
    ''' </summary>
    Private Sub Frm_Sales_Return_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Call OpenConnection()
        ' Rows whose Tax_Type is 'Purchase' are left out of the sale-type list.
        SQL = "Select * from Tax_Type where Tax_Type <> 'Purchase'"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Dim Sale_Type_Text As String = cmb_Sale_Type.Text
        cmb_Sale_Type.Items.Clear()
        Do While Reader.Read = True
            ' Appending "" turns a DBNull value into an empty string before it is added.
            cmb_Sale_Type.Items.Add(Reader.Item("Tax_name") & "")
        Loop
        cmb_Sale_Type.Text = Sale_Type_Text
    End Sub


    ''' <summary>
    ''' Escape hides Frm_list and moves focus to GroupBox1, but only if the list is visible. All
    ''' other keys are ignored.
    ''' </summary>
    Private Sub Frm_Sales_Return_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If Frm_list.Visible = True Then
                Frm_list.Visible = False
                GroupBox1.Focus()
            Else
            End If
        Else
        End If
    End Sub

    Private Sub Frm_Sales_Return_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When Show_Status is non-empty, Adding keeps whatever value it already had.
        If Show_Status = "" Then
            Adding = True
        End If
        Call Grid_Setting()
        Call grid2_setting()
        ' Mode 1 enables only Save and Cancel, for entering a new voucher.
        Call button_setting(1)
        GroupBox3.Location = New Point(0, 43)
        Frm_list.Location = New Point(201, 110)
        Call OpenConnection()
        ' The customer list holds account numbers only, limited to accounts whose Under value is
        ' one of the listed codes.
        SQL = "Select * From Account_Creation where Under in ('12','13','14','11','27','28')"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' The blank first entry is what Clear_All's cmb_customer.Text = "" selects.
        cmb_customer.Items.Add("")
        Do While Reader.Read = True
            cmb_customer.Items.Add(Reader.Item("Account_No") & "")
        Loop
        Call OpenConnection()
        SQL = "Select * from Voucher_Creation where Voucher_Type = 'Sales'"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Do While Reader.Read = True
            cmb_Voucher.Items.Add(Reader.Item("Voucher_Name") & "")
        Loop
        ' These five group boxes are stacked at the same point.
        GroupBox6.Location = New Point(209, 134)
        GroupBox5.Location = New Point(209, 134)
        GroupBox7.Location = New Point(209, 134)
        GroupBox8.Location = New Point(209, 134)
        GroupBox9.Location = New Point(209, 134)
        ' This overrides the GroupBox3 position set earlier in Load. Grid3 is placed on the same
        ' spot.
        GroupBox3.Location = New Point(3, 46)
        Grid3.Location = New Point(3, 46)
        Call Grid3_Setting()
        dtp_Date.Value = Get_Todays_date()
        dtp_expiration_date.Value = Get_Todays_date()
        ' If a barcode setting exists, the voucher number box gets the barcode font and colours
        ' and the label is shown. Otherwise the label is hidden.
        If OPEN_BARVALUE() <> "" Then
            Symbology = BFONT
            SETBarcode(Symbology, txt_voucher_no, BARLABEL, Me)
            BARLABEL.ForeColor = BarFOR
            BARLABEL.BackColor = BarBac '--- बारका'र पछाडिको रंगहरूको लागि
            BARLABEL.Visible = True
            Isshow = True
        Else
            BARLABEL.Visible = False
            Isshow = False
        End If
        ' Get_Max_Voucher_No is called twice because IIf evaluates both branches. A result of 57
        ' becomes 100, while 250 stays 250.
        txt_voucher_no.Text = IIf(Get_Max_Voucher_No() < 100, 100, Get_Max_Voucher_No)
        Call OpenConnection()
        SQL = "Select * from Store_Creation"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Do While Reader.Read = True
            cmb_store.Items.Add(Reader.Item("Store_Name") & "")
        Loop
        ' Truncation keeps the suggested number within the new MaxLength. A 12-character number
        ' would be cut to 10 under CODE11.
        If Symbology = "CODE11" Then
            txt_voucher_no.Text = VB.Left(txt_voucher_no.Text, 10)
            txt_voucher_no.MaxLength = 10
        Else
            txt_voucher_no.Text = VB.Left(txt_voucher_no.Text, 15)
            txt_voucher_no.MaxLength = 15
        End If
        Call OpenConnection()
        SQL = "select currency_symbol from Currency_Creation"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' The blank first entry lets the currency be left empty.
        cmb_currency.Items.Add("")
        Do While Reader.Read
            cmb_currency.Items.Add(Reader.Item("Currency_symbol") & "")
        Loop
        cmb_currency.Text = Get_Currency()
        Conv_Rate = 1
    End Sub

    ''' <summary>
    ''' Grid1 has a header row plus one data row. The Unit column has width 0, so it is hidden.
    ''' </summary>
    Private Sub Grid_Setting()
        With Grid1
            .Rows = 2
            .Cols = 7
            .TextMatrix(0, 0) = "S.No."
            .ColWidth(0) = 600
            .TextMatrix(0, 1) = "Item Code"
            .ColWidth(1) = 3000
            .TextMatrix(0, 2) = "Item Name"
            .ColWidth(2) = 4000
            .TextMatrix(0, 3) = "Qty."
            .ColWidth(3) = 1600
            .TextMatrix(0, 4) = "Unit"
            .ColWidth(4) = 0
            .TextMatrix(0, 5) = "Rate"
            .ColWidth(5) = 1500
            .TextMatrix(0, 6) = "Amount"
            .ColWidth(6) = 2500
        End With
    End Sub

    Private Sub Cmd_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_exit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Columns 0 (S.No.) and 6 (By_Per) have width 0, so they hold data without being shown.
    ''' </summary>
    Private Sub grid2_setting()
        With Grid2
            .Rows = 2
            .Cols = 7
            .TextMatrix(0, 0) = "S.No."
            .ColWidth(0) = 0
            .TextMatrix(0, 1) = "Bill Sundry"
            .ColWidth(1) = 1800
            .TextMatrix(0, 2) = "@ "
            .ColWidth(2) = 1000
            .TextMatrix(0, 3) = "Tax Class"
            .ColWidth(3) = 900
            .TextMatrix(0, 4) = "Nature"
            .ColWidth(4) = 900
            .TextMatrix(0, 5) = "Amount"
            .ColWidth(5) = 1700
            .TextMatrix(0, 6) = "By_Per"
            .ColWidth(6) = 0
        End With
    End Sub

    ''' <summary>
    ''' Mode 2 enables everything except Save. Mode 3 enables Add and Update. Mode 4 enables Save,
    ''' Cancel and Delete. Mode 5 enables Add, Cancel and Update. Any other number leaves the
    ''' buttons unchanged.
    ''' </summary>
    Sub button_setting(ByVal button_n0 As Integer)
        On Error GoTo Button_Error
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
' Shows the error text with the error number as the title instead of raising it.
Button_Error:
        '---- End the routine if an error occurs
        MsgBox(Err.Description, , Err.Number)
    End Sub

    ''' <summary>
    ''' These KeyDown handlers all pass the key to the shared sendKeyss routine.
    ''' </summary>
    Private Sub txt_customer_name_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_customer_name.KeyDown
        Call sendKeyss(e)
    End Sub


    Private Sub cmb_customer_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_customer.KeyDown
        Call sendKeyss(e)
    End Sub

    ''' <summary>
    ''' The account number is passed as an ODBC parameter. If no row matches, for example when the
    ''' blank entry is chosen, the name and address are cleared.
    ''' </summary>
    Private Sub cmb_customer_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_customer.SelectedIndexChanged
        Call OpenConnection()
        SQL = "Select * From Account_Creation where Account_No = ?"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Cmd.Parameters.AddWithValue("@Account_No", Trim(cmb_customer.Text))
        Reader = Cmd.ExecuteReader
        If Reader.Read = True Then
            txt_customer_name.Text = Reader.Item("Account_Name") & ""
            txt_Address.Text = Reader.Item("Billing_Address") & ""
        Else
            txt_customer_name.Text = ""
            txt_Address.Text = ""
        End If
    End Sub

    Private Sub txt_Address_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Address.KeyDown
        Call sendKeyss(e)
    End Sub

    ''' <summary>
    ''' The clipboard is emptied each time the voucher number box gains focus.
    ''' </summary>
    Private Sub txt_voucher_no_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_voucher_no.GotFocus
        Clipboard.Clear()
    End Sub

    Private Sub txt_voucher_no_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_voucher_no.KeyDown
        Call sendKeyss(e)
    End Sub

    Private Sub dtp_Date_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtp_Date.KeyDown
        Call sendKeyss(e)
    End Sub

    Private Sub dtp_expiration_date_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtp_expiration_date.KeyDown
        Call sendKeyss(e)
    End Sub

    ''' <summary>
    ''' Resets the form for a new voucher: mode 1 buttons, cleared fields, and an enabled GroupBox1.
    ''' </summary>
    Private Sub Cmd_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Add.Click
        lbl_serial.Text = ""
        Adding = True
        Call button_setting(1)
        Call Clear_All()
        GroupBox1.Enabled = True
        If OPEN_BARVALUE() <> "" Then
            Symbology = BFONT
            SETBarcode(Symbology, txt_voucher_no, BARLABEL, Me)
            BARLABEL.ForeColor = BarFOR
            BARLABEL.BackColor = BarBac '--- बारका'र पछाडिको रंगहरूको लागि
            BARLABEL.Visible = True
            Isshow = True
        Else
            ' Unlike Load, Symbology is cleared here, so a font left over from an earlier setting
            ' cannot keep the 10-character limit.
            Symbology = ""
            Isshow = False
            BARLABEL.Visible = False
        End If
        ' Same numbering rule as in Load: at least 100, otherwise the value from
        ' Get_Max_Voucher_No.
        txt_voucher_no.Text = IIf(Get_Max_Voucher_No() < 100, 100, Get_Max_Voucher_No)
        If Symbology = "CODE11" Then
            txt_voucher_no.Text = VB.Left(txt_voucher_no.Text, 10)
            txt_voucher_no.MaxLength = 10
        Else
            txt_voucher_no.Text = VB.Left(txt_voucher_no.Text, 15)
            txt_voucher_no.MaxLength = 15
        End If
        ' Focus goes to the customer so entry starts there.
        cmb_customer.Focus()
    End Sub
End Class
