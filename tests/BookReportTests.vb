Imports System.Reflection
Imports AxMSFlexGridLib
Imports Financial_Accounting.My.MyProject

''' <summary>
''' The books, account statement, trial balance, balance sheet, note, production and sale
''' reports, each opened from its menu item (or toolbar button) over vouchers entered through their
''' forms on accounts made in Account Creation: some dated the first day of the financial year,
''' outside the range shown, the others the day after, inside it. Show lists them; Print hands the
''' same rows to the preview.
''' </summary>
Public Class BookReportTests
    Implements IDisposable

    ''' <summary>The day outside the range shown, and the first day inside it.</summary>
    Private ReadOnly D0, D1 As Date
    ''' <summary>The user at the keyboard: answers the message boxes and keeps their texts.</summary>
    Private ReadOnly U As New User()

    Public Sub New()
        OpenNewCompany()
        Currency_Format()
        D0 = CDate(Scalar("select Fine_Year from Company_Creation"))
        D1 = D0.AddDays(1)
        CreateAccounts("C001|Alpha Traders|Sundry Debtors", "CASH1|Cash|Cash-in-Hand", "BANK1|Bank|Bank Accounts", "SUPP1|Supplier|Sundry Creditors", "RENT1|Rent|Indirect Expenses")
        Exec("insert into Store_Creation (S_No,Store_Name) values (1,'Main')")
        Exec("insert into Item_Creation (S_no,Item_Code,Item_Name,Sale_Price) values (1,'IT01','Widget',50),(2,'IT02','Glue',4)")
        Exec("insert into Stock_Record (S_No,Store_Name,Dated,Item_Code,Qty,""Transaction"") values (0,'Main','2000-01-01','IT01',100,'OPENING'),(0,'Main','2000-01-01','IT02',100,'OPENING')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        U.Dispose()
        DisposeForms()
    End Sub

    ''' <summary>A fresh voucher form (the default instance), shown and activated as the main window does, dated as given.</summary>
    Private Shared Function Fresh(ByVal form As String, ByVal day As Date) As Form
        Dim instance As PropertyInfo = GetType(MyForms).GetProperty(form)
        CType(instance.GetValue(Forms), Form).Dispose()
        Dim f As Form = CType(instance.GetValue(Forms), Form)
        f.Show()
        GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {EventArgs.Empty})
        C(Of DateTimePicker)(f, "dtp_Date").Value = day
        Return f
    End Function

    ''' <summary>Types a value over a grid cell, which opens the editor over it, and Enter.</summary>
    Private Shared Sub Cell(ByVal f As Form, ByVal grid As String, ByVal col As Integer, ByVal value As String)
        Dim g As AxMSFlexGrid = C(Of AxMSFlexGrid)(f, grid)
        g.Col = col
        Type(g, value(0))
        C(Of TextBox)(f, "txt_grid").Text = value
        Key(C(Of TextBox)(f, "txt_grid"), Keys.Enter)
    End Sub

    ''' <summary>Picks an item or account through the grid's pick-list, typing on the grid's current cell.</summary>
    Private Shared Sub Pick(ByVal f As Form, ByVal grid As String, ByVal code As String)
        Dim g As AxMSFlexGrid = C(Of AxMSFlexGrid)(f, grid)
        Type(g, code(0))
        C(Of TextBox)(f, "txt_search").Text = code
        Key(C(Of TextBox)(f, "txt_search"), Keys.Enter)
    End Sub

    ''' <summary>
    ''' A payment, receipt, journal, debit or credit note voucher of two lines: the account debited
    ''' and the one credited, each with the amount.
    ''' </summary>
    Private Shared Sub Voucher(ByVal form As String, ByVal day As Date, ByVal debit As String, ByVal credit As String, ByVal amount As String)
        Dim f As Form = Fresh(form, day)
        For Each line In {New With {.Nature = "Debit", .Account = debit}, New With {.Nature = "Credit", .Account = credit}}
            Dim g As AxMSFlexGrid = C(Of AxMSFlexGrid)(f, "Grid1")
            g.Row = g.Rows - 1 : g.Col = 1
            Type(g, "D"c)
            C(Of ComboBox)(f, "cmb_nature").SelectedItem = line.Nature
            Key(C(Of ComboBox)(f, "cmb_nature"), Keys.Enter)
            Pick(f, "Grid1", line.Account)
            Type(g, ChrW(13))
            If line.Nature = "Credit" Then Type(g, ChrW(13))
            Type(g, amount(0))
            C(Of TextBox)(f, "txt_grid").Text = amount
            Key(C(Of TextBox)(f, "txt_grid"), Keys.Enter)
        Next
        Click(f, "Cmd_Save")
        f.Dispose()
    End Sub

    ''' <summary>A sale invoice to C001 of the quantity of Widget given, at 50.</summary>
    Private Shared Sub Sale(ByVal day As Date, ByVal qty As String)
        Dim f As Form = Fresh("Frm_Sales_Register", day)
        C(Of ComboBox)(f, "cmb_customer").SelectedItem = "C001"
        C(Of ComboBox)(f, "cmb_store").SelectedItem = "Main"
        C(Of AxMSFlexGrid)(f, "Grid1").Row = 1
        C(Of AxMSFlexGrid)(f, "Grid1").Col = 1
        Pick(f, "Grid1", "IT01")
        Cell(f, "Grid1", 3, qty)
        Click(f, "Cmd_Save")
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Clicks the menu item or toolbar button, checks that it took its report form into the main
    ''' window named as the item names it, then shows that form afresh (a hidden main window shows
    ''' no child), named the same.
    ''' </summary>
    Private Shared Function Open(ByVal item As ToolStripItem, ByVal form As Func(Of Form), ByVal title As String) As Form
        item.PerformClick()
        Assert.Same(Forms.MDI, form().MdiParent)
        Assert.Equal(title, form().Text)
        form().Dispose()
        CallByName(form(), "Set_Report", CallType.Method, title)
        form().Show()
        Return form()
    End Function

    ''' <summary>Show over the range: the rows listed, their cells after S.No. joined by "|", rows by "; ".</summary>
    Private Shared Function Show(ByVal f As Form, ByVal from As Date, ByVal till As Date) As String
        C(Of DateTimePicker)(f, "DTPFrom").Value = from
        C(Of DateTimePicker)(f, "DTPTO").Value = till
        Click(f, "Button4")
        Dim g = C(Of AxMSFlexGrid)(f, "Grid")
        Return String.Join("; ", Enumerable.Range(1, g.Rows - 1).Select(Function(r) String.Join("|", Enumerable.Range(1, g.Cols - 1).Select(Function(c) g.get_TextMatrix(r, c)))))
    End Function

    ''' <summary>Print: the title the preview shows and its detail rows, joined as Show joins them.</summary>
    Private Function Print(ByVal f As Form, ByVal button As String, ByVal cols As Integer) As String
        Dim shown As String = ""
        U.Reply(Sub(p As Form)
                    Dim grids = p.Controls.Find("ReportViewer1", True)(0).Controls(0).Controls.OfType(Of DataGridView)().ToList()
                    shown = CStr(grids(1).Rows(0).Cells("Field5").Value) & ": " & String.Join("; ", grids(2).Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", Enumerable.Range(1, cols).Select(Function(i) r.Cells("Field" & i).Value & ""))))
                    p.Close()
                End Sub)
        Click(f, button)
        Return shown
    End Function

    <Theory>
    <InlineData("DayBookMenu", "Day Book", "CASH|2|RENT1|Rent|60.00||; CASH|2|CASH1|Cash||60.00|; JOURNAL|2|RENT1|Rent|70.00||; JOURNAL|2|SUPP1|Supplier||70.00|; RECEIPT|1|BANK1|Bank|100.00||; RECEIPT|1|C001|Alpha Traders||100.00|; ||||Grand Total (Rs.)|230.00|230.00|")>
    <InlineData("CashBookMenu", "Cash Book", "CASH|2|CASH1|Cash||60.00|; ||||Grand Total (Rs.)|0.00|60.00|")>
    <InlineData("BankBookMenu", "Bank Book", "RECEIPT|1|BANK1|Bank|100.00||; ||||Grand Total (Rs.)|100.00|0.00|")>
    <InlineData("JournalBookMenu", "Journal Book", "JOURNAL|2|RENT1|Rent|70.00||; JOURNAL|2|SUPP1|Supplier||70.00|; ||||Grand Total (Rs.)|70.00|70.00|")>
    Public Sub Books(ByVal item As String, ByVal title As String, ByVal expected As String)
        Voucher("Frm_Cash_voucher3", D0, "RENT1", "CASH1", "40")
        Voucher("Frm_Journal_voucher3", D0, "RENT1", "SUPP1", "30")
        Voucher("Frm_Cash_voucher3", D1, "RENT1", "CASH1", "60")
        Voucher("Frm_Bank", D1, "BANK1", "C001", "100")
        Voucher("Frm_Journal_voucher3", D1, "RENT1", "SUPP1", "70")
        Dim f = Open(CType(GetType(MDI).GetProperty(item, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Forms.MDI), ToolStripItem), Function() Forms.Frm_Book_Report, title)
        Dim rows = Show(f, D1, D1.AddMonths(1))
        Assert.Equal(expected, rows.Replace(D1 & "|", ""))
        Assert.Equal(title & ": " & rows, Print(f, "Button1", 8))
        Assert.Empty(U.Messages)
    End Sub

    <Fact>
    Public Sub AccountStatement()
        Sale(D0, "2")
        Sale(D1, "3")
        Voucher("Frm_Bank", D1, "BANK1", "C001", "120")
        Dim f = Open(Forms.MDI.AccountStatementMenu, Function() Forms.Frm_Book_Report, "Account Statement")
        Click(f, "Button4")
        Assert.Equal({"Please Select an Account."}, U.Messages)
        U.Messages.Clear()
        C(Of ComboBox)(f, "cmb_account").SelectedItem = "C001"
        Dim rows = Show(f, D1, D1.AddMonths(1))
        Assert.Equal("||||Opening Balance||||100.00 Dr; RECEIPT|1|C001|Alpha Traders||120.00||20.00 Cr; SALE|101|C001|Alpha Traders|150.00|||130.00 Dr; ||||Grand Total (Rs.)|150.00|120.00||130.00 Dr", rows.Replace(D1 & "|", ""))
        Assert.Equal("Account Statement : C001: " & rows, Print(f, "Button1", 9))
        Assert.Empty(U.Messages)
    End Sub

    <Fact>
    Public Sub TrialBalance()
        Sale(D0, "2")
        Sale(D1, "3")
        Voucher("Frm_Cash_voucher3", D1, "RENT1", "CASH1", "60")
        Dim f = Open(Forms.MDI.ToolStripButton2, Function() Forms.Frm_Trial_Balance, "Trial Balance")
        Dim rows = Show(f, D1, D1.AddMonths(1))
        Assert.Equal("Cash-in-Hand|CASH1||60.00; Indirect Expenses|RENT1|60.00|; Sales A/c|C001||150.00; Sundry Debtors|C001|150.00|; Grand Total (Rs.)||210.00|210.00", rows)
        Assert.Equal("Trial Balance: " & rows, Print(f, "Button1", 4))
        Assert.Empty(U.Messages)
    End Sub

    ''' <summary>The balance sheet's net profit is the one the profit and loss report shows for the same range.</summary>
    <Fact>
    Public Sub BalanceSheet()
        Sale(D0, "2")
        Sale(D1, "3")
        Voucher("Frm_Cash_voucher3", D1, "RENT1", "CASH1", "60")
        Dim f = Open(Forms.MDI.ToolStripButton1, Function() Forms.Frm_Trial_Balance, "Balance Sheet")
        Dim rows = Show(f, D1, D1.AddMonths(1))
        Assert.Equal("Cash-in-Hand|||60.00; Sundry Debtors||150.00|; Net Profit (Rs.)|||90.00; Grand Total (Rs.)||150.00|150.00", rows)
        Assert.Equal("Balance Sheet: " & rows, Print(f, "Button1", 4))
        Dim pl = Forms.PLREPORT
        pl.Show()
        pl.DTPFrom.Value = D1
        pl.DTPTO.Value = D1.AddMonths(1)
        pl.Button4.PerformClick()
        Assert.Equal("Net Profit (Rs.)|90.00", pl.Grid.get_TextMatrix(pl.Grid.Rows - 1, 1) & "|" & pl.Grid.get_TextMatrix(pl.Grid.Rows - 1, 3))
        Assert.Empty(U.Messages)
    End Sub

    <Theory>
    <InlineData("DebitNoteReportMenu", "Debit Note Report", "Frm_Debit", "SUPP1|Supplier", "RENT1|Rent")>
    <InlineData("CreditNoteReportMenu", "Credit Note Report", "Frm_Credit", "RENT1|Rent", "C001|Alpha Traders")>
    Public Sub NoteReports(ByVal item As String, ByVal title As String, ByVal form As String, ByVal debit As String, ByVal credit As String)
        Voucher(form, D0, Split(debit, "|")(0), Split(credit, "|")(0), "40")
        Voucher(form, D1, Split(debit, "|")(0), Split(credit, "|")(0), "60")
        Dim f = Open(CType(GetType(MDI).GetProperty(item, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Forms.MDI), ToolStripItem), Function() Forms.Frm_Note_Report, title)
        Dim rows = Show(f, D1, D1.AddMonths(1))
        Assert.Equal(D1 & "|2|Debit|" & debit & "|60.00||; ||Credit|" & credit & "||60.00|; ||||Grand Total|60.00|60.00|", rows)
        Assert.Equal(title & ": " & rows, Print(f, "Button1", 8))
        Assert.Empty(U.Messages)
    End Sub

    <Fact>
    Public Sub ProductionReport()
        For Each day As Date In {D0, D1}
            Dim p As Form = Fresh("Frm_Production", day)
            C(Of ComboBox)(p, "cmb_customer").SelectedItem = "Main"
            C(Of AxMSFlexGrid)(p, "Grid1").Row = 1
            C(Of AxMSFlexGrid)(p, "Grid1").Col = 1
            Pick(p, "Grid1", "IT01")
            Cell(p, "Grid1", 3, day.Day)
            C(Of AxMSFlexGrid)(p, "Grid2").Row = 1
            C(Of AxMSFlexGrid)(p, "Grid2").Col = 1
            Pick(p, "Grid2", "IT02")
            Cell(p, "Grid2", 3, "5")
            Click(p, "Cmd_Save")
            p.Dispose()
        Next
        Dim f = Open(Forms.MDI.ProductionReportMenu, Function() Forms.Frm_Note_Report, "Production Report")
        Dim rows = Show(f, D1, D1.AddMonths(1))
        Assert.Equal(D1 & "|101|Main|IT01|Widget|2||100.00; ||Main|IT02|Glue||5|20.00; ||||Grand Total|2|5|", rows)
        Assert.Equal("Production Report: " & rows, Print(f, "Button1", 8))
        Assert.Empty(U.Messages)
    End Sub

    ''' <summary>The sale report is the purchase report's form over the sale invoices; the purchase report opened after it is the purchase report again.</summary>
    <Fact>
    Public Sub SaleReport()
        Sale(D0, "2")
        Sale(D1, "3")
        Dim f As Rpt_Purchase_Report = Open(Forms.MDI.SaleReportMenu, Function() Forms.Rpt_Purchase_Report, "Sale Report")
        Assert.Equal({"C001"}, f.ListBox1.Items.Cast(Of String))
        f.CheckBox1.Checked = True
        f.ListBox1.SetItemChecked(0, True)
        f.Date_From.Value = D1
        f.Date_To.Value = D1.AddMonths(1)
        f.Button1.PerformClick()
        Dim g = f.Grid1
        Dim rows = String.Join("; ", Enumerable.Range(0, g.Rows).Select(Function(r) String.Join("|", Enumerable.Range(1, 5).Select(Function(c) g.get_TextMatrix(r, c)))))
        Assert.Equal("Date|Voucher No.|Account Number|Customer Name|Amount; " & D1 & "|101|C001|Alpha Traders|150.00; |||Grand Total(Rs.)|150.00", rows)
        Assert.Equal("Sale Report", f.Label6.Text)
        Forms.MDI.PurchaseReportMenu.PerformClick()
        Assert.Equal("Purchase Report", f.Text)
        Assert.Equal("Vendor Name", g.get_TextMatrix(0, 4))
        Assert.Empty(f.ListBox1.Items)
        Assert.Empty(U.Messages)
    End Sub

    <Fact>
    Public Sub ARangeEndingBeforeItStartsIsRefused()
        For Each r In {New With {.Item = CType(Forms.MDI.DayBookMenu, ToolStripItem), .Form = CType(Function() Forms.Frm_Book_Report, Func(Of Form)), .Title = "Day Book"},
                New With {.Item = CType(Forms.MDI.TrialBalanceMenu, ToolStripItem), .Form = CType(Function() Forms.Frm_Trial_Balance, Func(Of Form)), .Title = "Trial Balance"},
                New With {.Item = CType(Forms.MDI.CreditNoteReportMenu, ToolStripItem), .Form = CType(Function() Forms.Frm_Note_Report, Func(Of Form)), .Title = "Credit Note Report"}}
            Dim f = Open(r.Item, r.Form, r.Title)
            Show(f, D1, D0)
            Assert.True(C(Of GroupBox)(f, "GroupBox2").Visible)
        Next
        Assert.Equal(Enumerable.Repeat("Date To should not be before the Date From.", 3), U.Messages)
    End Sub
End Class
