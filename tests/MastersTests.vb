Imports System.Reflection
Imports Financial_Accounting.My.MyProject

''' <summary>
''' The Masters menu's forms: each job (add two records, a mistake the form checks, edit one, delete
''' one, list them, print the list) from its menu on a company of its own, then the rules the forms keep.
''' </summary>
Public Class MastersTests
    Implements IDisposable
    ''' <summary>
    ''' Shared by every test in the class, so one visible MDI frame serves them all. Open rebuilds
    ''' it only when it is missing or has been disposed.
    ''' </summary>
    Private Shared Host As Form

    ''' <summary>
    ''' xUnit makes a new instance for each test and calls Dispose after it, so DisposeForms runs
    ''' once per test. Host is static and outlives that cleanup unless it is disposed.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        DisposeForms()
    End Sub

    ''' <summary>
    ''' Opens a master form from its menu item: the menu of a hidden main window (its Load runs the
    ''' trial) opens it, and it is shown inside a window standing in for the main window's frame.
    ''' </summary>
    Private Shared Function Open(Of T As Form)(ByVal menu As Func(Of MDI, ToolStripMenuItem)) As T
        ' Lazy creation: the first Open in a run builds the frame. Any later Open that finds it
        ' disposed builds a fresh one, so a test never parents a form to a dead window.
        If Host Is Nothing OrElse Host.IsDisposed Then
            Host = New Form With {.IsMdiContainer = True, .Size = New Drawing.Size(1100, 800)}
            Host.Show()
        End If
        ' A fresh MDI for each open, never shown itself; only its menu items are used. The handler
        ' must open exactly one child of m. Single() throws if the item opened none or more than
        ' one, which fails the test at once instead of returning the wrong form.
        Dim m As New MDI
        menu(m).PerformClick()
        Dim f As T = CType(m.MdiChildren.Single(), T)
        ' Moving the child from the hidden MDI to Host lets it be shown and laid out inside a
        ' visible frame.
        f.MdiParent = Host
        f.Show()
        ' Lets the form's load and any queued messages run before the test starts setting its
        ' controls.
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' Every button press goes through here. The DoEvents after PerformClick drains what the
    ''' handler left on the message queue before the next field is set or read.
    ''' </summary>
    Private Shared Sub Click(ByVal b As Button)
        b.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>Enter on a row of the list, as the user loads a record back.</summary>
    Private Shared Sub Pick(ByVal grid As AxMSFlexGridLib.AxMSFlexGrid, ByVal row As Integer)
        ' Row 0 is the grid's header row, so records start at 1. In these tests, row n is the nth
        ' record the form listed.
        grid.Row = row
        ' The grid exposes no public way to raise KeyDown, so the protected OnKeyDown of its
        ' runtime type is found by reflection and called with Enter. The form then loads the
        ' record under the current Row, as when the user presses Enter.
        grid.GetType().GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New KeyEventArgs(Keys.Enter)})
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Presses a Print button and returns Field(n) of the rows its report preview shows (of its main
    ''' row with main); the preview is then let go, so that the next print opens a fresh one.
    ''' </summary>
    Private Shared Function Print(ByVal u As User, ByVal b As Button, Optional ByVal n As Integer = 1, Optional ByVal main As Boolean = False) As List(Of String)
        ' Filled by the callback below, while the click that opens the preview is being handled.
        Dim shown As New List(Of String)
        ' Registered before the click so it is waiting when the preview form appears. It copies
        ' the rows, then closes the form it was handed, ending the preview.
        u.Reply(New Action(Of Form)(Sub(f As Form)
                    ' main picks the report's main table instead of its detail table. ItemCreation
                    ' prints a label this way and reads Field3 of the main rows; the list prints
                    ' read the detail rows.
                    For Each r As DataRowView In If(main, Forms.Frm_Reporter.MainTableBindingSource, Forms.Frm_Reporter.DetailTableBindingSource)
                        ' Appending an empty string turns a DBNull or Nothing field into an empty
                        ' string instead of failing.
                        shown.Add(r("Field" & n) & "")
                    Next
                    f.Close()
                End Sub))
        Click(b)
        ' Disposing the default Frm_Reporter makes My.Forms build a new one on next access. The
        ' next Print then reads a preview holding only that print's rows.
        Forms.Frm_Reporter.Dispose()
        Return shown
    End Function

    ''' <summary>Escape twice, as the user leaves the list and then the form.</summary>
    Private Shared Sub EscapeTwice(ByVal f As Form)
        ' Two passes with the expected result: after the first Escape the form must still be open
        ' (it leaves the list), and after the second it must be closed and disposed. A shown MDI
        ' child is disposed when it closes, which is what IsDisposed detects.
        For Each closed As Boolean In {False, True}
            ' The method is looked up on Form but invoked on f. Virtual dispatch then runs the
            ' form's own OnKeyDown override, if it has one, as a real key press would.
            GetType(Form).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {New KeyEventArgs(Keys.Escape)})
            Application.DoEvents()
            Assert.Equal(closed, f.IsDisposed)
        Next
    End Sub

    ''' <summary>The first column of a query's rows, joined with commas.</summary>
    Private Shared Function Column(ByVal sql As String) As String
        ' Example: rows "ACCOUNT CREATION" and "PURCHASE" give "ACCOUNT CREATION,PURCHASE". No
        ' rows give an empty string, and a null first column counts as an empty item.
        Return String.Join(",", Rows(sql).Rows.Cast(Of DataRow).Select(Function(r) r(0) & ""))
    End Function

    <Fact>
    Public Sub AccountGroup()
        ' The third save reuses "Cash-in-Hand", a name a new company already has, and is the one
        ' refused with the duplicate message. "Branch Capital" is saved with CheckBox1 ticked and
        ' no account type.
        OpenNewCompany()
        Dim f = Open(Of Frm_Account)(Function(m) m.AccountGroupToolStripMenuItem)
        Using u As New User()
            Click(f.Cmd_Add)
            f.txt_groupname.Text = "Shop Expenses" : f.txt_accounttype.Text = "Indirect Expenses"
            Click(f.Cmd_Save)
            Click(f.Cmd_Add)
            f.txt_groupname.Text = "Branch Capital" : f.CheckBox1.Checked = True
            Click(f.Cmd_Save)
            Click(f.Cmd_Add)
            f.txt_groupname.Text = "Cash-in-Hand" : f.txt_accounttype.Text = "Current Assets"
            Click(f.Cmd_Save)
            Click(f.Cmd_Cancel)
            Click(f.Button2)
            ' Row 1 is loaded first, then the list is reopened for row 29, the first group after
            ' the 28 built-in ones. The assertion checks that the second pick shows row 29's own
            ' fields.
            Pick(f.Grid1, 1)
            Click(f.Button2)
            Pick(f.Grid1, 29)
            Assert.Equal({"Shop Expenses", "Indirect Expenses", "False"}, {f.txt_groupname.Text, f.txt_accounttype.Text, f.CheckBox1.Checked & ""})
            f.txt_groupname.Text = "Shop Costs"
            Click(f.Cmd_Save)
            ' Reads where group 30 (Branch Capital) sits. It is taken before a comments-only edit
            ' and compared after it, so re-saving a record must not change its Under or Superid.
            Dim branch As Func(Of String) = Function() String.Join("|", Rows("select Under,Superid from Account_Group_Master where S_no = 30").Rows(0).ItemArray)
            Dim saved As String = branch()
            Click(f.Button2)
            Pick(f.Grid1, 30)
            f.txt_comments.Text = "Head office"
            Click(f.Cmd_Save)
            Assert.Equal(saved, branch())
            Click(f.Button2)
            Pick(f.Grid1, 30)
            ' The queued "Yes" answers the delete confirmation that follows, so row 30 is removed.
            u.Reply("Yes")
            Click(f.Cmd_delete)
            Click(f.Button2)
            ' The printed list is expected to hold 29 groups: the 28 built-in ones plus the
            ' renamed "Shop Costs" at the end. Branch Capital is gone.
            Dim printed = Print(u, f.cmd_Print)
            ' The edits and prints add no messages. Only the duplicate name and the delete
            ' question were shown, in that order.
            Assert.Equal({"Group Name already exist.", "Are you sure want to delete ?"}, u.Messages)
            Assert.Equal(29, printed.Count)
            Assert.Equal("Shop Costs", printed.Last())
            EscapeTwice(f)
        End Using
        ' S_no above 28 leaves one row, the user's group after the rename. Under 23 and Superid 9
        ' are what the save stored for account type "Indirect Expenses".
        Assert.Equal("Shop Costs|Indirect Expenses|23|9", String.Join("|", Rows("select Group_Name,Account_Type,Under,Superid from Account_Group_Master where S_no > 28").Rows(0).ItemArray))
    End Sub

    <Fact>
    Public Sub AccountCreation()
        ' Four saves and one rejection each: "Wages"/A3 repeats a name and "Rent"/A3 repeats a
        ' name, giving the two duplicate messages. Only Rent/A1 and Wages/A2 are stored.
        OpenNewCompany()
        Dim f = Open(Of Frm_Accounts_l)(Function(m) m.mnuaccount)
        Using u As New User()
            f.txt_accountname.Text = "Rent" : f.txt_accountno.Text = "A1" : f.txt_accountgroup.Text = "Indirect Expenses" : f.txt_openingbalance.Text = "100"
            ' Saved under a day-first regional setting.
            f.dtp_date.Value = #2/5/2026#
            ' 2/5/2026 is 5 February. The save runs under en-GB, where that date reads day first.
            ' The check on Dated below shows the stored date is still 5 February, so the save does
            ' not depend on the regional setting.
            Dim culture = Threading.Thread.CurrentThread.CurrentCulture
            Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
            Click(f.Cmd_Save)
            ' The previous culture is put back so the rest of the test and later tests run under
            ' it.
            Threading.Thread.CurrentThread.CurrentCulture = culture
            Click(f.Cmd_Add)
            f.txt_accountname.Text = "Wages" : f.txt_accountno.Text = "A2" : f.txt_accountgroup.Text = "Direct Expenses"
            Click(f.Cmd_Save)
            Click(f.Cmd_Add)
            f.txt_accountname.Text = "Wages" : f.txt_accountno.Text = "A3"
            Click(f.Cmd_Save)
            Click(f.Cmd_Add)
            f.txt_accountname.Text = "Rent" : f.txt_accountno.Text = "A3"
            Click(f.Cmd_Save)
            Click(f.Cmd_Cancel)
            Click(f.Cmd_update)
            Pick(f.Grid1, 1)
            ' The opening balance typed as "100" reads back formatted with two decimals.
            Assert.Equal({"Rent", "A1", "Indirect Expenses", "100.00"}, {f.txt_accountname.Text, f.txt_accountno.Text, f.txt_accountgroup.Text, f.txt_openingbalance.Text})
            ' The move to "Bank OD A/c" shows up below as Under 13 and Super_Group 6. The save
            ' derives them from the group, not from the original "Indirect Expenses".
            f.txt_accountname.Text = "Office Rent" : f.txt_accountgroup.Text = "Bank OD A/c"
            Click(f.Cmd_Save)
            Click(f.Cmd_update)
            ' Row 2 is Wages, the record deleted here. Office Rent is left as the only account.
            Pick(f.Grid1, 2)
            u.Reply("Yes")
            Click(f.Cmd_delete)
            Click(f.Cmd_update)
            Dim printed = Print(u, f.Cmd_Print)
            Assert.Equal({"Account Name already exist.", "Account Name already exist.", "Are you sure want to delete the record."}, u.Messages)
            Assert.Equal({"Office Rent"}, printed)
            EscapeTwice(f)
        End Using
        ' The stored Opening_Balance is 100 as typed, positive. Compare the vendor below, whose
        ' 500 is stored as -500.
        Assert.Equal("Office Rent|A1|Bank OD A/c|100|13|6", String.Join("|", Rows("select Account_Name,Account_No,Account_Group,Opening_Balance,Under,Super_Group from Account_Creation").Rows(0).ItemArray))
        Assert.Equal(#2/5/2026#, CDate(Scalar("select Dated from Account_Creation")))
        Assert.Equal(1, Rows("select * from Account_Creation").Rows.Count)
    End Sub

    ''' <summary>Vendor keeps the parties of group Purchase (Under 21); Customer is the same form over Sales A/c (Under 11).</summary>
    <Fact>
    Public Sub CustomerAndVendor()
        OpenNewCompany()
        Dim f = Open(Of Frm_Vendorr)(Function(m) m.mnu_vendor)
        Using u As New User()
            ' Ticking chk_status is stored as Status -1, and the balance of 500 as -500 (see the
            ' check after the block).
            f.txt_accountgroup.Text = "Purchase" : f.txt_Customer_name.Text = "Acme" : f.txt_customer_id.Text = "V1" : f.txt_balance.Text = "500" : f.chk_status.Checked = True
            Click(f.Cmd_Save)
            Click(f.Cmd_Add)
            f.txt_accountgroup.Text = "Purchase" : f.txt_Customer_name.Text = "Brill" : f.txt_customer_id.Text = "V2" : f.txt_email.Text = "sales@brill"
            ' "sales@brill" has no dot, so this save is refused with the email message. The next
            ' save, with the dot added, goes through.
            Click(f.Cmd_Save)
            f.txt_email.Text = "sales@brill.com"
            Click(f.Cmd_Save)
            Click(f.Cmd_Add)
            ' Crest reuses account number V1 from Acme and is refused with "Account Number already
            ' exist."
            f.txt_accountgroup.Text = "Purchase" : f.txt_Customer_name.Text = "Crest" : f.txt_customer_id.Text = "V1"
            Click(f.Cmd_Save)
            Click(f.Cmd_Cancel)
            Click(f.Button3)
            Pick(f.Grid1, 1)
            ' Val then ToString compares the balance as a number, whatever decimals the form
            ' displays.
            Assert.Equal({"Acme", "V1", "Purchase", "500"}, {f.txt_Customer_name.Text, f.txt_customer_id.Text, f.txt_accountgroup.Text, Val(f.txt_balance.Text).ToString()})
            f.txt_Customer_name.Text = "Acme Traders"
            Click(f.Cmd_Save)
            Click(f.Button3)
            Pick(f.Grid1, 1)
            u.Reply("Yes")
            Click(f.Cmd_delete)
            Click(f.Button3)
            ' In this form's printed list the party name is Field2.
            Dim printed = Print(u, f.Button1, 2)
            Assert.Equal({"Your email address does not have an . sign.", "Account Number already exist.", "Are you sure want to Delete ?"}, u.Messages)
            Assert.Equal({"Acme Traders"}, printed)
            u.Reply("Yes")
            EscapeTwice(f)
        End Using
        ' Under 21 is group Purchase. One account is left, and its row carries the rename.
        Assert.Equal("Acme Traders|V1|21|-500|-1", String.Join("|", Rows("select Account_Name,Account_No,Under,Opening_Balance,Status from Account_Creation").Rows(0).ItemArray))
        ' Summery_Record keeps one row for the party. Its Party_Name follows the rename, and
        ' Brill's row went with Brill.
        Assert.Equal("Acme Traders", Column("select Party_Name from Summery_Record"))
        ' Customer is opened on the same company after Vendor closed. Its group list offers only
        ' "Sales A/c", and its list finds nothing, so the Purchase party Acme Traders is not shown
        ' there.
        Dim c = Open(Of Frm_Customer)(Function(m) m.mnucustomer)
        Using u As New User()
            Assert.Equal({"Sales A/c"}, c.txt_accountgroup.Items.Cast(Of String))
            Click(c.Button3)
            Assert.Equal({"No Records Found."}, u.Messages)
        End Using
        c.Close()
    End Sub

    <Fact>
    Public Sub ItemCreation()
        OpenNewCompany()
        ' The item form's group and unit fields take their values from these tables. "Soaps" sits
        ' under the primary group "Goods".
        Exec("insert into Item_Group_Creation values (1,'Goods','Yes','',''),(2,'Soaps','No','Goods','')")
        Exec("insert into Unit_Creation (S_no,Unit_Name) values (1,'Pcs')")
        Dim f = Open(Of Frm_Item_Group)(Function(m) m.item_group)
        Dim printed, label As List(Of String)
        Using u As New User()
            ' ComboBox2 takes the primary group and txt_item_group the sub-group. TextBox1 is
            ' stored as Barcode_Value.
            f.txt_itemcode.Text = "S1" : f.txt_item_name.Text = "Soap" : f.ComboBox2.Text = "Goods" : f.txt_item_group.Text = "Soaps"
            f.Txt_Unit.Text = "Pcs" : f.ComboBox1.Text = "Rupee" : f.txt_sale.Text = "12.50" : f.TextBox1.Text = "8901"
            Click(f.Cmd_Save)
            Click(f.Cmd_Add)
            f.txt_itemcode.Text = "S2" : f.txt_item_name.Text = "Shampoo" : f.ComboBox2.Text = "Goods" : f.Txt_Unit.Text = "Pcs"
            Click(f.Cmd_Save)
            Click(f.Cmd_Add)
            ' Reusing code S1 is refused with "Item code or name already exist.", so only Soap and
            ' Shampoo are stored.
            f.txt_itemcode.Text = "S1" : f.txt_item_name.Text = "Scrub" : f.ComboBox2.Text = "Goods" : f.Txt_Unit.Text = "Pcs"
            Click(f.Cmd_Save)
            Click(f.Cmd_Cancel)
            Click(f.Button3)
            Pick(f.Grid1, 1)
            ' Val turns "12.50" into 12.5, so the check does not depend on how the form formats
            ' the price.
            Assert.Equal({"Soap", "Goods", "Soaps", "12.5"}, {f.txt_item_name.Text, f.ComboBox2.Text, f.txt_item_group.Text, Val(f.txt_sale.Text).ToString()})
            f.txt_sale.Text = "15"
            Click(f.Cmd_Save)
            ' Printed while Shampoo still exists, yet the label's main rows show only Soap, the
            ' record loaded. Field3 is read from the main table.
            label = Print(u, f.Cmd_Print, 3, True)
            Click(f.Button3)
            Pick(f.Grid1, 2)
            ' Shampoo was saved without a sub-group, so loading it leaves txt_item_group empty.
            Assert.Equal({"Shampoo", "Goods", ""}, {f.txt_item_name.Text, f.ComboBox2.Text, f.txt_item_group.Text})
            u.Reply("Yes")
            Click(f.Cmd_delete)
            Click(f.Button3)
            printed = Print(u, f.cmd_print1)
            Assert.Equal({"Item code or name already exist.", "Are you want to delete ?"}, u.Messages)
            EscapeTwice(f)
        End Using
        Assert.Equal({"Soap"}, printed)
        Assert.Equal({"Soap"}, label)
        ' The one remaining item carries the edited price of 15 and the barcode typed into
        ' TextBox1.
        Assert.Equal("S1|Soap|Soaps|Pcs|15|8901", String.Join("|", Rows("select Item_Code,Item_Name,Item_Group,Unit,Sale_Price,Barcode_Value from Item_Creation").Rows(0).ItemArray))
        Assert.Equal(1, Rows("select * from Item_Creation").Rows.Count)
    End Sub

    <Fact>
    Public Sub ItemGroupCreation()
        ' After two good saves, the third has a nature but no name and is refused with "Item group
        ' name is required.".
        OpenNewCompany()
        Dim f = Open(Of Frm_Item_Group_Creation)(Function(m) m.mnu_item_creation)
        Using u As New User()
            f.txt_itemgroup.Text = "Goods" : f.txt_primary.Text = "Yes"
            Click(f.Cmd_Save)
            Click(f.Cmd_Add)
            f.txt_itemgroup.Text = "Soaps" : f.txt_primary.Text = "No" : f.txt_undergroup.Text = "Goods"
            Click(f.Cmd_Save)
            Click(f.Cmd_Add)
            f.txt_primary.Text = "Yes"
            Click(f.Cmd_Save)
            Click(f.Cmd_Cancel)
            Click(f.Button1)
            ' Row 2 is Soaps, renamed here to "Soap Bars".
            Pick(f.Grid1, 2)
            f.txt_itemgroup.Text = "Soap Bars"
            Click(f.Cmd_Save)
            ' An item is put straight into group Goods so that renaming Goods (row 1) can be seen
            ' below. Both the item's group and Soap Bars' Under change to "Home Goods".
            Exec("insert into Item_Creation (S_no,Item_Code,Item_Name,Item_Group) values (1,'S1','Soap','Goods')")
            Click(f.Button1)
            Pick(f.Grid1, 1)
            f.txt_itemgroup.Text = "Home Goods"
            Click(f.Cmd_Save)
            Click(f.Button1)
            ' Home Goods is then deleted, and the list afterwards holds only Soap Bars.
            Pick(f.Grid1, 1)
            u.Reply("Yes")
            Click(f.Cmd_delete)
            Click(f.Button1)
            Dim printed = Print(u, f.cmd_print)
            Assert.Equal({"Item group name is required.", "Are you want to delete ?"}, u.Messages)
            Assert.Equal({"Soap Bars"}, printed)
            EscapeTwice(f)
        End Using
        Assert.Equal("Soap Bars|No|Home Goods", String.Join("|", Rows("select Item_Group,Nature,Under from Item_Group_Creation").Rows(0).ItemArray))
        Assert.Equal("Home Goods", Scalar("select Item_Group from Item_Creation"))
    End Sub

    <Fact>
    Public Sub StoreCreation()
        OpenNewCompany()
        ' The store form's group field draws on Store_Group_Creation, so the group is seeded
        ' directly.
        Exec("insert into Store_Group_Creation values (1,'Warehouses','Yes','','')")
        Dim f = Open(Of Frm_Stock_Group_Creation)(Function(m) m.StockCenterToolStripMenuItem)
        Using u As New User()
            f.txt_Store_group.Text = "Main Store" : f.cmb_store_group.Text = "Warehouses"
            Click(f.Cmd_Save)
            Click(f.Cmd_Add)
            f.txt_Store_group.Text = "Back Store" : f.cmb_store_group.Text = "Warehouses"
            Click(f.Cmd_Save)
            Click(f.Cmd_Add)
            ' A second "Main Store" is refused with "Store Name already exist.".
            f.txt_Store_group.Text = "Main Store" : f.cmb_store_group.Text = "Warehouses"
            Click(f.Cmd_Save)
            Click(f.Cmd_Cancel)
            Click(f.Button2)
            ' Row 1 is Main Store, renamed to Front Store. Row 2, Back Store, is the one deleted
            ' next.
            Pick(f.Grid1, 1)
            f.txt_Store_group.Text = "Front Store"
            Click(f.Cmd_Save)
            Click(f.Button2)
            Pick(f.Grid1, 2)
            u.Reply("Yes")
            Click(f.Cmd_delete)
            Click(f.Button2)
            Dim printed = Print(u, f.cmd_prnt)
            Assert.Equal({"Store Name already exist.", "Are you sure want to Delete ?"}, u.Messages)
            Assert.Equal({"Front Store"}, printed)
            EscapeTwice(f)
        End Using
        Assert.Equal("Front Store|Warehouses", String.Join("|", Rows("select Store_Name,Group_Name from Store_Creation").Rows(0).ItemArray))
    End Sub

    <Fact>
    Public Sub StoreGroup()
        OpenNewCompany()
        Dim f = Open(Of Frm_Store)(Function(m) m.StockGroupToolStripMenuItem)
        Using u As New User()
            f.txt_Store_group.Text = "Warehouses" : f.txt_primary.Text = "Yes"
            Click(f.Cmd_Save)
            Click(f.Cmd_Add)
            f.txt_Store_group.Text = "Counters" : f.txt_primary.Text = "Yes"
            Click(f.Cmd_Save)
            Click(f.Cmd_Add)
            ' A second "Counters" is refused with "Store group already exist.".
            f.txt_Store_group.Text = "Counters"
            Click(f.Cmd_Save)
            Click(f.Cmd_Cancel)
            ' A sub-group and a store both name Warehouses, inserted directly. Renaming Warehouses
            ' to Depots below is then expected to carry over to both, as the last two checks show.
            Exec("insert into Store_Group_Creation (S_No,Store_Group,Nature,Under) values (9,'Cold Rooms','No','Warehouses')")
            Exec("insert into Store_Creation (S_No,Store_Name,Group_Name) values (1,'Main','Warehouses')")
            Click(f.Button1)
            Pick(f.Grid1, 1)
            f.txt_comments.Text = "Bulk stock" : f.txt_Store_group.Text = "Depots"
            Click(f.Cmd_Save)
            Click(f.Button1)
            ' Row 2 is Counters. The list printed after deleting it is Depots and Cold Rooms.
            Pick(f.Grid1, 2)
            u.Reply("Yes")
            Click(f.Cmd_delete)
            Click(f.Button1)
            Dim printed = Print(u, f.cmd_prnt)
            Assert.Equal({"Store group already exist.", "Are you sure want to delete."}, u.Messages)
            Assert.Equal({"Depots", "Cold Rooms"}, printed)
            u.Reply("Yes")
            EscapeTwice(f)
        End Using
        ' The first row is the renamed group, with its nature and the comment added in the same
        ' save.
        Assert.Equal("Depots|Yes|Bulk stock", String.Join("|", Rows("select Store_Group,Nature,Comments from Store_Group_Creation").Rows(0).ItemArray))
        Assert.Equal("Depots", Scalar("select Under from Store_Group_Creation where S_No = 9"))
        Assert.Equal("Depots", Scalar("select Group_Name from Store_Creation"))
    End Sub

    <Fact>
    Public Sub UnitCreation()
        OpenNewCompany()
        ' The unit form opens from mnu_ledger.
        Dim f = Open(Of Frm_Unit)(Function(m) m.mnu_ledger)
        Using u As New User()
            f.txt_unitname.Text = "Pieces" : f.txt_unitsymbol.Text = "pcs"
            Click(f.Cmd_Save)
            Click(f.Cmd_Add)
            ' RadioButton2, cmb_primary and TextBox1 make Box a compound of 12 Pieces. They are
            ' stored as Unit_Type "Compound", Super_Unit and Per_Unit.
            f.txt_unitname.Text = "Box" : f.txt_unitsymbol.Text = "bx" : f.RadioButton2.Checked = True : f.cmb_primary.Text = "Pieces" : f.TextBox1.Text = "12"
            Click(f.Cmd_Save)
            Click(f.Cmd_Add)
            ' Same name with another symbol is still refused with "Unit already Exist.".
            f.txt_unitname.Text = "Box" : f.txt_unitsymbol.Text = "b"
            Click(f.Cmd_Save)
            Click(f.Cmd_Cancel)
            Click(f.Button1)
            Pick(f.Grid1, 2)
            Assert.Equal({"Box", "Pieces", "12"}, {f.txt_unitname.Text, f.cmb_primary.Text, f.TextBox1.Text})
            f.txt_unitname.Text = "Carton"
            Click(f.Cmd_Save)
            Click(f.Button1)
            ' Row 1 is Pieces. It is deleted, leaving only Carton, which keeps Pieces as its
            ' Super_Unit.
            Pick(f.Grid1, 1)
            u.Reply("Yes")
            Click(f.Cmd_delete)
            Click(f.Button1)
            Dim printed = Print(u, f.Button2)
            Assert.Equal({"Unit already Exist.", "Are you want to delete ?"}, u.Messages)
            Assert.Equal({"Carton"}, printed)
            EscapeTwice(f)
        End Using
        Assert.Equal("Carton|Compound|Pieces|12", String.Join("|", Rows("select Unit_Name,Unit_Type,Super_Unit,Per_Unit from Unit_Creation").Rows(0).ItemArray))
    End Sub

    <Fact>
    Public Sub CurrencyCreation()
        OpenNewCompany()
        ' A new company already holds currency 1, "Rupee", symbol "Rs.". New rows start at 2.
        Dim f = Open(Of Frm_Currency)(Function(m) m.currencymenu)
        Using u As New User()
            f.txt_currency_name.Text = "Dollar" : f.txt_currency_symbol.Text = "$"
            Click(f.Cmd_Save)
            Click(f.Cmd_Add)
            f.txt_currency_name.Text = "Euro" : f.txt_currency_symbol.Text = "EUR"
            Click(f.Cmd_Save)
            Click(f.Cmd_Add)
            ' Rupiah takes the symbol "Rs." and is refused, which is the first duplicate message.
            ' Dollar (2) and Euro (3) are the only new rows.
            f.txt_currency_name.Text = "Rupiah" : f.txt_currency_symbol.Text = "Rs."
            Click(f.Cmd_Save)
            ' Saving Euro again without Add gives the second duplicate message.
            f.txt_currency_name.Text = "Euro" : f.txt_currency_symbol.Text = "EUR"
            Click(f.Cmd_Save)
            Click(f.Cmd_Cancel)
            Click(f.Button3)
            ' Row 2 is Dollar, which gets the abbreviation checked at the end. Row 3, Euro, is
            ' deleted, leaving Rupee and Dollar in the printed list.
            Pick(f.Grid1, 2)
            f.txt_abbriviation.Text = "USD"
            Click(f.Cmd_Save)
            Click(f.Button3)
            Pick(f.Grid1, 3)
            u.Reply("Yes")
            Click(f.Cmd_delete)
            Click(f.Button3)
            Dim printed = Print(u, f.Button2)
            Assert.Equal({"Currency already exist.", "Currency already exist.", "Are you want to Delete ?"}, u.Messages)
            Assert.Equal({"Rupee", "Dollar"}, printed)
            EscapeTwice(f)
        End Using
        Assert.Equal("USD", Scalar("select Abbreviation from Currency_Creation where S_no = 2"))
    End Sub

    <Fact>
    Public Sub CurrencyConverter()
        OpenNewCompany()
        ' Dollar and Euro are seeded so their symbols can be related to the company's "Rs.".
        Exec("insert into Currency_Creation (S_No,Currency_Name,Currency_Symbol,Decimal_Place) values (2,'Dollar','$',2),(3,'Euro','EUR',2)")
        Dim f = Open(Of Frm_Currency_Convertor)(Function(m) m.CurrencyConvertormenu)
        Using u As New User()
            f.currency1.Text = "$" : f.currency2.Text = "Rs." : f.txt_value.Text = "83"
            Click(f.Cmd_Save)
            Click(f.Cmd_Add)
            f.currency1.Text = "EUR" : f.currency2.Text = "Rs." : f.txt_value.Text = "90"
            Click(f.Cmd_Save)
            Click(f.Cmd_Add)
            ' A second $ to Rs. relation is refused, even at a new rate, with "Relation already
            ' exist.".
            f.currency1.Text = "$" : f.currency2.Text = "Rs." : f.txt_value.Text = "84"
            Click(f.Cmd_Save)
            Click(f.Cmd_Cancel)
            Click(f.Button1)
            Pick(f.Grid1, 1)
            f.txt_value.Text = "83.5"
            Click(f.Cmd_Save)
            Click(f.Button1)
            Pick(f.Grid1, 2)
            u.Reply("Yes")
            Click(f.Cmd_delete)
            Click(f.Button1)
            ' In this report Field3 holds the first currency, so the one remaining relation prints
            ' as "$".
            Dim printed = Print(u, f.cmd_print1, 3)
            Assert.Equal({"Relation already exist.", "Are you want to Delete ?"}, u.Messages)
            Assert.Equal({"$"}, printed)
            EscapeTwice(f)
        End Using
        Assert.Equal("$|83.5|Rs.", String.Join("|", Rows("select Currency1,Rate,Currency2 from Currency_Relation").Rows(0).ItemArray))
    End Sub

    <Fact>
    Public Sub BillSundryCreation()
        OpenNewCompany()
        Dim f = Open(Of Frm_Tax)(Function(m) m.sundrymenu)
        Using u As New User()
            ' VAT is additive and a percentage. Freight is a fixed amount with a default value,
            ' and a second VAT is refused as a duplicate.
            f.txt_Bill_Sundry.Text = "VAT" : f.txt_nature.Text = "Others" : f.cmb_add.Text = "Additive" : f.txt_Amount_type.Text = "Percentage" : f.txt_per.Text = "5"
            Click(f.Cmd_Save)
            Click(f.Cmd_Add)
            f.txt_Bill_Sundry.Text = "Freight" : f.txt_nature.Text = "Others" : f.txt_Amount_type.Text = "Fix Amount" : f.txt_Default_val.Text = "50"
            Click(f.Cmd_Save)
            Click(f.Cmd_Add)
            f.txt_Bill_Sundry.Text = "VAT" : f.txt_nature.Text = "Others" : f.txt_per.Text = "4"
            Click(f.Cmd_Save)
            Click(f.Cmd_Cancel)
            Click(f.Button1)
            Pick(f.Grid1, 1)
            f.txt_per.Text = "12.5"
            Click(f.Cmd_Save)
            Click(f.Button1)
            Pick(f.Grid1, 2)
            u.Reply("Yes")
            Click(f.Cmd_delete)
            Click(f.Cmd_Add)
            ' Octroi is saved and then deleted without going back through the list. The delete
            ' acts on the record just saved, giving the second confirmation, and only VAT is
            ' printed.
            f.txt_Bill_Sundry.Text = "Octroi" : f.txt_nature.Text = "Others" : f.txt_Amount_type.Text = "Fix Amount"
            Click(f.Cmd_Save)
            u.Reply("Yes")
            Click(f.Cmd_delete)
            Click(f.Button1)
            Dim printed = Print(u, f.Button2)
            Assert.Equal({"Bill Sundry already exist.", "Are you want to Delete ?", "Are you want to Delete ?"}, u.Messages)
            Assert.Equal({"VAT"}, printed)
            EscapeTwice(f)
        End Using
        Assert.Equal("VAT|Percentage|12.5|Additive", String.Join("|", Rows("select Sundry_Name,Amount_Type,Percentage,Amt_Type from Bill_Sundry_Master").Rows(0).ItemArray))
    End Sub

    <Fact>
    Public Sub SaleTransferForm()
        OpenNewCompany()
        Dim f = Open(Of fRM_fORM_TYPE)(Function(m) m.STFormMenu)
        Using u As New User()
            f.TXT_FORM_NAME.Text = "Form C"
            Click(f.Cmd_Save)
            Click(f.Cmd_Add)
            ' Ticking CENTRAL stores Area "Central". Form C, saved without it, is the duplicate
            ' refused next and the record deleted later.
            f.TXT_FORM_NAME.Text = "Form F" : f.CENTRAL.Checked = True
            Click(f.Cmd_Save)
            Click(f.Cmd_Add)
            f.TXT_FORM_NAME.Text = "Form C"
            Click(f.Cmd_Save)
            Click(f.Cmd_Cancel)
            Click(f.Button2)
            Pick(f.Grid1, 2)
            f.txt_comments.Text = "Branch transfer"
            Click(f.Cmd_Save)
            Click(f.Button2)
            Pick(f.Grid1, 1)
            u.Reply("Yes")
            Click(f.Cmd_delete)
            Click(f.Button2)
            Dim printed = Print(u, f.Cmd_Print)
            Assert.Equal({"Form Name already exist.", "Are you want to Delete ?"}, u.Messages)
            Assert.Equal({"Form F"}, printed)
            EscapeTwice(f)
        End Using
        Assert.Equal("Form F|Central|Branch transfer", String.Join("|", Rows("select Form_Name,Area,Comments from Form_Creation").Rows(0).ItemArray))
    End Sub

    ''' <summary>The sale types are what the sale vouchers offer, the purchase types what the purchase vouchers offer.</summary>
    <Fact>
    Public Sub TaxType()
        OpenNewCompany()
        Dim f = Open(Of Frm_TaxType)(Function(m) m.TaxTypeMenu)
        Using u As New User()
            f.txt_tax_name.Text = "VAT 5%"
            Click(f.Cmd_Save)
            Click(f.Cmd_Add)
            f.txt_tax_name.Text = "Input VAT" : f.PURCHASE.Checked = True
            Click(f.Cmd_Save)
            Click(f.Cmd_Add)
            f.txt_tax_name.Text = "CST"
            Click(f.Cmd_Save)
            Click(f.Cmd_Add)
            ' "vat 5%" differs from "VAT 5%" only in case and is still refused, so the name check
            ' ignores case.
            f.txt_tax_name.Text = "vat 5%"
            Click(f.Cmd_Save)
            Click(f.Cmd_Cancel)
            Click(f.Button2)
            Pick(f.Grid1, 1)
            f.txt_tax_name.Text = "VAT 12.5%"
            Click(f.Cmd_Save)
            Click(f.Button2)
            ' Row 3 is CST. Deleting it leaves VAT 12.5% as the one sale type and Input VAT as the
            ' one purchase type.
            Pick(f.Grid1, 3)
            u.Reply("Yes")
            Click(f.Cmd_delete)
            Click(f.Button2)
            Dim printed = Print(u, f.Cmd_Print)
            Assert.Equal({"Tax Name already exist.", "Are you want to Delete ?"}, u.Messages)
            Assert.Equal({"VAT 12.5%", "Input VAT"}, printed)
            EscapeTwice(f)
        End Using
        Assert.Equal("VAT 12.5%", Column("Select Tax_Name from Tax_Type where Tax_Type <> 'Purchase'"))
        Assert.Equal("Input VAT", Column("Select Tax_Name from Tax_Type where Tax_Type = 'Purchase'"))
    End Sub

    ''' <summary>Account groups 1 to 28 are the built-in ones: they can be neither changed nor deleted.</summary>
    <Fact>
    Public Sub BuiltInAccountGroupsStay()
        OpenNewCompany()
        Dim f = Open(Of Frm_Account)(Function(m) m.AccountGroupToolStripMenuItem)
        Using u As New User()
            Click(f.Button2)
            ' Row 14 is the built-in Cash-in-Hand. Save and delete are both refused with the same
            ' message. No confirmation is asked, since only two messages appear and no reply was
            ' queued.
            Pick(f.Grid1, 14)
            f.txt_groupname.Text = "Cash"
            Click(f.Cmd_Save)
            Click(f.Cmd_delete)
            Assert.Equal(Enumerable.Repeat("Predefined Account Group Can't Delete or Update.", 2), u.Messages)
            f.Close()
        End Using
        Assert.Equal("Cash-in-Hand", Scalar("select Group_Name from Account_Group_Master where S_no = 14"))
        ' Still exactly the 28 groups a new company starts with.
        Assert.Equal(28, Rows("select * from Account_Group_Master").Rows.Count)
    End Sub

    ''' <summary>Currency 1 is the company's own: it can be neither changed nor deleted.</summary>
    <Fact>
    Public Sub CompanyCurrencyStays()
        OpenNewCompany()
        Dim f = Open(Of Frm_Currency)(Function(m) m.currencymenu)
        Using u As New User()
            Click(f.Button3)
            ' Row 1 is the company's own currency. The symbol change and the delete are both
            ' refused.
            Pick(f.Grid1, 1)
            f.txt_currency_symbol.Text = "INR"
            Click(f.Cmd_Save)
            Click(f.Cmd_delete)
            Assert.Equal(Enumerable.Repeat("Company Currency Can't Delete or Update.", 2), u.Messages)
            f.Close()
        End Using
        Assert.Equal("Rs.", Column("select Currency_Symbol from Currency_Creation"))
    End Sub

    ''' <summary>A party a voucher has posted to is in use and stays; its opening entry stays with it.</summary>
    <Fact>
    Public Sub VendorWithLedgerRowsStays()
        OpenNewCompany()
        Dim f = Open(Of Frm_Vendorr)(Function(m) m.mnu_vendor)
        ' The reply given here answers the delete confirmation, which is asked before the in-use
        ' check refuses the delete.
        Using u As New User("Yes")
            f.txt_accountgroup.Text = "Purchase" : f.txt_Customer_name.Text = "Acme" : f.txt_customer_id.Text = "V1" : f.txt_balance.Text = "500"
            Click(f.Cmd_Save)
            Dim Dated As Date = Today
            ' Posts a PURCHASE entry for party V1 under group 21, so the account has ledger rows
            ' beyond its opening entry.
            Summery_Saving("1", Dated, "V1", "Acme", "", "101", "PURCHASE", 250, "Purchase", "9", "21", "")
            Click(f.Button3)
            Pick(f.Grid1, 1)
            Click(f.Cmd_delete)
            Assert.Equal({"Are you sure want to Delete ?", "Account in use."}, u.Messages)
            f.Close()
        End Using
        Assert.Equal("Acme", Column("select Account_Name from Account_Creation"))
        ' Both rows are kept: the opening entry made by the vendor save and the posted purchase.
        Assert.Equal("ACCOUNT CREATION,PURCHASE", Column("select Transaction_Type from Summery_Record order by Transaction_Type"))
    End Sub

    ''' <summary>An item keeps its own code and name when edited, but may not take another item's.</summary>
    <Fact>
    Public Sub ItemMayNotTakeAnothersCode()
        OpenNewCompany()
        Exec("insert into Item_Group_Creation values (1,'Goods','Yes','','')")
        Exec("insert into Unit_Creation (S_no,Unit_Name) values (1,'Pcs')")
        ' Two items are seeded directly, so Shampoo (row 2) can be loaded and given Soap's code.
        Exec("insert into Item_Creation (S_no,Item_Code,Item_Name,Item_Group,Unit) values (1,'S1','Soap','Goods','Pcs'),(2,'S2','Shampoo','Goods','Pcs')")
        Dim f = Open(Of Frm_Item_Group)(Function(m) m.item_group)
        Using u As New User()
            Click(f.Button3)
            Pick(f.Grid1, 2)
            f.txt_itemcode.Text = "S1"
            Click(f.Cmd_Save)
            ' Back on its own code S2 the save passes, and the new price of 40 is stored. The only
            ' message is from the S1 attempt.
            f.txt_itemcode.Text = "S2" : f.txt_sale.Text = "40"
            Click(f.Cmd_Save)
            Assert.Equal({"Item code or name already exist."}, u.Messages)
            f.Close()
        End Using
        ' ifnull and the integer cast make a missing price read as 0. Soap keeps code S1 and no
        ' price, while Shampoo has S2 and 40.
        Assert.Equal("S1 0,S2 40", Column("select Item_Code || ' ' || cast(ifnull(Sale_Price, 0) as integer) from Item_Creation order by S_no"))
    End Sub
End Class
