' Builds a stock movement report. The user picks a date range, item codes and stores from two
' checked lists; Button1_Click queries Stock_Record, fills Grid1 with one row per record and a
' bold total row, then enlarges the form to show GroupBox2. Button3_Click passes that grid, the
' range copied into Label9 and Label8, and company details to FillDataSet, and shows Frm_Reporter.
' Every query reuses the shared SQL, Cmd, Reader and Conn after calling OpenConnection. Button3
' relies on Button1 having run first, and Load must set up the grid and default dates before
' either runs.
Imports System.Drawing.Printing
Imports System.Data.Odbc
Imports System.Drawing.Printing.PrinterSettings
Public Class Frm_Stock_Report

    Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

    End Sub
    ''' <summary>
    ''' Runs on every activation, including return from the print preview dialog. Both lists are
    ''' rebuilt each time, and items that were checked are checked again.
    ''' </summary>
    Private Sub Frm_Stock_Report_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' The checked entries are saved as text before the lists are cleared, because a checked
        ' state can only be restored by matching text; if a code appears twice, both copies are
        ' checked again.
        Dim Checked1 As New System.Collections.Generic.List(Of String)
        Dim Checked2 As New System.Collections.Generic.List(Of String)
        For Each Itm As Object In LISTBOX1.CheckedItems
            Checked1.Add(Itm.ToString)
        Next
        For Each Itm As Object In ListBox2.CheckedItems
            Checked2.Add(Itm.ToString)
        Next
        ' SQL, Cmd, Reader and Conn are shared fields, so this query overwrites whatever a
        ' previous handler left in them.
        Call OpenConnection()
        SQL = "Select * from Item_Creation"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        LISTBOX1.Items.Clear()
        While Reader.Read = True
            ' Concatenating with an empty string turns a DBNull column into "" so the item can be
            ' added and compared.
            LISTBOX1.Items.Add(Reader.Item("Item_Code") & "", Checked1.Contains(Reader.Item("Item_Code") & ""))
        End While

        ' Stores are loaded the same way, keyed by Store_Name rather than by code.
        OpenConnection()
        SQL = "Select * from Store_Creation"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ListBox2.Items.Clear()
        Do While Reader.Read = True
            ListBox2.Items.Add(Reader.Item("Store_Name") & "", Checked2.Contains(Reader.Item("Store_Name") & ""))
        Loop
    End Sub
    Private Sub Frm_Stock_Report_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
    Private Sub Frm_Stock_Report_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Moving GroupBox2 to the origin means it covers the form's top-left corner once it is
        ' made visible.
        Me.GroupBox2.Location = New Point(0, 0)


        Call Grid1_Setting()
        ' The form is first sized to GroupBox1 alone, so only the selection controls show until a
        ' report is run.
        Me.Height = GroupBox1.Height + 20
        Me.Width = GroupBox1.Width + 10
        Call Center_Me(Me)
        Call Grid1_Setting()
        OpenConnection()
        SQL = "select  * from Company_Creation"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' The first Company_Creation row supplies the default date range. With no row, the pickers
        ' keep their current values and a message is shown.
        If Reader.Read = True Then
            DTP1.Value = Reader.Item("Fine_Year")
            DTP2.Value = Reader.Item("Fine_to")
        Else
            MsgBox("Company Detail  Missing.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
        End If
        Call Get_Column_Width(Grid1, Me)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged

    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged

    End Sub

    Private Sub LISTBOX1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LISTBOX1.Click


    End Sub

	Private Sub LISTBOX1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles LISTBOX1.KeyDown
		sendKeyss(e)
	End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Any runtime error below jumps to ERR1, which only shows its description, so a partly
        ' filled grid can remain.
        On Error GoTo ERR1

        Dim total, Grand_total As Double
        If Check_Financial_DateONLY(DTP1.Value.Date) = False Then Exit Sub

        If Check_Financial_DateONLY(DTP2.Value.Date) = False Then Exit Sub

        ' DateDiff is negative only when To is earlier than From; a single-day range gives 0 and
        ' is accepted.
        If DateDiff(DateInterval.Day, DTP1.Value.Date, DTP2.Value.Date) < 0 Then


            MsgBox("Date To should not be before the Date From.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
            DTP1.Focus()
            Exit Sub
        End If
        ' Get_List_values returns "" when nothing is checked. Otherwise its result is placed
        ' directly inside the IN (...) lists of the query.
        If Get_List_values(LISTBOX1) = "" Then
            MsgBox("Please select atleast One Item Code.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            LISTBOX1.Focus()
            Exit Sub
        End If
        If Get_List_values(ListBox2) = "" Then
            MsgBox("Please select atleast One Store.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            ListBox2.Focus()
            Exit Sub
        End If

        ' These labels keep the range that was shown, and Button3_Click prints from them.
        Label9.Text = DTP1.Value.Date
        Label8.Text = DTP2.Value.Date
        Dim Materials As String = Get_List_values(LISTBOX1)
        Dim Stores As String = Get_List_values(ListBox2)
        OpenConnection()
        ' Dates are written as #MM/dd/yyyy# literals, with the slash escaped so the local date
        ' separator is not substituted. BETWEEN includes both end dates.
        SQL = "Select * from Stock_Record where Item_Code in (" & Materials & ") and Store_name  in (" & Stores & ") and Dated between #" & _
        Format(DTP1.Value.Date, "MM\/dd\/yyyy") & "# and #" & _
        Format(DTP2.Value.Date, "MM\/dd\/yyyy") & "#"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Dim i As Integer = 1
        ' Setting Rows to 1 drops all previous data rows; setting it to 2 leaves one empty row to
        ' fill.
        Grid1.Rows = 1
        Grid1.Rows = 2
        ' Each record fills row i and then adds a row, so the last row is always empty. With 3
        ' records, Rows goes 2→3→4→5 and row 4 is left for the total; with none, row 1 becomes the
        ' total.
        While Reader.Read
            Grid1.TextMatrix(i, 0) = i
            Grid1.TextMatrix(i, 1) = (Reader.Item("Store_Name") & "")
            Grid1.TextMatrix(i, 2) = Reader.Item("Dated")
            Grid1.TextMatrix(i, 3) = Reader.Item("Item_Code") & ""
            Grid1.TextMatrix(i, 4) = (Reader.Item("Item_Description") & "")
            ' Val turns a blank value into 0. The "#.00" format shows no leading zero, so 0.5
            ' displays as ".50" and 0 as ".00".
            Grid1.TextMatrix(i, 5) = Format(Val(Reader.Item("Qty") & ""), "#.00")
            Grid1.TextMatrix(i, 6) = Format(Val(Reader.Item("Rate") & ""), Currformat)
            Grid1.TextMatrix(i, 7) = Format(Val(Reader.Item("Amount") & ""), Currformat)
            ' STOCK IN is relabelled for display; every other transaction text is shown as stored.
            If (Reader.Item("Transaction") & "") = "STOCK IN" Then
                Grid1.TextMatrix(i, 8) = "Material IN"
            Else
                Grid1.TextMatrix(i, 8) = Reader.Item("Transaction") & ""
            End If
            i += 1
            Grid1.Rows = Grid1.Rows + 1

        End While
        ' The loop includes the empty last row, which adds 0 because Val("") is 0.
        For i = 1 To Grid1.Rows - 1
            total = total + Val(Grid1.TextMatrix(i, 5))
            Grand_total = Grand_total + Val(Grid1.TextMatrix(i, 7))
        Next
        Grid1.TextMatrix(Grid1.Rows - 1, 4) = "Grand Total"
        Grid1.TextMatrix(Grid1.Rows - 1, 5) = Format(total, "#.00")
        Grid1.TextMatrix(Grid1.Rows - 1, 7) = Format(Grand_total, Currformat)

        ' Styling starts at column 1, so the serial-number cell of the total row keeps its default
        ' look.
        For i = 1 To Grid1.Cols - 1
            Grid1.Row = Grid1.Rows - 1
            Grid1.Col = i
            Grid1.CellFontBold = True
            Grid1.CellForeColor = Color.Yellow
            Grid1.CellBackColor = Color.Blue
        Next
        ' The fixed size is what gives room to show GroupBox2 with the grid.
        Me.Size = New Size(962, 617)
        Call Center_Me(Me)
        GroupBox2.Visible = True
        Exit Sub
ERR1:    MsgBox(Err.Description)
    End Sub

    Private Sub cmd_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_exit.Click
        Me.Close()

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        ' Returns to the selection view by hiding the results and shrinking the form back to
        ' GroupBox1's size.
        GroupBox2.Visible = False
        Me.Height = GroupBox1.Height + 20
        Me.Width = GroupBox1.Width + 10
        GroupBox1.Visible = True
        Call Center_Me(Me)
    End Sub

    ''' <summary>
    ''' Sets up a nine-column grid with a header row and one empty data row. Columns 5 and 7 are the
    ''' ones Button1_Click totals.
    ''' </summary>
    Private Sub Grid1_Setting()
        With Grid1
            .Rows = 2
            .Cols = 9
            .TextMatrix(0, 0) = "S.No."
            .ColWidth(0) = 600

            .TextMatrix(0, 1) = "Store Name"
            .ColWidth(1) = 1800

            .TextMatrix(0, 2) = "Date"
            .ColWidth(2) = 1500

            .TextMatrix(0, 3) = "Item Code"
            .ColWidth(3) = 2500

            .TextMatrix(0, 4) = "Item Description"
            .ColWidth(4) = 2800

            .TextMatrix(0, 5) = "Qty"
            .ColWidth(5) = 1500

            .TextMatrix(0, 6) = "Rate"
            .ColWidth(6) = 1500

            ' The amount header includes the currency symbol returned by Get_Currencty_Symbol.
            .TextMatrix(0, 7) = "Amount " & Get_Currencty_Symbol()
            .ColWidth(7) = 1500

            .TextMatrix(0, 8) = "Transaction By"
            .ColWidth(8) = 2500
        End With
    End Sub

	Private Sub DTP1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DTP1.KeyDown
		sendKeyss(e)
	End Sub

    Private Sub DTP1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTP1.ValueChanged
        
    End Sub

	Private Sub DTP2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DTP2.KeyDown
		sendKeyss(e)
	End Sub

    Private Sub DTP2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTP2.ValueChanged
      
    End Sub

    ''' <summary>
    ''' Every item is set to match the check box, so one click checks all or unchecks all. The first
    ''' item is then selected so the list has a visible position.
    ''' </summary>
    Private Sub CheckBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox1.Click
        For i As Integer = 0 To LISTBOX1.Items.Count - 1
            LISTBOX1.SetItemChecked(i, CheckBox1.Checked)
        Next
        If LISTBOX1.Items.Count > 0 Then LISTBOX1.SelectedIndex = 0
    End Sub

	Private Sub CheckBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBox1.KeyDown
		sendKeyss(e)
	End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Printing stops here if User_Rights(5) is False.
        If User_Rights(5) = False Then Exit Sub
        Dim CompName, CompAdress, Compid, Rpt_Name As String
        CompName = "" : CompAdress = "" : Compid = "" : Rpt_Name = ""
        Crpt_Form = Me.Name


        ' The printed range and the rows both come from the grid as last filled by Show.

        OpenConnection()

        SQL = "Select * from Company_Creation"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            ' Missing company fields become "", and the address parts are joined with single
            ' spaces. Trim removes leading and trailing spaces only, so a blank middle field
            ' leaves a double space.
            CompName = Reader.Item("Company_Name") & ""
            Compid = Reader.Item("Company_id") & ""
            CompAdress = Reader.Item("Street") & ""
            CompAdress = CompAdress & " " & Reader.Item("Street2") & ""
            CompAdress = CompAdress & " " & Reader.Item("City") & "" & " " & Reader.Item("Zip_Code") & ""
            CompAdress = CompAdress & " " & Reader.Item("State") & ""
            CompAdress = Trim(CompAdress & " " & Reader.Item("Country") & "")
        End If
        ' The format strings and Rpt_Name are passed empty; FillDataSet fills Storeds from Grid1
        ' and the two date labels.
        Dim Storeds As New CRDataSet
        Dim Qty_Format As String = ""
        Dim Rate_format As String = ""
        Dim Amt_Format As String = ""
        Dim Debit_Format As String = ""
        Dim Credit_Format As String = ""
        Dim Balance_Format As String = ""
        FillDataSet(CompName, CompAdress, Compid, Rpt_Name, Qty_Format, Rate_format, Amt_Format, Debit_Format, Credit_Format, Balance_Format, Label9.Text, Label8.Text, Me.Grid1, Storeds)
        ' Both binding sources share the one dataset, and ShowDialog blocks until the report
        ' window closes.
        Frm_Reporter.MainTableBindingSource.DataSource = Storeds
        Frm_Reporter.DetailTableBindingSource.DataSource = Storeds
        Frm_Reporter.ShowDialog(Me)

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Hands the grid's current column widths to Set_Column_Width, with 1 as the first
        ' argument.
        Call Set_Column_Width(1, Grid1, Me)
    End Sub


    Private Sub ListBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox2.Click

    End Sub

	Private Sub ListBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListBox2.KeyDown
		sendKeyss(e)
	End Sub

    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged

    End Sub

    Private Sub CheckBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox2.Click
        Dim i As Integer
        ' Both branches pass the check box state, so the result is the same as in CheckBox1_Click:
        ' all stores match the box.
        If CheckBox2.Checked = True Then
            For i = 0 To ListBox2.Items.Count - 1
                ListBox2.SetItemChecked(i, CheckBox2.Checked)
            Next
        Else
            For i = 0 To ListBox2.Items.Count - 1
                ListBox2.SetItemChecked(i, CheckBox2.Checked)
            Next
        End If
        If ListBox2.Items.Count > 0 Then ListBox2.SelectedIndex = 0

    End Sub

	Private Sub CheckBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBox2.KeyDown
		sendKeyss(e)
	End Sub

    ''' <summary>
    ''' Reapplies the same headers and widths as Grid1_Setting but leaves the row and column counts
    ''' alone, so report rows already in the grid are kept.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        With Grid1
            .TextMatrix(0, 0) = "S.No."
            .ColWidth(0) = 600

            .TextMatrix(0, 1) = "Store Name"
            .ColWidth(1) = 1800

            .TextMatrix(0, 2) = "Date"
            .ColWidth(2) = 1500

            .TextMatrix(0, 3) = "Item Code"
            .ColWidth(3) = 2500

            .TextMatrix(0, 4) = "Item Description"
            .ColWidth(4) = 2800

            .TextMatrix(0, 5) = "Qty"
            .ColWidth(5) = 1500

            .TextMatrix(0, 6) = "Rate"
            .ColWidth(6) = 1500

            .TextMatrix(0, 7) = "Amount " & Get_Currencty_Symbol()
            .ColWidth(7) = 1500

            .TextMatrix(0, 8) = "Transaction By"
            .ColWidth(8) = 2500
        End With
    End Sub

    Private Sub LISTBOX1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LISTBOX1.SelectedIndexChanged

    End Sub

    Private Sub LISTBOX1_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LISTBOX1.SelectedValueChanged

    End Sub
End Class
