Imports System.Reflection
Imports AxMSFlexGridLib

''' <summary>
''' Purchase order, purchase invoice (register) and purchase return, worked as a user works them:
''' keys into the grids, picks from the item list, the form's buttons.
''' </summary>
Public Class PurchaseTests

    ''' <summary>A company with a store, a vendor and two items (purchase price 10 and 20).</summary>
    Private Sub NewCompany()
        OpenNewCompany()
        Currency_Format()
        Rows("Insert into Store_Creation(S_No,Store_Name) values (1,'Main')")
        Rows("Insert into Account_Creation(S_no,Account_Group,Account_Name,Account_No,Billing_Address,Super_Group,Under) values (1,'Sundry Creditors','Vendor One','V001','1 Mill Road','1','28')")
        Rows("Insert into Item_Creation(S_no,Item_Code,Item_Name,Sale_Price,Pur_Price) values (1,'I001','Bolt',15,10),(2,'I002','Nut',30,20)")
        Rows("Insert into Bill_Sundry_Master(S_no,Sundry_Name,Amount_Type,Percentage,Amt_Type) values (1,'Freight','Fix Amount',0,'Additive'),(2,'Discount','Fix Amount',0,'Subtractive'),(3,'VAT','Percentage',100,'Additive')")
    End Sub

    ''' <summary>The rows of a query as text: fields joined by "|", rows by ";".</summary>
    Private Shared Function Texts(ByVal sql As String) As String
        Return String.Join(";", Rows(sql).Rows.Cast(Of DataRow)().Select(Function(r) String.Join("|", r.ItemArray.Select(Function(v) CStr(If(IsDBNull(v), "", v))))))
    End Function

    Private Shared Function Ctl(Of T)(ByVal f As Form, ByVal name As String) As T
        Return CType(f.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), T)
    End Function

    Private Shared Sub Raise(ByVal c As Control, ByVal name As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {e})
    End Sub

    ''' <summary>Types text into a control key by key, as the keyboard would.</summary>
    Private Shared Sub Keys(ByVal c As Control, ByVal text As String)
        For Each ch As Char In text
            Raise(c, "OnKeyPress", New KeyPressEventArgs(ch))
        Next
    End Sub

    Private Shared Sub Enter(ByVal c As Control)
        Raise(c, "OnKeyDown", New KeyEventArgs(Windows.Forms.Keys.Enter))
    End Sub

    ''' <summary>Picks an item (column 1 by code, 2 by name) or a bill sundry from the list that a key in the cell opens.</summary>
    Private Shared Sub Pick(ByVal grid As AxMSFlexGrid, ByVal row As Integer, ByVal col As Integer, ByVal search As TextBox, ByVal text As String)
        grid.Row = row : grid.Col = col
        Keys(grid, text.Substring(0, 1))
        search.Text = text
        Enter(search)
    End Sub

    ''' <summary>Types a number into a grid cell through its editor box.</summary>
    Private Shared Sub Cell(ByVal grid As AxMSFlexGrid, ByVal row As Integer, ByVal col As Integer, ByVal editor As TextBox, ByVal value As String)
        grid.Row = row : grid.Col = col
        Keys(grid, value.Substring(0, 1))
        editor.Text = value
        Enter(editor)
    End Sub

    ''' <summary>Edit opens the search panel; a criterion button, its input and Show list the lines; a double-click on the first loads the voucher.</summary>
    Private Shared Sub Find(ByVal f As Form, ByVal criterion As String, ByVal show As String, ByVal input As Action)
        Ctl(Of Button)(f, "Cmd_update").PerformClick()
        Ctl(Of Button)(f, criterion).PerformClick()
        input()
        Ctl(Of Button)(f, show).PerformClick()
        Dim g = Ctl(Of AxMSFlexGrid)(f, "Grid3")
        g.Row = 1
        Raise(g, "OnDoubleClick", EventArgs.Empty)
    End Sub

    ''' <summary>Prints the voucher on screen and returns what the report preview was given: the voucher number and its lines.</summary>
    Private Shared Function Print(ByVal u As User, ByVal printButton As Button) As String
        Dim got As String = Nothing
        u.Reply(New Action(Of Form)(Sub(d)
                                        Dim ds = CType(CType(d, Frm_Reporter).DetailTableBindingSource.DataSource, CRDataSet)
                                        got = ds.MainTable(0)(1) & ":" & String.Join(",", ds.DetailTable.Rows.Cast(Of DataRow)().Select(Function(r) r(1) & "x" & r(3)))
                                        d.Close()
                                    End Sub))
        printButton.PerformClick()
        Return got
    End Function

    ''' <summary>Enters a purchase order of 2 Bolts and 3 Nuts (total 80) and saves it.</summary>
    Private Function EnterOrder(ByVal u As User, Optional ByVal more As Action(Of Frm_Purchase) = Nothing) As Frm_Purchase
        Dim f As New Frm_Purchase
        f.Show()
        f.cmb_customer.SelectedItem = "V001"
        f.cmb_store.SelectedItem = "Main"
        Pick(f.Grid1, 1, 1, f.txt_search, "I001")
        Cell(f.Grid1, 1, 3, f.txt_grid, "2")
        Pick(f.Grid1, 2, 2, f.txt_search, "Nut")
        Cell(f.Grid1, 2, 3, f.txt_grid, "3")
        If more IsNot Nothing Then more(f)
        f.Cmd_Save.PerformClick()
        Return f
    End Function

    ''' <summary>Freight 5 and Discount 8 on the blank sundry rows from the given one on.</summary>
    Private Shared Sub FreightAndDiscount(ByVal g As AxMSFlexGrid, ByVal search As TextBox, ByVal editor As TextBox, ByVal row As Integer)
        Pick(g, row, 1, search, "Freight")
        Cell(g, row, 5, editor, "5")
        Pick(g, row + 1, 1, search, "Discount")
        Cell(g, row + 1, 5, editor, "8")
    End Sub

    <Fact> Public Sub Purchase_order_with_two_items_is_saved_pending()
        NewCompany()
        Using u As New User
            Dim f = EnterOrder(u)
            Assert.Empty(u.Messages)
            Assert.Equal("80.00", f.lbl_total.Text)
            f.Close()
        End Using
        Dim m = Rows("select * from Purchase_Order_Master")
        Assert.Equal(1, m.Rows.Count)
        Assert.Equal("Pending", m.Rows(0)("Status"))
        Assert.Equal(100, CInt(m.Rows(0)("Voucher_No")))
        Assert.Equal("Vendor One", m.Rows(0)("Customer_Name"))
        Assert.Equal(80.0, CDbl(m.Rows(0)("Grand_Total")))
        Assert.Equal("1|I001|Bolt|2|10|20;1|I002|Nut|3|20|60", Texts("select * from Purchase_Order_Details order by Item_Code"))
        Assert.Equal(0, Rows("select * from Stock_Record").Rows.Count)
        Assert.Equal(0, Rows("select * from Summery_Record").Rows.Count)
    End Sub

    ''' <summary>Turns purchase order 100 into purchase invoice 100 and saves it.</summary>
    Private Function EnterInvoice(ByVal u As User) As Frm_Purchase_Register
        EnterOrder(u).Close()
        Dim f As New Frm_Purchase_Register
        f.Show()
        f.txt_voucher_no.Text = "100"
        f.Button11.PerformClick()
        f.Cmd_Save.PerformClick()
        Return f
    End Function

    <Fact> Public Sub Purchase_invoice_from_the_order_moves_stock_and_posts_the_ledger()
        NewCompany()
        Using u As New User
            EnterInvoice(u).Close()
            Assert.Empty(u.Messages)
        End Using
        Assert.Equal("Delivered", Scalar("select Status from Purchase_Order_Master"))
        Assert.Equal("1|V001|Vendor One|1 Mill Road||100|5|80|80|Main|Rs.|1", Texts("select S_no,Customer_Code,Customer_Name,Address,Voucher_Type,Voucher_No,Total_Qty,Total_Amount,Grand_Total,Store_Name,Currency,Rate from Purchase_Master"))
        Assert.Equal("1|I001|Bolt|2|10|20;1|I002|Nut|3|20|60", Texts("select * from Purchase_Details order by Item_Code"))
        Assert.Equal("1|Main|I001|2|20|PURCHASE;1|Main|I002|3|60|PURCHASE", Texts("select S_No,Store_Name,Item_Code,Qty,Amount,""Transaction"" from Stock_Record order by Item_Code"))
        Assert.Equal("V001|80|Sundry Creditors;V001|-80|Purchase", Texts("select Party_Code,Amount,Account_Group from Summery_Record where ID = 1 and Transaction_Type = 'PURCHASE' order by Amount desc"))
    End Sub

    ''' <summary>Returns 1 of the 2 Bolts of purchase invoice 100 (the Nuts are kept) and saves the return.</summary>
    Private Function EnterReturn(ByVal u As User) As Frm_Purchase_Return
        EnterInvoice(u).Close()
        Dim f As New Frm_Purchase_Return
        f.Show()
        f.txt_voucher_no.Text = "100"
        f.Button11.PerformClick()
        f.Grid1.Row = 2
        f.cmd_remove.PerformClick()
        Cell(f.Grid1, 1, 3, f.txt_grid, "1")
        f.Cmd_Save.PerformClick()
        Return f
    End Function

    <Fact> Public Sub Purchase_return_of_part_of_the_invoice_takes_the_stock_back()
        NewCompany()
        Using u As New User
            EnterReturn(u).Close()
            Assert.Empty(u.Messages)
        End Using
        Assert.Equal("1|V001|100|1|10|10", Texts("select S_no,Customer_Code,Voucher_No,Total_Qty,Total_Amount,Grand_Total from Purchase_Return_Master"))
        Assert.Equal("1|I001|Bolt|1|10|10", Texts("select * from Purchase_Return_Details"))
        Assert.Equal("I001|1;I002|3", Texts("select Item_Code, sum(Qty) from Stock_Record group by Item_Code"))
        Assert.Equal("V001|-10|Sundry Creditors;V001|10|Purchase", Texts("select Party_Code,Amount,Account_Group from Summery_Record where Transaction_Type = 'PURCHASE RETURN' order by Amount"))
    End Sub

    <Fact> Public Sub Purchase_order_is_found_changed_printed_and_deleted()
        NewCompany()
        Using u As New User
            Dim f = EnterOrder(u)
            Find(f, "cmd_datewise", "Button5", Sub()
                                                   f.dtp1.Value = Today.AddDays(-1)
                                                   f.DTP2.Value = Today.AddDays(1)
                                               End Sub)
            Assert.Equal("V001", f.cmb_customer.Text)
            Assert.Equal("Nut", f.Grid1.get_TextMatrix(2, 2))
            Cell(f.Grid1, 2, 3, f.txt_grid, "4")
            f.Cmd_Save.PerformClick()
            Assert.Equal("100:I001x2.00,I002x4.00", Print(u, f.Cmd_Print))
            Assert.Equal("1|100|6|100|Pending", Texts("select S_no,Voucher_No,Total_Qty,Grand_Total,Status from Purchase_Order_Master"))
            Assert.Equal("I001|2;I002|4", Texts("select Item_Code,Qty from Purchase_Order_Details order by Item_Code"))
            Find(f, "cmd_orderno", "Button2", Sub() f.Rpt_voucher.Text = "100")
            u.Reply("Yes")
            f.Cmd_delete.PerformClick()
            Assert.Equal("Are you sure want to Delete ?", u.Messages.Single())
            f.Close()
        End Using
        Assert.Equal("", Texts("select S_no from Purchase_Order_Master union all select S_no from Purchase_Order_Details"))
    End Sub

    <Fact> Public Sub Purchase_invoice_is_found_changed_printed_and_deleted()
        NewCompany()
        Using u As New User
            Dim f = EnterInvoice(u)
            Find(f, "cmd_amount", "Button7", Sub()
                                                 f.txt_amt_from.Text = "50"
                                                 f.txt_amt_to.Text = "80"
                                             End Sub)
            Cell(f.Grid1, 1, 3, f.txt_grid, "5")
            f.Cmd_Save.PerformClick()
            Assert.Equal("100:I001x5.00,I002x3.00", Print(u, f.Cmd_Print))
            Assert.Equal("I001|5;I002|3", Texts("select Item_Code,Qty from Stock_Record order by Item_Code"))
            Assert.Equal("110;-110", Texts("select Amount from Summery_Record order by Amount desc"))
            Find(f, "cmd_orderno", "Button2", Sub() f.Rpt_voucher.Text = "100")
            u.Reply("Yes")
            f.Cmd_delete.PerformClick()
            f.Close()
            Assert.Empty(u.Messages.Skip(1))
        End Using
        Assert.Equal("", Texts("select S_no from Purchase_Master union all select S_no from Purchase_Details union all select S_no from Stock_Record union all select ID from Summery_Record"))
    End Sub

    <Fact> Public Sub Purchase_return_is_found_changed_printed_and_deleted()
        NewCompany()
        Using u As New User
            Dim f = EnterReturn(u)
            Find(f, "cmd_customer", "Button8", Sub() f.TextBox2.Text = "V001")
            Cell(f.Grid1, 1, 5, f.txt_grid, "8")
            f.Cmd_Save.PerformClick()
            Assert.Equal("100:I001x1.00", Print(u, f.Cmd_Print))
            Assert.Equal("I001|-1|-8", Texts("select Item_Code,Qty,Amount from Stock_Record where ""Transaction"" = 'PURCHASE RETURN'"))
            Assert.Equal("8;-8", Texts("select Amount from Summery_Record where Transaction_Type = 'PURCHASE RETURN' order by Amount desc"))
            Find(f, "Cmd_item_wise", "Button10", Sub() f.TextBox1.Text = "I001")
            u.Reply("Yes")
            f.Cmd_delete.PerformClick()
            f.Close()
            Assert.Empty(u.Messages.Skip(1))
        End Using
        Assert.Equal("", Texts("select S_no from Purchase_Return_Master union all select S_no from Purchase_Return_Details union all select ID from Summery_Record where Transaction_Type = 'PURCHASE RETURN'"))
        Assert.Equal("I001|2;I002|3", Texts("select Item_Code, sum(Qty) from Stock_Record group by Item_Code"))
    End Sub

    <Theory, InlineData(GetType(Frm_Purchase)), InlineData(GetType(Frm_Purchase_Register)), InlineData(GetType(Frm_Purchase_Return))>
    Public Sub A_voucher_without_items_is_refused(ByVal form As Type)
        NewCompany()
        Using u As New User
            Dim f = CType(Activator.CreateInstance(form), Form)
            f.Show()
            Ctl(Of ComboBox)(f, "cmb_customer").SelectedItem = "V001"
            Ctl(Of ComboBox)(f, "cmb_store").SelectedItem = "Main"
            Ctl(Of Button)(f, "Cmd_Save").PerformClick()
            f.Close()
            Assert.Equal("Please enter Item's Detail.", u.Messages.Single())
        End Using
        Assert.Equal("", Texts("select S_no from Purchase_Order_Master union all select S_no from Purchase_Master union all select S_no from Purchase_Return_Master"))
    End Sub

    <Fact> Public Sub Order_total_adds_charges_and_percentages_and_takes_off_deductions()
        NewCompany()
        Using u As New User
            Dim f = EnterOrder(u, Sub(o)
                                      FreightAndDiscount(o.Grid2, o.txt_search, o.Txt_Grid2, 1)
                                      Pick(o.Grid2, 3, 1, o.txt_search, "VAT")
                                      Cell(o.Grid2, 3, 2, o.Txt_Grid2, "10")
                                  End Sub)
            Assert.Equal("85.00", f.lbl_total.Text)
            f.Close()
        End Using
        Assert.Equal("85", Texts("select Grand_Total from Purchase_Order_Master"))
        Assert.Equal("Freight|0|Fix Amount|Additive|5|0;Discount|0|Fix Amount|Subtractive|8|0;VAT|10|Percentage|Additive|8|100", Texts("select Tax_Name,Rate,Percentage,Nature,Amt,ByRate from Purchase_Tax_Details"))
    End Sub

    <Fact> Public Sub A_scanned_barcode_adds_its_item_once()
        NewCompany()
        Rows("Update Item_Creation set Barcode_Value = 'B42' where Item_Code = 'I002'")
        Using u As New User
            Dim f As New Frm_Purchase
            f.Show()
            f.txt_barread.Text = "B42"
            Enter(f.txt_barread)
            f.txt_barread.Text = "B43"
            f.CMD_READ.PerformClick()
            Assert.Equal("Record not found.", u.Messages.Single())
            Assert.Equal("1|I002|Nut|1||30.00|30.00;||||||", String.Join(";", {1, 2}.Select(Function(r) String.Join("|", Enumerable.Range(0, 7).Select(Function(c) f.Grid1.get_TextMatrix(r, c))))))
            f.Close()
        End Using
    End Sub

    <Fact> Public Sub A_delivered_order_is_not_deleted()
        NewCompany()
        Using u As New User
            EnterInvoice(u).Close()
            Dim f As New Frm_Purchase
            f.Show()
            f.Cmd_Cancel.PerformClick()
            Find(f, "cmd_orderno", "Button2", Sub() f.Rpt_voucher.Text = "100")
            u.Reply("Yes")
            f.Cmd_delete.PerformClick()
            f.Close()
            Assert.Equal({"Are you sure want to Delete ?", "You can’t delete. Order is already delivered."}, u.Messages)
        End Using
        Assert.Equal("Delivered", Scalar("select Status from Purchase_Order_Master"))
    End Sub

    <Fact> Public Sub An_order_number_already_used_is_refused()
        NewCompany()
        Using u As New User
            EnterOrder(u).Close()
            Dim f = EnterOrder(u, Sub(o) o.txt_voucher_no.Text = "100")
            Assert.Equal("Voucher No. already exist.", u.Messages.Single())
            f.txt_voucher_no.Text = "101"
            f.Cmd_Save.PerformClick()
            f.Close()
        End Using
        Assert.Equal("1|100;2|101", Texts("select S_no,Voucher_No from Purchase_Order_Master"))
    End Sub

    <Fact> Public Sub An_invoice_in_another_currency_posts_converted_balanced_ledger_and_stock()
        NewCompany()
        Rows("Insert into Currency_Creation(S_No,Currency_Symbol) values (2,'$')")
        Rows("Insert into Currency_Relation(S_no,Currency1,Rate,Currency2) values (1,'$',2,'Rs.')")
        Using u As New User
            EnterOrder(u).Close()
            Dim f As New Frm_Purchase_Register
            f.Show()
            f.txt_voucher_no.Text = "100"
            f.Button11.PerformClick()
            f.cmb_currency.SelectedItem = "$"
            FreightAndDiscount(f.Grid2, f.txt_search, f.Txt_Grid2, 1)
            f.Cmd_Save.PerformClick()
            f.Close()
            Assert.Empty(u.Messages)
        End Using
        ' 80 of goods + 5 freight - 8 discount = 77 at rate 2
        Assert.Equal("V001|154|Sundry Creditors;Freight|-10|Duties & Taxes;V001|-144|Purchase", Texts("select Party_Code,Amount,Account_Group from Summery_Record order by Amount desc"))
        Assert.Equal("I001|40;I002|120", Texts("select Item_Code,Amount from Stock_Record order by Item_Code"))
        Assert.Equal("$|2|77", Texts("select Currency,Rate,Grand_Total from Purchase_Master"))
    End Sub

    <Fact> Public Sub A_return_beyond_the_stock_asks_first_and_No_saves_nothing()
        NewCompany()
        Using u As New User
            EnterInvoice(u).Close()
            Dim f As New Frm_Purchase_Return
            f.Show()
            f.txt_voucher_no.Text = "100"
            f.Button11.PerformClick()
            Cell(f.Grid1, 1, 3, f.txt_grid, "7")
            u.Reply("No")
            f.Cmd_Save.PerformClick()
            f.Close()
            Assert.Equal("Stock of Item I001 going on Negative." & Chr(13) & "Would you like to Continue?", u.Messages.Single())
        End Using
        Assert.Equal(0, Rows("select * from Purchase_Return_Master").Rows.Count)
        Assert.Equal("I001|2;I002|3", Texts("select Item_Code, sum(Qty) from Stock_Record group by Item_Code"))
    End Sub

End Class
