Imports System.Reflection
Imports AxMSFlexGridLib
Imports Financial_Accounting.My.MyProject

''' <summary>
''' The Reports menu's profit and loss (with its drill-down and the closing stock), stock
''' report and purchase report, and the print preview they hand their rows to. The figures come
''' from a sale and a purchase entered through their forms inside the range and one of each
''' outside it.
''' </summary>
Public Class ReportTests
    Implements IDisposable

    ''' <summary>The first day of the company's financial year.</summary>
    Private ReadOnly Start As Date

    Public Sub New()
        OpenNewCompany()
        Currency_Format()
        ' Every date in these tests is built from the financial year's first day, so the ranges
        ' and the month names follow the company rather than the test's run date.
        Start = CDate(Scalar("select Fine_Year from Company_Creation"))
        Exec("insert into Account_Creation (S_no,Account_Group,Account_Name,Account_No,Billing_Address,Super_Group,Under) values (1,'Sundry Debtors','Alpha Traders','C001','1 High St','3','27'),(2,'Sundry Creditors','Beta Supplies','V001','2 Low St','1','28')")
        Exec("insert into Store_Creation (S_No,Store_Name) values (1,'Main')")
        Exec("insert into Item_Creation (S_no,Item_Code,Item_Name,Sale_Price,Pur_Price) values (1,'IT01','Widget',50,30)")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        DisposeForms()
    End Sub

    ''' <summary>The rows of a query, fields joined by spaces and rows by "; ".</summary>
    Private Shared Function Table(ByVal sql As String) As String
        ' Fields use their default ToString, so a date column reads as Date.ToString() and the
        ' assertions build their expected text the same way.
        Return String.Join("; ", Rows(sql).Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray)))
    End Function

    ''' <summary>A grid's rows from row 1, cells joined by "|" and rows by "; ".</summary>
    Private Shared Function Cells(ByVal g As AxMSFlexGrid, ByVal ParamArray cols() As Integer) As String
        ' Row 0 is skipped and rows 1 to Rows-1 are read. A grid with Rows = 3 gives two entries.
        Return String.Join("; ", Enumerable.Range(1, g.Rows - 1).Select(Function(r) String.Join("|", cols.Select(Function(c) g.get_TextMatrix(r, c)))))
    End Function

    ''' <summary>Enters and saves, on a fresh invoice form, a voucher of one line of Widget dated as given.</summary>
    Private Shared Sub Voucher(ByVal form As Func(Of Form), ByVal party As String, ByVal dated As Date, ByVal qty As String, ByVal rate As String)
        ' Disposing the default instance before asking for it again yields a fresh form, so
        ' nothing from an earlier voucher is carried over.
        form().Dispose()
        Dim f = Show(form())
        C(Of DateTimePicker)(f, "dtp_Date").Value = dated
        C(Of ComboBox)(f, "cmb_customer").SelectedItem = party
        C(Of ComboBox)(f, "cmb_store").SelectedItem = "Main"
        Dim g = C(Of AxMSFlexGrid)(f, "Grid1")
        g.Row = 1 : g.Col = 1
        Type(g, "I"c)
        C(Of TextBox)(f, "txt_search").Text = "IT01"
        Key(C(Of TextBox)(f, "txt_search"), Keys.Enter)
        ' Quantity goes in column 3 and rate in column 5, so "10" and "30" make a line of 300.
        For Each cell In {New With {.Col = 3, .Value = qty}, New With {.Col = 5, .Value = rate}}
            g.Row = 1 : g.Col = cell.Col
            Type(g, cell.Value(0))
            C(Of TextBox)(f, "txt_grid").Text = cell.Value
            Key(C(Of TextBox)(f, "txt_grid"), Keys.Enter)
        Next
        Click(f, "Cmd_Save")
        f.Dispose()
    End Sub

    ''' <summary>
    ''' Purchases of 10 x 30 a month into the year and 2 x 30 five months in, and sales of 4 x 50
    ''' and 1 x 50 on the same days.
    ''' </summary>
    Private Sub EnterVouchers()
        Using u As New User()
            ' The first purchase and sale fall a month into the year, inside the usual three-month
            ' range: purchase 300, sales 200. The later pair at five months lies outside it.
            Voucher(Function() Forms.Frm_Purchase_Register, "V001", Start.AddMonths(1), "10", "30")
            Voucher(Function() Forms.Frm_Purchase_Register, "V001", Start.AddMonths(5), "2", "30")
            Voucher(Function() Forms.Frm_Sales_Register, "C001", Start.AddMonths(1), "4", "50")
            Voucher(Function() Forms.Frm_Sales_Register, "C001", Start.AddMonths(5), "1", "50")
            Assert.Empty(u.Messages)
        End Using
    End Sub

    ''' <summary>How many rows the last preview showed of each source: DataTable1, MainTable, DetailTable.</summary>
    Private Shared PreviewRows As Integer()

    ''' <summary>
    ''' Prints (answering the message box first, if given), and returns the detail rows the preview
    ''' shows: their first fields joined by "|", rows by "; ".
    ''' </summary>
    Private Shared Function Print(ByVal button As Button, Optional ByVal fields As Integer = 3, Optional ByVal answer As String = Nothing) As String
        Dim shown As String = Nothing
        Using u As New User()
            ' The answer is queued before the preview handler because the message box comes before
            ' the preview.
            If answer IsNot Nothing Then u.Reply(answer)
            u.Reply(New Action(Of Form)(Sub(p As Form)
                                            ' The viewer's first child holds one DataGridView per
                                            ' source. The last one is taken as the detail rows.
                                            Dim grids = p.Controls.Find("ReportViewer1", True)(0).Controls(0).Controls.OfType(Of DataGridView)().ToList()
                                            PreviewRows = grids.Select(Function(g) g.Rows.Count).ToArray()
                                            ' Cells are named Field1 to FieldN. Appending "" turns
                                            ' a Nothing value into empty text.
                                            shown = String.Join("; ", grids.Last().Rows.Cast(Of DataGridViewRow).Select(Function(r) String.Join("|", Enumerable.Range(1, fields).Select(Function(i) r.Cells("Field" & i).Value & ""))))
                                            p.Close()
                                        End Sub))
            button.PerformClick()
            ' DoEvents lets the work queued by the click run before the User is disposed.
            Application.DoEvents()
        End Using
        Return shown
    End Function

    Private Shared Sub DoubleClick(ByVal g As AxMSFlexGrid, ByVal row As Integer)
        g.Row = row
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    ''' <summary>Works the closing stock dialog: the value of the given month's row typed over its cell, Save, Exit.</summary>
    Private Shared Function ClosingStock(ByVal row As Integer, ByVal value As String) As Action(Of Form)
        Return Sub(d As Form)
                   Dim cs As Frm_Closing_Stock = d
                   ' Column 2 holds the month's value. The list starts in April, so row 4 is July.
                   cs.Grid1.Row = row : cs.Grid1.Col = 2
                   Type(cs.Grid1, value(0))
                   cs.Txt_Value.Text = value
                   Key(cs.Txt_Value, Keys.Enter)
                   cs.Button1.PerformClick()
                   cs.Button2.PerformClick()
               End Sub
    End Function

    Private Shared Sub ClickOn(ByVal c As Control)
        ' CheckBox has no PerformClick, so OnClick is invoked by reflection to raise Click as a
        ' user would.
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    ''' <summary>The profit and loss opened from the menu item or toolbar button given, shown over the range given.</summary>
    Private Shared Function ProfitAndLoss(ByVal item As ToolStripItem, ByVal from As Date, ByVal [to] As Date) As PLREPORT
        Dim f = Open(item, Function() Forms.PLREPORT)
        f.DTPFrom.Value = from
        f.DTPTO.Value = [to]
        ' Button4 builds the report for the dates just set, so both dates must be set before it.
        f.Button4.PerformClick()
        Return f
    End Function

    ''' <summary>
    ''' The four group rows carry nothing in these tests, so every expected profit and loss text
    ''' shares them.
    ''' </summary>
    Private Const Groups As String = "Direct Expenses||0.00; Indirect Expenses||0.00; Direct Incomes||0.00; Indirect Incomes||0.00; "

    <Fact>
    Public Sub ProfitAndLossWithDrillDown()
        EnterVouchers()
        Str_Company_ID = "COMP0001"
        Dim f = ProfitAndLoss(Forms.MDI.plrepot, Start, Start.AddMonths(3))
        ' Purchases 300 against sales 200 leave a net loss of 100.
        Dim report As String = "Opening Stock|0|; Closing Stock|0|; Sales A/c||200.00; Purchase|300.00|; " & Groups & "Grand Total (Rs.)|300.00|200.00; Net Loss (Rs.)|100.00|"
        Assert.Equal(report, Cells(f.Grid, 1, 2, 3))
        ' Showing the report must leave Str_Company_ID as it was set.
        Assert.Equal("COMP0001", Str_Company_ID)
        ' Row 4 is Purchase, and its drill-down lists the vendor's 300 in Grid2.
        DoubleClick(f.Grid, 4)
        Assert.True(f.GroupBox3.Visible)
        Assert.Equal("Purchase|V001|300.00|; Grand Total (Rs.)||300.00|0.00", Cells(f.Grid2, 1, 2, 3, 4))
        Assert.Equal("Purchase|V001|300.00; Grand Total (Rs.)||300.00", Print(f.Button6))
        f.Button5.PerformClick()
        ' After Button5, printing the main report hands the preview the same lines as the grid.
        Assert.Equal(report, Print(f.Button1))
    End Sub

    <Fact>
    Public Sub ClosingStockOfAMonth()
        EnterVouchers()
        Dim f = ProfitAndLoss(Forms.MDI.ToolStripButton3, Start, Start.AddMonths(3))
        Using New User(ClosingStock(4, "120"))
            ' Month 4 (July) gets 120, which is stored as -120 in Closing_Stock and in a
            ' Summery_Record row dated three months after the start.
            DoubleClick(f.Grid, 2)
        End Using
        Assert.Equal("July -120", Table("select Month,Amount from Closing_Stock where Amount <> 0"))
        Assert.Equal(Start.AddMonths(3).ToString() & " -120 Stock-in-Hand Closing Stock", Table("select Dated,Amount,Account_Group,Party_Name from Summery_Record where Transaction_Type = 'Closing Stock' and Amount <> 0"))
        ' One Closing Stock ledger row is kept for each of the 12 months, even where the amount is
        ' 0.
        Assert.Equal(12, CInt(Scalar("select count(*) from Summery_Record where Transaction_Type = 'Closing Stock'")))
        Dim months As String = Nothing
        Using New User(New Action(Of Form)(Sub(d As Form)
                                               months = Cells(Forms.Frm_Closing_Stock.Grid1, 1, 2, 3) & " " & Forms.Frm_Closing_Stock.Button1.Enabled
                                               d.Close()
                                           End Sub))
            DoubleClick(f.Grid, 2)
        End Using
        ' Reopening the dialog shows the saved 120 on July, and its Button1 is enabled.
        Assert.Equal("April|.00|DEBIT; May|.00|DEBIT; June|.00|DEBIT; July|120.00|DEBIT; August|.00|DEBIT; September|.00|DEBIT; October|.00|DEBIT; November|.00|DEBIT; December|.00|DEBIT; January|.00|DEBIT; February|.00|DEBIT; March|.00|DEBIT True", months)
        f.Close()
        f = ProfitAndLoss(Forms.MDI.ToolStripButton3, Start, Start.AddMonths(3))
        ' The closing stock of 120 reduces the debit side to 300 - 120 = 180. Against sales of 200
        ' this gives a net profit of 20.
        Assert.Equal("Opening Stock|0|; Closing Stock|-120|; Sales A/c||200.00; Purchase|300.00|; " & Groups & "Grand Total (Rs.)|180.00|200.00; Net Profit (Rs.)||20.00", Cells(f.Grid, 1, 2, 3))
    End Sub

    <Fact>
    Public Sub StockReport()
        EnterVouchers()
        Dim f = Open(Forms.MDI.StockReportMenu, Function() Forms.Frm_Stock_Report)
        ClickOn(f.CheckBox1)
        ClickOn(f.CheckBox2)
        f.DTP1.Value = Start
        f.DTP2.Value = Start.AddMonths(3)
        f.Button1.PerformClick()
        Dim day As String = CStr(Start.AddMonths(1))
        ' Only the first day's vouchers fall in range: 10 bought minus 4 sold = 6, and 300 - 200 =
        ' 100.
        Dim report As String = "Main|" & day & "|IT01|Widget|10.00|30.00|300.00|PURCHASE; Main|" & day & "|IT01|Widget|-4.00|50.00|-200.00|SALE; |||Grand Total|6.00||100.00|"
        Assert.Equal(report, Cells(f.Grid1, 1, 2, 3, 4, 5, 6, 7, 8))
        Assert.Equal(report, Print(f.Button3, 8))
        f.Grid1.ColWidth(4) = 900
        f.Button4.PerformClick()
        f.Button5.PerformClick()
        ' Button4 and then Button5 set column 4 to 2800. The reopened form shows the 900 set
        ' beforehand.
        Assert.Equal(2800, f.Grid1.ColWidth(4))
        f.Close()
        f = Open(Forms.MDI.StockReportMenu, Function() Forms.Frm_Stock_Report)
        Assert.Equal(900, f.Grid1.ColWidth(4))
    End Sub

    <Fact>
    Public Sub PurchaseReport()
        EnterVouchers()
        Dim f = Open(Forms.MDI.PurchaseReportMenu, Function() Forms.Rpt_Purchase_Report)
        ' Only the creditor V001 is listed; the debtor C001 is not.
        Assert.Equal({"V001"}, f.ListBox1.Items.Cast(Of String))
        ClickOn(f.CheckBox1)
        f.Date_From.Value = Start
        f.Date_To.Value = Start.AddMonths(3)
        f.Button1.PerformClick()
        Dim report As String = CStr(Start.AddMonths(1)) & "|100|V001|Beta Supplies|300.00; |||Grand Total(Rs.)|300.00"
        Assert.Equal(report, Cells(f.Grid1, 1, 2, 3, 4, 5))
        Assert.Equal(report, Print(f.cmd_print, 5))
        f.Grid1.ColWidth(4) = 900
        f.cmd_export.PerformClick()
        f.Button2.PerformClick()
        ' After cmd_export and Button2, column 4 is 2500. Cmd_Back and a new Button1 show the
        ' earlier 900 again.
        Assert.Equal(2500, f.Grid1.ColWidth(4))
        f.Cmd_Back.PerformClick()
        f.Button1.PerformClick()
        Assert.Equal(900, f.Grid1.ColWidth(4))
    End Sub

    <Fact>
    Public Sub ProfitAndLossCountsBothEndsOfItsRange()
        EnterVouchers()
        Dim f = ProfitAndLoss(Forms.MDI.plrepot, Start.AddMonths(1), Start.AddMonths(5))
        ' Both ends are inclusive, so both days count: sales 200 + 50 = 250 and purchases 300 + 60
        ' = 360.
        Assert.Contains("; Sales A/c||250.00; Purchase|360.00|; ", Cells(f.Grid, 1, 2, 3))
        DoubleClick(f.Grid, 3)
        Assert.Equal("Sales A/c|C001||200.00; Sales A/c|C001||50.00; Grand Total (Rs.)||0.00|250.00", Cells(f.Grid2, 1, 2, 3, 4))
        f.Close()
        f = ProfitAndLoss(Forms.MDI.plrepot, Start.AddMonths(1).AddDays(1), Start.AddMonths(5).AddDays(-1))
        ' Moving each end in by a day leaves both voucher days outside, so both totals fall to 0.
        Assert.Contains("; Sales A/c||0.00; Purchase||0.00; ", Cells(f.Grid, 1, 2, 3))
    End Sub

    <Fact>
    Public Sub OpeningStockGoesToTheSideOfItsBalance()
        ' Opening balances of -100 and 20 net to -80, shown as 80 on the debit side.
        Exec("insert into Account_Creation (S_no,Account_Group,Account_Name,Account_No,Opening_Balance,Comments,Super_Group,Under) values (3,'Stock-in-Hand','Shop','S001',-100,'','3','26'),(4,'Stock-in-Hand','Store','S002',20,'','3','26')")
        Dim f = ProfitAndLoss(Forms.MDI.plrepot, Start, Start.AddMonths(3))
        Assert.Equal("Opening Stock|80|; Closing Stock|0|; Sales A/c||0.00; Purchase||0.00; " & Groups & "Grand Total (Rs.)|80.00|0.00; Net Loss (Rs.)|80.00|", Cells(f.Grid, 1, 2, 3))
        DoubleClick(f.Grid, 1)
        Assert.Equal("Stock-in-Hand|S001|100|; Stock-in-Hand|S002||20; Grand Total (Rs.)||100.00|20.00", Cells(f.Grid2, 1, 2, 3, 4))
        f.Close()
        Exec("update Account_Creation set Opening_Balance = 30 where S_no = 3")
        f = ProfitAndLoss(Forms.MDI.plrepot, Start, Start.AddMonths(3))
        ' Changing Shop to 30 gives 30 + 20 = 50 on the credit side, which becomes the net profit.
        Assert.Equal("Opening Stock||50; Closing Stock|0|; Sales A/c||0.00; Purchase||0.00; " & Groups & "Grand Total (Rs.)|0.00|50.00; Net Profit (Rs.)||50.00", Cells(f.Grid, 1, 2, 3))
    End Sub

    <Fact>
    Public Sub ARangeEndingBeforeItStartsIsRefused()
        Dim pl = Open(Forms.MDI.plrepot, Function() Forms.PLREPORT)
        Dim st = Open(Forms.MDI.StockReportMenu, Function() Forms.Frm_Stock_Report)
        Dim pu = Open(Forms.MDI.PurchaseReportMenu, Function() Forms.Rpt_Purchase_Report)
        Using u As New User()
            pl.DTPFrom.Value = Start.AddMonths(3) : pl.DTPTO.Value = Start.AddMonths(1)
            pl.Button4.PerformClick()
            st.DTP1.Value = Start.AddMonths(3) : st.DTP2.Value = Start.AddMonths(1)
            st.Button1.PerformClick()
            pu.Date_From.Value = Start.AddMonths(3) : pu.Date_To.Value = Start.AddMonths(1)
            pu.Button1.PerformClick()
            ' All three forms give the same refusal, once each.
            Assert.Equal(Enumerable.Repeat("Date To should not be before the Date From.", 3), u.Messages)
        End Using
        ' None of the three result group boxes is shown after a refused range.
        Assert.False(pl.GroupBox1.Visible Or st.GroupBox2.Visible Or pu.GroupBox3.Visible)
    End Sub

    <Fact>
    Public Sub PreviewShowsOnlyWhatEachPrintHandsIt()
        ' The register form is printed with no voucher entered, and its message box is answered
        ' Yes first.
        Print(Show(Forms.Frm_Purchase_Register).Cmd_Print, answer:="Yes")
        Assert.Equal(1, PreviewRows(0))
        Print(ProfitAndLoss(Forms.MDI.plrepot, Start, Start.AddMonths(3)).Button1)
        ' The profit and loss print leaves DataTable1 empty, hands MainTable one row and puts ten
        ' rows in DetailTable.
        Assert.Equal({0, 1, 10}, PreviewRows)
    End Sub
End Class
