Imports System.Reflection
Imports AxMSFlexGridLib
Imports Financial_Accounting.My.MyProject

''' <summary>
''' Sale order (Frm_Sales), sale invoice (Frm_Sales_Register) and sale return
''' (Frm_Sales_Return) on a company of the test's own, entered as a user enters them: the party from
''' its list, an item through the pick-list with its quantity typed over the cell, an item by its
''' barcode, a bill sundry in Grid2; then found, loaded, changed, printed and deleted.
''' </summary>
Public Class SalesTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets a fresh company: one debtor party C001, one store Main, Widget at 50 (barcode
    ''' W123), Gadget at 120 (barcode G456), a fixed-amount additive Freight sundry, and an opening
    ''' stock of 100 of each item, so a sale of 5 leaves stock positive and a sale of 150 drives
    ''' IT01 to -50.
    ''' </summary>
    Public Sub New()
        OpenNewCompany()
        CreateAccounts("C001|Alpha Traders|Sundry Debtors")
        Exec("insert into Store_Creation (S_No,Store_Name) values (1,'Main')")
        Exec("insert into Item_Creation (S_no,Item_Code,Item_Name,Sale_Price,Barcode_Value) values (1,'IT01','Widget',50,'W123'),(2,'IT02','Gadget',120,'G456')")
        Exec("insert into Bill_Sundry_Master (S_no,Sundry_Name,Amount_Type,Amt_Type,Percentage) values (1,'Freight','Amount','Additive',0)")
        Exec("insert into Stock_Record (S_No,Store_Name,Dated,Item_Code,Qty,""Transaction"") values (0,'Main','2000-01-01','IT01',100,'OPENING'),(0,'Main','2000-01-01','IT02',100,'OPENING')")
    End Sub

    ''' <summary>Closes the sale forms a failed test leaves open, so that the next test gets them fresh.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' OpenForms is copied into an ArrayList first because closing a form removes it from that
        ' collection, and enumerating the live collection while it shrinks would throw.
        For Each f As Form In New ArrayList(Application.OpenForms)
            ' Only the three sale forms are closed; any other form a test opened is left as it is.
            If TypeOf f Is Frm_Sales Or TypeOf f Is Frm_Sales_Register Or TypeOf f Is Frm_Sales_Return Then f.Close()
        Next
    End Sub

    ''' <summary>The rows of a query, fields joined by spaces and rows by "; ".</summary>
    Private Shared Function Table(ByVal sql As String) As String
        ' Each row's ItemArray is joined with spaces, so a master row reads like "100 C001 Alpha
        ' Traders 6 370 390 Pending" and the assertions compare whole tables as one string; an
        ' empty result gives an empty string.
        Return String.Join("; ", Rows(sql).Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray)))
    End Function

    ''' <summary>Types the first letter on the grid's cell, the rest in the pick-list's search box, and Enter.</summary>
    Private Shared Sub Pick(ByVal f As Form, ByVal grid As String, ByVal row As Integer, ByVal text As String)
        ' Column 1 is the code column, and typing the first character there opens the pick-list;
        ' text must not be empty, or text(0) throws.
        Dim g = C(Of AxMSFlexGrid)(f, grid)
        g.Row = row : g.Col = 1
        Type(g, text(0))
        ' The full text is then set in the pick-list's search box and Enter accepts the first
        ' match, so the code or sundry name must be exact enough to come first.
        C(Of TextBox)(f, "txt_search").Text = text
        Key(C(Of TextBox)(f, "txt_search"), Keys.Enter)
    End Sub

    ''' <summary>Types a number on a grid cell, which opens the editor over it, and Enter.</summary>
    Private Shared Sub Edit(ByVal f As Form, ByVal grid As String, ByVal editor As String, ByVal row As Integer, ByVal col As Integer, ByVal value As String)
        Dim g = C(Of AxMSFlexGrid)(f, grid)
        g.Row = row : g.Col = col
        ' The first character typed on the cell opens the editor named by the caller (txt_grid for
        ' Grid1, Txt_Grid2 for Grid2); the whole value then replaces what that keystroke put
        ' there.
        Type(g, value(0))
        C(Of TextBox)(f, editor).Text = value
        Key(C(Of TextBox)(f, editor), Keys.Enter)
    End Sub

    ''' <summary>Party C001 (or the one given), store Main, Widget by code with the quantity given, Gadget by barcode, Freight 20.</summary>
    Private Shared Sub EnterVoucher(ByVal f As Form, ByVal qty As String, Optional ByVal party As String = "C001")
        ' With qty "5" this voucher comes to Widget 5 × 50 = 250 plus Gadget 1 × 120 = 120, so
        ' quantity 6 and amount 370; Freight 20 on top makes a grand total of 390.
        C(Of ComboBox)(f, "cmb_customer").SelectedItem = party
        C(Of ComboBox)(f, "cmb_store").SelectedItem = "Main"
        Pick(f, "Grid1", 1, "IT01")
        ' Quantity is column 3 of Grid1, typed over row 1 after the pick-list has filled it.
        Edit(f, "Grid1", "txt_grid", 1, 3, qty)
        ' The barcode box adds Gadget as the next row with quantity 1, which is why Gadget always
        ' appears as the second detail row.
        C(Of TextBox)(f, "txt_barread").Text = "G456"
        Key(C(Of TextBox)(f, "txt_barread"), Keys.Enter)
        Pick(f, "Grid2", 1, "Freight")
        ' Column 5 of Grid2 is the sundry's amount.
        Edit(f, "Grid2", "Txt_Grid2", 1, 5, "20")
    End Sub

    ''' <summary>Cancel, Edit, voucher number wise, Show, and Enter on the first row found.</summary>
    Private Shared Sub Find(ByVal f As Form, ByVal voucher As String)
        ' Cancel comes first so that any voucher on screen is dropped before the form switches to
        ' edit mode and searches.
        Click(f, "Cmd_Cancel")
        Click(f, "Cmd_update")
        Click(f, "cmd_orderno")
        C(Of TextBox)(f, "Rpt_voucher").Text = voucher
        Click(f, "Button2")
        ' Row 0 of Grid3 is the header, so row 1 is the first voucher found; Enter on it loads
        ' that voucher into the form.
        C(Of AxMSFlexGrid)(f, "Grid3").Row = 1
        Key(C(Of AxMSFlexGrid)(f, "Grid3"), Keys.Enter)
    End Sub

    ''' <summary>Prints and returns the item codes the preview shows.</summary>
    Private Shared Function Print(ByVal f As Form, ByVal u As User) As String
        Dim shown As New List(Of String)
        ' The reply is queued before Cmd_Print is clicked, so it is ready when the preview opens;
        ' it reads Field1 of each detail row in the reporter's binding source, then closes the
        ' preview.
        u.Reply(New Action(Of Form)(Sub(p As Form)
                                        For Each r As DataRowView In Forms.Frm_Reporter.DetailTableBindingSource
                                            shown.Add(r("Field1") & "")
                                        Next
                                        p.Close()
                                    End Sub))
        ' The returned codes keep the order of the preview's rows, e.g. "IT01 IT02".
        Click(f, "Cmd_Print")
        Return String.Join(" ", shown)
    End Function

    <Fact>
    Public Sub SaleOrder()
        ' The form is opened through its menu item so the menu's own set-up runs, as opposed to
        ' Show used in the shorter tests.
        Dim f = Open(Forms.MDI.SaleOrderMenu, Function() Forms.Frm_Sales)
        Using u As New User()
            EnterVoucher(f, "5")
            Click(f, "Cmd_Save")
            ' Voucher 100 is the first order number this company offers; 6, 370 and 390 are the
            ' totals traced in EnterVoucher.
            Assert.Equal("100 C001 Alpha Traders 6 370 390 Pending", Table("select Voucher_no,Customer_Code,Customer_Name,Total_Qty,Total_Amount,Grand_Total,Status from Sale_Order_Master"))
            Assert.Equal("IT01 5 250; IT02 1 120", Table("select Item_Code,Qty,Amount from Sale_Order_Details"))
            Assert.Equal("Freight 20", Table("select Tax_Name,Amt from Sale_Tax_Details"))
            ' Find loads voucher 100 back; the customer name box then shows the party's name from
            ' the saved order.
            Find(f, "100")
            Assert.Equal("Alpha Traders", C(Of TextBox)(f, "txt_customer_name").Text)
            ' Cutting Widget to 2 gives 2 × 50 = 100, so the amount is 100 + 120 = 220 and the
            ' grand total 220 + 20 = 240; the count of 1 shows the save replaced the order and did
            ' not add a second one.
            Edit(f, "Grid1", "txt_grid", 1, 3, "2")
            Click(f, "Cmd_Save")
            Assert.Equal("IT01 2 100; IT02 1 120", Table("select Item_Code,Qty,Amount from Sale_Order_Details"))
            Assert.Equal("1 240", Table("select count(*),Grand_Total from Sale_Order_Master"))
            Assert.Equal("IT01 IT02", Print(f, u))
            ' This "Yes" answers the delete confirmation; the last assertion lets only such "Are
            ' you sure" prompts through and fails on any other message.
            u.Reply("Yes")
            Click(f, "Cmd_delete")
            ' A delete must remove the master row together with its item and sundry rows.
            Assert.Equal("0 0 0", Table("select (select count(*) from Sale_Order_Master),(select count(*) from Sale_Order_Details),(select count(*) from Sale_Tax_Details)"))
            Assert.Empty(u.Messages.Where(Function(m) Not m.StartsWith("Are you sure")))
        End Using
    End Sub

    ''' <summary>The program's working date, as the databases keep dates.</summary>
    Private Shared Function Today() As String
        ' Stored dates are compared as yyyy-MM-dd text, so seeded rows use the program's own
        ' working date in that form.
        Return Format(Get_Todays_date(), "yyyy-MM-dd")
    End Function

    ''' <summary>
    ''' Seeds order 100 with the same figures EnterVoucher would give at quantity 5, under the
    ''' status given.
    ''' </summary>
    Private Shared Sub PendingOrder(ByVal status As String)
        Exec("insert into Sale_Order_Master (S_no,Customer_Code,Customer_Name,Address,Voucher_no,Delivery_Date,Expiration_Date,Total_Qty,Total_Amount,Grand_Total,Store_Name,Currency,Rate,Status) values (1,'C001','Alpha Traders','1 High St',100,'" & Today() & "','" & Today() & "',6,370,390,'Main','Rs.',1,'" & status & "')")
        ' These inserts have no column list, so they rely on the table's column order: serial,
        ' code, name, quantity, rate, amount.
        Exec("insert into Sale_Order_Details values (1,'IT01','Widget',5,50,250),(1,'IT02','Gadget',1,120,120)")
        Exec("insert into Sale_Tax_Details (S_no,Tax_Name,Rate,Percentage,Nature,Amt,ByRate) values (1,'Freight',0,'Amount','Additive',20,0)")
    End Sub

    <Fact>
    Public Sub SaleInvoiceFromOrder()
        PendingOrder("Pending")
        Dim f = Open(Forms.MDI.SaleMenu, Function() Forms.Frm_Sales_Register)
        Using u As New User()
            C(Of TextBox)(f, "txt_voucher_no").Text = "100"
            ' Button11 pulls the order whose number is in the voucher box into the invoice, which
            ' is then saved without typing any item.
            Click(f, "Button11")
            Click(f, "Cmd_Save")
            Assert.Equal("100 C001 6 390", Table("select Voucher_no,Customer_Code,Total_Qty,Grand_Total from Sales_Master"))
            ' Invoicing an order marks it Delivered; deleting the invoice later sets it back to
            ' Pending.
            Assert.Equal("Delivered", Scalar("select Status from Sale_Order_Master"))
            ' Sales take stock out, so the stock rows carry negative quantities and amounts.
            Assert.Equal("IT01 -5 -250; IT02 -1 -120", Table("select Item_Code,Qty,Amount from Stock_Record where ""Transaction""='SALE'"))
            ' The ledger rows balance: the party owes -390, sales are credited 370 and freight 20,
            ' and -390 + 370 + 20 = 0. After the edit below the same holds with -240 + 220 + 20.
            Assert.Equal("C001 -390 Sundry Debtors; C001 370 Sales A/c; Freight 20 Duties & Taxes", Table("select Party_Code,Amount,Account_Group from Summery_Record where Transaction_Type='SALE'"))
            Find(f, "100")
            Edit(f, "Grid1", "txt_grid", 1, 3, "2")
            Click(f, "Cmd_Save")
            Assert.Equal("IT01 -2; IT02 -1", Table("select Item_Code,Qty from Stock_Record where ""Transaction""='SALE'"))
            Assert.Equal("-240; 220; 20", Table("select Amount from Summery_Record where Transaction_Type='SALE'"))
            Assert.Equal("IT01 IT02", Print(f, u))
            u.Reply("Yes")
            Click(f, "Cmd_delete")
            Assert.Equal("0 0 0 0 0", Table("select (select count(*) from Sales_Master),(select count(*) from Sales_Details),(select count(*) from Sales_Register_Tax_Details),(select count(*) from Stock_Record where ""Transaction""='SALE'),(select count(*) from Summery_Record)"))
            Assert.Equal("Pending", Scalar("select Status from Sale_Order_Master"))
            Assert.Empty(u.Messages.Where(Function(m) Not m.StartsWith("Are you sure")))
        End Using
    End Sub

    <Fact>
    Public Sub SaleReturnOfPartOfInvoice()
        ' A saved invoice is seeded straight into the tables, with a grand total of 370 and no
        ' sundry, so the return starts from items only.
        Exec("insert into Sales_Master (S_no,Customer_Code,Customer_Name,Address,Voucher_no,Delivery_Date,Expiration_Date,Total_Qty,Total_Amount,Grand_Total,Store_Name,Currency,Rate) values (1,'C001','Alpha Traders','1 High St',100,'" & Today() & "','" & Today() & "',6,370,370,'Main','Rs.',1)")
        Exec("insert into Sales_Details values (1,'IT01','Widget',5,50,250),(1,'IT02','Gadget',1,120,120)")
        Dim f = Open(Forms.MDI.SaleReturnMenu, Function() Forms.Frm_Sales_Return)
        Using u As New User()
            C(Of TextBox)(f, "txt_voucher_no").Text = "100"
            ' Button11 loads invoice 100 into the return; Row 2 is the Gadget line, and cmd_remove
            ' drops it, leaving only the 5 Widgets.
            Click(f, "Button11")
            C(Of AxMSFlexGrid)(f, "Grid1").Row = 2
            Click(f, "cmd_remove")
            Click(f, "Cmd_Save")
            Assert.Equal("100 C001 5 250", Table("select Voucher_no,Customer_Code,Total_Qty,Grand_Total from Sales_Return_master"))
            ' A return puts stock back, so quantity and amount are positive: 5 × 50 = 250.
            Assert.Equal("IT01 5 250", Table("select Item_Code,Qty,Amount from Stock_Record where ""Transaction""='SALE RETURN'"))
            ' The ledger entries mirror a sale: the party is credited 250 and sales debited 250.
            Assert.Equal("C001 250 Sundry Debtors; C001 -250 Sales A/c", Table("select Party_Code,Amount,Account_Group from Summery_Record where Transaction_Type='SALE RETURN'"))
            Find(f, "100")
            Assert.Equal("Alpha Traders", C(Of TextBox)(f, "txt_customer_name").Text)
            ' Cutting the return to 3 gives 3 × 50 = 150 in stock and in both ledger rows.
            Edit(f, "Grid1", "txt_grid", 1, 3, "3")
            Click(f, "Cmd_Save")
            Assert.Equal("IT01 3 150", Table("select Item_Code,Qty,Amount from Stock_Record where ""Transaction""='SALE RETURN'"))
            Assert.Equal("150; -150", Table("select Amount from Summery_Record"))
            Assert.Equal("IT01", Print(f, u))
            u.Reply("Yes")
            Click(f, "Cmd_delete")
            Assert.Equal("0 0 0 0", Table("select (select count(*) from Sales_Return_master),(select count(*) from Sales_Return_Details),(select count(*) from Stock_Record where ""Transaction""='SALE RETURN'),(select count(*) from Summery_Record)"))
            Assert.Empty(u.Messages.Where(Function(m) Not m.StartsWith("Are you sure")))
        End Using
    End Sub

    ''' <summary>
    ''' A customer made through Masters > Customer (group Sales A/c) is a party of the sale vouchers,
    ''' not of the purchase ones, and a sale to it saves, its ledger row under Bank Accounts.
    ''' </summary>
    <Fact>
    Public Sub CustomerFromMastersIsASaleParty()
        ' The customer form is opened from its menu item, and its title confirms it is the
        ' creation form and not the modification one.
        Dim m = Open(Forms.MDI.mnucustomer, Function() Forms.Frm_Customer)
        Using u As New User()
            Assert.Equal("Customer Creation", m.Text)
            m.txt_accountgroup.Text = "Sales A/c" : m.txt_Customer_name.Text = "Beta Stores" : m.txt_customer_id.Text = "C002"
            Click(m, "Cmd_Save")
            ' The form is disposed so that it does not stay open into the rest of the test.
            m.Dispose()
            ' Each purchase form is shown only to read its party list and is then disposed; the
            ' sale forms stay open, and Frm_Sales_Register goes on to take the voucher.
            For Each f As Form In New Form() {Forms.Frm_Purchase, Forms.Frm_Purchase_Register, Forms.Frm_Purchase_Return}
                Assert.DoesNotContain("C002", C(Of ComboBox)(Show(f), "cmb_customer").Items.Cast(Of String))
                f.Dispose()
            Next
            For Each f As Form In New Form() {Forms.Frm_Sales, Forms.Frm_Sales_Return, Forms.Frm_Sales_Register}
                Assert.Contains("C002", C(Of ComboBox)(Show(f), "cmb_customer").Items.Cast(Of String))
            Next
            ' The invoice uses the new customer as party; its totals come out as traced in
            ' EnterVoucher, 390.
            EnterVoucher(Forms.Frm_Sales_Register, "5", "C002")
            Click(Forms.Frm_Sales_Register, "Cmd_Save")
            Assert.Empty(u.Messages)
        End Using
        Assert.Equal("C002 Beta Stores 390", Table("select Customer_Code,Customer_Name,Grand_Total from Sales_Master"))
        Assert.Equal("C002 -390 Bank Accounts; C002 370 Sales A/c", Table("select Party_Code,Amount,Account_Group from Summery_Record where Transaction_Type='SALE' and Party_Code='C002'"))
    End Sub

    <Fact>
    Public Sub EmptyVoucherIsRefused()
        ' Each sale form gets a party and a store but no item, and saving must be refused with one
        ' message.
        For Each f As Form In New Form() {Forms.Frm_Sales, Forms.Frm_Sales_Register, Forms.Frm_Sales_Return}
            Show(f)
            C(Of ComboBox)(f, "cmb_customer").SelectedItem = "C001"
            C(Of ComboBox)(f, "cmb_store").SelectedItem = "Main"
            ' A new User per form keeps each form's messages apart, so each assertion sees exactly
            ' one message.
            Using u As New User()
                Click(f, "Cmd_Save")
                Assert.Equal({"Please enter Item's Detail."}, u.Messages)
            End Using
        Next
        ' No master row is written by any of the three forms.
        Assert.Equal("0 0 0", Table("select (select count(*) from Sale_Order_Master),(select count(*) from Sales_Master),(select count(*) from Sales_Return_master)"))
    End Sub

    <Fact>
    Public Sub DeliveredOrderIsNotDeleted()
        PendingOrder("Delivered")
        Dim f = Show(Forms.Frm_Sales)
        Using u As New User()
            Find(f, "100")
            ' The "Yes" is queued in case a confirmation comes first; taking Last() checks the
            ' refusal whether or not a confirmation was asked.
            u.Reply("Yes")
            Click(f, "Cmd_delete")
            Assert.Equal("You can’t delete. Order is already delivered.", u.Messages.Last())
        End Using
        ' The order and both of its detail rows stay.
        Assert.Equal("1 2", Table("select (select count(*) from Sale_Order_Master),(select count(*) from Sale_Order_Details)"))
    End Sub

    <Fact>
    Public Sub NegativeStockAnsweredNoSavesNothing()
        Dim f = Show(Forms.Frm_Sales_Register)
        ' The User answers "No" to the one question asked, the negative-stock warning.
        Using u As New User("No")
            ' 150 of IT01 against an opening stock of 100 leaves -50, which raises the warning;
            ' Gadget's 1 does not.
            EnterVoucher(f, "150")
            Click(f, "Cmd_Save")
            Assert.Equal({"Stock of Item IT01 going on Negative." & vbCr & "Would you like to Continue?"}, u.Messages)
        End Using
        ' Answering No must stop the save before any master, stock or ledger row is written.
        Assert.Equal("0 0 0", Table("select (select count(*) from Sales_Master),(select count(*) from Stock_Record where ""Transaction""='SALE'),(select count(*) from Summery_Record)"))
    End Sub

    <Fact>
    Public Sub OrderNumberIsUniqueAndFollowsItsVoucherNumbering()
        PendingOrder("Pending")
        Dim f = Show(Forms.Frm_Sales)
        Dim no = C(Of TextBox)(f, "txt_voucher_no")
        ' With order 100 already present, the form offers the next number, 101.
        Assert.Equal("101", no.Text)
        Using u As New User()
            ' Retyping the taken number 100 must be refused on save, leaving the one seeded order.
            no.Text = "100"
            EnterVoucher(f, "1")
            Click(f, "Cmd_Save")
            Assert.Equal({"Voucher No. already exist."}, u.Messages)
        End Using
        Assert.Equal(1, CInt(Scalar("select count(*) from Sale_Order_Master")))
        ' Automated numbering: Start_From, or one past the highest order number when that is higher.
        Exec("update Voucher_Creation set Voucher_Numbering='Automated', Start_From=50 where Voucher_Name='Sales'")
        Dim type = C(Of ComboBox)(f, "cmb_Voucher")
        type.SelectedItem = "Sales"
        Assert.Equal("101", no.Text)
        Assert.True(no.ReadOnly)
        ' This update has no where clause, so it sets Start_From on every voucher type.
        Exec("update Voucher_Creation set Start_From=500")
        ' Clearing the selection first makes choosing "Sales" again a real change, so the form
        ' reads the new Start_From 500, which beats 101.
        type.SelectedIndex = -1
        type.SelectedItem = "Sales"
        Assert.Equal("500", no.Text)
    End Sub
End Class
