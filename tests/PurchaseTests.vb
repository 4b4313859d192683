Imports System.Reflection
Imports AxMSFlexGridLib
Imports Financial_Accounting.My.MyProject

''' <summary>
''' Purchase order (Frm_Purchase), purchase invoice (Frm_Purchase_Register) and purchase
''' return (Frm_Purchase_Return), opened from their menu items and worked as a user works them: the
''' vendor from its list, items through the pick-list by code or name with the quantity typed over
''' the cell, bill sundries in Grid2, the form's buttons and search panels.
''' </summary>
Public Class PurchaseTests
    Implements IDisposable

    ''' <summary>A company with a store, a vendor, two items (purchase price 10 and 20) and three bill sundries.</summary>
    Public Sub New()
        OpenNewCompany()
        Currency_Format()
        ' The store, vendor, items and sundries get fixed S_no values and codes. Later assertions
        ' compare against these literals, such as 'Main', 'V001', 'Vendor One', '1 Mill Road' and
        ' the purchase prices 10 and 20.
        Exec("Insert into Store_Creation(S_No,Store_Name) values (1,'Main')")
        Exec("Insert into Account_Creation(S_no,Account_Group,Account_Name,Account_No,Billing_Address,Super_Group,Under) values (1,'Sundry Creditors','Vendor One','V001','1 Mill Road','1','28')")
        Exec("Insert into Item_Creation(S_no,Item_Code,Item_Name,Sale_Price,Pur_Price) values (1,'I001','Bolt',15,10),(2,'I002','Nut',30,20)")
        ' Freight and Discount are fixed amounts, one added and one subtracted. VAT is a
        ' percentage sundry: the rate typed on its row gives its amount, and its Percentage 100
        ' comes back as ByRate in Purchase_Tax_Details.
        Exec("Insert into Bill_Sundry_Master(S_no,Sundry_Name,Amount_Type,Percentage,Amt_Type) values (1,'Freight','Fix Amount',0,'Additive'),(2,'Discount','Fix Amount',0,'Subtractive'),(3,'VAT','Percentage',100,'Additive')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        DisposeForms()
    End Sub

    ''' <summary>The rows of a query as text: fields joined by "|", rows by ";".</summary>
    Private Shared Function Texts(ByVal sql As String) As String
        ' DBNull fields become empty text, so a NULL column shows as an empty field between bars.
        ' A query with no rows gives "", which the tests use to assert that nothing was written.
        Return String.Join(";", Rows(sql).Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray.Select(Function(v) CStr(If(IsDBNull(v), "", v))))))
    End Function

    ''' <summary>Picks an item (column 1 by code, 2 by name) or a bill sundry from the list that a key in the cell opens.</summary>
    Private Shared Sub Pick(ByVal f As Form, ByVal grid As String, ByVal row As Integer, ByVal col As Integer, ByVal text As String)
        Dim g = C(Of AxMSFlexGrid)(f, grid)
        g.Row = row : g.Col = col
        ' Only the first character is typed on the grid, which opens the list. The full code or
        ' name is then set on txt_search so Enter chooses it. An empty text would throw on
        ' text(0).
        Type(g, text(0))
        C(Of TextBox)(f, "txt_search").Text = text
        Key(C(Of TextBox)(f, "txt_search"), Keys.Enter)
    End Sub

    ''' <summary>Types a number on a grid cell, which opens the editor over it, and Enter.</summary>
    Private Shared Sub Edit(ByVal f As Form, ByVal grid As String, ByVal editor As String, ByVal row As Integer, ByVal col As Integer, ByVal value As String)
        Dim g = C(Of AxMSFlexGrid)(f, grid)
        g.Row = row : g.Col = col
        ' value(0) needs at least one character, so an empty value throws here before the editor
        ' is filled.
        Type(g, value(0))
        C(Of TextBox)(f, editor).Text = value
        Key(C(Of TextBox)(f, editor), Keys.Enter)
    End Sub

    ''' <summary>Freight 5 and Discount 8 on the sundry rows from the given one on.</summary>
    Private Shared Sub FreightAndDiscount(ByVal f As Form, ByVal row As Integer)
        ' Uses two consecutive sundry rows. Column 5 takes the fixed amount, while the VAT test
        ' types its rate in column 2 instead.
        Pick(f, "Grid2", row, 1, "Freight")
        Edit(f, "Grid2", "Txt_Grid2", row, 5, "5")
        Pick(f, "Grid2", row + 1, 1, "Discount")
        Edit(f, "Grid2", "Txt_Grid2", row + 1, 5, "8")
    End Sub

    ''' <summary>Edit opens the search panel; a criterion, its input and Show list the lines; a double-click on the first loads the voucher.</summary>
    Private Shared Sub Find(ByVal f As Form, ByVal criterion As String, ByVal show As String, ByVal input As Action)
        ' The order matters: Cmd_update shows the search panel, the criterion button chooses how
        ' to search, input fills that criterion's fields, and the Show button lists matches in
        ' Grid3.
        Click(f, "Cmd_update")
        Click(f, criterion)
        input()
        Click(f, show)
        Dim g = C(Of AxMSFlexGrid)(f, "Grid3")
        g.Row = 1
        ' OnDoubleClick is protected on Control, so it is invoked by reflection to raise
        ' DoubleClick as a user would. The row set just before decides which listed voucher is
        ' loaded.
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g, {EventArgs.Empty})
    End Sub

    ''' <summary>Prints the voucher and returns what the report preview was given: the voucher number and its lines.</summary>
    Private Shared Function Print(ByVal u As User, ByVal f As Form) As String
        Dim got As String = Nothing
        ' The handler is registered before Cmd_Print is clicked because the preview form appears
        ' during the click. If no Frm_Reporter appears, got stays Nothing.
        u.Reply(Sub(d As Form)
                    Dim ds = CType(CType(d, Frm_Reporter).DetailTableBindingSource.DataSource, CRDataSet)
                    ' Column 1 of the first MainTable row is the voucher number, and detail
                    ' columns 1 and 3 are item code and quantity. An order of 2 Bolts and 4 Nuts
                    ' gives "100:I001x2.00,I002x4.00".
                    got = ds.MainTable(0)(1) & ":" & String.Join(",", ds.DetailTable.Rows.Cast(Of DataRow)().Select(Function(r) r(1) & "x" & r(3)))
                    d.Close()
                End Sub)
        Click(f, "Cmd_Print")
        Return got
    End Function

    ''' <summary>From its menu item, a purchase order of 2 Bolts (by code) and 3 Nuts (by name), total 80, saved.</summary>
    Private Function EnterOrder(Optional ByVal more As Action(Of Form) = Nothing) As Frm_Purchase
        ' No voucher number is typed, yet the tests find this order as 100. Bolt is picked by code
        ' in column 1 and Nut by name in column 2, with quantities in column 3: 2 x 10 + 3 x 20 =
        ' 80.
        Dim f = Open(Forms.MDI.PurchaseOrderMenu, Function() Forms.Frm_Purchase)
        C(Of ComboBox)(f, "cmb_customer").SelectedItem = "V001"
        C(Of ComboBox)(f, "cmb_store").SelectedItem = "Main"
        Pick(f, "Grid1", 1, 1, "I001")
        Edit(f, "Grid1", "txt_grid", 1, 3, "2")
        Pick(f, "Grid1", 2, 2, "Nut")
        Edit(f, "Grid1", "txt_grid", 2, 3, "3")
        ' more runs after the items and before Cmd_Save, so the sundries or voucher number it sets
        ' are part of the saved order.
        If more IsNot Nothing Then more(f)
        Click(f, "Cmd_Save")
        Return f
    End Function

    ''' <summary>Turns purchase order 100 into purchase invoice 100, from its menu item, and saves it.</summary>
    Private Function EnterInvoice(Optional ByVal more As Action(Of Form) = Nothing) As Frm_Purchase_Register
        ' The order is saved and its form closed first, so voucher 100 exists for Button11 to load
        ' into the invoice form.
        EnterOrder().Close()
        Dim f = Open(Forms.MDI.MNU_PURCHASE_ORDER, Function() Forms.Frm_Purchase_Register)
        C(Of TextBox)(f, "txt_voucher_no").Text = "100"
        Click(f, "Button11")
        If more IsNot Nothing Then more(f)
        Click(f, "Cmd_Save")
        Return f
    End Function

    ''' <summary>Returns 1 of the 2 Bolts of purchase invoice 100 (the Nuts are kept), from its menu item.</summary>
    Private Function EnterReturn() As Frm_Purchase_Return
        ' Builds on a saved invoice 100.
        EnterInvoice().Close()
        Dim f = Open(Forms.MDI.MNU_PURCHASE_RETURN, Function() Forms.Frm_Purchase_Return)
        C(Of TextBox)(f, "txt_voucher_no").Text = "100"
        Click(f, "Button11")
        ' Row 2 holds the Nuts, so removing it leaves only the Bolt line. The Bolt edit comes
        ' after the removal and still finds the Bolt in row 1, and the return is 1 x 10 = 10.
        C(Of AxMSFlexGrid)(f, "Grid1").Row = 2
        Click(f, "cmd_remove")
        Edit(f, "Grid1", "txt_grid", 1, 3, "1")
        Click(f, "Cmd_Save")
        Return f
    End Function

    <Fact> Public Sub Purchase_order_with_two_items_is_saved_pending()
        Using u As New User
            Dim f = EnterOrder()
            Assert.Empty(u.Messages)
            Assert.Equal("80.00", f.lbl_total.Text)
        End Using
        ' Total_Qty 5 is 2 + 3 and Grand_Total 80 is 20 + 60. An order is saved with status
        ' Pending.
        Assert.Equal("1|V001|Vendor One|100|5|80|Pending", Texts("select S_no,Customer_Code,Customer_Name,Voucher_No,Total_Qty,Grand_Total,Status from Purchase_Order_Master"))
        Assert.Equal("1|I001|Bolt|2|10|20;1|I002|Nut|3|20|60", Texts("select * from Purchase_Order_Details order by Item_Code"))
        ' Saving an order writes neither stock nor ledger rows; both tables are still empty.
        Assert.Equal("", Texts("select S_No from Stock_Record union all select ID from Summery_Record"))
    End Sub

    <Fact> Public Sub Purchase_invoice_from_the_order_moves_stock_and_posts_the_ledger()
        Using u As New User
            EnterInvoice()
            Assert.Empty(u.Messages)
        End Using
        ' Saving the invoice marks its source order Delivered.
        Assert.Equal("Delivered", Scalar("select Status from Purchase_Order_Master"))
        Assert.Equal("1|V001|Vendor One|1 Mill Road|100|5|80|80|Main|Rs.|1", Texts("select S_no,Customer_Code,Customer_Name,Address,Voucher_No,Total_Qty,Total_Amount,Grand_Total,Store_Name,Currency,Rate from Purchase_Master"))
        Assert.Equal("1|I001|Bolt|2|10|20;1|I002|Nut|3|20|60", Texts("select * from Purchase_Details order by Item_Code"))
        ' Each invoice line becomes a PURCHASE stock row carrying its quantity and amount (2 x 10
        ' = 20, 3 x 20 = 60).
        Assert.Equal("1|Main|I001|2|20|PURCHASE;1|Main|I002|3|60|PURCHASE", Texts("select S_No,Store_Name,Item_Code,Qty,Amount,""Transaction"" from Stock_Record order by Item_Code"))
        ' The ledger is balanced: the vendor gets +80 under Sundry Creditors and the purchase side
        ' -80.
        Assert.Equal("V001|80|Sundry Creditors;V001|-80|Purchase", Texts("select Party_Code,Amount,Account_Group from Summery_Record where ID = 1 and Transaction_Type = 'PURCHASE' order by Amount desc"))
    End Sub

    <Fact> Public Sub Purchase_return_of_part_of_the_invoice_takes_the_stock_back()
        Using u As New User
            EnterReturn()
            Assert.Empty(u.Messages)
        End Using
        Assert.Equal("1|V001|100|1|10|10", Texts("select S_no,Customer_Code,Voucher_No,Total_Qty,Total_Amount,Grand_Total from Purchase_Return_Master"))
        Assert.Equal("1|I001|Bolt|1|10|10", Texts("select * from Purchase_Return_Details"))
        ' Bolt stock is 2 bought minus 1 returned = 1. The Nuts are untouched at 3.
        Assert.Equal("I001|1;I002|3", Texts("select Item_Code, sum(Qty) from Stock_Record group by Item_Code"))
        ' A return reverses the invoice's ledger signs: vendor -10, purchase +10.
        Assert.Equal("V001|-10|Sundry Creditors;V001|10|Purchase", Texts("select Party_Code,Amount,Account_Group from Summery_Record where Transaction_Type = 'PURCHASE RETURN' order by Amount"))
    End Sub

    <Fact> Public Sub Purchase_order_is_found_changed_printed_and_deleted()
        Using u As New User
            Dim f = EnterOrder()
            Click(f, "Cmd_Cancel")
            ' A range from yesterday to tomorrow takes in today's order.
            Find(f, "cmd_datewise", "Button5", Sub()
                                                   f.dtp1.Value = Today.AddDays(-1)
                                                   f.DTP2.Value = Today.AddDays(1)
                                               End Sub)
            Assert.Equal("Vendor One", f.txt_customer_name.Text)
            Assert.Equal("Nut", f.Grid1.get_TextMatrix(2, 2))
            ' Nut goes from 3 to 4, so Total_Qty becomes 6 and Grand_Total 2 x 10 + 4 x 20 = 100.
            ' The status stays Pending.
            Edit(f, "Grid1", "txt_grid", 2, 3, "4")
            Click(f, "Cmd_Save")
            Assert.Equal("100:I001x2.00,I002x4.00", Print(u, f))
            Assert.Equal("1|100|6|100|Pending", Texts("select S_no,Voucher_No,Total_Qty,Grand_Total,Status from Purchase_Order_Master"))
            Assert.Equal("I001|2;I002|4", Texts("select Item_Code,Qty from Purchase_Order_Details order by Item_Code"))
            Find(f, "cmd_orderno", "Button2", Sub() f.Rpt_voucher.Text = "100")
            ' The Yes answer is queued before Cmd_delete, so it answers the confirmation that the
            ' click raises.
            u.Reply("Yes")
            Click(f, "Cmd_delete")
            Assert.Equal("Are you sure want to Delete ?", u.Messages.Single())
        End Using
        Assert.Equal("", Texts("select S_no from Purchase_Order_Master union all select S_no from Purchase_Order_Details"))
    End Sub

    <Fact> Public Sub Purchase_invoice_is_found_changed_printed_and_deleted()
        Using u As New User
            Dim f = EnterInvoice()
            Click(f, "Cmd_Cancel")
            ' The range 50 to 80 includes the invoice's total of 80 at its upper end.
            Find(f, "cmd_amount", "Button7", Sub()
                                                 f.txt_amt_from.Text = "50"
                                                 f.txt_amt_to.Text = "80"
                                             End Sub)
            Assert.Equal("Vendor One", f.txt_customer_name.Text)
            ' Bolt goes from 2 to 5, so the stock row follows to 5 and the ledger to 5 x 10 + 3 x
            ' 20 = 110 and -110.
            Edit(f, "Grid1", "txt_grid", 1, 3, "5")
            Click(f, "Cmd_Save")
            Assert.Equal("100:I001x5.00,I002x3.00", Print(u, f))
            Assert.Equal("I001|5;I002|3", Texts("select Item_Code,Qty from Stock_Record order by Item_Code"))
            Assert.Equal("110;-110", Texts("select Amount from Summery_Record order by Amount desc"))
            Find(f, "cmd_orderno", "Button2", Sub() f.Rpt_voucher.Text = "100")
            u.Reply("Yes")
            Click(f, "Cmd_delete")
            Assert.Equal("Are you sure want to Delete ?", u.Messages.Single())
        End Using
        ' Deleting an invoice removes its stock and ledger rows along with its master and detail
        ' rows.
        Assert.Equal("", Texts("select S_no from Purchase_Master union all select S_no from Purchase_Details union all select S_no from Stock_Record union all select ID from Summery_Record"))
    End Sub

    <Fact> Public Sub Purchase_return_is_found_changed_printed_and_deleted()
        Using u As New User
            Dim f = EnterReturn()
            Click(f, "Cmd_Cancel")
            Find(f, "cmd_customer", "Button8", Sub() f.TextBox2.Text = "V001")
            Assert.Equal("Vendor One", f.txt_customer_name.Text)
            ' Column 5 is the rate, so the one returned Bolt now costs 1 x 8 = 8. Its stock row
            ' holds -1 and -8.
            Edit(f, "Grid1", "txt_grid", 1, 5, "8")
            Click(f, "Cmd_Save")
            Assert.Equal("100:I001x1.00", Print(u, f))
            Assert.Equal("I001|-1|-8", Texts("select Item_Code,Qty,Amount from Stock_Record where ""Transaction"" = 'PURCHASE RETURN'"))
            Assert.Equal("8;-8", Texts("select Amount from Summery_Record where Transaction_Type = 'PURCHASE RETURN' order by Amount desc"))
            Find(f, "Cmd_item_wise", "Button10", Sub() f.TextBox1.Text = "I001")
            u.Reply("Yes")
            Click(f, "Cmd_delete")
            Assert.Equal("Are you sure want to Delete ?", u.Messages.Single())
        End Using
        Assert.Equal("", Texts("select S_no from Purchase_Return_Master union all select S_no from Purchase_Return_Details union all select ID from Summery_Record where Transaction_Type = 'PURCHASE RETURN'"))
        ' After the return is deleted, stock is back to the invoice's 2 Bolts and 3 Nuts.
        Assert.Equal("I001|2;I002|3", Texts("select Item_Code, sum(Qty) from Stock_Record group by Item_Code"))
    End Sub

    <Theory, InlineData(GetType(Frm_Purchase)), InlineData(GetType(Frm_Purchase_Register)), InlineData(GetType(Frm_Purchase_Return))>
    Public Sub A_voucher_without_items_is_refused(ByVal form As Type)
        Using u As New User
            ' Each form is created directly rather than from its menu, with vendor and store set
            ' but no grid lines.
            Dim f = CType(Activator.CreateInstance(form), Form)
            f.Show()
            C(Of ComboBox)(f, "cmb_customer").SelectedItem = "V001"
            C(Of ComboBox)(f, "cmb_store").SelectedItem = "Main"
            Click(f, "Cmd_Save")
            Assert.Equal("Please enter Item's Detail.", u.Messages.Single())
        End Using
        ' A refused save writes no master row in any of the three voucher tables.
        Assert.Equal("", Texts("select S_no from Purchase_Order_Master union all select S_no from Purchase_Master union all select S_no from Purchase_Return_Master"))
    End Sub

    <Theory, InlineData(GetType(Frm_Purchase)), InlineData(GetType(Frm_Purchase_Register)), InlineData(GetType(Frm_Purchase_Return))>
    Public Sub The_party_picked_again_after_Cancel_and_Add_fills_its_name(ByVal form As Type)
        Dim f = Show(CType(Activator.CreateInstance(form), Form))
        ' Each pair splits into a combo box name and the value to choose. The same pairs are
        ' applied before Cancel and again after Add.
        Dim picks = {"cmb_customer|V001", "cmb_store|Main", "cmb_Voucher|Purchase"}.Select(Function(p) p.Split("|"c))
        For Each p In picks : C(Of ComboBox)(f, p(0)).SelectedItem = p(1) : Next
        Click(f, "Cmd_Cancel")
        Click(f, "Cmd_Add")
        ' Add leaves the party's name empty until a vendor is picked again.
        Assert.Equal("", C(Of TextBox)(f, "txt_customer_name").Text)
        For Each p In picks : C(Of ComboBox)(f, p(0)).SelectedItem = p(1) : Next
        Assert.Equal("Vendor One", C(Of TextBox)(f, "txt_customer_name").Text)
        Assert.Equal({"V001", "Main", "Purchase"}, picks.Select(Function(p) C(Of ComboBox)(f, p(0)).Text))
    End Sub

    <Fact> Public Sub Order_total_adds_charges_and_percentages_and_takes_off_deductions()
        Using u As New User
            Dim f = EnterOrder(Sub(o)
                                   FreightAndDiscount(o, 1)
                                   Pick(o, "Grid2", 3, 1, "VAT")
                                   Edit(o, "Grid2", "Txt_Grid2", 3, 2, "10")
                               End Sub)
            ' Goods 80 + Freight 5 - Discount 8 = 77, then VAT at 10% of the goods adds 8, for 85.
            Assert.Equal("85.00", f.lbl_total.Text)
            Assert.Empty(u.Messages)
        End Using
        Assert.Equal("85", Texts("select Grand_Total from Purchase_Order_Master"))
        Assert.Equal("Freight|0|Fix Amount|Additive|5|0;Discount|0|Fix Amount|Subtractive|8|0;VAT|10|Percentage|Additive|8|100", Texts("select Tax_Name,Rate,Percentage,Nature,Amt,ByRate from Purchase_Tax_Details"))
    End Sub

    <Fact> Public Sub A_scanned_barcode_adds_its_item_once()
        ' Only Nut gets a barcode, so B42 finds it and B43 finds nothing.
        Exec("Update Item_Creation set Barcode_Value = 'B42' where Item_Code = 'I002'")
        Using u As New User
            Dim f As New Frm_Purchase
            f.Show()
            f.txt_barread.Text = "B42"
            Key(f.txt_barread, Keys.Enter)
            f.txt_barread.Text = "B43"
            Click(f, "CMD_READ")
            Assert.Equal("Record not found.", u.Messages.Single())
            ' Rows 1 and 2, columns 0 to 6, are read. Row 1 is Nut with quantity 1 and 30.00,
            ' which matches its Sale_Price from the constructor; row 2 stays empty because B43
            ' added nothing.
            Assert.Equal("1|I002|Nut|1||30.00|30.00;||||||", String.Join(";", {1, 2}.Select(Function(r) String.Join("|", Enumerable.Range(0, 7).Select(Function(c) f.Grid1.get_TextMatrix(r, c))))))
        End Using
    End Sub

    <Fact> Public Sub A_delivered_order_is_not_deleted()
        Using u As New User
            EnterInvoice().Close()
            Dim f = Open(Forms.MDI.PurchaseOrderMenu, Function() Forms.Frm_Purchase)
            Click(f, "Cmd_Cancel")
            Find(f, "cmd_orderno", "Button2", Sub() f.Rpt_voucher.Text = "100")
            u.Reply("Yes")
            Click(f, "Cmd_delete")
            ' Both messages are recorded in order: the confirmation answered Yes, then the refusal
            ' for a delivered order.
            Assert.Equal({"Are you sure want to Delete ?", "You can’t delete. Order is already delivered."}, u.Messages)
        End Using
        Assert.Equal("Delivered", Scalar("select Status from Purchase_Order_Master"))
    End Sub

    <Fact> Public Sub An_order_number_already_used_is_refused()
        Using u As New User
            EnterOrder().Close()
            ' The first order already holds voucher 100, so typing 100 again makes the save
            ' refuse.
            Dim f = EnterOrder(Sub(o) C(Of TextBox)(o, "txt_voucher_no").Text = "100")
            Assert.Equal("Voucher No. already exist.", u.Messages.Single())
            f.txt_voucher_no.Text = "101"
            ' The same form saves once the number is free, giving S_no 2 with voucher 101.
            Click(f, "Cmd_Save")
        End Using
        Assert.Equal("1|100;2|101", Texts("select S_no,Voucher_No from Purchase_Order_Master"))
    End Sub

    <Fact> Public Sub An_invoice_in_another_currency_posts_converted_balanced_ledger_and_stock()
        ' One dollar is related to 2 Rs., and this rate is stored on the invoice and applied to
        ' its postings.
        Exec("Insert into Currency_Creation(S_No,Currency_Symbol) values (2,'$')")
        Exec("Insert into Currency_Relation(S_no,Currency1,Rate,Currency2) values (1,'$',2,'Rs.')")
        Using u As New User
            EnterInvoice(Sub(f)
                             C(Of ComboBox)(f, "cmb_currency").SelectedItem = "$"
                             FreightAndDiscount(f, 1)
                         End Sub)
            Assert.Empty(u.Messages)
        End Using
        ' 80 of goods + 5 freight - 8 discount = 77, at rate 2
        Assert.Equal("V001|154|Sundry Creditors;Freight|-10|Duties & Taxes;V001|-144|Purchase", Texts("select Party_Code,Amount,Account_Group from Summery_Record order by Amount desc"))
        ' The Purchase side is (80 - 8) x 2 = 144 and balances the vendor's 154 against Freight's
        ' 10. Stock amounts are converted too: 20 x 2 = 40 and 60 x 2 = 120.
        Assert.Equal("I001|40;I002|120", Texts("select Item_Code,Amount from Stock_Record order by Item_Code"))
        ' Purchase_Master keeps the grand total in the invoice's currency, 77, beside its rate.
        Assert.Equal("$|2|77", Texts("select Currency,Rate,Grand_Total from Purchase_Master"))
    End Sub

    <Fact> Public Sub A_return_beyond_the_stock_asks_first_and_No_saves_nothing()
        Using u As New User
            EnterInvoice().Close()
            Dim f As New Frm_Purchase_Return
            f.Show()
            f.txt_voucher_no.Text = "100"
            Click(f, "Button11")
            ' Returning 7 Bolts exceeds the 2 in stock, which brings up the negative-stock
            ' question on save.
            Edit(f, "Grid1", "txt_grid", 1, 3, "7")
            u.Reply("No")
            Click(f, "Cmd_Save")
            Assert.Equal("Stock of Item I001 going on Negative." & Chr(13) & "Would you like to Continue?", u.Messages.Single())
        End Using
        Assert.Equal("", Texts("select S_no from Purchase_Return_Master"))
        ' Answering No leaves the invoice's stock as it was.
        Assert.Equal("I001|2;I002|3", Texts("select Item_Code, sum(Qty) from Stock_Record group by Item_Code"))
    End Sub

End Class
