' Lists invoices for the parties a user picks over a date range, from either the sales or the
' purchase tables as chosen by Set_Report, and prints them. On load it offers the distinct party
' codes of the chosen master table and defaults the dates from Company_Creation. Checking codes
' refills the item list from those parties' invoice details. Button1 checks the choices, fills
' Grid1 with one row per invoice plus a highlighted grand total row, and swaps the selection panel
' for the result panel. Print copies the grid and company details into a dataset for Frm_Reporter,
' and Back restores the selection panel. All queries reuse the shared SQL, Cmd and Reader
' variables.
Imports System.Data.Odbc
Public Class Rpt_Purchase_Report
  ''' <summary>
  ''' The invoices the form reports, set by the menu item that opens it (Set_Report): the sale
  ''' report lists Sales_Master's customers, the purchase report Purchase_Master's vendors.
  ''' </summary>
  Dim Voucher_Table As String = "Purchase"
  ''' <summary>
  ''' Party also fills the selection prompt, the name column header and the empty-selection message.
  ''' </summary>
  Dim Party As String = "Vendor"
  ''' <summary>
  ''' The menu handler names the report before it shows the form; a form already open loads again
  ''' for it and goes back to its choices.
  ''' </summary>
  Public Sub Set_Report(ByVal Report As String)
    ' Any text other than "Sale Report" selects the purchase tables. For example, "Purchase
    ' Report" gives Purchase_Master and Purchase_Details, with the Vendor wording.
    Voucher_Table = IIf(Report = "Sale Report", "Sales", "Purchase")
    Party = IIf(Report = "Sale Report", "Customer", "Vendor")
    Me.Text = Report
    Label3.Text = Report
    Label6.Text = Report
    Label1.Text = "Select " & Party & " Account No."
    ' A form that has not been shown yet runs its Load event later with these values. An open form
    ' reloads its codes and header now.
    If Me.IsHandleCreated Then
      Rpt_Sale_Report_Load(Me, New System.EventArgs)
      ' A previous report may still be on screen, so the view is switched back to the selection
      ' panel.
      Cmd_Back_Click(Cmd_Back, New System.EventArgs)
    End If
  End Sub

  Private Sub Cmd_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
  Me.Close()
  End Sub
  Private Sub txt_customer_code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
   sendKeyss(e)
  End Sub
  Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    
  End Sub
  Private Sub txt_item_code_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
     sendKeyss(e)
  End Sub
  Private Sub txt_item_code_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
   
  End Sub
  Private Sub Date_From_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Date_From.KeyDown
    sendKeyss(e)
  End Sub
  Private Sub Date_From_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Date_From.ValueChanged
    
  End Sub
  Private Sub Date_To_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Date_To.KeyDown
    sendKeyss(e)
  End Sub
  Private Sub Date_To_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Date_To.ValueChanged
  
  End Sub
  Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    Me.Size = New Point(946, 612)
  End Sub
  ''' <summary>
  ''' The form is sized to GroupBox1 plus 10 by 35, which overrides the Height and Width set just
  ''' before. The grid header is built before the query so that it uses the current Party.
  ''' </summary>
  Private Sub Rpt_Sale_Report_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    GroupBox3.Location = New Point(-3, -3)
    Me.Height = GroupBox1.Height + 300
    Me.Width = GroupBox1.Width + 500
    Me.Size = New Point(GroupBox1.Width + 10, GroupBox1.Height + 35)
    Center_Me(Me)
    Grid1_setting()
    OpenConnection()
    ' Only party codes that have at least one invoice of the report's kind are offered.
    SQL = "Select distinct Customer_Code from " & Voucher_Table & "_Master"
    Cmd = New OdbcCommand(SQL, Conn)
    Reader = Cmd.ExecuteReader
    ' Clearing the list matters when Set_Report reloads the form for the other report type, so
    ' codes of both kinds are not mixed.
    ListBox1.Items.Clear()
    While Reader.Read
      ListBox1.Items.Add(Reader("Customer_Code") & "")
    End While
    OpenConnection()
    SQL = "select  * from Company_Creation"
    Cmd = New OdbcCommand(SQL, Conn)
    Reader = Cmd.ExecuteReader

    ' The first Company_Creation row supplies the default range. If there is no row, a message is
    ' shown and the date pickers keep their values.
    If Reader.Read = True Then
      Date_From.Value = Reader("Fine_Year")
      Date_To.Value = Reader("Fine_to")
    Else
      MsgBox("Company Detail  Missing.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
      Exit Sub
    End If
  End Sub

  Private Sub exxi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles exxi.Click
    Me.Close()
  End Sub

  Private Sub Cmd_exit_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_exit.Click
    Me.Close()
  End Sub
  Private Sub Grid1_setting()
    With Grid1
      ' Two rows means the header plus one blank data row until a report is run.
      .Rows = 2
      .Cols = 6
      .TextMatrix(0, 0) = "S.No."
      .ColWidth(0) = 800
      .TextMatrix(0, 1) = "Date"
      .ColWidth(1) = 1800
      .TextMatrix(0, 2) = "Voucher No."
      .ColWidth(2) = 2200
      .TextMatrix(0, 3) = "Account Number"
      .ColWidth(3) = 2500
      .TextMatrix(0, 4) = Party & " Name"
      .ColWidth(4) = 2500
      .TextMatrix(0, 5) = "Amount"
      .ColWidth(5) = 2200


    End With
  End Sub

  Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

    Dim result As Long
    ' Only whole dates are compared. A From of 10 March and a To of 9 March gives -1 and is
    ' rejected, while the same day gives 0 and passes.
    result = DateDiff(DateInterval.Day, Date_From.Value.Date, Date_To.Value.Date)
    If result < 0 Then
      MsgBox("Date To should not be before the Date From.", MsgBoxStyle.Critical, "Financial Accounting (Enterprise Edition)")
      Date_To.Focus()
      Exit Sub
    End If

    ' Each date must pass Check_Financial_DateONLY, and a False result stops the report without
    ' further message here.
    If Check_Financial_DateONLY(Date_From.Value.Date) = False Then Exit Sub
    If Check_Financial_DateONLY(Date_To.Value.Date) = False Then Exit Sub

    If Get_List_values(ListBox1) = "" Then
      MsgBox("Please Select atleast one " & Party & " Name.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
      Exit Sub
    End If

    Dim LIST1 As String = Get_List_values(ListBox1) ' vendors account no.
    Dim LIST2 As String = Get_List_values(ListBox2) ' items code fro report
    ' Label10 holds the To date and Label11 the From date. Print passes Label11 then Label10 to
    ' FillDataSet, so the two must stay in this order.
    Label10.Text = Date_To.Value.Date
    Label11.Text = Date_From.Value.Date
    Dim Placeholders As String = ""
    Dim Codes As New List(Of String)
    ' One "?" and one code are added per checked item, in the same order. ODBC binds parameters by
    ' position, not by the "@Customer_Code" name. For example, checking V01 and V03 gives "?,?,",
    ' then ["V01","V03"].
    For iCtr As Integer = 0 To ListBox1.Items.Count - 1
      If ListBox1.GetItemChecked(iCtr) = True Then
        Placeholders += "?,"
        Codes.Add(CStr(ListBox1.Items(iCtr)))
      End If
    Next
    If Placeholders <> "" Then
      ' Drops the trailing comma, so "?,?," becomes "?,?".
      Placeholders = Microsoft.VisualBasic.Left(Placeholders, Len(Placeholders) - 1)
    End If
    OpenConnection()
    ' Dates are written as #MM/dd/yyyy# literals. The escaped slash keeps "/" whatever the local
    ' date separator, and BETWEEN includes both end dates.
    SQL = "Select a.Customer_Code,a.Delivery_date,a.Voucher_No,a.rate as crate,a.currency,a.Customer_name,a.Grand_total From " & Voucher_Table & "_Master as a  where a.Customer_Code in(" & Placeholders & ") and a.Delivery_date between #" & Format(Date_From.Value.Date, "MM\/dd\/yyyy") & "# and #" & Format(Date_To.Value.Date, "MM\/dd\/yyyy") & "#"
    Cmd = New OdbcCommand(SQL, Conn)
    For Each Code As String In Codes
      Cmd.Parameters.AddWithValue("@Customer_Code", Code)
    Next
    Reader = Cmd.ExecuteReader
    ' Resets the grid to the header row only, and each invoice read adds one row.
    Grid1.Rows = 1
    Dim dum As Integer
    Dim r As Integer
    Dim Total_Amount As Double
   
    dum = 1
    Do While Reader.Read = True
      Grid1.Rows = Grid1.Rows + 1
      Grid1.TextMatrix(dum, 0) = dum
      Grid1.TextMatrix(dum, 1) = Reader("Delivery_Date") & ""
      Grid1.TextMatrix(dum, 2) = Reader("Voucher_No") & ""
      Grid1.TextMatrix(dum, 3) = Reader("Customer_Code") & ""
      Grid1.TextMatrix(dum, 4) = Reader("Customer_Name") & ""
      ' The amount is Grand_Total times the invoice's rate, and Val turns empty values into 0. A
      ' total of 250 at rate 2 shows 500 in Currformat.
      Grid1.TextMatrix(dum, 5) = Format(Val(Reader("Grand_Total") & "") * Val(Reader("crate") & ""), Currformat)
      ' The running total adds the displayed, formatted amount rather than the raw product.
      Total_Amount += Val(Grid1.TextMatrix(dum, 5))
      dum = dum + 1
    Loop
    Get_Column_Width(Grid1, Me)
    ' Adds one extra row for the grand total, with the label in the name column and the sum in the
    ' amount column.
    Grid1.Rows = Grid1.Rows + 1
    Grid1.TextMatrix(Grid1.Rows - 1, 4) = "Grand Total" & Get_Currencty_Symboll()
    Grid1.TextMatrix(Grid1.Rows - 1, 5) = Format(Total_Amount, Currformat)
    Grid1.RowHeight(Grid1.Rows - 1) = 400
    ' Styles columns 1 to the last one. Column 0 of the total row keeps its normal look.
    For r = 1 To Grid1.Cols - 1
      Grid1.Row = Grid1.Rows - 1
      Grid1.Col = r
      Grid1.CellFontBold = True
      Grid1.CellBackColor = System.Drawing.Color.Yellow
      Grid1.CellForeColor = System.Drawing.Color.Blue
    Next r


    ' The form takes GroupBox3's size, and Load placed that panel at -3,-3 so it fills the form.
    Me.Size = GroupBox3.Size
    GroupBox1.Visible = False
    GroupBox3.Visible = True
    Get_Column_Width(Grid1, Me)
    Center_Me(Me)


  End Sub

  Private Sub cmd_print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_print.Click
    ' Without right 5 the print request ends silently.
    If User_Rights(5) = False Then
      Exit Sub
    End If

    Dim Company_Name As String = "", Company_Address As String = "", CompanyId As String = "", CompanyContactNo As String = ""
    Crpt_Form = Me.Name
    OpenConnection()
    SQL = "Select * from Company_Creation"
    Cmd = New OdbcCommand(SQL, Conn)
    Reader = Cmd.ExecuteReader
    If Reader.Read = True Then
      Company_Name = Reader("Company_Name") & ""
      CompanyId = Reader("Company_id") & ""
      Company_Address = Reader("Street") & ""
      ' The address joins Street, Street2, City, Zip_Code, State and Country with spaces. Trim
      ' removes the outer spaces left when the first or last part is empty.
      Company_Address = Company_Address + " " & Reader("Street2") & ""
      Company_Address = Company_Address + " " & Reader("City") & "" & " " & Reader("Zip_Code") & ""
      Company_Address = Company_Address + " " & Reader("State") & ""
      Company_Address = Trim(Company_Address + " " & Reader("Country") & "")
    End If


    Dim myDS As New CRDataSet
    Dim Heading1 As String = ""
    Dim Heading2 As String = ""
    Dim Heading3 As String = ""
    Dim Heading4 As String = ""
    Dim Header1 As String = ""
    Dim Header2 As String = ""
    ' CompanyContactNo and every heading and header are passed empty. The date range comes from
    ' the labels set when the report was run.
    FillDataSet(Company_Name, Company_Address, CompanyId, CompanyContactNo, _
     Heading1, Heading2, Heading3, Heading4, Header1, Header2, Label11.Text, _
     Label10.Text, Grid1, myDS)
    ' Both binding sources take the same dataset before the report dialog opens over this form.
    Frm_Reporter.MainTableBindingSource.DataSource = myDS
    Frm_Reporter.DetailTableBindingSource.DataSource = myDS
    Frm_Reporter.ShowDialog(Me)
  End Sub

  Private Sub Cmd_Back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Back.Click
    ' Restores the same selection size that Load uses.
    Me.Size = New Point(GroupBox1.Width + 10, GroupBox1.Height + 35)
    GroupBox3.Visible = False
    GroupBox1.Visible = True
    Center_Me(Me)

  End Sub

  Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged

  End Sub

  Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
    ' Checks or unchecks every item code to match CheckBox2, then selects the first item if any
    ' exist.
    For iCtr As Integer = 0 To ListBox2.Items.Count - 1
      ListBox2.SetItemChecked(iCtr, CheckBox2.Checked)
    Next
    If ListBox2.Items.Count > 0 Then ListBox2.SelectedIndex = 0
  End Sub

  Private Sub ListBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListBox1.KeyDown
    sendKeyss(e)
  End Sub

  ''' <summary>
  ''' Runs on selection changes but reads the checked states. The item list is rebuilt from those
  ''' checked codes each time, and is cleared when none are checked.
  ''' </summary>
  Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
    Dim Value As String = ""
    Dim Codes As New List(Of String)
    For iCtr As Integer = 0 To ListBox1.Items.Count - 1
      If ListBox1.GetItemChecked(iCtr) = True Then
        Value += "?,"
        Codes.Add(CStr(ListBox1.Items(iCtr)))
      End If
    Next
    If Value <> "" Then
      Value = Microsoft.VisualBasic.Left(Value, Len(Value) - 1)
    Else
      ListBox2.Items.Clear()
      Exit Sub
    End If
    OpenConnection()
    ' Details are joined to their invoice through s_no. This gives each distinct item bought or
    ' sold by any checked party, with parameters bound by position as in the report query.
    SQL = "Select Distinct b.Item_Code from " & Voucher_Table & "_Details as b," & Voucher_Table & "_Master as a where a.s_no = b.s_no and a.Customer_Code in (" & Value & ")"
    Cmd = New OdbcCommand(SQL, Conn)
    For Each Code As String In Codes
      Cmd.Parameters.AddWithValue("@Customer_Code", Code)
    Next
    Reader = Cmd.ExecuteReader
    ListBox2.Items.Clear()
    While Reader.Read = True
      ListBox2.Items.Add(Reader("Item_Code") & "")
    End While

  End Sub

  Private Sub GroupBox1_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox1.Enter

  End Sub

  Private Sub CheckBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.Click
    ' SetItemChecked does not change the selection, so the item-list refresh is called directly
    ' after checking or unchecking every code.
    For iCtr As Integer = 0 To ListBox1.Items.Count - 1
      ListBox1.SetItemChecked(iCtr, CheckBox1.Checked)
    Next
    ListBox1_SelectedIndexChanged(ListBox1, New System.EventArgs)

    If ListBox1.Items.Count > 0 Then ListBox1.SelectedIndex = 0


  End Sub

  Private Sub CheckBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBox1.KeyDown
   sendKeyss(e)
  End Sub

  Private Sub ListBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListBox2.KeyDown
   sendKeyss(e)
  End Sub

  Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged

  End Sub

  Private Sub CheckBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBox2.KeyDown
    sendKeyss(e)

  End Sub

  Private Sub cmd_export_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_export.Click
    Set_Column_Width(1, Grid1, Me)
  End Sub

  Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
    With Grid1
      ' Rewrites the header row with "Total Amount" in the last column instead of "Amount",
      ' leaving the data rows and row count untouched.
      .TextMatrix(0, 0) = "S.No."
      .ColWidth(0) = 800
      .TextMatrix(0, 1) = "Date"
      .ColWidth(1) = 1800
      .TextMatrix(0, 2) = "Voucher No."
      .ColWidth(2) = 2200
      .TextMatrix(0, 3) = "Account Number"
      .ColWidth(3) = 2500
      .TextMatrix(0, 4) = Party & " Name"
      .ColWidth(4) = 2500
      .TextMatrix(0, 5) = "Total Amount"
      .ColWidth(5) = 2200
    End With
  End Sub
End Class
