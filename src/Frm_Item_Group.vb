Imports System.Data.Odbc
Partial Public Class Frm_Item_Group
    Inherits System.Windows.Forms.Form

    Dim Adding As Boolean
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
    Friend WithEvents Grid1 As AxMSFlexGridLib.AxMSFlexGrid
    Friend WithEvents Txt_Unit As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents bARCODE As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Loads the item named in column 1 of the grid's current row. Only the first matching row is
    ''' read; if none matches, the fields keep their old values but the form still switches to edit
    ''' mode.
    ''' </summary>
    Private Sub Show_Records()
        On Error GoTo FINAL
        Dim StrSql As String = ""
        Dim Price As String = ""
        Dim MinorGroup As String = ""
        OpenConnection()
        Cmd = New OdbcCommand("Select * from Item_Creation where Item_Name = ?", Conn)
        Cmd.Parameters.AddWithValue("Item_Name", Grid1.TextMatrix(Grid1.Row, 1))
        Reader = Cmd.ExecuteReader
        If Reader.Read = True Then
            ' Appending "" turns a DBNull column into an empty string, so null fields show blank
            ' instead of raising an error.
            txt_item_name.Text = Reader("Item_Name") & ""
            txt_itemcode.Text = Reader("Item_Code") & ""
            lbl_serial.Text = Reader("S_no") & ""

            cmb_primary.Text = Reader("Nature") & ""
            Txt_Unit.Text = Reader("Unit") & ""
            ' Val of an empty or non-numeric price gives 0, so a missing price shows as zero in
            ' Currformat.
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
            ' TextBox1 is passed in, so the barcode value must be loaded before this call.
            SETBarcode(Symbology, TextBox1, bARCODE, Me)
            ' The barcode colours come from the Startchar and stopchar columns.
            bARCODE.ForeColor = sET_COLOR_VALUE(Reader("Startchar") & "")
            bARCODE.BackColor = sET_COLOR_VALUE(Reader("stopchar") & "")
            MinorGroup = Reader("Item_Group") & ""
            ComboBox2.Text = Reader("currency") & ""
            txt_item_group.Text = MinorGroup

        End If
        ' An item with no stored symbology falls back to the default font and colours, but only
        ' when OPEN_BARVALUE returns something.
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
        button_setting(4)
        ' False marks this as an edit of an existing item rather than a new one.
        Adding = False
        txt_item_name.Focus()
        Exit Sub
FINAL:
        ' Any runtime error above lands here, and the error number is used as the message box
        ' title.
        MsgBox(Err.Description, MsgBoxStyle.Information, Err.Number)
        Exit Sub
    End Sub


    Private Sub Grid1_DblClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Show_Records()
    End Sub

    Private Sub Grid1_KeyDownEvent(ByVal sender As System.Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent)
        If e.keyCode = 13 Then
            Show_Records()
        End If
    End Sub

    Private Sub Txt_Unit_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub
    Private Sub Txt_Unit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub cmd_print1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Printing needs rights slot 5; without it the click does nothing.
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
            ' Trim only removes the outer spaces, so empty middle parts still leave doubled spaces
            ' inside the address.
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

    Private Sub TextBox1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Anything on the clipboard is lost whenever this box gets focus.
        Clipboard.Clear()
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub
End Class
