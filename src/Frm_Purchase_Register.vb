' Runs the purchase voucher entry screen. On load it fills the account, voucher, store and
' currency lists from the database, sets up the item and bill-sundry grids, and proposes a voucher
' number of at least 100. Each activation rebuilds the purchase tax-type list. Load and Cmd_Add
' both enter add mode (Adding = True with button state 1), apply the barcode settings and cap the
' voucher number's length. Every query shares the SQL, Cmd, Reader and Conn variables, so a
' handler that runs during another read must give Reader back, as the customer lookup does.
Partial Public Class Frm_Purchase_Register
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Grid3 As AxMSFlexGridLib.AxMSFlexGrid
    Friend WithEvents cmb_Sale_Type As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents cmb_store As System.Windows.Forms.ComboBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents BARLABEL As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents CMD_READ As System.Windows.Forms.Button
    Friend WithEvents txt_barread As System.Windows.Forms.TextBox
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents cmb_currency As System.Windows.Forms.ComboBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button

    ''' <summary>
    ''' True while a new voucher is being entered; both Load and Cmd_Add set it.
    ''' </summary>
    Public Adding As Boolean
    ''' <summary>
    ''' Cmd_Add resets this to False for every new voucher.
    ''' </summary>
    Dim Chk_status As Boolean

    ''' <summary>
    ''' Cmd_Add resets this to 0 for every new voucher.
    ''' </summary>
    Dim Get_Voucher_no As Integer

    ''' <summary>
    ''' Tracks whether the barcode label is in use, and is kept equal to BARLABEL.Visible.
    ''' </summary>
    Dim ISSHOW As Boolean
    ''' <summary>
    ''' Holds the barcode symbology taken from BFONT. "CODE11" limits the voucher number to 10
    ''' characters, and any other value limits it to 15.
    ''' </summary>
    Dim Symbology As String

    ''' <summary>
    ''' Load sets this to 1 once the default currency has been chosen.
    ''' </summary>
    Dim Conv_Rate As Double
    Dim Identifier As Integer

    ' Grid1 (items) and Grid2 (bill sundries) column numbers, their counts and the qty width.
    Const Col As Integer = 7, Col_No As Integer = 0, Col_Code_Name As Integer = 1, Col_Description As Integer = 2
    Const Col_Qty As Integer = 3, Col_Qty_Size As Integer = 1600, Col_UOM As Integer = 4, Col_price As Integer = 5, Col_Amount As Integer = 6
    Const Col2 As Integer = 7, Col2_No As Integer = 0, Col2_Sun As Integer = 1, Col2_Per As Integer = 2, Col2_sun_name As Integer = 3
    Const Col2_Nature As Integer = 4, Col2_Amt As Integer = 5, Col2_By_Per As Integer = 6

    ''' <summary>
    ''' Runs each time the form regains focus, so the tax list always shows the current database
    ''' rows. The typed text is saved before Items.Clear and written back afterwards, so the user's
    ''' choice survives the refresh.
    ''' </summary>
    Private Sub Frm_Purchase_Register_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        OpenConnection()

        SQL = "Select * from Tax_Type where Tax_Type = 'Purchase'"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader

        Dim Sale_Type_Text As String = cmb_Sale_Type.Text
        cmb_Sale_Type.Items.Clear()
        ' The leading blank entry allows the tax type to be left empty.
        cmb_Sale_Type.Items.Add("")
        While Reader.Read
            Dim Sale_Type As String = (Reader.Item("Tax_Type") & "")
            ' The list shows Tax_name. The filter column Tax_Type is only read, never displayed.
            cmb_Sale_Type.Items.Add(Reader.Item("Tax_name") & "")
        End While
        cmb_Sale_Type.Text = Sale_Type_Text
    End Sub

    ''' <summary>
    ''' Escape closes the Frm_list popup, if it is open, and returns focus to GroupBox1. Other keys
    ''' are ignored here.
    ''' </summary>
    Private Sub Frm_Purchase_Register_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If Frm_list.Visible = True Then
                Frm_list.Visible = False
                GroupBox1.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The grids and button state are set up before any data loads. The barcode setup must run
    ''' before the voucher number is proposed, because Symbology decides how far that number is
    ''' truncated.
    ''' </summary>
    Private Sub Frm_Purchase_Register_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dtp_Date.Value = Get_Todays_date()
        dtp_expiration_date.Value = Get_Todays_date()
        Adding = True
        Grid_Setting()
        grid2_setting()
        button_setting(1)
        GroupBox3.Location = New Point(0, 43)
        Frm_list.Location = New Point(201, 110)

        OpenConnection()

        ' Lists account numbers only for accounts under these six group codes. The name and
        ' address are fetched later, when a number is selected.
        SQL = "Select * From Account_Creation where Under in ('12','13','14','21','27','28')"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)

        Reader = Cmd.ExecuteReader
        While Reader.Read
            cmb_customer.Items.Add(Reader.Item("Account_No") & "")
        End While

        OpenConnection()

        SQL = "Select * from Voucher_Creation where Voucher_Type = 'Purchase'"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)

        Reader = Cmd.ExecuteReader
        While Reader.Read
            cmb_Voucher.Items.Add(Reader.Item("Voucher_Name") & "")
        End While

        OpenConnection()

        SQL = "Select * from Store_Creation"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)

        Reader = Cmd.ExecuteReader
        While Reader.Read
            cmb_store.Items.Add(Reader.Item("Store_Name") & "")
        End While


        ' A non-empty barcode value switches the barcode label on. If it is empty, Symbology keeps
        ' its default, so the 15-character limit below applies.
        If OPEN_BARVALUE() <> "" Then
            BARCODE_PROPERTIES(BFONT)
            Symbology = BFONT
            SETBarcode(Symbology, txt_voucher_no, BARLABEL, Me)
            BARLABEL.ForeColor = BarFOR
            BARLABEL.BackColor = BarBac
            BARLABEL.Visible = True
            ISSHOW = True
        Else
            ISSHOW = False
            BARLABEL.Visible = False
        End If

        ' Uses the highest existing voucher number, but never less than 100. For example, 57 gives
        ' 100 and 245 gives 245. IIf evaluates both branches, so Get_Max_Voucher_No is queried
        ' twice.
        txt_voucher_no.Text = IIf(Get_Max_Voucher_No() < 100, 100, Get_Max_Voucher_No())
        ' The five panels share one position and overlay each other, so only one of them should be
        ' visible at a time.
        GroupBox6.Location = New Point(209, 134)
        GroupBox5.Location = New Point(209, 134)
        GroupBox7.Location = New Point(209, 134)
        GroupBox8.Location = New Point(209, 134)
        GroupBox9.Location = New Point(209, 134)
        GroupBox3.Location = New Point(3, 46)
        Grid3.Location = New Point(3, 46)
        Grid3_Setting()


        ' Truncates the proposed number and then sets MaxLength to the same limit. Under CODE11,
        ' "1234567890123" becomes "1234567890".
        If Symbology = "CODE11" Then
            txt_voucher_no.Text = Microsoft.VisualBasic.Left(txt_voucher_no.Text, 10)
            txt_voucher_no.MaxLength = 10
        Else
            txt_voucher_no.Text = Microsoft.VisualBasic.Left(txt_voucher_no.Text, 15)
            txt_voucher_no.MaxLength = 15
        End If

        OpenConnection()

        SQL = "select currency_symbol from Currency_Creation"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' A blank first entry comes before the currency symbols. The default from Get_Currency is
        ' then selected.
        cmb_currency.Items.Add("")
        While Reader.Read
            cmb_currency.Items.Add(Reader.Item("Currency_symbol") & "")
        End While
        cmb_currency.Text = Get_Currency()
        Conv_Rate = 1
    End Sub

    ''' <summary>
    ''' Two rows give a fixed header plus one blank entry row. A width of 0 hides the Unit column
    ''' but keeps its cells readable.
    ''' </summary>
    Private Sub Grid_Setting()
        With Grid1
            .Rows = 2
            .Cols = Col
            .TextMatrix(0, Col_No) = "S.No."
            .ColWidth(Col_No) = 600
            .TextMatrix(0, Col_Code_Name) = "Item Code"
            .ColWidth(Col_Code_Name) = 3000
            .TextMatrix(0, Col_Description) = "Item Name"
            .ColWidth(Col_Description) = 4000
            .TextMatrix(0, Col_Qty) = "Qty."
            .ColWidth(Col_Qty) = Col_Qty_Size
            .TextMatrix(0, Col_UOM) = "Unit"
            .ColWidth(Col_UOM) = 0
            .TextMatrix(0, Col_price) = "Rate"
            .ColWidth(Col_price) = 1500
            .TextMatrix(0, Col_Amount) = "Amount"
            .ColWidth(Col_Amount) = 2500
        End With
    End Sub


    Private Sub Cmd_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_exit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The S.No. and By_Per columns have width 0. They stay hidden but remain available as data
    ''' cells.
    ''' </summary>
    Private Sub grid2_setting()
        With Grid2
            .Rows = 2
            .Cols = Col2
            .TextMatrix(0, Col2_No) = "S.No."
            .ColWidth(Col2_No) = 0
            .TextMatrix(0, Col2_Sun) = "Bill Sundry"
            .ColWidth(Col2_Sun) = 1800
            .TextMatrix(0, Col2_Per) = "@ "
            .ColWidth(Col2_Per) = 1000
            .TextMatrix(0, Col2_sun_name) = "Bill Sundry"
            .ColWidth(Col2_sun_name) = 900
            .TextMatrix(0, Col2_Nature) = "Nature"
            .ColWidth(Col2_Nature) = 900
            .TextMatrix(0, Col2_Amt) = "Amount"
            .ColWidth(Col2_Amt) = 1700
            .TextMatrix(0, Col2_By_Per) = "By_Per"
            .ColWidth(Col2_By_Per) = 0
        End With
    End Sub

    ''' <summary>
    ''' Switches the toolbar between five preset states. States 1 and 4 enable Save and disable Add
    ''' and Update, and only state 4 also allows Delete. States 2, 3 and 5 disable Save. Any other
    ''' number leaves the buttons unchanged. Errors appear in a message box titled with the error
    ''' number.
    ''' </summary>
    Sub button_setting(ByVal button_N0 As Integer)
        On Error GoTo Button_Err

        Select Case button_N0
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

Button_Err:
        MsgBox(Err.Description, , Err.Number)
    End Sub

    Private Sub txt_customer_name_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_customer_name.KeyDown
        ' Key handling for this field, like the other fields' KeyDown handlers, is passed to the
        ' shared sendKeyss routine.
        sendKeyss(e)
    End Sub

    Private Sub cmb_customer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_customer.KeyDown
        sendKeyss(e)
    End Sub

    ''' <summary>
    ''' Fills the name and address from the chosen account number, using a parameterised query on
    ''' the trimmed text. An unmatched number blanks both fields.
    ''' </summary>
    Private Sub cmb_customer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_customer.SelectedIndexChanged
        ' Show_Record and the voucher loads set cmb_customer.Text while still reading their own
        ' record through Reader, so they get their reader back at the end.
        Dim Caller As Odbc.OdbcDataReader = Reader
        OpenConnection()
        SQL = "Select * From Account_Creation where Account_No = ?"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Cmd.Parameters.AddWithValue("@Account_No", Trim(cmb_customer.Text))
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            txt_customer_name.Text = Reader.Item("Account_Name") & ""
            txt_Address.Text = Reader.Item("Billing_Address") & ""
        Else
            txt_customer_name.Text = ""
            txt_Address.Text = ""
        End If
        ' Restores the caller's reader, so a load loop that changed cmb_customer.Text can keep
        ' reading its own rows.
        Reader = Caller
    End Sub

    Private Sub txt_Address_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Address.KeyDown
        sendKeyss(e)
    End Sub

    ''' <summary>
    ''' Empties the system clipboard each time the voucher number box gains focus, discarding
    ''' anything the user had copied.
    ''' </summary>
    Private Sub txt_voucher_no_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_voucher_no.GotFocus
        Clipboard.Clear()
    End Sub

    Private Sub txt_voucher_no_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_voucher_no.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub dtp_Date_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtp_Date.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub dtp_expiration_date_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtp_expiration_date.KeyDown
        sendKeyss(e)
    End Sub

    ''' <summary>
    ''' Resets the form for a new voucher. It clears the fields, re-enables Button11 and GroupBox1,
    ''' and proposes the next voucher number.
    ''' </summary>
    Private Sub Cmd_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Add.Click
        lbl_serial.Text = ""
        Adding = True
        Call button_setting(1)
        Call Clear_All()
        If OPEN_BARVALUE() <> "" Then
            Symbology = BFONT
            SETBarcode(Symbology, txt_voucher_no, BARLABEL, Me)
            BARLABEL.ForeColor = BarFOR
            BARLABEL.BackColor = BarBac
            BARLABEL.Visible = True
            ISSHOW = True
        Else
            ' Without a barcode value, Symbology is reset to "" so that an earlier CODE11 setting
            ' cannot keep the 10-character limit.
            Symbology = ""
            ISSHOW = False
            BARLABEL.Visible = False
        End If
        Get_Voucher_no = 0
        Button11.Enabled = True
        Chk_status = False
        ' Uses the same rule as Load: the highest existing number, or 100 if that is lower.
        txt_voucher_no.Text = IIf(Get_Max_Voucher_No() < 100, 100, Get_Max_Voucher_No())
        GroupBox1.Enabled = True

        If Symbology = "CODE11" Then
            txt_voucher_no.Text = Microsoft.VisualBasic.Left(txt_voucher_no.Text, 10)
            txt_voucher_no.MaxLength = 10
        Else
            txt_voucher_no.Text = Microsoft.VisualBasic.Left(txt_voucher_no.Text, 15)
            txt_voucher_no.MaxLength = 15
        End If

        ' Entry starts at the customer account field.
        cmb_customer.Focus()
    End Sub

End Class
