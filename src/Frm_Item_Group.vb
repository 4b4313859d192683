' Keeps the Item_Creation table over ODBC, letting a user add, find, edit, delete and print items
' along with each item's group, unit, currency, prices and barcode. The form opens in add mode,
' and every activation refills the group, unit and currency lists. Edit fills Grid1 with all
' items, and picking a row runs Show_Records, which loads that item and clears Adding. Save checks
' the fields, refuses a duplicate code or name, and then inserts or updates according to Adding.
' Every query goes through the shared Conn, Cmd, Reader and SQL, so each step replaces the command
' and reader left by the one before it.
Imports System.Data.Odbc
Partial Public Class Frm_Item_Group
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses insert or update in Cmd_Save_Click. Cmd_Add_Click sets it True and Show_Records sets
    ''' it False; Cancel and Delete leave it unchanged.
    ''' </summary>
    Dim Adding As Boolean
    ''' <summary>
    ''' Barcode font name saved to BarFont. It comes from the loaded row, or from BFONT when adding
    ''' or when the row has none and OPEN_BARVALUE returns text.
    ''' </summary>
    Dim Symbology As String

    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmb_primary As System.Windows.Forms.ComboBox
    Friend WithEvents txt_comments As System.Windows.Forms.TextBox
    Friend WithEvents txt_item_name As System.Windows.Forms.TextBox
    Friend WithEvents txt_item_group As System.Windows.Forms.ComboBox
    Friend WithEvents txt_itemcode As System.Windows.Forms.TextBox
    Friend WithEvents txt_devprice As System.Windows.Forms.TextBox
    Friend WithEvents txt_mrp As System.Windows.Forms.TextBox
    Friend WithEvents txt_purprice As System.Windows.Forms.TextBox
    Friend WithEvents txt_sale As System.Windows.Forms.TextBox
    Friend WithEvents lbl_serial As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Column 1 holds the item name that Show_Records looks up, and column 6 holds S_no, which
    ''' Grid1_Setting hides with width 0.
    ''' </summary>
    Friend WithEvents Grid1 As AxMSFlexGridLib.AxMSFlexGrid
    Friend WithEvents Txt_Unit As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents bARCODE As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Loads the item on the grid's current row into the fields and puts the form into edit mode.
    ''' The lookup is by item name, not by the hidden S_no, and only the first matching row is read.
    ''' </summary>
    Private Sub Show_Records()
        On Error GoTo FINAL
        Dim StrSql As String = ""
        Dim Price As String = ""
        Dim MinorGroup As String = ""
        Dim MainGroup As String = ""
        OpenConnection()
        Cmd = New OdbcCommand("Select * from Item_Creation where Item_Name = ?", Conn)
        Cmd.Parameters.AddWithValue("Item_Name", Grid1.TextMatrix(Grid1.Row, 1))
        Reader = Cmd.ExecuteReader
        If Reader.Read = True Then
            txt_item_name.Text = Reader("Item_Name") & ""
            txt_itemcode.Text = Reader("Item_Code") & ""
            lbl_serial.Text = Reader("S_no") & ""

            cmb_primary.Text = Reader("Nature") & ""
            Txt_Unit.Text = Reader("Unit") & ""
            ' A null price becomes "" and then 0 through Val, so it shows as 0 in Currformat.
            txt_sale.Text = Format(Val(Reader("Sale_Price") & ""), Currformat)
            txt_purprice.Text = Format(Val(Reader("Pur_Price") & ""), Currformat)
            txt_mrp.Text = Format(Val(Reader("MRP_Price") & ""), Currformat)
            txt_devprice.Text = Format(Val(Reader("Self_Price") & ""), Currformat)
            txt_comments.Text = Reader("Comments") & ""
            ComboBox1.Text = Reader("Currency") & ""
            Symbology = Reader("BarFont") & ""
            BARCODE_PROPERTIES(Symbology)
            TextBox2.Text = Reader("Barcode_Caption") & ""
            TextBox1.Text = Reader("Barcode_Value") & ""
            ' The barcode label is drawn from the value in TextBox1 with the row's symbology. Its
            ' colours are then rebuilt from the text kept in Startchar and stopchar.
            SETBarcode(Symbology, TextBox1, bARCODE, Me)
            bARCODE.ForeColor = sET_COLOR_VALUE(Reader("Startchar") & "")
            bARCODE.BackColor = sET_COLOR_VALUE(Reader("stopchar") & "")
            MinorGroup = Reader("Item_Group") & ""
            ' The main group is the one the stored group is under; a main group stored itself has
            ' no Under and leaves the group list blank.
            Cmd = New OdbcCommand("Select Under from Item_Group_Creation where Item_Group = ?", Conn)
            Cmd.Parameters.AddWithValue("Item_Group", MinorGroup)
            ' When the stored group has no row in Item_Group_Creation, ExecuteScalar gives
            ' Nothing, which becomes "", so the group is shown as a main group.
            MainGroup = Cmd.ExecuteScalar() & ""
            ' Example: an item stored under "Tea", where "Tea" is under "Beverages", shows
            ' "Beverages" in ComboBox2 and "Tea" in txt_item_group.
            ComboBox2.Text = IIf(MainGroup = "", MinorGroup, MainGroup)
            txt_item_group.Text = IIf(MainGroup = "", "", MinorGroup)

        End If
        ' When the row had no BarFont and barcode settings exist, the settings' font and colours
        ' take over, so the next Save stores them.
        If OPEN_BARVALUE() <> "" Then
            If Symbology = "" Then
                Symbology = BFONT
                bARCODE.ForeColor = BarFOR
                bARCODE.BackColor = BarBac
            End If
        End If
        GroupBox4.Visible = False
        GroupBox2.Enabled = True
        GroupBox1.Enabled = True
        ' State 4 enables Save and Delete. With Adding False, Save updates the row whose S_no is
        ' in lbl_serial.
        button_setting(4)
        Adding = False
        txt_item_name.Focus()
        Exit Sub
