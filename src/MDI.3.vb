' Turns a per-user permission string stored in the database into enabled or disabled states for
' the menus and toolbar buttons of the MDI main window. Permission reads the User_Permission row
' for one user through ODBC, keeps the text in the shared FormPermission field and hands it to
' Permission_Create. Permission_Create reads the string one character per position and switches
' one menu item, and sometimes a matching toolbar button, for each position. The meaning of each
' flag comes only from its position, so whatever writes the string must keep the same order.
' Check_User separately sets the user menu from Check_Administrator, and whichever of the two runs
' last decides that menu's state.
Imports Financial_Accounting.Module1

Partial Public Class MDI
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Applies the rights stored for the user who logs in (User_Permission.Permission).
    ''' </summary>
    Public Sub Permission(ByVal User_ID As String)
        ' Opens the shared connection Conn that the command below is bound to. Cmd and Reader are
        ' shared fields, so this call replaces whatever command and reader they held before.
        OpenConnection()
        ' ODBC binds ? placeholders by position, not by name, so the single parameter added next
        ' fills it whatever name it is given.
        Cmd = New Odbc.OdbcCommand("Select Permission from User_Permission where User_ID = ?", Conn)
        Cmd.Parameters.AddWithValue("User_ID", User_ID)
        Reader = Cmd.ExecuteReader
        ' Reset first so that a user with no row yields an empty string; Permission_Create then
        ' disables every item tested at positions 2 to 82, because each missing position reads as
        ' 0.
        FormPermission = ""
        ' Only the first matching row is read. Appending "" turns a DBNull column into an empty
        ' string rather than failing the assignment to a String.
        If Reader.Read Then FormPermission = Reader("Permission") & ""
        ' Permission_Create works on whatever string it is given, so it can also be called
        ' directly with a string that did not come from the database.
        Permission_Create(FormPermission)
    End Sub

    'Check Permission ID=1
    Public Sub Permission_Create(ByVal str_permission As String)
        ' Mid is 1-based, and each position holds one flag character. Val gives 1 only for "1". A
        ' string shorter than n makes Mid return "", and Val("") is 0. Example: with "11010",
        ' MNU_COMPANY is enabled, new company is disabled, open company is enabled, edit company
        ' is disabled, and every later position, being absent, disables its item.
        If Val(Mid(str_permission, 1, 1)) = 1 Then
            MenuStrip.Enabled = True
        Else
            MenuStrip.Enabled = False
        End If
        MenuStrip.Enabled = True
        ' Positions 2 to 7 cover the company items and exit, each tested for the value 1.
        If Val(Mid(str_permission, 2, 1)) = 1 Then
            Me.MNU_COMPANY.Enabled = True
        Else
            Me.MNU_COMPANY.Enabled = False
        End If

        ' Position 3 is tested for 0 rather than 1. A "2" here therefore enables New, while a "2"
        ' disables the item at any other position. An absent or non-numeric character gives Val 0
        ' and disables it.
        If Val(Mid(str_permission, 3, 1)) = 0 Then
            ' The toolbar button and the menu item share one flag, so they are enabled or disabled
            ' together.
            NewToolStripButton.Enabled = False
            Me.mnu_newcompany.Enabled = False
        Else
            NewToolStripButton.Enabled = True
            Me.mnu_newcompany.Enabled = True
        End If

        ' Position 4 drives the Open toolbar button and its menu item together, in the same way as
        ' position 3.
        If Val(Mid(str_permission, 4, 1)) = 1 Then
            OpenToolStripButton.Enabled = True
            mnuopencompany.Enabled = True
        Else
            OpenToolStripButton.Enabled = False
            mnuopencompany.Enabled = False

        End If
        If Val(Mid(str_permission, 5, 1)) = 1 Then
            Me.mnueditcompany.Enabled = True
        Else
            Me.mnueditcompany.Enabled = False
        End If
        If Val(Mid(str_permission, 6, 1)) = 1 Then
            Me.mnuclosecompany.Enabled = True
        Else
            Me.mnuclosecompany.Enabled = False
        End If
        If Val(Mid(str_permission, 7, 1)) = 1 Then
            Me.mnuexit.Enabled = True
        Else
            Me.mnuexit.Enabled = False
        End If
        ' Positions 8 to 27 cover the master menus: accounts, customers, vendors, items, stock,
        ' ledger, currency, sundry, tax and entry.
        If Val(Mid(str_permission, 8, 1)) = 1 Then
            Me.mnumaster.Enabled = True
        Else
            Me.mnumaster.Enabled = False
        End If
        If Val(Mid(str_permission, 9, 1)) = 1 Then
            Me.Mnu_account.Enabled = True
        Else
            Me.Mnu_account.Enabled = False
        End If
        ' mnuaccount at position 10 is a different control from Mnu_account at position 9, so each
        ' has its own flag.
        If Val(Mid(str_permission, 10, 1)) = 1 Then
            Me.mnuaccount.Enabled = True
            Else : Me.mnuaccount.Enabled = False
        End If
        If Val(Mid(str_permission, 11, 1)) = 1 Then
            Me.AccountGroupToolStripMenuItem.Enabled = True
        Else
            Me.AccountGroupToolStripMenuItem.Enabled = False
        End If
        If Val(Mid(str_permission, 12, 1)) = 1 Then
            Me.mnucustomer.Enabled = True
        Else
            Me.mnucustomer.Enabled = False
        End If
        If Val(Mid(str_permission, 13, 1)) = 1 Then
            mnu_vendor.Enabled = True
        Else
            mnu_vendor.Enabled = False
        End If
        If Val(Mid(str_permission, 14, 1)) = 1 Then
            Me.mnu_item.Enabled = True
        Else
            Me.mnu_item.Enabled = False
        End If
        If Val(Mid(str_permission, 15, 1)) = 1 Then
            Me.item_group.Enabled = True
        Else
            Me.item_group.Enabled = False
        End If
        If Val(Mid(str_permission, 16, 1)) = 1 Then
            Me.mnu_item_creation.Enabled = True
        Else
            Me.mnu_item_creation.Enabled = False
        End If
        If Val(Mid(str_permission, 17, 1)) = 1 Then
            mnu_stock.Enabled = True
        Else
            mnu_stock.Enabled = False
        End If
        If Val(Mid(str_permission, 18, 1)) = 1 Then
            Me.StockCenterToolStripMenuItem.Enabled = True
        Else
            Me.StockCenterToolStripMenuItem.Enabled = False
        End If
        If Val(Mid(str_permission, 19, 1)) = 1 Then
            Me.StockGroupToolStripMenuItem.Enabled = True
        Else
            Me.StockGroupToolStripMenuItem.Enabled = False
        End If
        If Val(Mid(str_permission, 20, 1)) = 1 Then
            mnu_ledger.Enabled = True
        Else
            mnu_ledger.Enabled = False
        End If
        If Val(Mid(str_permission, 21, 1)) = 1 Then
            Me.mnu_currrency.Enabled = True
        Else
            Me.mnu_currrency.Enabled = False
        End If
        If Val(Mid(str_permission, 22, 1)) = 1 Then
            Me.currencymenu.Enabled = True
        Else
            Me.currencymenu.Enabled = False
        End If
        If Val(Mid(str_permission, 23, 1)) = 1 Then
            Me.CurrencyConvertormenu.Enabled = True
        Else
            Me.CurrencyConvertormenu.Enabled = False
        End If
        If Val(Mid(str_permission, 24, 1)) = 1 Then
            Me.sundrymenu.Enabled = True
        Else
            Me.sundrymenu.Enabled = False
        End If

        If Val(Mid(str_permission, 25, 1)) = 1 Then
            Me.TaxTypeMenu.Enabled = True
        Else
            Me.TaxTypeMenu.Enabled = False
        End If
        If Val(Mid(str_permission, 26, 1)) = 1 Then
            Me.STFormMenu.Enabled = True
        Else
            Me.STFormMenu.Enabled = False
        End If
        If Val(Mid(str_permission, 27, 1)) = 1 Then
            Me.mnuentry.Enabled = True
        Else
            Me.mnuentry.Enabled = False
        End If

        'enquiry 

        If Val(Mid(str_permission, 28, 1)) = 1 Then
            ' Position 28 drives QuotMenu, position 29 SaleOrderMenu and position 30
            ' PurchaseOrderMenu.
            Me.QuotMenu.Enabled = True
        Else
            Me.QuotMenu.Enabled = False
        End If

        'Sale_Order
        If Val(Mid(str_permission, 29, 1)) = 1 Then
            Me.SaleOrderMenu.Enabled = True
        Else
            Me.SaleOrderMenu.Enabled = False
        End If

        'PURCHASE_ORDER 
        If Val(Mid(str_permission, 30, 1)) = 1 Then
            Me.PurchaseOrderMenu.Enabled = True
        Else
            Me.PurchaseOrderMenu.Enabled = False
        End If


        If Val(Mid(str_permission, 31, 1)) = 1 Then
            ' Positions 31 to 33 cover the sale menus. Each is set on its own, so a child item can
            ' be enabled while its parent is disabled.
            Me.mnu_sale.Enabled = True
        Else
            Me.mnu_sale.Enabled = False
        End If
        If Val(Mid(str_permission, 32, 1)) = 1 Then
            Me.SaleMenu.Enabled = True
        Else
            Me.SaleMenu.Enabled = False
        End If
        If Val(Mid(str_permission, 33, 1)) = 1 Then
            Me.SaleReturnMenu.Enabled = True
        Else
            Me.SaleReturnMenu.Enabled = False
        End If

        '------------purchase
        If Val(Mid(str_permission, 34, 1)) = 1 Then
            Me.mnupurchase.Enabled = True
        Else
            Me.mnupurchase.Enabled = False
        End If
        ' MNU_PURCHASE_ORDER at position 35 is separate from PurchaseOrderMenu at position 30, and
        ' each keeps its own flag.
        If Val(Mid(str_permission, 35, 1)) = 1 Then
            Me.MNU_PURCHASE_ORDER.Enabled = True
        Else
            Me.MNU_PURCHASE_ORDER.Enabled = False
        End If
        If Val(Mid(str_permission, 36, 1)) = 1 Then
            Me.MNU_PURCHASE_RETURN.Enabled = True
        Else
            Me.MNU_PURCHASE_RETURN.Enabled = False
        End If

        ' Positions 37 to 39 cover the stock transaction menus, and positions 40 to 44 cover cash,
        ' bank, journal, debit and credit.
        If Val(Mid(str_permission, 37, 1)) = 1 Then
            Me.StockMenu.Enabled = True
        Else
            Me.StockMenu.Enabled = False
        End If
        If Val(Mid(str_permission, 38, 1)) = 1 Then
            Me.StockTranSMenu.Enabled = True
        Else
            Me.StockTranSMenu.Enabled = False
        End If
        If Val(Mid(str_permission, 39, 1)) = 1 Then
            Me.StockInMenu.Enabled = True
        Else
            Me.StockInMenu.Enabled = False
        End If

        If Val(Mid(str_permission, 40, 1)) = 1 Then
            Me.mnu_cash.Enabled = True
        Else
            Me.mnu_cash.Enabled = False
        End If
        If Val(Mid(str_permission, 41, 1)) = 1 Then
            Me.mnu_bank.Enabled = True
        Else
            Me.mnu_bank.Enabled = False
        End If
        If Val(Mid(str_permission, 42, 1)) = 1 Then
            Me.mnu_journal.Enabled = True
        Else
            Me.mnu_journal.Enabled = False
        End If
        If Val(Mid(str_permission, 43, 1)) = 1 Then
            Me.mnu_debit.Enabled = True
        Else
            Me.mnu_debit.Enabled = False
        End If
        If Val(Mid(str_permission, 44, 1)) = 1 Then
            Me.mnu_credit.Enabled = True
        Else
            Me.mnu_credit.Enabled = False
        End If
        '-----production 
        If Val(Mid(str_permission, 45, 1)) = 1 Then
            ' Position 45 controls the production menu only. Production reports have their own
            ' flag at position 62.
            Me.Productionmenu.Enabled = True
        Else
            Me.Productionmenu.Enabled = False
        End If

        If Val(Mid(str_permission, 46, 1)) = 1 Then
            ' Positions 46 to 62 cover the report menus, starting with the top-level report menu
            ' and the final reports menu.
            Me.mnureport.Enabled = True
        Else
            Me.mnureport.Enabled = False
        End If
        If Val(Mid(str_permission, 47, 1)) = 1 Then
            Me.FinalReportMenu.Enabled = True
        Else
            Me.FinalReportMenu.Enabled = False
        End If
        ' Positions 48, 49 and 50 each drive a report menu together with one of ToolStripButton1,
        ' ToolStripButton2 and ToolStripButton3, so the toolbar shortcut follows the menu.
        If Val(Mid(str_permission, 48, 1)) = 1 Then
            Me.BalancesheetReportMenu.Enabled = True
            ToolStripButton1.Enabled = True
        Else
            ToolStripButton1.Enabled = False
            Me.BalancesheetReportMenu.Enabled = False
        End If

        If Val(Mid(str_permission, 49, 1)) = 1 Then
            Me.TrialBalanceMenu.Enabled = True
            ToolStripButton2.Enabled = True
        Else
            ToolStripButton2.Enabled = False
            Me.TrialBalanceMenu.Enabled = False
        End If


        If Val(Mid(str_permission, 50, 1)) = 1 Then
            Me.plrepot.Enabled = True
            ToolStripButton3.Enabled = True
        Else
            ToolStripButton3.Enabled = False
            Me.plrepot.Enabled = False
        End If
        ' Positions 51 to 62 cover the account, day book, cash book, bank book, journal, note,
        ' stock, sale, purchase and production reports, each with its own flag.
        If Val(Mid(str_permission, 51, 1)) = 1 Then
            Me.acreport.Enabled = True
        Else
            Me.acreport.Enabled = False
        End If

        If Val(Mid(str_permission, 52, 1)) = 1 Then
            Me.AccountStatementMenu.Enabled = True
        Else
            Me.AccountStatementMenu.Enabled = False
        End If
        If Val(Mid(str_permission, 53, 1)) = 1 Then
            Me.DayBookMenu.Enabled = True
        Else
            Me.DayBookMenu.Enabled = False
        End If
        If Val(Mid(str_permission, 54, 1)) = 1 Then
            Me.CashBookMenu.Enabled = True
        Else
            Me.CashBookMenu.Enabled = False
        End If
        If Val(Mid(str_permission, 55, 1)) = 1 Then
            Me.BankBookMenu.Enabled = True
        Else
            Me.BankBookMenu.Enabled = False
        End If


        If Val(Mid(str_permission, 56, 1)) = 1 Then
            Me.JournalBookMenu.Enabled = True
        Else
            Me.JournalBookMenu.Enabled = False
        End If

        If Val(Mid(str_permission, 57, 1)) = 1 Then
            Me.DebitNoteReportMenu.Enabled = True
        Else
            Me.DebitNoteReportMenu.Enabled = False
        End If
        If Val(Mid(str_permission, 58, 1)) = 1 Then
            Me.CreditNoteReportMenu.Enabled = True
        Else
            Me.CreditNoteReportMenu.Enabled = False
        End If
        If Val(Mid(str_permission, 59, 1)) = 1 Then
            Me.StockReportMenu.Enabled = True
        Else
            Me.StockReportMenu.Enabled = False
        End If
        If Val(Mid(str_permission, 60, 1)) = 1 Then
            Me.SaleReportMenu.Enabled = True
        Else
            Me.SaleReportMenu.Enabled = False
        End If
        If Val(Mid(str_permission, 61, 1)) = 1 Then
            Me.PurchaseReportMenu.Enabled = True
        Else
            Me.PurchaseReportMenu.Enabled = False
        End If
        If Val(Mid(str_permission, 62, 1)) = 1 Then
            Me.ProductionReportMenu.Enabled = True
        Else
            Me.ProductionReportMenu.Enabled = False
        End If
        'system 

        If Val(Mid(str_permission, 63, 1)) = 1 Then
            ' Positions 63 to 75 cover the system items: options, users, administrator, date
            ' freeze, current date, password, backup, data connectivity and restore.
            Me.mnuoption.Enabled = True
        Else
            Me.mnuoption.Enabled = False
        End If



        ' Check_User also writes usermenu.Enabled, so the flag at position 64 lasts only until
        ' Check_User runs after this method.
        If Val(Mid(str_permission, 64, 1)) = 1 Then
            Me.usermenu.Enabled = True
        Else
            Me.usermenu.Enabled = False
        End If


        If Val(Mid(str_permission, 65, 1)) = 1 Then
            Me.NewUserMenu.Enabled = True
        Else
            Me.NewUserMenu.Enabled = False
        End If


        If Val(Mid(str_permission, 66, 1)) = 1 Then
            Me.ModifyUserMenu.Enabled = True
        Else
            Me.ModifyUserMenu.Enabled = False
        End If

        If Val(Mid(str_permission, 67, 1)) = 1 Then
            Me.DeleteuserMenu.Enabled = True
        Else
            Me.DeleteuserMenu.Enabled = False
        End If

        If Val(Mid(str_permission, 68, 1)) = 1 Then
            Me.mnuadministrator.Enabled = True
        Else
            Me.mnuadministrator.Enabled = False
        End If

        If Val(Mid(str_permission, 69, 1)) = 1 Then
            Me.FreezDateMenu.Enabled = True
        Else
            Me.FreezDateMenu.Enabled = False
        End If


        If Val(Mid(str_permission, 70, 1)) = 1 Then
            Me.UnFreezeDateMenu.Enabled = True
        Else
            Me.UnFreezeDateMenu.Enabled = False
        End If



        If Val(Mid(str_permission, 71, 1)) = 1 Then
            Me.CurrentDateMenu.Enabled = True
        Else
            Me.CurrentDateMenu.Enabled = False
        End If

        If Val(Mid(str_permission, 72, 1)) = 1 Then
            Me.changepasswordmenu.Enabled = True
        Else
            Me.changepasswordmenu.Enabled = False
        End If

        If Val(Mid(str_permission, 73, 1)) = 1 Then
            Me.backupmenu.Enabled = True
        Else
            Me.backupmenu.Enabled = False
        End If
        If Val(Mid(str_permission, 74, 1)) = 1 Then
            Me.DataConnectivityMenu.Enabled = True
        Else
            Me.DataConnectivityMenu.Enabled = False
        End If

        If Val(Mid(str_permission, 75, 1)) = 1 Then
            Me.RestoreMenu.Enabled = True
        Else
            Me.RestoreMenu.Enabled = False
        End If


        ' Position 76 controls the barcode settings item, whose click handler below opens the
        ' barcode form.
        If Val(Mid(str_permission, 76, 1)) = 1 Then
            Me.BarcodeSettingToolStripMenuItem.Enabled = True
        Else
            Me.BarcodeSettingToolStripMenuItem.Enabled = False
        End If

        If Val(Mid(str_permission, 76, 1)) = 1 Then
        Else
        End If
        If Val(Mid(str_permission, 77, 1)) = 1 Then
        Else
        End If
        ' Positions 77 to 82 cover the help menus. A string needs at least 82 characters to set
        ' every item, and characters beyond position 82 are ignored.
        If Val(Mid(str_permission, 77, 1)) = 1 Then
            Me.HelpMenu.Enabled = True
        Else
            Me.HelpMenu.Enabled = False
        End If
        If Val(Mid(str_permission, 78, 1)) = 1 Then
            Me.ShortketKeysMenu.Enabled = True
        Else
            Me.ShortketKeysMenu.Enabled = False
        End If
        If Val(Mid(str_permission, 79, 1)) = 1 Then
            Me.ContentsMenu.Enabled = True
        Else
            Me.ContentsMenu.Enabled = False
        End If
        If Val(Mid(str_permission, 80, 1)) = 1 Then
            Me.IndexMenu.Enabled = True
        Else
            Me.IndexMenu.Enabled = False
        End If
        If Val(Mid(str_permission, 81, 1)) = 1 Then
            Me.SearchMenu.Enabled = True
        Else
            Me.SearchMenu.Enabled = False
        End If
        ' Position 82 is the highest position this method reads.
        If Val(Mid(str_permission, 82, 1)) = 1 Then
            Me.AboutMenu.Enabled = True
        Else
            Me.AboutMenu.Enabled = False
        End If
    End Sub
    Private Sub FinalReportMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FinalReportMenu.Click

    End Sub
   
    ''' <summary>
    ''' Setting MdiParent to this window opens the barcode settings form as a child inside the MDI
    ''' client area, not as a separate top-level window. It runs only when position 76 has left the
    ''' menu item enabled.
    ''' </summary>
    Private Sub BarcodeSettingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BarcodeSettingToolStripMenuItem.Click
        Frm_Barcodesetting.MdiParent = Me
        Frm_Barcodesetting.Show()
        Frm_Barcodesetting.Refresh()
    End Sub

    ''' <summary>
    ''' Sets usermenu from Check_Administrator alone and ignores the permission string. If it is
    ''' called after Permission_Create, it overrides the flag at position 64.
    ''' </summary>
    Public Function Check_User() As String
        Dim su As String = ""

        ' A non-administrator loses the user menu here, even when position 64 of their permission
        ' string is 1.
        If Check_Administrator() = False Then
            Me.usermenu.Enabled = False
        Else
            Me.usermenu.Enabled = True

        End If
        Return su
    End Function
End Class
