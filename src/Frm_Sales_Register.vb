' Drives a sales entry form that fills its lookup lists from database tables over ODBC, lays out
' its grids and opens a new voucher with a generated number. Every query reuses the shared SQL,
' Cmd, Reader and Conn objects, so each step overwrites the previous command and reader. Load runs
' first: it formats the grids, puts the buttons in entry mode, sets the voucher number and
' barcode, then fills the store and currency lists. Activated refills the sale type and customer
' lists each time the form gains focus. Cmd_Add_Click resets the form for another voucher along
' the same steps.
Imports System.Drawing.Printing

Partial Public Class Frm_Sales_Register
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
    Friend WithEvents CmB_cURRENCY As System.Windows.Forms.ComboBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button

    ''' <summary>
    ''' Set True when Load finds Show_Status empty or when Add is clicked.
    ''' </summary>
    Public Adding As Boolean
    Dim Isshow As Boolean
    Dim Conv_Rate As Double

    ''' <summary>
    ''' Copied from BFONT only when OPEN_BARVALUE returns text. When it stays empty, vouchers get
    ''' the 15-character limit instead of the CODE11 limit of 10.
    ''' </summary>
    Dim Symbology As String


    ''' <summary>
    ''' Reset to False on Add, like Get_Voucher_no (reset to 0) and Conv_Rate (reset to 1).
    ''' </summary>
    Dim Chk_status As Boolean
    Dim Filter As Integer
    Dim Get_Voucher_no As Integer

    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents Grid3 As AxMSFlexGridLib.AxMSFlexGrid

    ''' <summary>
    ''' Rebuilds both lists on every activation. The typed text is saved before Items.Clear and
    ''' written back after the refill, so the user's current choice survives the refresh.
    ''' </summary>
    Private Sub Frm_Sales_Register_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        OpenConnection()
        SQL = "Select * from Tax_Type where Tax_Type <> 'Purchase'"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Dim Sale_Type_Text As String = cmb_Sale_Type.Text
        cmb_Sale_Type.Items.Clear()
        ' A blank first item lets the user pick no sale type.
        cmb_Sale_Type.Items.Add("")
        While Reader.Read = True
            cmb_Sale_Type.Items.Add(Reader.Item("Tax_name") & "")
        End While
        cmb_Sale_Type.Text = Sale_Type_Text

        OpenConnection()
        ' Lists only account numbers whose under group is one of the codes given. Names are looked
        ' up later by cmb_customer_SelectedIndexChanged.
        SQL = "Select * From Account_Creation where under in ('27','28','11','14','12','14')"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' Name and address are saved as well, because clearing or re-setting the combo can raise
        ' SelectedIndexChanged. That handler overwrites or blanks both boxes, so they are restored
        ' afterwards.
        Dim Customer_Text As String = cmb_customer.Text
        Dim Customer_Name As String = txt_customer_name.Text
        Dim Customer_Address As String = txt_Address.Text
        cmb_customer.Items.Clear()
        cmb_customer.Items.Add("")
        While Reader.Read = True
            cmb_customer.Items.Add("" & Reader.Item("Account_no") & "")
        End While
        cmb_customer.Text = Customer_Text
        txt_customer_name.Text = Customer_Name
        txt_Address.Text = Customer_Address


    End Sub
  
    Private Sub Frm_Sales_Register_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If (e.KeyCode = Keys.Escape) Then

            ' Escape only matters while Frm_list is shown: it hides the list and returns focus to
            ' GroupBox1.
            If Frm_list.Visible Then
                Frm_list.Visible = False
                GroupBox1.Focus()
                Exit Sub
            End If

        End If
    End Sub

    Private Sub Frm_Sales_Register_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        ' Grids and button mode are set before any data is loaded, so the grid layout is in place
        ' before any record is shown.
        Grid_Setting()
        grid2_setting()

        button_setting(1)

        GroupBox3.Location = New Point(0, 43)
        Frm_list.Location = New Point(201, 110)
        ' These panels share one position, so they overlay each other at the same spot.
        GroupBox6.Location = New Point(209, 134)
        GroupBox5.Location = New Point(209, 134)
        GroupBox7.Location = New Point(209, 134)
        GroupBox8.Location = New Point(209, 134)
        GroupBox9.Location = New Point(209, 134)
        GroupBox3.Location = New Point(3, 46)

        Grid3.Location = New Point(3, 46)
        Grid3_Setting()

        dtp_Date.Value = Get_Todays_date
        dtp_expiration_date.Value = Get_Todays_date

        OpenConnection()
        SQL = "Select * from Store_Creation"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        While Reader.Read = True
            cmb_store.Items.Add("" & Reader.Item("Store_Name") & "")
        End While

        ' Floors the voucher number at 100: a maximum of 42 gives 100, while 250 stays 250.
        txt_voucher_no.Text = IIf(Get_Max_Voucher_No() < 100, 100, Get_Max_Voucher_No())

        ' With Show_Status set, the record keyed by lbl_serial.Text is shown. Otherwise the form
        ' starts in adding mode.
        If Show_Status <> "" Then Show_Record(lbl_serial.Text)
        If Show_Status = "" Then Adding = True

        If OPEN_BARVALUE() <> "" Then
            Symbology = BFONT
            SETBarcode(Symbology, txt_voucher_no, BARLABEL, Me)
            BARLABEL.ForeColor = BarFOR
            BARLABEL.BackColor = BarBac
            BARLABEL.Visible = True
            Isshow = True
        Else
            BARLABEL.Visible = False
            Isshow = False
        End If
        ' Truncation keeps the leftmost characters: under CODE11, "123456789012" becomes
        ' "1234567890".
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
        ' The blank entry allows no currency. Text is then set to Get_Currency(), and the
        ' conversion rate starts at 1.
        CmB_cURRENCY.Items.Add("")
        While Reader.Read = True
            CmB_cURRENCY.Items.Add("" & Reader.Item("Currency_symbol") & "")
        End While

        CmB_cURRENCY.Text = Get_Currency()
        Conv_Rate = 1


    End Sub

    ''' <summary>
    ''' Builds a header row and one data row across 7 columns. Widths are in twips, and the Unit
    ''' column has width 0, so it holds data but is not visible.
    ''' </summary>
    Private Sub Grid_Setting()
        'GROUP VARIABLE FORMATING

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
        Close()
    End Sub
    ''' <summary>
    ''' S.No. and By_Per have width 0, so they stay in the grid as hidden columns.
    ''' </summary>
    Private Sub grid2_setting()
        'GROUP VARIABLE FORMATING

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
    ''' Maps a mode number to enabled Add/Save/Cancel/Update/Delete buttons. Mode 1 allows only Save
    ''' and Cancel, 2 allows all but Save, 3 allows Add and Update, 4 allows Save, Cancel and
    ''' Delete, and 5 allows Add, Cancel and Update. Any other number leaves the buttons unchanged.
    ''' An error shows its description in a message box titled with the error number.
    ''' </summary>
    Sub button_setting(ByVal button_n0 As Int32)
        On Error GoTo ErrorHandler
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
ErrorHandler:
        MsgBox(Err.Description, , Err.Number)

    End Sub

    Private Sub txt_customer_name_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_customer_name.KeyDown
        ' Each entry control passes its key events to the shared sendKeyss routine.
        sendKeyss(e)
    End Sub

    Private Sub cmb_customer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_customer.KeyDown
        sendKeyss(e)
    End Sub

    ''' <summary>
    ''' Finds the chosen account by its trimmed number through a positional ODBC ? placeholder and
    ''' fills name and address from the first matching row. The blank item or an unknown number
    ''' finds no row, so both boxes are cleared.
    ''' </summary>
    Private Sub cmb_customer_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_customer.SelectedIndexChanged

        OpenConnection()
        SQL = "Select * From Account_Creation where Account_No = ?"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Cmd.Parameters.AddWithValue("Account_No", Trim(cmb_customer.Text))
        Reader = Cmd.ExecuteReader
        If Reader.Read = True Then
            txt_customer_name.Text = "" & Reader.Item("Account_Name") & ""
            txt_Address.Text = "" & Reader.Item("Billing_Address") & ""

        Else
            txt_customer_name.Text = ""
            txt_Address.Text = ""

        End If
    End Sub

    Private Sub txt_Address_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Address.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_voucher_no_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_voucher_no.GotFocus
        ' Empties the system clipboard each time the voucher box gains focus, so anything copied
        ' earlier cannot be pasted here.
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
    ''' Prepares a new voucher. It clears the serial, enters button mode 1, calls Clear_All, resets
    ''' the barcode, counters and voucher number, then enables entry and focuses the customer list.
    ''' </summary>
    Private Sub Cmd_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Add.Click
        lbl_serial.Text = ""
        Adding = True

        button_setting(1)

        Clear_All()

        If OPEN_BARVALUE() <> "" Then
            ' Unlike Load, Add calls BARCODE_PROPERTIES before reading BFONT into Symbology.
            BARCODE_PROPERTIES(BFONT)
            Symbology = BFONT
            SETBarcode(Symbology, txt_voucher_no, BARLABEL, Me)
            BARLABEL.ForeColor = BarFOR
            BARLABEL.BackColor = BarBac
            BARLABEL.Visible = True
            Isshow = True
        Else
            Isshow = False
            BARLABEL.Visible = False
        End If

        Chk_status = False

        Get_Voucher_no = 0
        ' Uses the same floor of 100 as Load, then applies the same CODE11 or 15-character limit.
        txt_voucher_no.Text = IIf(Get_Max_Voucher_No() < 100, 100, Get_Max_Voucher_No())
        If Symbology = "CODE11" Then
            txt_voucher_no.Text = Microsoft.VisualBasic.Left(txt_voucher_no.Text, 10)
            txt_voucher_no.MaxLength = 10
        Else
            txt_voucher_no.Text = Microsoft.VisualBasic.Left(txt_voucher_no.Text, 15)
            txt_voucher_no.MaxLength = 15
        End If

        Button11.Enabled = True
        GroupBox1.Enabled = True
        Conv_Rate = 1
        ' Add leaves the currency blank, whereas Load fills it from Get_Currency().
        CmB_cURRENCY.Text = ""
        cmb_customer.Focus()

    End Sub

End Class