FINAL:
        ' The message shows the error text, with the error number as its title. The fields may
        ' already be partly filled from the row.
        MsgBox(Err.Description, MsgBoxStyle.Information, Err.Number)
        Exit Sub
    End Sub


    Private Sub Grid1_DblClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.DblClick
        Show_Records()
    End Sub

    Private Sub Grid1_KeyDownEvent(ByVal sender As System.Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent) Handles Grid1.KeyDownEvent
        ' Key code 13 is Enter.
        If e.keyCode = 13 Then
            Show_Records()
        End If
    End Sub

    Private Sub Txt_Unit_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txt_Unit.KeyDown
        sendKeyss(e)
    End Sub
    Private Sub Txt_Unit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Needs right 5. The first Company_Creation row supplies the header, the current grid contents
    ''' become the report detail through FillDataSetCBSE, and Frm_Reporter is shown modally.
    ''' </summary>
    Private Sub cmd_print1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_print1.Click
        If User_Rights(5) = False Then Exit Sub
        Dim CompanyName As String = ""
        Dim CompanyAddress As String = ""
        Dim CompanyID As String = ""
        Dim TaxId As String = ""
        Crpt_Form = Me.Name

        Dim dataSet As CRDataSet

        OpenConnection()
        SQL = "Select * from Company_Creation"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read = True Then
            CompanyName = Reader("Company_Name") & ""
            CompanyID = Reader("Company_id") & ""
            CompanyAddress = Reader("Street") & ""
            ' The address parts are joined with spaces, and Trim removes only the outer spaces, so
            ' an empty middle part leaves a double space.
            CompanyAddress = Trim(CompanyAddress & " " & Reader("Street2") & "" & " " & Reader("City") & "" & " " & Reader("Zip_Code") & "" & " " & Reader("State") & "" & " " & Reader("Country") & "")
        End If
        dataSet = New CRDataSet
        Dim ReportName As String = ""
        Dim Address As String = ""
        Dim Period As String = ""
        Dim FAddress As String = ""
        Dim Header As String = ""
        Dim fheader As String = ""
        Dim Status As String = ""
        FillDataSetCBSE(CompanyName, CompanyAddress, CompanyID, TaxId, ReportName, Address, Period, FAddress, Header, fheader, Status, Label1.Text, Grid1, dataSet)
        Frm_Reporter.MainTableBindingSource.DataSource = dataSet
        Frm_Reporter.DetailTableBindingSource.DataSource = dataSet
        Frm_Reporter.ShowDialog(Me)
    End Sub

    Private Sub TextBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        ' The clipboard is emptied each time the barcode value box gets focus, so a paste there
        ' inserts only what was copied after that.
        Clipboard.Clear()
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub Frm_Item_Group_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Places the list panel, sets up the grid's columns, and starts the form in add mode
        ' exactly as if Add had been clicked.
        GroupBox4.Location = New System.Drawing.Point(-1, 54)
        Call Grid1_Setting()
        Call Cmd_Add_Click(Cmd_Add, e)
    End Sub
    ''' <summary>
    ''' The main groups, units and currencies are listed again each time the form is activated, so
    ''' those made through the two "..." buttons show up; the choices already made are kept.
    ''' </summary>
    Private Sub Frm_Item_Group_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dim Main As String = ComboBox2.Text, Group As String = txt_item_group.Text
        Dim Unit As String = Txt_Unit.Text, Currency As String = ComboBox1.Text
        ' Only groups with an empty Under are main groups. txt_item_group is not refilled here, so
        ' its list stays as it was.
        Fill_Combo(ComboBox2, "Select Item_Group from Item_Group_Creation where Under=''")
        Fill_Combo(Txt_Unit, "Select Unit_name from Unit_Creation")
        Fill_Combo(ComboBox1, "Select Currency_Name from Currency_Creation")
        ComboBox2.Text = Main
        txt_item_group.Text = Group
        Txt_Unit.Text = Unit
        ComboBox1.Text = Currency
    End Sub
    ''' <summary>
    ''' Clears the combo's items and adds the first column of each returned row, with nulls added as
    ''' "". The combo's text is not restored here.
    ''' </summary>
    Private Sub Fill_Combo(ByVal Combo As System.Windows.Forms.ComboBox, ByVal StrSql As String)
        Call OpenConnection()
        Cmd = New OdbcCommand(StrSql, Conn)
        Reader = Cmd.ExecuteReader
        Combo.Items.Clear()
        Do While Reader.Read
            Combo.Items.Add(Reader(0) & "")
        Loop
    End Sub
    Private Sub Frm_Item_Group_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the list while it is shown, and the form otherwise.
        If e.KeyCode = Keys.Escape Then
            ' cmd_back_Click hides the list and re-enables the buttons.
            If GroupBox4.Visible = True Then cmd_back_Click(cmd_back, e) Else Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Sets the action buttons for a screen state: 1 add, 2 after save, 3 cancel, 4 editing a
    ''' loaded row, as in Frm_Item_Group_Creation.
    ''' </summary>
    Sub button_setting(ByVal button_n0 As Integer)
        ' Any other number leaves the buttons as they are.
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
        End Select
    End Sub
    ''' <summary>
    ''' Resets only the entry fields. Symbology, Adding and the barcode label's colours keep their
    ''' values; Cmd_Add_Click resets Symbology itself.
    ''' </summary>
    Private Sub Clear_all()
        txt_itemcode.Text = ""
        txt_item_name.Text = ""
        ComboBox2.Text = ""
        txt_item_group.Text = ""
        Txt_Unit.Text = ""
        txt_comments.Text = ""
        ComboBox1.Text = ""
        txt_sale.Text = ""
        txt_purprice.Text = ""
        txt_mrp.Text = ""
        txt_devprice.Text = ""
        TextBox1.Text = ""
        TextBox2.Text = ""
        lbl_serial.Text = ""
    End Sub
    Private Sub Cmd_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Add.Click
        Call Clear_all()
        ' A new item takes the barcode settings' symbology and colours, when there are any.
        Symbology = ""
        ' A non-empty result from OPEN_BARVALUE is the sign that barcode settings exist and that
        ' BFONT, BarFOR and BarBac apply.
        If OPEN_BARVALUE() <> "" Then
            BARCODE_PROPERTIES(BFONT)
            Symbology = BFONT
            bARCODE.ForeColor = BarFOR
            bARCODE.BackColor = BarBac
        End If
        Call button_setting(1)
        GroupBox1.Enabled = True
        Adding = True
        txt_itemcode.Focus()
    End Sub
    ''' <summary>
    ''' Checks the required fields, refuses a code or name used by another row, then inserts or
    ''' updates and locks the entry fields.
    ''' </summary>
    Private Sub Cmd_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click
        Dim ser As Integer
        On Error GoTo L0
        ' The fields are checked in order: code, name, main group, unit. Only the first failure is
        ' reported, and its field gets focus.
        If Trim(txt_itemcode.Text) = "" Then
            MsgBox("Item code is required.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
            txt_itemcode.Focus()
            Exit Sub
        ElseIf Trim(txt_item_name.Text) = "" Then
            MsgBox("Item name is required.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
            txt_item_name.Focus()
            Exit Sub
        ElseIf Trim(ComboBox2.Text) = "" Then
            MsgBox("Select Item Group.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
            ComboBox2.Focus()
            Exit Sub
        ElseIf Trim(Txt_Unit.Text) = "" Then
            MsgBox("Select Unit.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
            Txt_Unit.Focus()
            Exit Sub
        End If
        Call OpenConnection()
        ' The vouchers find an item by its code or by its name, so neither may repeat; the row
        ' being edited is left out by its S_no.
        Cmd = New OdbcCommand("Select * from Item_Creation where (Item_Code = ? or Item_Name = ?) and S_no <> ?", Conn)
        Cmd.Parameters.AddWithValue("Item_Code", Trim(txt_itemcode.Text))
        Cmd.Parameters.AddWithValue("Item_Name", Trim(txt_item_name.Text))
        ' When adding, lbl_serial is blank and Val gives 0, so the check runs against every row
        ' whose S_no is not 0.
        Cmd.Parameters.AddWithValue("S_no", Val(lbl_serial.Text))
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            MsgBox("Item code or name already exist.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
            txt_itemcode.Focus()
            Exit Sub
        End If

        If Adding = True Then
            If User_Rights(1) = False Then Exit Sub
            ' Get_Max_sno supplies the new serial, which is shown in lbl_serial and bound below as
            ' the first parameter.
            ser = Get_Max_sno("Item_Creation", "S_no")
            lbl_serial.Text = ser
            SQL = "Insert into Item_Creation (S_no,Item_Code,Item_Name,Item_Group,Unit,Currency,Sale_Price,Pur_Price,MRP_Price,Self_Price,Comments,Barcode_Value,Barcode_Caption,BarFont,Startchar,stopchar) values (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
        Else
            If User_Rights(3) = False Then Exit Sub
            ' S_no is set to its own value, so the update keeps the key while filling the same
            ' sixteen parameters as the insert.
            SQL = "Update Item_Creation Set S_no = ?,Item_Code = ?,Item_Name = ?,Item_Group = ?,Unit = ?,Currency = ?,Sale_Price = ?,Pur_Price = ?,MRP_Price = ?,Self_Price = ?,Comments = ?,Barcode_Value = ?,Barcode_Caption = ?,BarFont = ?,Startchar = ?,stopchar = ? where S_no = " & Val(lbl_serial.Text)
        End If
        Call OpenConnection()
        Cmd = New OdbcCommand(SQL, Conn)
        ' ODBC parameters are matched by position, not by name, so these calls must stay in the
        ' order of the "?" marks in both statements.
        Cmd.Parameters.AddWithValue("S_no", Val(lbl_serial.Text))
        Cmd.Parameters.AddWithValue("Item_Code", Trim(txt_itemcode.Text))
        Cmd.Parameters.AddWithValue("Item_Name", Trim(txt_item_name.Text))
        ' The group stored is the one under the main group, or the main group itself when none is chosen.
        Cmd.Parameters.AddWithValue("Item_Group", IIf(Trim(txt_item_group.Text) = "", Trim(ComboBox2.Text), Trim(txt_item_group.Text)))
        ' Unit and Currency are stored as typed, without the trimming applied to the code and
        ' name.
        Cmd.Parameters.AddWithValue("Unit", Txt_Unit.Text)
        Cmd.Parameters.AddWithValue("Currency", ComboBox1.Text)
        ' Val reads the leading number only: "12.50" gives 12.5, "1,200" gives 1 and "abc" gives
        ' 0.
        Cmd.Parameters.AddWithValue("Sale_Price", Val(txt_sale.Text))
        Cmd.Parameters.AddWithValue("Pur_Price", Val(txt_purprice.Text))
        Cmd.Parameters.AddWithValue("MRP_Price", Val(txt_mrp.Text))
        Cmd.Parameters.AddWithValue("Self_Price", Val(txt_devprice.Text))
        Cmd.Parameters.AddWithValue("Comments", txt_comments.Text)
        Cmd.Parameters.AddWithValue("Barcode_Value", Trim(TextBox1.Text))
        Cmd.Parameters.AddWithValue("Barcode_Caption", TextBox2.Text)
        Cmd.Parameters.AddWithValue("BarFont", Symbology)
        ' Show_Records reads the barcode colours back from Startchar and stopchar.
        Cmd.Parameters.AddWithValue("Startchar", GET_COLOR_VALUE(bARCODE.ForeColor))
        Cmd.Parameters.AddWithValue("stopchar", GET_COLOR_VALUE(bARCODE.BackColor))
        Cmd.ExecuteNonQuery()
        ' State 2 disables Save and enables Add, Edit and Delete. The fields stay locked until Add
        ' or a loaded row opens them again.
        Call button_setting(2)
        GroupBox1.Enabled = False
        Cmd_Add.Focus()
        Exit Sub
L0:
        ' Any database or conversion error ends the save here with a message. Nothing is rolled
        ' back, because each statement runs alone.
        MsgBox(Err.Description, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Err.Number)
    End Sub
    ''' <summary>
    ''' Clears the fields, allows only Add and Edit, and locks the entry fields. Adding is not
    ''' changed.
    ''' </summary>
    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        Call Clear_all()
        Call button_setting(3)
        GroupBox1.Enabled = False
    End Sub
    Private Sub Cmd_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_exit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Edit and List both fill the grid with every item; a double-click or Enter on a row loads it.
    ''' </summary>
    Private Sub Cmd_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_update.Click
        Dim st As Integer
        If User_Rights(2) = False Then Exit Sub
        Call OpenConnection()
        Cmd = New OdbcCommand("Select * from Item_Creation order by S_no", Conn)
        Reader = Cmd.ExecuteReader
        st = 1
        ' Setting Rows to 1 leaves only the header. Each record then adds one row, so three items
        ' give Rows = 4 with data in rows 1 to 3.
        Grid1.Rows = 1
        Do While Reader.Read()
            Grid1.Rows = Grid1.Rows + 1
            Grid1.TextMatrix(st, 0) = st
            Grid1.TextMatrix(st, 1) = Reader("Item_Name") & ""
            Grid1.TextMatrix(st, 2) = Reader("Item_Code") & ""
            Grid1.TextMatrix(st, 3) = Reader("Item_Group") & ""
            Grid1.TextMatrix(st, 4) = Reader("Unit") & ""
            Grid1.TextMatrix(st, 5) = Format(Val(Reader("Sale_Price") & ""), Currformat)
            Grid1.TextMatrix(st, 6) = Reader("S_no")
            st = st + 1
        Loop
        ' With no records, the list is not shown and the form stays as it was.
        If Grid1.Rows = 1 Then
            MsgBox("No Records Found.", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
            Cmd_Add.Focus()
            Exit Sub
        End If
        ' The fields are cleared before the list appears, and GroupBox2 is disabled so the action
        ' buttons wait until Show_Records or cmd_back re-enables them.
        Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs())
        GroupBox2.Enabled = False
        GroupBox4.Visible = True
        Grid1.Focus()
    End Sub
    Private Sub cmd_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_back.Click
        GroupBox4.Visible = False
        GroupBox2.Enabled = True
    End Sub
    ''' <summary>
    ''' Seven columns with headers in row 0. Rows = 2 leaves one blank data row until the first
    ''' listing.
    ''' </summary>
    Private Sub Grid1_Setting()
        With Grid1
            .Rows = 2
            .Cols = 7
            .TextMatrix(0, 0) = "S.No."
            .ColWidth(0) = 600
            .TextMatrix(0, 1) = "Item Name"
            .ColWidth(1) = 3200
            .TextMatrix(0, 2) = "Item Code"
            .ColWidth(2) = 1600
            .TextMatrix(0, 3) = "Item Group"
            .ColWidth(3) = 2400
            .TextMatrix(0, 4) = "Unit"
            .ColWidth(4) = 1200
            .TextMatrix(0, 5) = "Sale Price"
            .ColWidth(5) = 1400
            .TextMatrix(0, 6) = "Id"
            .ColWidth(6) = 0
        End With
    End Sub
    ''' <summary>
    ''' Needs right 4. It deletes the row whose S_no is in lbl_serial; when no row is loaded, Val of
    ''' the blank label gives 0.
    ''' </summary>
    Private Sub Cmd_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_delete.Click
        If User_Rights(4) = False Then Exit Sub
        If MsgBox("Are you want to delete ?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.Yes Then
            Call OpenConnection()
            Cmd = New OdbcCommand("Delete from Item_Creation where S_no = ?", Conn)
            Cmd.Parameters.AddWithValue("S_no", Val(lbl_serial.Text))
            Cmd.ExecuteNonQuery()
            ' After the delete, the form returns to the cancelled state with the fields cleared.
            Call Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs())
        End If
    End Sub
End Class
