Imports System.Reflection
Imports AxMSFlexGridLib

''' <summary>
''' Stock transfer, material in and production, entered as a user enters them: items
''' through the pick-list or the barcode box, quantities through txt_grid, the Edit panel's searches.
''' </summary>
Public Class StockTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        DisposeForms()
    End Sub

    ''' <summary>A company with the stores Main and Shop and the items P1 Pen, B1 Book, G1 Glue.</summary>
    Private Shared Sub NewCompany()
        OpenNewCompany()
        Exec("insert into Store_Creation(S_No,Store_Name) values (1,'Main')")
        Exec("insert into Store_Creation(S_No,Store_Name) values (2,'Shop')")
        ' Each item's barcode and Sale_Price drive the stock amounts asserted later: a line's
        ' amount is its quantity times this price, for example 4 Pens × 10 = 40.
        Exec("insert into Item_Creation(S_no,Item_Code,Item_Name,Sale_Price,Barcode_Value) values (1,'P1','Pen',10,'111')")
        Exec("insert into Item_Creation(S_no,Item_Code,Item_Name,Sale_Price,Barcode_Value) values (2,'B1','Book',25,'222')")
        Exec("insert into Item_Creation(S_no,Item_Code,Item_Name,Sale_Price,Barcode_Value) values (3,'G1','Glue',4,'333')")
    End Sub

    Private Shared Function Open(ByVal form As String) As Form
        ' The form is fetched by the name of its My.Forms property through reflection, so a theory
        ' can name it as a string. The getter creates a new instance if the stored one is Nothing
        ' or disposed.
        Dim f As Form = CType(GetType(Global.Financial_Accounting.My.MyProject.MyForms).GetProperty(form).GetValue(Global.Financial_Accounting.My.MyProject.Forms), Form)
        f.Show()
        Return f
    End Function

    ''' <summary>
    ''' Clicks the menu item of the (hidden) main window, checks that it took the form in as its
    ''' child, then shows that form afresh.
    ''' </summary>
    Private Shared Function OpenFromMenu(ByVal item As String, ByVal form As String) As Form
        Dim main As Object = Global.Financial_Accounting.My.MyProject.Forms.MDI
        ' NonPublic is included because the menu items may be declared Friend, which a Public-only
        ' lookup would miss.
        CType(main.GetType().GetProperty(item, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(main), ToolStripItem).PerformClick()
        Dim f As Form = Open(form)
        ' The instance the menu created is checked for its MDI parent, then disposed. The second
        ' Open therefore gets a fresh default instance, not the child of the hidden main window.
        Assert.Same(main, f.MdiParent)
        f.Dispose()
        Return Open(form)
    End Function

    ''' <summary>An item line: its code typed into the pick-list of the grid's entry row, then the quantity.</summary>
    Private Shared Sub PickItem(ByVal f As Form, ByVal grid As String, ByVal code As String, ByVal qty As String)
        Dim g As AxMSFlexGrid = C(Of AxMSFlexGrid)(f, grid)
        ' The entry row is the grid's last row, and column 1 holds the item code. The first
        ' character is typed on the grid, the full code goes into txt_search with Enter, and
        ' ChrW(13) on the grid takes the line. The code and quantity must be non-empty, because
        ' their first character is indexed.
        g.Row = g.Rows - 1 : g.Col = 1
        Type(g, code(0))
        Dim search As TextBox = C(Of TextBox)(f, "txt_search")
        search.Text = code
        Key(search, Keys.Enter)
        Type(g, ChrW(13))
        ' The quantity goes to whatever row the grid is on after the item was taken.
        SetQty(f, grid, g.Row, qty)
    End Sub

    ''' <summary>Types a quantity into column 3 of a row through txt_grid.</summary>
    Private Shared Sub SetQty(ByVal f As Form, ByVal grid As String, ByVal row As Integer, ByVal qty As String)
        Dim g As AxMSFlexGrid = C(Of AxMSFlexGrid)(f, grid)
        ' Column 3 is the quantity. The first character typed on the grid brings txt_grid into
        ' play, then its whole text is set; for example, "2.5" types '2', then the box holds "2.5"
        ' and Enter commits it.
        g.Row = row : g.Col = 3
        Type(g, qty(0))
        Dim editor As TextBox = C(Of TextBox)(f, "txt_grid")
        editor.Text = qty
        Key(editor, Keys.Enter)
    End Sub

    ''' <summary>An item read through the barcode box (quantity 1).</summary>
    Private Shared Sub Scan(ByVal f As Form, ByVal box As String, ByVal button As String, ByVal barcode As String)
        ' A scanned barcode adds one unit of the matching item, priced at its Sale_Price (for
        ' example, 222 gives B1 at 25).
        C(Of TextBox)(f, box).Text = barcode
        Click(f, button)
    End Sub

    ''' <summary>Edit, then the voucher-number search, then a double-click on the first row found.</summary>
    Private Shared Sub Load(ByVal f As Form, ByVal voucher As String)
        ' The buttons are pressed in order: Edit, then the voucher-number search, then Button2 to
        ' run it. Row 1 of Grid3 is the first match.
        Click(f, "Cmd_update")
        Click(f, "cmd_orderno")
        C(Of TextBox)(f, "Rpt_voucher").Text = voucher
        Click(f, "Button2")
        Dim g3 As AxMSFlexGrid = C(Of AxMSFlexGrid)(f, "Grid3")
        g3.Row = 1
        ' OnDoubleClick is protected on Control, so it is invoked through reflection to raise the
        ' grid's DoubleClick as a user would.
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(g3, {EventArgs.Empty})
    End Sub

    Private Shared Function Stock(ByVal kind As String) As String
        Dim s As String = ""
        ' Transaction is double-quoted because it is an SQL keyword. Rows are sorted by store,
        ' then item, so whole strings can be compared. For example, Main, P1, -4, -40 gives "Main
        ' P1 -4 -40; ", and no rows give "".
        For Each r As DataRow In Rows("select Store_Name, Item_Code, Qty, Amount from Stock_Record where ""Transaction"" = '" & kind & "' order by Store_Name, Item_Code").Rows
            s &= r(0) & " " & r(1) & " " & r(2) & " " & r(3) & "; "
        Next
        Return s
    End Function

    ''' <summary>Print: the report preview opens (and is closed); returns its name and the item lines it was given.</summary>
    Private Shared Function Print(ByVal f As Form) As String
        Dim shown As String = ""
        ' The Sub is wrapped in an Action(Of Form) so User treats it as a dialog reply. It reads
        ' the report window's name and the row count of the detail table it was bound to, then
        ' closes the window.
        Using u As New User(New Action(Of Form)(Sub(r)
                                                    shown = r.Name & " " & CType(CType(r, Frm_Reporter).DetailTableBindingSource.DataSource, CRDataSet).DetailTable.Rows.Count
                                                    r.Close()
                                                End Sub))
            Click(f, "Cmd_Print")
        End Using
        Return shown
    End Function

    <Fact>
    Public Sub StockTransferJob()
        NewCompany()
        Dim f As Form = OpenFromMenu("StockTranSMenu", "Frm_Stock_Transfer")
        ' Two message boxes are expected in the save and both are answered Yes.
        Using u As New User("Yes", "Yes")
            C(Of ComboBox)(f, "cmb_customer").SelectedItem = "Main"
            C(Of ComboBox)(f, "Trans_To").SelectedItem = "Shop"
            PickItem(f, "Grid1", "P1", "4")
            Scan(f, "txt_barread", "CMD_READ", "222")
            Click(f, "Cmd_Save")
            Assert.Equal(2, u.Messages.Count)
        End Using
        ' Main holds no stock, so it goes negative. P1: 4 × 10 = 40 leaves Main and enters Shop.
        ' B1, scanned once, moves 1 × 25 = 25.
        Assert.Equal("Main B1 -1 -25; Main P1 -4 -40; Shop B1 1 25; Shop P1 4 40; ", Stock("STOCK TRANSFER"))
        Click(f, "Cmd_Cancel")
        ' The first voucher of a company is numbered 100.
        Load(f, "100")
        Assert.Equal("P1", C(Of AxMSFlexGrid)(f, "Grid1").get_TextMatrix(1, 1))
        Assert.Equal("Shop", C(Of ComboBox)(f, "Trans_To").Text)
        Using New User("Yes", "Yes")
            ' Changing row 1 to 6 replaces the saved P1 rows, giving 6 × 10 = 60 on each side. B1
            ' is untouched.
            SetQty(f, "Grid1", 1, "6")
            Click(f, "Cmd_Save")
        End Using
        Assert.Equal("Main B1 -1 -25; Main P1 -6 -60; Shop B1 1 25; Shop P1 6 60; ", Stock("STOCK TRANSFER"))
        ' The report preview was given two detail rows, one per item line.
        Assert.Equal("Frm_Reporter 2", Print(f))
        Using New User("Yes")
            Click(f, "Cmd_delete")
        End Using
        Assert.Equal("", Stock("STOCK TRANSFER"))
        ' The total label is cleared after the delete.
        Assert.Equal("", C(Of Label)(f, "lbl_total").Text)
        Assert.Equal(0, CInt(Scalar("select count(*) from Stock_Transfer_Master")) + CInt(Scalar("select count(*) from Stock_Transfer_Details")))
        f.Close()
    End Sub

    <Fact>
    Public Sub MaterialInJob()
        NewCompany()
        Dim f As Form = OpenFromMenu("StockInMenu", "Frm_stock_in")
        Using u As New User("Yes", "Yes")
            ' The stock leaves the store in cmb_customer and enters ComboBox1's store, so Shop
            ' goes negative and Main gains.
            C(Of ComboBox)(f, "cmb_customer").SelectedItem = "Shop"
            C(Of ComboBox)(f, "ComboBox1").SelectedItem = "Main"
            Scan(f, "txt_barread", "CMD_READ", "111")
            PickItem(f, "Grid1", "G1", "10")
            Click(f, "Cmd_Save")
        End Using
        ' P1 scanned is 1 × 10 = 10, and G1 is 10 × 4 = 40.
        Assert.Equal("Main G1 10 40; Main P1 1 10; Shop G1 -10 -40; Shop P1 -1 -10; ", Stock("STOCK IN"))
        Click(f, "Cmd_Cancel")
        Load(f, "100")
        ' G1 is on row 2 because the scanned P1 line was entered first.
        Assert.Equal("G1", C(Of AxMSFlexGrid)(f, "Grid1").get_TextMatrix(2, 1))
        Using New User("Yes", "Yes")
            SetQty(f, "Grid1", 2, "3")
            Click(f, "Cmd_Save")
        End Using
        ' The new G1 quantity of 3 gives 3 × 4 = 12. P1 is unchanged.
        Assert.Equal("Main G1 3 12; Main P1 1 10; Shop G1 -3 -12; Shop P1 -1 -10; ", Stock("STOCK IN"))
        Assert.Equal("Frm_Reporter 2", Print(f))
        Using New User("Yes")
            Click(f, "Cmd_delete")
        End Using
        Assert.Equal("", Stock("STOCK IN"))
        Assert.Equal(0, CInt(Scalar("select count(*) from Stock_In_Master")) + CInt(Scalar("select count(*) from Stock_In_Details")))
        f.Close()
    End Sub

    <Fact>
    Public Sub ProductionJob()
        NewCompany()
        ' Main is stocked with G1 and P1 first, so consuming them raises no negative-stock
        ' question and no User is needed for the save.
        Exec("insert into Stock_Record(S_No,Store_Name,Item_Code,Qty,Amount,""Transaction"") values (1,'Main','G1',50,200,'STOCK IN')")
        Exec("insert into Stock_Record(S_No,Store_Name,Item_Code,Qty,Amount,""Transaction"") values (1,'Main','P1',50,500,'STOCK IN')")
        Dim f As Form = OpenFromMenu("Productionmenu", "Frm_Production")
        C(Of ComboBox)(f, "cmb_customer").SelectedItem = "Main"
        ' Grid1 holds the produced item and Grid2 the consumed one. The barcode read through
        ' TextBox3 and Button13 also lands among the consumed items, as P1's negative rows show.
        PickItem(f, "Grid1", "B1", "2")
        PickItem(f, "Grid2", "G1", "5")
        Scan(f, "TextBox3", "Button13", "111")
        Click(f, "Cmd_Save")
        ' Production adds the produced item (2 × 25 = 50) and removes the consumed ones (G1 5 × 4
        ' = 20, P1 1 × 10 = 10).
        Assert.Equal("Main B1 2 50; Main G1 -5 -20; Main P1 -1 -10; ", Stock("PRODUCTION"))
        Click(f, "Cmd_Cancel")
        Load(f, "100")
        Assert.Equal("G1", C(Of AxMSFlexGrid)(f, "Grid2").get_TextMatrix(1, 1))
        SetQty(f, "Grid1", 1, "3")
        Click(f, "Cmd_Save")
        Assert.Equal("Main B1 3 75; Main G1 -5 -20; Main P1 -1 -10; ", Stock("PRODUCTION"))
        ' Here the report gets one detail row.
        Assert.Equal("Frm_Reporter 1", Print(f))
        Using New User("Yes")
            Click(f, "Cmd_delete")
        End Using
        Assert.Equal("", Stock("PRODUCTION"))
        ' A production voucher spans three tables, and all three must be empty after the delete.
        Assert.Equal(0, CInt(Scalar("select count(*) from Production_Master")) + CInt(Scalar("select count(*) from Production_Details")) + CInt(Scalar("select count(*) from Production_Consumed")))
        f.Close()
    End Sub

    <Theory>
    <InlineData("Frm_Stock_Transfer")>
    <InlineData("Frm_stock_in")>
    <InlineData("Frm_Production")>
    Public Sub EmptyVoucherIsRefused(ByVal form As String)
        NewCompany()
        Dim f As Form = Open(form)
        C(Of ComboBox)(f, "cmb_customer").SelectedItem = "Main"
        ' Production has no destination store. Material in's destination is ComboBox1, and the
        ' transfer's is Trans_To.
        If form <> "Frm_Production" Then C(Of ComboBox)(f, If(form = "Frm_stock_in", "ComboBox1", "Trans_To")).SelectedItem = "Shop"
        Using u As New User()
            Click(f, "Cmd_Save")
            Assert.Equal({"Please enter Item's Detail."}, u.Messages)
        End Using
        ' A voucher with no item lines writes no stock rows.
        Assert.Equal(0, CInt(Scalar("select count(*) from Stock_Record")))
        f.Close()
    End Sub

    <Fact>
    Public Sub ProductionWithNothingConsumedIsRefused()
        NewCompany()
        Dim f As Form = Open("Frm_Production")
        C(Of ComboBox)(f, "cmb_customer").SelectedItem = "Main"
        ' Only a produced line is entered; the consumed grid stays empty.
        PickItem(f, "Grid1", "B1", "2")
        Using u As New User()
            Click(f, "Cmd_Save")
            Assert.Equal({"Please enter Item's Detail."}, u.Messages)
        End Using
        Assert.Equal(0, CInt(Scalar("select count(*) from Production_Master")))
        f.Close()
    End Sub

    <Theory>
    <InlineData("Frm_Stock_Transfer", "Trans_To")>
    <InlineData("Frm_stock_in", "ComboBox1")>
    Public Sub SameStoreOnBothSidesIsRefused(ByVal form As String, ByVal destination As String)
        NewCompany()
        Dim f As Form = Open(form)
        C(Of ComboBox)(f, "cmb_customer").SelectedItem = "Main"
        ' The same store is picked on both sides.
        C(Of ComboBox)(f, destination).SelectedItem = "Main"
        Scan(f, "txt_barread", "CMD_READ", "111")
        Using u As New User()
            Click(f, "Cmd_Save")
            Assert.Equal({"Source and Destination are Same."}, u.Messages)
        End Using
        Assert.Equal(0, CInt(Scalar("select count(*) from Stock_Record")))
        f.Close()
    End Sub

    <Fact>
    Public Sub AnsweringNoToNegativeStockSavesNothing()
        NewCompany()
        Dim f As Form = Open("Frm_Stock_Transfer")
        C(Of ComboBox)(f, "cmb_customer").SelectedItem = "Main"
        C(Of ComboBox)(f, "Trans_To").SelectedItem = "Shop"
        ' Main holds no P1, so the save asks about negative stock, and No stops it.
        Scan(f, "txt_barread", "CMD_READ", "111")
        Using u As New User("No")
            Click(f, "Cmd_Save")
            Assert.Equal({"Stock of Item P1 going on Negative." & vbCr & "Would you like to Continue?"}, u.Messages)
        End Using
        Assert.Equal(0, CInt(Scalar("select count(*) from Stock_Transfer_Master")) + CInt(Scalar("select count(*) from Stock_Record")))
        ' With 2 in stock, a quantity of 2.5 is still more than the store holds.
        Exec("insert into Stock_Record(S_No,Store_Name,Item_Code,Qty,""Transaction"") values (1,'Main','P1',2,'STOCK IN')")
        ' Row 1 is the scanned P1 line.
        SetQty(f, "Grid1", 1, "2.5")
        Using u As New User("No")
            Click(f, "Cmd_Save")
            Assert.Equal({"Stock of Item P1 going on Negative." & vbCr & "Would you like to Continue?"}, u.Messages)
        End Using
        Assert.Equal(0, CInt(Scalar("select count(*) from Stock_Transfer_Master")))
        f.Close()
    End Sub

    <Fact>
    Public Sub VoucherNumberTakenIsRefused()
        NewCompany()
        Dim f As Form = Open("Frm_Production")
        ' G1 stock is seeded so the first save raises no question.
        Exec("insert into Stock_Record(S_No,Store_Name,Item_Code,Qty,Amount,""Transaction"") values (1,'Main','G1',50,200,'STOCK IN')")
        C(Of ComboBox)(f, "cmb_customer").SelectedItem = "Main"
        PickItem(f, "Grid1", "B1", "1")
        PickItem(f, "Grid2", "G1", "1")
        Click(f, "Cmd_Save")
        Click(f, "Cmd_Add")
        ' Add proposes the next number, 101, after the saved 100. Typing 100 back forces a clash.
        Assert.Equal("101", C(Of TextBox)(f, "txt_voucher_no").Text)
        C(Of TextBox)(f, "txt_voucher_no").Text = "100"
        C(Of ComboBox)(f, "cmb_customer").SelectedItem = "Main"
        PickItem(f, "Grid1", "B1", "1")
        PickItem(f, "Grid2", "G1", "1")
        Using u As New User()
            Click(f, "Cmd_Save")
            Assert.Equal({"Voucher no. already exist."}, u.Messages)
        End Using
        ' Only the first voucher was saved.
        Assert.Equal(1, CInt(Scalar("select count(*) from Production_Master")))
        f.Close()
    End Sub

    ''' <summary>A transfer and a material in share serial 1: deleting one leaves the other's stock rows.</summary>
    <Fact>
    Public Sub DeleteRemovesOnlyItsOwnStockRows()
        NewCompany()
        Dim f As Form = Open("Frm_stock_in")
        C(Of ComboBox)(f, "cmb_customer").SelectedItem = "Shop"
        C(Of ComboBox)(f, "ComboBox1").SelectedItem = "Main"
        Scan(f, "txt_barread", "CMD_READ", "111")
        Using New User("Yes")
            ' Shop holds no P1, so the material in asks about negative stock. The transfer's save
            ' below asks nothing, because Main now holds the P1 moved in.
            Click(f, "Cmd_Save")
        End Using
        f.Close()
        f = Open("Frm_Stock_Transfer")
        C(Of ComboBox)(f, "cmb_customer").SelectedItem = "Main"
        C(Of ComboBox)(f, "Trans_To").SelectedItem = "Shop"
        Scan(f, "txt_barread", "CMD_READ", "111")
        Click(f, "Cmd_Save")
        Using New User("Yes")
            Click(f, "Cmd_delete")
        End Using
        Assert.Equal("", Stock("STOCK TRANSFER"))
        ' The material in's rows remain after the transfer is deleted.
        Assert.Equal("Main P1 1 10; Shop P1 -1 -10; ", Stock("STOCK IN"))
        f.Close()
    End Sub

    ''' <summary>The Edit panel finds a voucher by date range, by item within dates and by amount.</summary>
    <Fact>
    Public Sub SearchesFindTheVoucher()
        NewCompany()
        Dim f As Form = Open("Frm_Stock_Transfer")
        C(Of ComboBox)(f, "cmb_customer").SelectedItem = "Main"
        C(Of ComboBox)(f, "Trans_To").SelectedItem = "Shop"
        Scan(f, "txt_barread", "CMD_READ", "222")
        Using New User("Yes")
            Click(f, "Cmd_Save")
        End Using
        ' The voucher's own date is read back from the picker and used to bound every date search.
        Dim day As Date = C(Of DateTimePicker)(f, "dtp_Date").Value.Date
        Dim g3 As AxMSFlexGrid = C(Of AxMSFlexGrid)(f, "Grid3")
        Click(f, "Cmd_update")
        Click(f, "cmd_datewise")
        C(Of DateTimePicker)(f, "dtp1").Value = day
        C(Of DateTimePicker)(f, "DTP2").Value = day
        Click(f, "Button5")
        ' Column 4 of the first found row holds the item code.
        Assert.Equal("B1", g3.get_TextMatrix(1, 4))
        Click(f, "cmd_back") : Click(f, "Button4")
        Click(f, "Cmd_item_wise")
        C(Of TextBox)(f, "TextBox1").Text = "B1"
        C(Of DateTimePicker)(f, "DateTimePicker4").Value = day.AddDays(-1)
        C(Of DateTimePicker)(f, "DateTimePicker3").Value = day
        Click(f, "Button10")
        ' The range runs from the day before to the voucher's day. Two rows mean the header plus
        ' the one voucher.
        Assert.Equal(2, g3.Rows)
        Click(f, "cmd_back") : Click(f, "Button9")
        Click(f, "cmd_amount")
        C(Of TextBox)(f, "txt_amt_from").Text = "25"
        C(Of TextBox)(f, "txt_amt_to").Text = "30"
        Click(f, "Button7")
        ' The amount range 25 to 30 includes B1's 25, and column 1 holds the voucher number.
        ' Raising the lower bound to 26 excludes it.
        Assert.Equal("100", g3.get_TextMatrix(1, 1))
        Using u As New User()
            C(Of TextBox)(f, "txt_amt_from").Text = "26"
            Click(f, "Button7")
            ' The empty result gives exactly one message box.
            Assert.Equal({"No Records Found."}, u.Messages)
        End Using
        f.Close()
    End Sub
End Class
