' Lets the user pick a barcode symbology, colours and caption/value visibility, previews the
' result on barcodelabel, and stores the choice as a single row in the barcode settings table.
' Load reads any saved row into the fields and controls; every edit re-enables BtnApply.
' BtnApply_Click validates, then replaces the table contents, and BtnOk reuses it, closing only
' when it succeeded. The shared SQL, Cmd and Reader variables are reused by each database step, so
' the reader must be closed before the next command runs.
Imports System.Data.Odbc
Public Class Frm_Barcodesetting
    ''' <summary>
    ''' Font name, start/stop characters and size are loaded and saved here but never edited on this
    ''' form, so Apply writes back whatever Load found or the defaults.
    ''' </summary>
    Private sTR_FONT_NAME As String
    Private START_CHAR As String
    Private STOP_CHAR As String
    Private FSIZE As Integer
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        ' Any change marks the settings as unsaved; BtnApply's Enabled state is what BtnOk later
        ' checks to decide whether to close.
        BtnApply.Enabled = True
        If CheckBox2.Checked Then
            bARVALUE.Visible = False
        Else
            bARVALUE.Visible = True
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        BtnApply.Enabled = True
        If CheckBox1.Checked Then
            cAPTION.Visible = False
        Else
            cAPTION.Visible = True
        End If
    End Sub

    Private Sub cODE39_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub CODABAR_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub CODE11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub BtnBgColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnBgColor.Click
        Dim colorDialog1 As New ColorDialog
        ' Cancelling leaves the colour and the unsaved flag untouched.
        If (colorDialog1.ShowDialog() = DialogResult.Cancel) Then Exit Sub
        Me.barcodelabel.BackColor = colorDialog1.Color
        BtnApply.Enabled = True
    End Sub

    Private Sub BtnForColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnForColor.Click
        Dim colorDialog1 As New ColorDialog
        If (colorDialog1.ShowDialog() = DialogResult.Cancel) Then Exit Sub
        Me.barcodelabel.ForeColor = colorDialog1.Color
        BtnApply.Enabled = True
    End Sub

    Private Sub Frm_Barcodesetting_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub Frm_Barcodesetting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Defaults are set before reading so that an empty table, which is what Apply leaves when
        ' barcodes are disabled, loads as disabled with start and stop "*" and size 12.
        CheckBoxEnablebarcode.Checked = False
        sTR_FONT_NAME = "IDAutomationXC39M"        '1  Code 3 of 9 Barcode Font IDAutomationXC39M
        START_CHAR = "*"
        STOP_CHAR = "*"
        FSIZE = 12
        OpenConnection()
        SQL = "SELECT * FROM Barcode_Setting"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader()
        ' With several rows the last one read wins, since each row overwrites the same controls
        ' and fields.
        Do While Reader.Read()
            barcodelabel.BackColor = sET_COLOR_VALUE(Reader.Item("BackColor") & "")
            barcodelabel.ForeColor = sET_COLOR_VALUE(Reader.Item("ForEColor") & "")
            sTR_FONT_NAME = Reader.Item("Fontname") & ""
            ' Assigning these checkboxes raises their CheckedChanged handlers whenever the value
            ' changes, which also enables BtnApply and toggles the preview parts and group boxes.
            CheckBox1.Checked = Reader.Item("HideCaption")
            CheckBox2.Checked = Reader.Item("HideValue")
            ComboBox2.Text = Reader.Item("Fontname") & ""
            CheckBoxEnablebarcode.Checked = Reader.Item("BarcodeSetting")
            START_CHAR = Reader.Item("sTARTChar") & ""
            STOP_CHAR = Reader.Item("StopChar") & ""
            FSIZE = Reader.Item("Size") & ""
        Loop
        Reader.Close()
    End Sub

    Private Sub BtnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub

    Private Sub BtnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnApply.Click
        ' The font choice is required only when barcodes are enabled; a disabled setting is saved
        ' as an empty table.
        If CheckBoxEnablebarcode.Checked = True Then
            If Trim(ComboBox2.Text) = "" Then
                MsgBox("Please select Barcode Fonts.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
                ComboBox2.Focus()
                Exit Sub
            End If
        End If
        ' Saving is refused while any of these forms is visible; BtnApply stays enabled, so BtnOk
        ' will not close either.
        If Frm_Item_Group.Visible Or Frm_Sales.Visible Or Frm_Purchase.Visible Or Frm_Sales_Register.Visible Or Frm_Sales_Return.Visible Or Frm_Purchase_Register.Visible Or Frm_Purchase_Return.Visible Or Frm_Production.Visible Or Frm_Stock_Transfer.Visible Or Frm_stock_in.Visible Then
            MsgBox("Please close all the forms having barcode feature before applying changes in barcode settings.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
            Exit Sub
        End If
        OpenConnection()
        ' Deleting everything first keeps at most one settings row, replaced on each Apply.
        SQL = "Delete * From BarCODE_Setting"
        Cmd = New OdbcCommand(SQL, Conn)
        Cmd.ExecuteNonQuery()
        If CheckBoxEnablebarcode.Checked = True Then
            ' The VALUES list has no column names, so its order must match the table's columns: id
            ' 1, font, hide caption, hide value, back colour, fore colour, start char, stop char,
            ' size, enabled. ODBC parameters are positional, so the AddWithValue calls below must
            ' stay in the same order as the "?" marks; their names are ignored.
            SQL = "iNSERT INTO BarCODE_sETTING VALUES(1,?," & Val(CheckBox1.Checked) & "," & Val(CheckBox2.Checked) & ",?,?,?,?," & Val(FSIZE) & "," & Val(CheckBoxEnablebarcode.Checked) & ")"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("@Fontname", ComboBox2.Text)
            Cmd.Parameters.AddWithValue("@BackColor", GET_COLOR_VALUE(barcodelabel.BackColor))
            Cmd.Parameters.AddWithValue("@ForeColor", GET_COLOR_VALUE(barcodelabel.ForeColor))
            Cmd.Parameters.AddWithValue("@StartChar", START_CHAR)
            Cmd.Parameters.AddWithValue("@StopChar", STOP_CHAR)
            Cmd.ExecuteNonQuery()
        End If
        ' Reached only after a successful save; this is the success signal BtnOk relies on.
        BtnApply.Enabled = False
    End Sub

    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        ' Runs the save even when BtnApply is disabled, rewriting the same row; if validation
        ' exits early BtnApply remains enabled and the form stays open.
        Call BtnApply_Click(BtnApply, e)
        If BtnApply.Enabled = True Then Exit Sub
        Me.Close()
    End Sub

    Private Sub CheckBoxEnablebarcode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxEnablebarcode.CheckedChanged
        BtnApply.Enabled = True
        ' The three group boxes hold the options that only matter when barcodes are enabled.
        If CheckBoxEnablebarcode.Checked Then
            GroupBox5.Enabled = True
            GroupBox3.Enabled = True
            GroupBox4.Enabled = True
        Else
            GroupBox5.Enabled = False
            GroupBox3.Enabled = False
            GroupBox4.Enabled = False
        End If
    End Sub

    Private Sub BCF93_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub FONTMSIPLASSEY_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub ComboBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox2.KeyDown
        Call sendKeyss(e)
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        BtnApply.Enabled = True
        ' The selected text picks which encoder turns bARVALUE.Text into the preview string; EAN8,
        ' EAN13, IND25, MAT25, UPCA and UPCE match a case but leave the label text as it was.
        Select Case ComboBox2.Text
            Case "CODE11" : Me.barcodelabel.Text = "[" & CalculateCheckDigit(Me.bARVALUE.Text) & "]"

            Case "CODABAR" : Me.barcodelabel.Text = IDAutomation_Uni_Codabar(Me.bARVALUE.Text, 2, "A", "B")

            Case "CODE39" : Me.barcodelabel.Text = IDAutomation_Uni_C39(Me.bARVALUE.Text, 2, False)

            Case "MSI" : Me.barcodelabel.Text = IDAutomation_Uni_MSI(Me.bARVALUE.Text, 0, True)

            Case "CODE93" : Me.barcodelabel.Text = Code93(Me.bARVALUE.Text)

            Case "CODE128" : Me.barcodelabel.Text = IDAutomation_Uni_UCC128(Me.bARVALUE.Text)

            Case "CODE128 Set A" : Me.barcodelabel.Text = IDAutomation_Uni_C128a(Me.bARVALUE.Text)

            Case "CODE128 Set B" : Me.barcodelabel.Text = IDAutomation_Uni_C128b(Me.bARVALUE.Text)

            Case "CODE128 Set C" : Me.barcodelabel.Text = IDAutomation_Uni_C128c(Me.bARVALUE.Text)

            Case "EAN8", "EAN13"

            Case "INTERLEAVED25" : Me.barcodelabel.Text = IDAutomation_Uni_I2of5(Me.bARVALUE.Text, 0, False)

            Case "IND25", "MAT25"

            Case "POSTNET" : Me.barcodelabel.Text = IDAutomation_Uni_Postnet(Me.bARVALUE.Text, True)

            Case "UPCA", "UPCE"

            Case "PLANET" : Me.barcodelabel.Text = IDAutomation_Uni_Planet(Me.bARVALUE.Text, True)

            Case "UCC128" : Me.barcodelabel.Text = IDAutomation_Uni_UCC128(Me.bARVALUE.Text)

            Case "LOGMARS" : Me.barcodelabel.Text = Code39Mod43(Me.bARVALUE.Text, 0)

            Case "ONECODE" : Me.barcodelabel.Text = IDAutomation_Uni_OneCode(Me.bARVALUE.Text)

        End Select
        ' The font is switched for every selection, including names with no encoder case, using
        ' the Barfont and Barfontsize helpers keyed by the same text.
        barcodelabel.Font = New Font(Barfont(Trim(ComboBox2.Text)), Barfontsize(ComboBox2.Text))
    End Sub

    Private Sub CheckBoxEnablebarcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxEnablebarcode.KeyDown
        Call sendKeyss(e)
    End Sub
End Class
