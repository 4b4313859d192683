' Records a stock transfer of items from one store (cmb_customer) to another (Trans_To), with item
' lines in Grid1 and bill sundries in Grid2. Load fills the store, voucher and currency lists and
' proposes a voucher number, and Add resets the form the same way for a new entry. Save validates
' header fields and grid rows, rejects a voucher number already held by another record, checks
' source stock, then either writes under a new serial or deletes and rewrites the current serial
' through SAVE_Details. The Adding flag chooses between those two write paths, and button_setting
' keeps the buttons in step. Every query reuses the shared SQL, Cmd, Reader and Conn fields.
Imports System
Imports System.Data
Imports System.Data.Odbc
Imports System.Media

Partial Public Class Frm_Stock_Transfer
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label32 As System.Windows.Forms.Label
    ''' <summary>
    ''' Destination store; it gets the same store list as cmb_customer, and Save refuses a transfer
    ''' whose source and destination text are equal.
    ''' </summary>
    Friend WithEvents Trans_To As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Shows the voucher number as a barcode, but only when OPEN_BARVALUE returns a non-empty
    ''' setting on Load or Add.
    ''' </summary>
    Friend WithEvents BARLABEL As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents CMD_READ As System.Windows.Forms.Button
    Friend WithEvents txt_barread As System.Windows.Forms.TextBox
    Friend WithEvents cmb_currency As System.Windows.Forms.ComboBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button

    ''' <summary>
    ''' Runs every time the form is activated, so the sale-type list is rebuilt from Tax_Type each
    ''' time, leaving out 'Purchase'. The current text is saved before Items.Clear and restored
    ''' afterwards, so the user's choice survives the refill.
    ''' </summary>
    Private Sub Frm_Stock_Transfer_Activated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Activated
        OpenConnection()
        SQL = "Select * from Tax_Type where Tax_Type <> 'Purchase'"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Dim Sale_Type_Text As String = cmb_Sale_Type.Text
        cmb_Sale_Type.Items.Clear()
        While Reader.Read
            cmb_Sale_Type.Items.Add(Reader("Tax_name") & "")
        End While
        cmb_Sale_Type.Text = Sale_Type_Text
    End Sub

    ''' <summary>
    ''' Escape closes the Frm_list popup if it is showing and moves focus back to GroupBox1; any
    ''' other key, or Escape with the popup hidden, does nothing here.
    ''' </summary>
    Private Sub Frm_Stock_Transfer_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If Frm_list.Visible = True Then
                Frm_list.Visible = False
                GroupBox1.Focus()
            Else
            End If
        Else
        End If
    End Sub

    Private Sub Frm_Stock_Transfer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Starts in adding mode, so the first Save takes the insert path with a fresh serial.
        Adding = True
        dtp_Date.Value = Get_Todays_date()
        dtp_expiration_date.Value = Get_Todays_date()
        Grid_Setting()
        grid2_setting()
        button_setting(1)
        GroupBox3.Location = New Point(0, 43)
        Frm_list.Location = New Point(201, 110)

        ' Both store combos are filled from the same query, so any store can be picked as either
        ' source or destination.
        OpenConnection()
        SQL = "Select * from Store_Creation"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        While Reader.Read
            cmb_customer.Items.Add(Reader("Store_name") & "")
            Trans_To.Items.Add(Reader("Store_name") & "")
        End While

        OpenConnection()
        SQL = "Select * from Voucher_Creation where Voucher_Type = 'Sales'"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        While Reader.Read
            cmb_Voucher.Items.Add(Reader("Voucher_Name") & "")
        End While

        ' With a barcode setting, the voucher number is rendered in BARLABEL using the configured
        ' symbology and colours; without one, Isshow is False and the label is hidden.
        If OPEN_BARVALUE() <> "" Then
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

        ' Proposed voucher numbers never go below 100: a maximum of 37 gives 100, and 250 stays
        ' 250.
        txt_voucher_no.Text = IIf(Get_Max_Voucher_no() < 100, 100, Get_Max_Voucher_no())

        GroupBox6.Location = New Point(209, 134)
        GroupBox5.Location = New Point(209, 134)
        GroupBox7.Location = New Point(209, 134)
        GroupBox8.Location = New Point(209, 134)
        GroupBox9.Location = New Point(209, 134)

        ' This later position overrides the (0, 43) set at the start of Load.
        GroupBox3.Location = New Point(3, 46)
        Grid3.Location = New Point(3, 46)
        Grid3_Setting()
        ' CODE11 barcodes cap the voucher number at 10 characters and others at 15; Left
        ' truncates, so "123456789012" becomes "1234567890" under CODE11.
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
        ' The blank first entry lets the currency be left unset, which Save then rejects.
        cmb_currency.Items.Add("")
        While Reader.Read
            cmb_currency.Items.Add(Reader("Currency_symbol") & "")
        End While

        cmb_currency.Text = Get_Currency()
        ' Starts at 1 and is recomputed from the selected currency when Save passes validation.
        Conv_Rate = 1
    End Sub

    ''' <summary>
    ''' Row 0 holds headers and one blank row is left for entry; Save treats the last row as that
    ''' blank row. The Unit column has width 0, so it is hidden but still present, and Save reads
    ''' column 1 (code), 3 (qty), 5 (rate) and 6 (amount).
    ''' </summary>
    Private Sub Grid_Setting()
        With Grid1
            .Rows = 2 : .Cols = 7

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
    ''' S.No. and By_Per have width 0, so they are hidden but kept; Save checks only column 1 (Bill
    ''' Sundry) of each filled row.
    ''' </summary>
    Private Sub grid2_setting()
        With Grid2
            .Rows = 2 : .Cols = 7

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
    ''' States: 1 new entry, 2 after a save, 3 idle, 4 editing, 5 like idle but with Cancel enabled.
    ''' Any error is shown with its number as the message box title.
    ''' </summary>
    Public Sub button_setting(ByVal button_n0 As Integer)
        On Error GoTo err_button_setting
        Select Case button_n0
            Case 1 'add
                Cmd_Add.Enabled = False
                Cmd_Save.Enabled = True
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = False
                Cmd_delete.Enabled = False
            Case 2 'save
                Cmd_Add.Enabled = True
                Cmd_Save.Enabled = False
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = True
                Cmd_delete.Enabled = True
            Case 3 'default
                Cmd_Add.Enabled = True
                Cmd_Save.Enabled = False
                Cmd_Cancel.Enabled = False
                Cmd_update.Enabled = True
                Cmd_delete.Enabled = False
            Case 4 'update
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
err_button_setting:
        MsgBox(Err.Description, , Err.Number)
    End Sub

    Private Sub txt_customer_name_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_customer_name.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub cmb_customer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_customer.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_Address_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_Address.KeyDown
        sendKeyss(e)
    End Sub

    ''' <summary>
    ''' Each time the voucher number field gains focus the system clipboard is emptied, so a paste
    ''' there inserts nothing.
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
    ''' Clearing lbl_serial makes the duplicate check in Save compare against every stored record.
    ''' Unlike Load, Symbology is reset to "" when there is no barcode setting, so the 15-character
    ''' limit applies.
    ''' </summary>
    Private Sub Cmd_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Add.Click
        lbl_serial.Text = ""
        Adding = True
        button_setting(1)
        Clear_All()

        If OPEN_BARVALUE() <> "" Then
            Symbology = BFONT
            SETBarcode(Symbology, txt_voucher_no, BARLABEL, Me)
            BARLABEL.ForeColor = BarFOR
            BARLABEL.BackColor = BarBac
            BARLABEL.Visible = True
            Isshow = True
        Else
            Symbology = ""
            Isshow = False
            BARLABEL.Visible = False
        End If

        txt_voucher_no.Text = IIf(Get_Max_Voucher_no() < 100, 100, Get_Max_Voucher_no())

        GroupBox1.Enabled = True
        If Symbology = "CODE11" Then
            txt_voucher_no.Text = Microsoft.VisualBasic.Left(txt_voucher_no.Text, 10)
            txt_voucher_no.MaxLength = 10
        Else
            txt_voucher_no.Text = Microsoft.VisualBasic.Left(txt_voucher_no.Text, 15)
            txt_voucher_no.MaxLength = 15
        End If
        cmb_customer.Focus()

    End Sub

    ''' <summary>
    ''' Checks run in order and stop at the first failure with a message and focus on that control.
    ''' A failed financial-date check exits without a message here.
    ''' </summary>
    Private Sub Cmd_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click
        If Val(txt_voucher_no.Text) = 0 Then
            MsgBox("Please Enter Voucher No.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
            txt_voucher_no.Focus()
        ElseIf Len(txt_voucher_no.Text) < 3 Then
            MsgBox("Voucher No. should be minimum 3 characters.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
            txt_voucher_no.Focus()
        ElseIf Trim(cmb_customer.Text) = "" Then
            MsgBox("Please Select Store Name.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
            cmb_customer.Focus()
        ElseIf Trim(Trans_To.Text) = "" Then
            MsgBox("Please Select Store Name.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
            Trans_To.Focus()
        ElseIf cmb_customer.Text = Trans_To.Text Then
            MsgBox("Source and Destination are Same.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
            Trans_To.Focus()
        ElseIf Not (Check_Financial_Date(dtp_Date.Value.Date)) Then
            Exit Sub
        ElseIf cmb_currency.Text = "" Then
            MsgBox("Please Select Currency.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
            cmb_currency.Focus()
        ElseIf Get_Relation_Value(Get_Currency, cmb_currency.Text) = 0 Then
            MsgBox("Define currency conversion rate.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
            cmb_currency.Focus()
        ElseIf Grid1.Rows <= 2 Then
            MsgBox("Please enter Item's Detail.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
            Grid1.Focus()
        Else
            Dim I, J As Integer
            ' Rows 1 to Rows-2 skip the trailing blank entry row. Column 1 must be non-empty, and
            ' columns 3, 5 and 6 must be non-zero; Val of text such as "abc" is 0, so non-numeric
            ' entries are rejected as well.
            For I = 1 To (Grid1.Rows - 2)
                For J = 1 To (Grid1.Cols - 1)
                    Select Case J
                        Case 1 : If Grid1.get_TextMatrix(I, J) = "" Then
                                MsgBox("Please enter " & Grid1.get_TextMatrix(0, J), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
                                Grid1.Row = I
                                Grid1.Col = J
                                Grid1.Focus()
                                Exit Sub
                            End If
                        Case 3, 5, 6 : If Val(Grid1.get_TextMatrix(I, J)) = 0 Then
                                MsgBox("Please enter " & Grid1.get_TextMatrix(0, J), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
                                Grid1.Row = I
                                Grid1.Col = J
                                Grid1.Focus()
                                Exit Sub
                            End If
                    End Select
                Next
            Next

            Dim co As Integer
            Dim co1 As Integer
            For co = 1 To (Grid2.Rows - 2)
                For co1 = 1 To (Grid2.Cols - 1)
                    Select Case co1
                        Case 1 : If Grid2.get_TextMatrix(co, co1) = "" Then
                                MsgBox("Please enter " & Grid2.get_TextMatrix(0, co1), MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
                                Grid2.Row = co
                                Grid2.Col = co1
                                Grid2.Focus()
                                Exit Sub
                            End If

                    End Select
                Next
            Next

            ' The rate is taken from an empty source currency to the selected one and stored
            ' before any write.
            Conv_Rate = Get_Relation_Value("", cmb_currency.Text)

            OpenConnection()
            ' The record's own serial is excluded, so re-saving an edited voucher is not a clash.
            ' For a new entry lbl_serial is empty, Val gives 0, and every record is compared.
            SQL = "Select * From Stock_Transfer_Master Where Voucher_NO=" & QuoteHandler(Val(txt_voucher_no.Text)) & " and S_No <> " & Val(lbl_serial.Text) & ""
            Cmd = New OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            If Reader.Read Then
                MsgBox("Voucher No. already exist.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
                txt_voucher_no.Focus()
            Else
                For I = 1 To (Grid1.Rows - 2)
                    ' Stock is checked at the source store (cmb_customer), and any True aborts the
                    ' whole save before anything is written. The quantity is checked as
                    ' entered, without rounding.
                    If Check_item_Stock(Grid1.get_TextMatrix(I, 1), Val(Grid1.get_TextMatrix(I, 3)), cmb_customer.Text) = True Then
                        Exit Sub
                    End If
                Next

                ' Inserting requires right 1 and replacing requires right 3; both checks happen
                ' before anything is written or deleted.
                If Adding = True Then
                    If Not User_Rights(1) Then Exit Sub

                    Dim new_serial As Integer
                    ' The new serial is the highest S_no plus one; an empty table returns NULL,
                    ' read as 0, so the first serial is 1.
                    SQL = "Select Max(S_no) as var1 from Stock_Transfer_Master"
                    Cmd = New OdbcCommand(SQL, Conn)
                    Reader = Cmd.ExecuteReader
                    If Reader.Read Then
                        new_serial = IIf(Reader.IsDBNull(0), 0, Reader("var1"))
                    End If
                    new_serial = new_serial + 1
                    ' The serial is placed on the form before SAVE_Details runs, and the edit path
                    ' later uses it again.
                    lbl_serial.Text = new_serial
                    SAVE_Details()

                Else
                    If Not User_Rights(3) Then Exit Sub

                    ' Editing replaces the record: master and detail rows for this serial are
                    ' deleted, then SAVE_Details writes the current form contents again.
                    OpenConnection()
                    SQL = "delete from Stock_Transfer_Master where S_No = " & Val(lbl_serial.Text) & ""
                    Cmd = New OdbcCommand(SQL, Conn)
                    Cmd.ExecuteReader()

                    SQL = "Delete From Stock_Transfer_Details where S_No  = " & Val(lbl_serial.Text) & ""
                    Cmd = New OdbcCommand(SQL, Conn)
                    Cmd.ExecuteReader()

                    SAVE_Details()
                End If
                ' After a successful save the header is locked and buttons switch to the saved
                ' state until Add, Update or Cancel is used.
                button_setting(2)
                GroupBox1.Enabled = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Hides the list popup and the GroupBox3 panel, empties the form and returns to the idle
    ''' button state with the header locked.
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
        txt_customer_name.Text = ""
        cmb_customer.Text = ""
        txt_Address.Text = ""

        lbl_serial.Text = ""
        cmb_Sale_Type.Text = ""
        txt_voucher_no.Text = ""

        ' The picker's full range is restored before today's date is assigned, so the value cannot
        ' fall outside earlier bounds.
        dtp_Date.MaxDate = #12/31/9998#
        dtp_Date.MinDate = #1/1/1753#
        dtp_Date.Value = Today.Date
        dtp_expiration_date.Value = Today.Date
        txt_narration.Text = ""
        ' Setting Rows to 1 drops every data row, and setting it back to 2 leaves one fresh blank
        ' entry row under the headers.
        Grid1.Rows = 1 : Grid1.Rows = 2
        Grid2.Rows = 1 : Grid2.Rows = 2
        lbl_amount.Text = ""
        lbl_qty.Text = ""
        lbl_total.Text = ""

    End Sub


End Class
