Imports System.Reflection
Imports AxMSFlexGridLib
Imports Financial_Accounting.My.MyProject

''' <summary>
''' The payment, receipt, journal, debit note and credit note vouchers, entered as a user
''' enters them: Grid1 through cmb_nature, the account pick-list and the amount editor.
''' </summary>
Public Class VoucherTests
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test and calls Dispose after it, so DisposeForms runs
    ''' once at the end of every test.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        DisposeForms()
    End Sub

    ''' <summary>A company with a cash, a bank, a supplier, a customer and an expense account, made in Account Creation.</summary>
    Private Shared Sub NewCompany()
        OpenNewCompany()
        ' Each argument is a code, a name and a group joined by '|'. The tests later pass these
        ' codes to EnterLine and find them again as Party_Code in Summery_Record.
        CreateAccounts("CASH1|Cash|Cash-in-Hand", "BANK1|Bank|Bank Accounts", "SUPP1|Supplier|Sundry Creditors", "CUST1|Customer|Sundry Debtors", "RENT1|Rent|Indirect Expenses")
    End Sub

    ''' <summary>The voucher from its menu item: the hidden main window takes it in but can't show it, so it is shown afresh.</summary>
    Private Shared Function Open(ByVal menu As String, ByVal form As String) As Form
        ' The My.Forms property is looked up once and then read again. A disposed default instance
        ' is replaced by a new one on the next read.
        Dim instance As PropertyInfo = GetType(MyForms).GetProperty(form)
        ' The menu item is fetched as a non-public instance property of MDI and clicked, so the
        ' same handler a user triggers runs here.
        CType(GetType(MDI).GetProperty(menu, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Forms.MDI), ToolStripItem).PerformClick()
        ' The handler is taken to have run because it made the main window the form's MdiParent.
        Assert.Same(Forms.MDI, CType(instance.GetValue(Forms), Form).MdiParent)
        ' Disposing this instance makes the next property read return a fresh form, which is then
        ' shown on its own.
        CType(instance.GetValue(Forms), Form).Dispose()
        Dim f As Form = CType(instance.GetValue(Forms), Form)
        f.Show()
        Return f
    End Function

    ''' <summary>One grid line: the nature picked in cmb_nature, the account from the list, the amount typed.</summary>
    Private Shared Sub EnterLine(ByVal f As Form, ByVal nature As String, ByVal account As String, ByVal amount As String)
        Dim grid As AxMSFlexGrid = C(Of AxMSFlexGrid)(f, "Grid1")
        ' Each line is entered on the grid's last row, starting at column 1, where a keypress
        ' brings up cmb_nature.
        grid.Row = grid.Rows - 1 : grid.Col = 1
        Type(grid, "D"c)
        Dim cmb As ComboBox = C(Of ComboBox)(f, "cmb_nature")
        cmb.SelectedItem = nature
        Key(cmb, Keys.Enter)
        ' The account's first letter starts the pick-list search. The full code is then put in
        ' txt_search and confirmed with Enter.
        Type(grid, account(0))
        Dim search As TextBox = C(Of TextBox)(f, "txt_search")
        search.Text = account
        Key(search, Keys.Enter)
        Type(grid, ChrW(13))
        ' A Credit line needs a second Enter to step past the debit amount column. In the later
        ' edit, row 1's debit sits in column 4 and row 2's credit in column 5.
        If nature = "Credit" Then Type(grid, ChrW(13))
        SetAmount(f, amount)
    End Sub

    ''' <summary>Types an amount into the current cell through txt_grid.</summary>
    Private Shared Sub SetAmount(ByVal f As Form, ByVal amount As String)
        ' The first character typed on the grid opens txt_grid. The whole amount is then written
        ' there and confirmed, so "500" is entered in full.
        Type(C(Of AxMSFlexGrid)(f, "Grid1"), amount(0))
        Dim editor As TextBox = C(Of TextBox)(f, "txt_grid")
        editor.Text = amount
        Key(editor, Keys.Enter)
    End Sub

    ''' <summary>Runs one search of the Edit panel and returns the voucher numbers Grid3 lists.</summary>
    Private Shared Function Search(ByVal f As Form, ByVal panelButton As String, ByVal showButton As String, ByVal closeButton As String) As String
        ' The panel button opens the search and the show button fills Grid3.
        Click(f, panelButton)
        Click(f, showButton)
        Dim grid3 As AxMSFlexGrid = C(Of AxMSFlexGrid)(f, "Grid3")
        Dim found As String = ""
        ' Row 0 is the header. Column 1 of each result row holds a voucher number, so a voucher
        ' with three lines gives "1 1 1".
        For r As Integer = 1 To grid3.Rows - 1
            found &= grid3.get_TextMatrix(r, 1) & " "
        Next
        ' Going back and closing the panel returns the form to its voucher view before the next
        ' search.
        Click(f, "cmd_back")
        Click(f, closeButton)
        Return found.Trim()
    End Function

    <Theory>
    <InlineData("mnu_cash", "Frm_Cash_voucher3", "Cash", "CASH", "RENT1", "CASH1")>
    <InlineData("mnu_bank", "Frm_Bank", "Bank", "RECEIPT", "CASH1", "CUST1")>
    <InlineData("mnu_journal", "Frm_Journal_voucher3", "Journal", "JOURNAL", "RENT1", "SUPP1")>
    <InlineData("mnu_debit", "Frm_Debit", "Debit", "DEBIT", "SUPP1", "RENT1")>
    <InlineData("mnu_credit", "Frm_Credit", "Credit", "CREDIT", "RENT1", "CUST1")>
    Public Sub A_voucher_is_entered_saved_found_loaded_changed_printed_and_deleted(ByVal menu As String, ByVal form As String, ByVal table As String, ByVal type As String, ByVal debit As String, ByVal credit As String)
        NewCompany()
        Dim f As Form = Open(menu, form)
        Dim report As Integer = -1
        ' The callback receives the report form, stores its detail row count in report and closes
        ' it. "Yes" answers the delete confirmation asserted further down.
        Using u As New User(Sub(r As Form)
                                report = CType(r, Frm_Reporter).DetailTableBindingSource.List.Count
                                r.Close()
                            End Sub, "Yes")
            Assert.Equal("1", C(Of TextBox)(f, "txt_voucher_no").Text)
            ' One debit of 500 against credits of 300 and 200 balances. This gives a master total
            ' of 500, three detail rows and three ledger rows.
            EnterLine(f, "Debit", debit, "500")
            EnterLine(f, "Credit", credit, "300")
            EnterLine(f, "Credit", credit, "200")
            Click(f, "Cmd_Save")
            Assert.Empty(u.Messages)
            Assert.Equal(1L, CLng(Scalar("select count(*) from " & table & "_Master where Voucher_No = 1 and Total_Amount = 500")))
            Assert.Equal(3L, CLng(Scalar("select count(*) from " & table & "_Details")))
            Assert.Equal(3L, CLng(Scalar("select count(*) from Summery_Record where Transaction_Type = '" & type & "' and ID = 1")))

            ' Update mode must be on before the Edit panel's searches are used.
            Click(f, "Cmd_update")
            C(Of TextBox)(f, "Rpt_voucher").Text = "1"
            Assert.Equal("1 1 1", Search(f, "cmd_orderno", "Button2", "Button3"))
            Dim day As Date = C(Of DateTimePicker)(f, "dtp_Date").Value.Date
            ' The range runs one day either side of the voucher date, so the voucher falls inside
            ' it.
            C(Of DateTimePicker)(f, "dtp1").Value = day.AddDays(-1)
            C(Of DateTimePicker)(f, "DTP2").Value = day.AddDays(1)
            Assert.Equal("1 1 1", Search(f, "cmd_datewise", "Button5", "Button4"))
            ' The range 400 to 600 includes the total of 500. Grid3 then holds a header plus the
            ' voucher's three lines, which is 4 rows.
            C(Of TextBox)(f, "txt_amt_from").Text = "400"
            C(Of TextBox)(f, "txt_amt_to").Text = "600"
            Click(f, "cmd_amount")
            Click(f, "Button7")
            Dim grid3 As AxMSFlexGrid = C(Of AxMSFlexGrid)(f, "Grid3")
            Assert.Equal(4, grid3.Rows)
            grid3.Row = 2
            ' OnDoubleClick is protected, so it is invoked through reflection. This loads the
            ' voucher of the selected row the way a user's double-click does.
            GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid3, {EventArgs.Empty})
            Dim grid As AxMSFlexGrid = C(Of AxMSFlexGrid)(f, "Grid1")
            ' The 5 rows are the header, the three loaded lines and the blank entry row.
            Assert.Equal(5, grid.Rows)
            Assert.Equal(debit, grid.get_TextMatrix(1, 2))

            ' The debit goes from 500 to 600 and the first credit from 300 to 400. The credits,
            ' 400 + 200 = 600, still balance.
            grid.Row = 1 : grid.Col = 4
            SetAmount(f, "600")
            grid.Row = 2 : grid.Col = 5
            SetAmount(f, "400")
            Click(f, "Cmd_Save")
            Assert.Empty(u.Messages)
            Assert.Equal(1L, CLng(Scalar("select count(*) from " & table & "_Master where Total_Amount = 600")))
            ' Debits are stored negative, as the currency test shows, so the 600 debit sums to
            ' -600. The ledger count staying at 3 shows that resaving replaces the rows rather
            ' than adding to them.
            Assert.Equal(-600.0, CDbl(Scalar("select sum(Amount) from Summery_Record where Transaction_Type = '" & type & "' and Amount < 0")))
            Assert.Equal(3L, CLng(Scalar("select count(*) from Summery_Record")))

            Click(f, "Cmd_Print")
            ' Printing passes the report form to the callback, and its detail list holds the
            ' voucher's three lines.
            Assert.Equal(3, report)
            Click(f, "Cmd_delete")
            Assert.Equal({"Are you sure want to Delete ?"}, u.Messages)
            Assert.Equal(0L, CLng(Scalar("select count(*) from " & table & "_Master")))
            Assert.Equal(0L, CLng(Scalar("select count(*) from " & table & "_Details")))
            Assert.Equal(0L, CLng(Scalar("select count(*) from Summery_Record")))
        End Using
    End Sub

    ''' <summary>Enters a two-line journal voucher of the given sides and presses Save; returns the messages shown.</summary>
    Private Shared Function SaveJournal(ByVal debit As String, ByVal credit As String, Optional ByVal day As Date = Nothing) As List(Of String)
        Dim f As Form = Open("mnu_journal", "Frm_Journal_voucher3")
        Using u As New User()
            ' Comparing with Nothing tests for the default Date, so callers that give no day keep
            ' the picker's own date.
            If day <> Nothing Then C(Of DateTimePicker)(f, "dtp_Date").Value = day
            EnterLine(f, "Debit", "RENT1", debit)
            EnterLine(f, "Credit", "SUPP1", credit)
            Click(f, "Cmd_Save")
            f.Close()
            Return u.Messages
        End Using
    End Function

    <Fact>
    Public Sub Save_refuses_a_voucher_whose_debits_and_credits_differ()
        NewCompany()
        ' Debits of 500 against credits of 400 differ, so neither the master nor the ledger gets a
        ' row.
        Assert.Equal({"Debit credit amount should be equal."}, SaveJournal("500", "400"))
        Assert.Equal(0L, CLng(Scalar("select count(*) from Journal_Master")))
        Assert.Equal(0L, CLng(Scalar("select count(*) from Summery_Record")))
    End Sub

    <Fact>
    Public Sub Save_refuses_a_date_outside_the_financial_year()
        NewCompany()
        Dim yearEnd As Date = CDate(Scalar("select Fine_To from Company_Creation"))
        ' The date is one day after Fine_To, the financial year's end.
        Assert.Equal({"Date is out of Range of Financial Date."}, SaveJournal("500", "500", yearEnd.AddDays(1)))
        Assert.Equal(0L, CLng(Scalar("select count(*) from Journal_Master")))
    End Sub

    <Fact>
    Public Sub A_frozen_date_refuses_save_and_delete()
        NewCompany()
        Assert.Empty(SaveJournal("500", "500"))
        Dim day As Date = CDate(Scalar("select Delivery_Date from Journal_Master"))
        ' The freeze runs from ten days before the saved voucher's date up to that date itself.
        ' The dates are written as #MM/dd/yyyy# literals.
        Exec("Insert into Freeze_Date(S_no,From_Date,To_Date) values (1,#" & Format(day.AddDays(-10), "MM/dd/yyyy") & "#,#" & Format(day, "MM/dd/yyyy") & "#)")
        ' A second voucher on the frozen day is refused even though it balances.
        Assert.Equal({"Date has been freeze."}, SaveJournal("300", "300", day))
        Dim f As Form = Open("mnu_journal", "Frm_Journal_voucher3")
        Using u As New User("Yes")
            Click(f, "Cmd_update")
            C(Of TextBox)(f, "Rpt_voucher").Text = "1"
            Click(f, "cmd_orderno")
            Click(f, "Button2")
            ' No Grid3 row is set here, so the double-click loads whatever row is current. The
            ' only voucher is number 1.
            GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(C(Of AxMSFlexGrid)(f, "Grid3"), {EventArgs.Empty})
            Click(f, "Cmd_delete")
            Assert.Equal({"Date has been freeze."}, u.Messages)
        End Using
        ' The refused delete leaves the first voucher's master row and both of its ledger rows.
        Assert.Equal(1L, CLng(Scalar("select count(*) from Journal_Master")))
        Assert.Equal(2L, CLng(Scalar("select count(*) from Summery_Record")))
    End Sub

    <Fact>
    Public Sub Ledger_rows_carry_each_line_signed_at_the_voucher_currency_rate_also_after_it_is_loaded_again()
        NewCompany()
        Exec("Insert into Currency_Creation(S_No,Currency_Name,Currency_Symbol,Decimal_Place) values (2,'Dollar','$',2)")
        ' One $ is worth 2 Rs., so a line of 500 in $ becomes 1000.
        Exec("Insert into Currency_Relation(S_no,Currency1,Rate,Currency2) values (1,'$',2,'Rs.')")
        Dim f As Form = Open("mnu_debit", "Frm_Debit")
        Using u As New User()
            C(Of ComboBox)(f, "cmb_currency").SelectedItem = "$"
            EnterLine(f, "Debit", "SUPP1", "500")
            EnterLine(f, "Credit", "RENT1", "500")
            Click(f, "Cmd_Save")
            ' A fresh form is opened so that loading the saved voucher is tested apart from the
            ' form that saved it.
            f = Open("mnu_debit", "Frm_Debit")
            Click(f, "Cmd_Cancel")
            Click(f, "Cmd_update")
            C(Of TextBox)(f, "Rpt_voucher").Text = "1"
            Click(f, "cmd_orderno")
            Click(f, "Button2")
            GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(C(Of AxMSFlexGrid)(f, "Grid3"), {EventArgs.Empty})
            ' Loading must restore the voucher's currency, or the second save would post at a
            ' different rate.
            Assert.Equal("$", C(Of ComboBox)(f, "cmb_currency").Text)
            Click(f, "Cmd_Save")
            Assert.Empty(u.Messages)
        End Using
        Dim ledger As DataTable = Rows("select Party_Code, Amount, Bill_No, Under from Summery_Record where Transaction_Type = 'DEBIT' and ID = 1 order by Amount")
        Assert.Equal(2, ledger.Rows.Count)
        ' Ordered by Amount, the negative debit line of SUPP1 comes first at -1000, then RENT1's
        ' credit of 1000. Both carry Bill_No 1, the voucher number.
        Assert.Equal({"SUPP1", "-1000", "1", "28"}, ledger.Rows(0).ItemArray.Select(Function(x) CStr(x)))
        Assert.Equal({"RENT1", "1000", "1", "23"}, ledger.Rows(1).ItemArray.Select(Function(x) CStr(x)))
        ' The master keeps the symbol and rate chosen when the voucher was entered.
        Assert.Equal("$ 2", Rows("select Currency, Rate from Debit_Master").Rows(0).ItemArray.Aggregate(Function(x, y) x & " " & y))
    End Sub
End Class
