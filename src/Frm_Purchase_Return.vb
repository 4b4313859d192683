' Runs the purchase return entry form: it fills its combo boxes from ODBC queries, lays out three
' flex grids, and moves the toolbar buttons between add, edit and idle states. Every query goes
' through the shared Conn, Cmd, Reader and SQL fields, so a handler that runs a query while
' another reader is still in use must save and restore Reader. Load sets the default voucher
' number, barcode display and currency. Cmd_Add_Click repeats the voucher and barcode steps for a
' fresh entry.
Imports System.Data.Odbc
Partial Public Class Frm_Purchase_Return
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
    ''' Set True on load and on Add, so the form starts in new-entry mode.
    ''' </summary>
    Public Adding As Boolean
    Dim Isshow As Boolean
    Dim Symbology As String
    Dim Conv_Rate As String
    Dim Identifier As Integer
    ''' <summary>
    ''' Runs on every activation, so tax types added elsewhere show up when the user returns to this
    ''' form.
    ''' </summary>
    Private Sub Frm_Purchase_Return_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        OpenConnection()
        SQL = "Select * from Tax_Type where Tax_Type = 'Purchase'"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' The current choice is saved before the list is cleared and written back afterwards, so a
        ' refresh keeps what the user picked; the leading blank item lets the choice stay empty.
        Dim Sale_Type_Text As String = cmb_Sale_Type.Text
        cmb_Sale_Type.Items.Clear()
        cmb_Sale_Type.Items.Add("")
        While (Reader.Read = True)
            ' Appending "" turns a DBNull column into an empty string, so a null name cannot make
            ' the concatenation fail; the other loaders use the same pattern.
            cmb_Sale_Type.Items.Add(Reader("Tax_name") & "")
        End While
        cmb_Sale_Type.Text = Sale_Type_Text
    End Sub
    Private Sub Frm_Purchase_Return_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape only acts while Frm_list is open: it hides the list and gives focus back to
        ' GroupBox1; other keys pass through.
        If e.KeyCode = Keys.Escape Then
            If Frm_list.Visible = True Then
                Frm_list.Visible = False
                GroupBox1.Focus()
            Else
            End If
        Else

        End If
    End Sub
    Private Sub Frm_Purchase_Return_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        dtp_Date.Value = Get_Todays_date()
        dtp_expiration_date.Value = Get_Todays_date()

        Grid_Setting()
        grid2_setting()
        button_setting(1)
        GroupBox3.Location = New Point(0, 43)
        Frm_list.Location = New Point(201, 110)
        OpenConnection()
        ' Only accounts whose Under value is one of the listed group codes are offered as parties.
        SQL = "Select * From Account_Creation where Under in ('12','13','14','21','27','28')"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        While (Reader.Read = True)
            cmb_customer.Items.Add(Reader("Account_No") & "")
        End While
        OpenConnection()
        SQL = "Select * from Voucher_Creation where Voucher_Type = 'Purchase'"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        While (Reader.Read = True)
            cmb_Voucher.Items.Add(Reader("Voucher_Name") & "")
        End While
        ' These group boxes share one spot, so they stack over the same area of the form.
        GroupBox6.Location = New Point(209, 134)
        GroupBox5.Location = New Point(209, 134)
        GroupBox7.Location = New Point(209, 134)
        GroupBox8.Location = New Point(209, 134)
        GroupBox9.Location = New Point(209, 134)
        GroupBox3.Location = New Point(3, 46)
        Grid3.Location = New Point(3, 46)
        Grid3_Setting()
        Adding = True
        OpenConnection()
        SQL = "Select * from Store_Creation"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        While (Reader.Read = True)
            cmb_store.Items.Add(Reader("Store_Name") & "")
        End While
        ' The voucher number is never below 100. If the highest stored number is 57 the box shows
        ' 100; if it is 250 it shows 250.
        txt_voucher_no.Text = IIf(Get_Max_Voucher_No() < 100, 100, Get_Max_Voucher_No())
        ' A non-empty Show_Status means the form was opened to view an existing record, identified
        ' by lbl_serial.Text.
        If Show_Status <> "" Then
            Show_Record(lbl_serial.Text)
        End If

        ' When a barcode setting exists, the voucher number is drawn as a barcode in BARLABEL
        ' using the configured symbology and colours; otherwise the label is hidden.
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

        ' CODE11 limits the voucher number to 10 characters and every other symbology to 15. When
        ' barcodes are off here, Symbology is still unset, so the 15-character branch applies.
        If Symbology = "CODE11" Then
            txt_voucher_no.Text = Microsoft.VisualBasic.Left(txt_voucher_no.Text, 10)
            txt_voucher_no.MaxLength = 10
        Else
            txt_voucher_no.Text = Microsoft.VisualBasic.Left(txt_voucher_no.Text, 15)
            txt_voucher_no.MaxLength = 15
        End If
        OpenConnection()
        SQL = "select currency_symbol from Currency_Creation"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        cmb_currency.Items.Add("")
        While (Reader.Read = True)
            cmb_currency.Items.Add(Reader("Currency_symbol") & "")
        End While
        cmb_currency.Text = Get_Currency()
        ' The conversion rate starts at 1, stored as the string "1".
        Conv_Rate = 1
    End Sub


    ''' <summary>
    ''' Sets up seven columns on the item grid with a header row and one data row. Setting the Unit
    ''' column width to 0 hides it while it still holds data.
    ''' </summary>
    Private Sub Grid_Setting()
        With Grid1
            .Rows = 2
            .Cols = 7

            .set_TextMatrix(0, 0, "S.No.")
            .set_ColWidth(0, 600)

            .set_TextMatrix(0, 1, "Item Code")
            .set_ColWidth(1, 3000)

            .set_TextMatrix(0, 2, "Item Name")
            .set_ColWidth(2, 4000)

            .set_TextMatrix(0, 3, "Qty.")
            .set_ColWidth(3, 1600)

            .set_TextMatrix(0, 4, "Unit")
            .set_ColWidth(4, 0)

            .set_TextMatrix(0, 5, "Rate")
            .set_ColWidth(5, 1500)

            .set_TextMatrix(0, 6, "Amount")
            .set_ColWidth(6, 2500)
        End With
    End Sub
    Private Sub Cmd_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_exit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The bill sundry grid also hides two columns by giving them zero width: the serial number and
    ''' By_Per.
    ''' </summary>
    Private Sub grid2_setting()

        With Grid2
            .Rows = 2
            .Cols = 7
            .set_TextMatrix(0, 0, "S.No.")
            .set_ColWidth(0, 0)

            .set_TextMatrix(0, 1, "Bill Sundry")
            .set_ColWidth(1, 1800)
            .set_TextMatrix(0, 2, "@ ")
            .set_ColWidth(2, 1000)
            .set_TextMatrix(0, 3, "Tax Class")
            .set_ColWidth(3, 900)
            .set_TextMatrix(0, 4, "Nature")
            .set_ColWidth(4, 900)
            .set_TextMatrix(0, 5, "Amount")
            .set_ColWidth(5, 1700)
            .set_TextMatrix(0, 6, "By_Per")
            .set_ColWidth(6, 0)

        End With
    End Sub
    ''' <summary>
    ''' Modes 4 and 5 are used in addition to the three described below. Mode 4 allows save, cancel
    ''' and delete. Mode 5 allows add, cancel and update. An unknown number changes no buttons.
    ''' </summary>
    Public Sub button_setting(ByVal button_n0 As Integer)
        '1=add new, record
        '2=edit record
        '3=after edit or add new click this case true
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
        ' Any error while switching buttons is shown to the user, with the error number as the box
        ' title, rather than being thrown.
        MsgBox(Err.Description, , Err.Number)
    End Sub

    Private Sub txt_customer_name_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_customer_name.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub cmb_customer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_customer.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub cmb_customer_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_customer.SelectedIndexChanged
        ' Show_Record and the voucher loads set cmb_customer.Text while still reading their own
        ' record through Reader, so they get their reader back at the end.
        Dim Caller As Odbc.OdbcDataReader = Reader
        OpenConnection()
        ' The account number is passed as a parameter after trimming, so spaces typed around it
        ' still find the account.
        SQL = "Select * From Account_Creation where Account_No = ?"
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.Parameters.AddWithValue("@Account_No", Trim(cmb_customer.Text))
        Reader = Cmd.ExecuteReader
        ' If no account matches, the name and address boxes are cleared, so details from an
        ' earlier party are not left on screen.
        If Reader.Read = True Then
            txt_customer_name.Text = Reader("Account_Name") & ""
            txt_Address.Text = Reader("Billing_Address") & ""
        Else
            txt_customer_name.Text = ""
            txt_Address.Text = ""
        End If
        Reader = Caller
    End Sub


    Private Sub txt_Address_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Address.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_voucher_no_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_voucher_no.GotFocus
        ' Each time the voucher box gets focus the clipboard is emptied, so a paste into it brings
        ' in nothing copied before.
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
    ''' Clears the serial so the next save counts as a new record, and switches the buttons to mode
    ''' 1 before clearing the fields.
    ''' </summary>
    Private Sub Cmd_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Add.Click
        lbl_serial.Text = ""
        Adding = True
        button_setting(1)
        Clear_All()
        If OPEN_BARVALUE() <> "" Then
            Symbology = BFONT
            SETBarcode(Symbology, txt_voucher_no, BARLABEL, Me)
            BARLABEL.Visible = True
            BARLABEL.ForeColor = BarFOR
            BARLABEL.BackColor = BarBac
            Isshow = True
        Else
            ' Unlike Load, Symbology is reset to "" here, so a CODE11 setting from an earlier
            ' entry cannot keep the 10-character limit once barcodes are turned off.
            Symbology = ""
            Isshow = False
            BARLABEL.Visible = False
        End If

        ' Uses the same at-least-100 rule as Load, so a new entry gets the same default voucher
        ' number whether it starts from the form opening or from Add.
        txt_voucher_no.Text = IIf(Get_Max_Voucher_No() < 100, 100, Get_Max_Voucher_No())
        If Symbology = "CODE11" Then
            txt_voucher_no.Text = Microsoft.VisualBasic.Left(txt_voucher_no.Text, 10)
            txt_voucher_no.MaxLength = 10
        Else
            txt_voucher_no.Text = Microsoft.VisualBasic.Left(txt_voucher_no.Text, 15)
            txt_voucher_no.MaxLength = 15
        End If
        ' The header group is enabled and the cursor goes to the party combo, so entry starts with
        ' choosing the account.
        GroupBox1.Enabled = True
        cmb_customer.Focus()

    End Sub

End Class
