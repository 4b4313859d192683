Partial Class MDI
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MDI))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip
        Me.MNU_COMPANY = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu_newcompany = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuopencompany = New System.Windows.Forms.ToolStripMenuItem
        Me.mnueditcompany = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuclosecompany = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuexit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnumaster = New System.Windows.Forms.ToolStripMenuItem
        Me.Mnu_account = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuaccount = New System.Windows.Forms.ToolStripMenuItem
        Me.AccountGroupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator
        Me.mnucustomer = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu_vendor = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu_item = New System.Windows.Forms.ToolStripMenuItem
        Me.item_group = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu_item_creation = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu_stock = New System.Windows.Forms.ToolStripMenuItem
        Me.StockCenterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StockGroupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator
        Me.mnu_ledger = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu_currrency = New System.Windows.Forms.ToolStripMenuItem
        Me.currencymenu = New System.Windows.Forms.ToolStripMenuItem
        Me.CurrencyConvertormenu = New System.Windows.Forms.ToolStripMenuItem
        Me.sundrymenu = New System.Windows.Forms.ToolStripMenuItem
        Me.TaxTypeMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.STFormMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuentry = New System.Windows.Forms.ToolStripMenuItem
        Me.QuotMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.SaleOrderMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.PurchaseOrderMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu_sale = New System.Windows.Forms.ToolStripMenuItem
        Me.SaleMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.SaleReturnMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.mnupurchase = New System.Windows.Forms.ToolStripMenuItem
        Me.MNU_PURCHASE_ORDER = New System.Windows.Forms.ToolStripMenuItem
        Me.MNU_PURCHASE_RETURN = New System.Windows.Forms.ToolStripMenuItem
        Me.StockMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.StockTranSMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.StockInMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu_cash = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu_bank = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu_journal = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu_debit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnu_credit = New System.Windows.Forms.ToolStripMenuItem
        Me.Productionmenu = New System.Windows.Forms.ToolStripMenuItem
        Me.mnureport = New System.Windows.Forms.ToolStripMenuItem
        Me.FinalReportMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.BalancesheetReportMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.TrialBalanceMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.plrepot = New System.Windows.Forms.ToolStripMenuItem
        Me.acreport = New System.Windows.Forms.ToolStripMenuItem
        Me.AccountStatementMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.DayBookMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.CashBookMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.BankBookMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.JournalBookMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.DebitNoteReportMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.CreditNoteReportMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.StockReportMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.SaleReportMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.PurchaseReportMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.ProductionReportMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuoption = New System.Windows.Forms.ToolStripMenuItem
        Me.usermenu = New System.Windows.Forms.ToolStripMenuItem
        Me.NewUserMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.ModifyUserMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.DeleteuserMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuadministrator = New System.Windows.Forms.ToolStripMenuItem
        Me.FreezDateMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.UnFreezeDateMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.CurrentDateMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.UserPermissionMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.OPTIONMENU = New System.Windows.Forms.ToolStripMenuItem
        Me.changepasswordmenu = New System.Windows.Forms.ToolStripMenuItem
        Me.backupmenu = New System.Windows.Forms.ToolStripMenuItem
        Me.startupmenu = New System.Windows.Forms.ToolStripMenuItem
        Me.DataConnectivityMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.RestoreMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.BarcodeSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.ShortketKeysMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.ContentsMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.IndexMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.SearchMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator8 = New System.Windows.Forms.ToolStripSeparator
        Me.AboutMenu = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.StatusStrip = New System.Windows.Forms.StatusStrip
        Me.MainLayoutPanel = New System.Windows.Forms.TableLayoutPanel
        Me.DetailsLayoutPanel = New System.Windows.Forms.TableLayoutPanel
        Me.Version = New System.Windows.Forms.Label
        Me.Copyright = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.BottomToolStripPanel = New System.Windows.Forms.ToolStripPanel
        Me.TopToolStripPanel = New System.Windows.Forms.ToolStripPanel
        Me.RightToolStripPanel = New System.Windows.Forms.ToolStripPanel
        Me.LeftToolStripPanel = New System.Windows.Forms.ToolStripPanel
        Me.ContentPanel = New System.Windows.Forms.ToolStripContentPanel
        Me.NewToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.OpenToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.PrintPreviewToolStripButton = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStrip = New System.Windows.Forms.ToolStrip
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.Content = New System.Windows.Forms.ToolStripContentPanel
        Me.hpAdvancedCHM = New System.Windows.Forms.HelpProvider
        Me.Helpprovider1 = New System.Windows.Forms.HelpProvider
        Me.MenuStrip.SuspendLayout()
        Me.MainLayoutPanel.SuspendLayout()
        Me.DetailsLayoutPanel.SuspendLayout()
        Me.ToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MNU_COMPANY, Me.mnumaster, Me.mnuentry, Me.mnureport, Me.mnuoption, Me.HelpMenu})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.MdiWindowListItem = Me.mnuoption
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(1007, 24)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip"
        '
        'MNU_COMPANY
        '
        Me.MNU_COMPANY.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnu_newcompany, Me.mnuopencompany, Me.mnueditcompany, Me.mnuclosecompany, Me.mnuexit})
        Me.MNU_COMPANY.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.MNU_COMPANY.Name = "MNU_COMPANY"
        Me.MNU_COMPANY.Size = New System.Drawing.Size(71, 20)
        Me.MNU_COMPANY.Text = "&Company"
        '
        'mnu_newcompany
        '
        Me.mnu_newcompany.ImageTransparentColor = System.Drawing.Color.Black
        Me.mnu_newcompany.Name = "mnu_newcompany"
        Me.mnu_newcompany.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnu_newcompany.Size = New System.Drawing.Size(204, 22)
        Me.mnu_newcompany.Text = "&New Company"
        '
        'mnuopencompany
        '
        Me.mnuopencompany.ImageTransparentColor = System.Drawing.Color.Black
        Me.mnuopencompany.Name = "mnuopencompany"
        Me.mnuopencompany.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mnuopencompany.Size = New System.Drawing.Size(204, 22)
        Me.mnuopencompany.Text = "&Open Company"
        '
        'mnueditcompany
        '
        Me.mnueditcompany.ImageTransparentColor = System.Drawing.Color.Black
        Me.mnueditcompany.Name = "mnueditcompany"
        Me.mnueditcompany.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.mnueditcompany.Size = New System.Drawing.Size(204, 22)
        Me.mnueditcompany.Text = "&Edit Company"
        '
        'mnuclosecompany
        '
        Me.mnuclosecompany.Name = "mnuclosecompany"
        Me.mnuclosecompany.Size = New System.Drawing.Size(204, 22)
        Me.mnuclosecompany.Text = "&Close Company"
        '
        'mnuexit
        '
        Me.mnuexit.Name = "mnuexit"
        Me.mnuexit.Size = New System.Drawing.Size(204, 22)
        Me.mnuexit.Text = "E&xit"
        '
        'mnumaster
        '
        Me.mnumaster.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mnu_account, Me.ToolStripSeparator6, Me.mnucustomer, Me.mnu_vendor, Me.mnu_item, Me.mnu_stock, Me.ToolStripSeparator7, Me.mnu_ledger, Me.mnu_currrency, Me.sundrymenu, Me.TaxTypeMenu, Me.STFormMenu})
        Me.mnumaster.Name = "mnumaster"
        Me.mnumaster.Size = New System.Drawing.Size(63, 20)
        Me.mnumaster.Text = "&Masters"
        '
        'Mnu_account
        '
        Me.Mnu_account.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuaccount, Me.AccountGroupToolStripMenuItem})
        Me.Mnu_account.ImageTransparentColor = System.Drawing.Color.Black
        Me.Mnu_account.Name = "Mnu_account"
        Me.Mnu_account.Size = New System.Drawing.Size(174, 22)
        Me.Mnu_account.Text = "&Account"
        '
        'mnuaccount
        '
        Me.mnuaccount.Name = "mnuaccount"
        Me.mnuaccount.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D1), System.Windows.Forms.Keys)
        Me.mnuaccount.ShowShortcutKeys = False
        Me.mnuaccount.Size = New System.Drawing.Size(159, 22)
        Me.mnuaccount.Text = "Account Creation"
        '
        'AccountGroupToolStripMenuItem
        '
        Me.AccountGroupToolStripMenuItem.Name = "AccountGroupToolStripMenuItem"
        Me.AccountGroupToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D2), System.Windows.Forms.Keys)
        Me.AccountGroupToolStripMenuItem.ShowShortcutKeys = False
        Me.AccountGroupToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.AccountGroupToolStripMenuItem.Text = "Account Group"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(171, 6)
        '
        'mnucustomer
        '
        Me.mnucustomer.ImageTransparentColor = System.Drawing.Color.Black
        Me.mnucustomer.Name = "mnucustomer"
        Me.mnucustomer.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D3), System.Windows.Forms.Keys)
        Me.mnucustomer.ShowShortcutKeys = False
        Me.mnucustomer.Size = New System.Drawing.Size(174, 22)
        Me.mnucustomer.Text = "&Customer"
        '
        'mnu_vendor
        '
        Me.mnu_vendor.ImageTransparentColor = System.Drawing.Color.Black
        Me.mnu_vendor.Name = "mnu_vendor"
        Me.mnu_vendor.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D4), System.Windows.Forms.Keys)
        Me.mnu_vendor.ShowShortcutKeys = False
        Me.mnu_vendor.Size = New System.Drawing.Size(174, 22)
        Me.mnu_vendor.Text = "&Vendor"
        '
        'mnu_item
        '
        Me.mnu_item.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.item_group, Me.mnu_item_creation})
        Me.mnu_item.ImageTransparentColor = System.Drawing.Color.Black
        Me.mnu_item.Name = "mnu_item"
        Me.mnu_item.Size = New System.Drawing.Size(174, 22)
        Me.mnu_item.Text = "&Item"
        '
        'item_group
        '
        Me.item_group.Name = "item_group"
        Me.item_group.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D5), System.Windows.Forms.Keys)
        Me.item_group.ShowShortcutKeys = False
        Me.item_group.Size = New System.Drawing.Size(177, 22)
        Me.item_group.Text = "Item Creation"
        '
        'mnu_item_creation
        '
        Me.mnu_item_creation.Name = "mnu_item_creation"
        Me.mnu_item_creation.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D6), System.Windows.Forms.Keys)
        Me.mnu_item_creation.ShowShortcutKeys = False
        Me.mnu_item_creation.Size = New System.Drawing.Size(177, 22)
        Me.mnu_item_creation.Text = "Item Group Creation"
        '
        'mnu_stock
        '
        Me.mnu_stock.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StockCenterToolStripMenuItem, Me.StockGroupToolStripMenuItem})
        Me.mnu_stock.ImageTransparentColor = System.Drawing.Color.Black
        Me.mnu_stock.Name = "mnu_stock"
        Me.mnu_stock.Size = New System.Drawing.Size(174, 22)
        Me.mnu_stock.Text = "&Store"
        '
        'StockCenterToolStripMenuItem
        '
        Me.StockCenterToolStripMenuItem.Name = "StockCenterToolStripMenuItem"
        Me.StockCenterToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D7), System.Windows.Forms.Keys)
        Me.StockCenterToolStripMenuItem.ShowShortcutKeys = False
        Me.StockCenterToolStripMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.StockCenterToolStripMenuItem.Text = "Store Creation"
        '
        'StockGroupToolStripMenuItem
        '
        Me.StockGroupToolStripMenuItem.Name = "StockGroupToolStripMenuItem"
        Me.StockGroupToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D8), System.Windows.Forms.Keys)
        Me.StockGroupToolStripMenuItem.ShowShortcutKeys = False
        Me.StockGroupToolStripMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.StockGroupToolStripMenuItem.Text = "Store Group"
        '
        'ToolStripSeparator7
        '
        Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
        Me.ToolStripSeparator7.Size = New System.Drawing.Size(171, 6)
        '
        'mnu_ledger
        '
        Me.mnu_ledger.Name = "mnu_ledger"
        Me.mnu_ledger.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D9), System.Windows.Forms.Keys)
        Me.mnu_ledger.ShowShortcutKeys = False
        Me.mnu_ledger.Size = New System.Drawing.Size(174, 22)
        Me.mnu_ledger.Text = "&Unit Creation"
        '
        'mnu_currrency
        '
        Me.mnu_currrency.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.currencymenu, Me.CurrencyConvertormenu})
        Me.mnu_currrency.Name = "mnu_currrency"
        Me.mnu_currrency.Size = New System.Drawing.Size(174, 22)
        Me.mnu_currrency.Text = "Currency "
        '
        'currencymenu
        '
        Me.currencymenu.Name = "currencymenu"
        Me.currencymenu.Size = New System.Drawing.Size(175, 22)
        Me.currencymenu.Text = "Currency Creation"
        '
        'CurrencyConvertormenu
        '
        Me.CurrencyConvertormenu.Name = "CurrencyConvertormenu"
        Me.CurrencyConvertormenu.ShowShortcutKeys = False
        Me.CurrencyConvertormenu.Size = New System.Drawing.Size(175, 22)
        Me.CurrencyConvertormenu.Text = "Currency Converter"
        '
        'sundrymenu
        '
        Me.sundrymenu.Name = "sundrymenu"
        Me.sundrymenu.ShowShortcutKeys = False
        Me.sundrymenu.Size = New System.Drawing.Size(174, 22)
        Me.sundrymenu.Text = "&Bill Sundry Creation"
        '
        'TaxTypeMenu
        '
        Me.TaxTypeMenu.Name = "TaxTypeMenu"
        Me.TaxTypeMenu.ShowShortcutKeys = False
        Me.TaxTypeMenu.Size = New System.Drawing.Size(174, 22)
        Me.TaxTypeMenu.Text = "Tax Type"
        '
        'STFormMenu
        '
        Me.STFormMenu.Name = "STFormMenu"
        Me.STFormMenu.ShowShortcutKeys = False
        Me.STFormMenu.Size = New System.Drawing.Size(174, 22)
        Me.STFormMenu.Text = "Sale Transfer Form"
        '
        'mnuentry
        '
        Me.mnuentry.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.QuotMenu, Me.mnu_sale, Me.mnupurchase, Me.StockMenu, Me.mnu_cash, Me.mnu_bank, Me.mnu_journal, Me.mnu_debit, Me.mnu_credit, Me.Productionmenu})
        Me.mnuentry.Name = "mnuentry"
        Me.mnuentry.Size = New System.Drawing.Size(94, 20)
        Me.mnuentry.Text = "Voucher &Entry"
        '
        'QuotMenu
        '
        Me.QuotMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaleOrderMenu, Me.PurchaseOrderMenu})
        Me.QuotMenu.Name = "QuotMenu"
        Me.QuotMenu.Size = New System.Drawing.Size(163, 22)
        Me.QuotMenu.Text = "Quotation"
        '
        'SaleOrderMenu
        '
        Me.SaleOrderMenu.Name = "SaleOrderMenu"
        Me.SaleOrderMenu.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.SaleOrderMenu.ShowShortcutKeys = False
        Me.SaleOrderMenu.Size = New System.Drawing.Size(153, 22)
        Me.SaleOrderMenu.Text = "&Sale Order"
        '
        'PurchaseOrderMenu
        '
        Me.PurchaseOrderMenu.Name = "PurchaseOrderMenu"
        Me.PurchaseOrderMenu.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.PurchaseOrderMenu.ShowShortcutKeys = False
        Me.PurchaseOrderMenu.Size = New System.Drawing.Size(153, 22)
        Me.PurchaseOrderMenu.Text = "&Purchase Order"
        '
        'mnu_sale
        '
        Me.mnu_sale.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaleMenu, Me.SaleReturnMenu})
        Me.mnu_sale.Name = "mnu_sale"
        Me.mnu_sale.Size = New System.Drawing.Size(163, 22)
        Me.mnu_sale.Text = "&Sale"
        '
        'SaleMenu
        '
        Me.SaleMenu.Name = "SaleMenu"
        Me.SaleMenu.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.SaleMenu.ShowShortcutKeys = False
        Me.SaleMenu.Size = New System.Drawing.Size(141, 22)
        Me.SaleMenu.Text = "&Sale Register"
        '
        'SaleReturnMenu
        '
        Me.SaleReturnMenu.Name = "SaleReturnMenu"
        Me.SaleReturnMenu.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.SaleReturnMenu.ShowShortcutKeys = False
        Me.SaleReturnMenu.Size = New System.Drawing.Size(141, 22)
        Me.SaleReturnMenu.Text = "&Sale Return"
        '
        'mnupurchase
        '
        Me.mnupurchase.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MNU_PURCHASE_ORDER, Me.MNU_PURCHASE_RETURN})
        Me.mnupurchase.Name = "mnupurchase"
        Me.mnupurchase.Size = New System.Drawing.Size(163, 22)
        Me.mnupurchase.Text = "&Purchase"
        '
        'MNU_PURCHASE_ORDER
        '
        Me.MNU_PURCHASE_ORDER.Name = "MNU_PURCHASE_ORDER"
        Me.MNU_PURCHASE_ORDER.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.MNU_PURCHASE_ORDER.ShowShortcutKeys = False
        Me.MNU_PURCHASE_ORDER.Size = New System.Drawing.Size(168, 22)
        Me.MNU_PURCHASE_ORDER.Text = "&Purchase Register"
        '
        'MNU_PURCHASE_RETURN
        '
        Me.MNU_PURCHASE_RETURN.Name = "MNU_PURCHASE_RETURN"
        Me.MNU_PURCHASE_RETURN.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.MNU_PURCHASE_RETURN.ShowShortcutKeys = False
        Me.MNU_PURCHASE_RETURN.Size = New System.Drawing.Size(168, 22)
        Me.MNU_PURCHASE_RETURN.Text = "Purchase &Return"
        '
        'StockMenu
        '
        Me.StockMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StockTranSMenu, Me.StockInMenu})
        Me.StockMenu.Name = "StockMenu"
        Me.StockMenu.Size = New System.Drawing.Size(163, 22)
        Me.StockMenu.Text = "Stock"
        '
        'StockTranSMenu
        '
        Me.StockTranSMenu.Name = "StockTranSMenu"
        Me.StockTranSMenu.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.StockTranSMenu.ShowShortcutKeys = False
        Me.StockTranSMenu.Size = New System.Drawing.Size(145, 22)
        Me.StockTranSMenu.Text = "Stock Transfer"
        '
        'StockInMenu
        '
        Me.StockInMenu.Name = "StockInMenu"
        Me.StockInMenu.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.StockInMenu.ShowShortcutKeys = False
        Me.StockInMenu.Size = New System.Drawing.Size(145, 22)
        Me.StockInMenu.Text = "Material In"
        '
        'mnu_cash
        '
        Me.mnu_cash.Name = "mnu_cash"
        Me.mnu_cash.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.mnu_cash.ShowShortcutKeys = False
        Me.mnu_cash.Size = New System.Drawing.Size(163, 22)
        Me.mnu_cash.Text = "&Payment Voucher"
        '
        'mnu_bank
        '
        Me.mnu_bank.Name = "mnu_bank"
        Me.mnu_bank.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) Or System.Windows.Forms.Keys.J), System.Windows.Forms.Keys)
        Me.mnu_bank.ShowShortcutKeys = False
        Me.mnu_bank.Size = New System.Drawing.Size(163, 22)
        Me.mnu_bank.Text = "&Receipt Voucher"
        '
        'mnu_journal
        '
        Me.mnu_journal.Name = "mnu_journal"
        Me.mnu_journal.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.mnu_journal.ShowShortcutKeys = False
        Me.mnu_journal.Size = New System.Drawing.Size(163, 22)
        Me.mnu_journal.Text = "&Journal Voucher"
        '
        'mnu_debit
        '
        Me.mnu_debit.Name = "mnu_debit"
        Me.mnu_debit.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.mnu_debit.ShowShortcutKeys = False
        Me.mnu_debit.Size = New System.Drawing.Size(163, 22)
        Me.mnu_debit.Text = "&Debit Note"
        '
        'mnu_credit
        '
        Me.mnu_credit.Name = "mnu_credit"
        Me.mnu_credit.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.mnu_credit.ShowShortcutKeys = False
        Me.mnu_credit.Size = New System.Drawing.Size(163, 22)
        Me.mnu_credit.Text = "C&redit Note"
        '
        'Productionmenu
        '
        Me.Productionmenu.Name = "Productionmenu"
        Me.Productionmenu.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.Productionmenu.ShowShortcutKeys = False
        Me.Productionmenu.Size = New System.Drawing.Size(163, 22)
        Me.Productionmenu.Text = "Production"
        '
        'mnureport
        '
        Me.mnureport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FinalReportMenu, Me.acreport, Me.StockReportMenu, Me.SaleReportMenu, Me.PurchaseReportMenu, Me.ProductionReportMenu})
        Me.mnureport.Name = "mnureport"
        Me.mnureport.Size = New System.Drawing.Size(62, 20)
        Me.mnureport.Text = "&Reports"
        '
        'FinalReportMenu
        '
        Me.FinalReportMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BalancesheetReportMenu, Me.TrialBalanceMenu, Me.plrepot})
        Me.FinalReportMenu.Name = "FinalReportMenu"
        Me.FinalReportMenu.Size = New System.Drawing.Size(167, 22)
        Me.FinalReportMenu.Text = "Final Report"
        '
        'BalancesheetReportMenu
        '
        Me.BalancesheetReportMenu.Name = "BalancesheetReportMenu"
        Me.BalancesheetReportMenu.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.BalancesheetReportMenu.ShowShortcutKeys = False
        Me.BalancesheetReportMenu.Size = New System.Drawing.Size(188, 22)
        Me.BalancesheetReportMenu.Text = "&Balance Sheet Report"
        '
        'TrialBalanceMenu
        '
        Me.TrialBalanceMenu.Name = "TrialBalanceMenu"
        Me.TrialBalanceMenu.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.TrialBalanceMenu.ShowShortcutKeys = False
        Me.TrialBalanceMenu.Size = New System.Drawing.Size(188, 22)
        Me.TrialBalanceMenu.Text = "&Trial Balance"
        '
        'plrepot
        '
        Me.plrepot.Name = "plrepot"
        Me.plrepot.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.plrepot.ShowShortcutKeys = False
        Me.plrepot.Size = New System.Drawing.Size(188, 22)
        Me.plrepot.Text = "&Profit and Loss Report"
        '
        'acreport
        '
        Me.acreport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AccountStatementMenu, Me.DayBookMenu, Me.CashBookMenu, Me.BankBookMenu, Me.JournalBookMenu, Me.DebitNoteReportMenu, Me.CreditNoteReportMenu})
        Me.acreport.Name = "acreport"
        Me.acreport.Size = New System.Drawing.Size(167, 22)
        Me.acreport.Text = "&Accounts Report"
        '
        'AccountStatementMenu
        '
        Me.AccountStatementMenu.Name = "AccountStatementMenu"
        Me.AccountStatementMenu.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.AccountStatementMenu.ShowShortcutKeys = False
        Me.AccountStatementMenu.Size = New System.Drawing.Size(169, 22)
        Me.AccountStatementMenu.Text = "&Account Statement"
        '
        'DayBookMenu
        '
        Me.DayBookMenu.Name = "DayBookMenu"
        Me.DayBookMenu.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.DayBookMenu.ShowShortcutKeys = False
        Me.DayBookMenu.Size = New System.Drawing.Size(169, 22)
        Me.DayBookMenu.Text = "&Day Book"
        '
        'CashBookMenu
        '
        Me.CashBookMenu.Name = "CashBookMenu"
        Me.CashBookMenu.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CashBookMenu.ShowShortcutKeys = False
        Me.CashBookMenu.Size = New System.Drawing.Size(169, 22)
        Me.CashBookMenu.Text = "&Cash Book"
        '
        'BankBookMenu
        '
        Me.BankBookMenu.Name = "BankBookMenu"
        Me.BankBookMenu.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.BankBookMenu.ShowShortcutKeys = False
        Me.BankBookMenu.Size = New System.Drawing.Size(169, 22)
        Me.BankBookMenu.Text = "&Bank Book"
        '
        'JournalBookMenu
        '
        Me.JournalBookMenu.Name = "JournalBookMenu"
        Me.JournalBookMenu.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) Or System.Windows.Forms.Keys.J), System.Windows.Forms.Keys)
        Me.JournalBookMenu.ShowShortcutKeys = False
        Me.JournalBookMenu.Size = New System.Drawing.Size(169, 22)
        Me.JournalBookMenu.Text = "&Journal Book"
        '
        'DebitNoteReportMenu
        '
        Me.DebitNoteReportMenu.Name = "DebitNoteReportMenu"
        Me.DebitNoteReportMenu.ShortcutKeys = CType(((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Alt) Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.DebitNoteReportMenu.ShowShortcutKeys = False
        Me.DebitNoteReportMenu.Size = New System.Drawing.Size(169, 22)
        Me.DebitNoteReportMenu.Text = "Debit &Note Report"
        '
        'CreditNoteReportMenu
        '
        Me.CreditNoteReportMenu.Name = "CreditNoteReportMenu"
        Me.CreditNoteReportMenu.ShortcutKeys = CType(((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Alt) Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.CreditNoteReportMenu.ShowShortcutKeys = False
        Me.CreditNoteReportMenu.Size = New System.Drawing.Size(169, 22)
        Me.CreditNoteReportMenu.Text = "Credit &Note Report"
        '
        'StockReportMenu
        '
        Me.StockReportMenu.Name = "StockReportMenu"
        Me.StockReportMenu.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.StockReportMenu.ShowShortcutKeys = False
        Me.StockReportMenu.Size = New System.Drawing.Size(167, 22)
        Me.StockReportMenu.Text = "&Stock Report"
        '
        'SaleReportMenu
        '
        Me.SaleReportMenu.Name = "SaleReportMenu"
        Me.SaleReportMenu.ShortcutKeys = CType(((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Alt) Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.SaleReportMenu.ShowShortcutKeys = False
        Me.SaleReportMenu.Size = New System.Drawing.Size(167, 22)
        Me.SaleReportMenu.Text = "Sa&le Report"
        '
        'PurchaseReportMenu
        '
        Me.PurchaseReportMenu.Name = "PurchaseReportMenu"
        Me.PurchaseReportMenu.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.PurchaseReportMenu.ShowShortcutKeys = False
        Me.PurchaseReportMenu.Size = New System.Drawing.Size(167, 22)
        Me.PurchaseReportMenu.Text = "&Purchase Report"
        '
        'ProductionReportMenu
        '
        Me.ProductionReportMenu.Name = "ProductionReportMenu"
        Me.ProductionReportMenu.ShortcutKeys = CType(((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Alt) Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.ProductionReportMenu.ShowShortcutKeys = False
        Me.ProductionReportMenu.Size = New System.Drawing.Size(167, 22)
        Me.ProductionReportMenu.Text = "Production Report"
        '
        'mnuoption
        '
        Me.mnuoption.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.usermenu, Me.mnuadministrator, Me.OPTIONMENU, Me.changepasswordmenu, Me.backupmenu, Me.startupmenu, Me.DataConnectivityMenu, Me.RestoreMenu, Me.BarcodeSettingToolStripMenuItem})
        Me.mnuoption.Name = "mnuoption"
        Me.mnuoption.Size = New System.Drawing.Size(63, 20)
        Me.mnuoption.Text = "&Settings"
        '
        'usermenu
        '
        Me.usermenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewUserMenu, Me.ModifyUserMenu, Me.DeleteuserMenu})
        Me.usermenu.Name = "usermenu"
        Me.usermenu.Size = New System.Drawing.Size(185, 22)
        Me.usermenu.Text = "&User Settings"
        '
        'NewUserMenu
        '
        Me.NewUserMenu.Name = "NewUserMenu"
        Me.NewUserMenu.Size = New System.Drawing.Size(143, 22)
        Me.NewUserMenu.Text = "&New User"
        '
        'ModifyUserMenu
        '
        Me.ModifyUserMenu.Name = "ModifyUserMenu"
        Me.ModifyUserMenu.Size = New System.Drawing.Size(143, 22)
        Me.ModifyUserMenu.Text = "&Modify User"
        '
        'DeleteuserMenu
        '
        Me.DeleteuserMenu.Name = "DeleteuserMenu"
        Me.DeleteuserMenu.Size = New System.Drawing.Size(143, 22)
        Me.DeleteuserMenu.Text = "&Delete User"
        '
        'mnuadministrator
        '
        Me.mnuadministrator.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FreezDateMenu, Me.UnFreezeDateMenu, Me.CurrentDateMenu, Me.UserPermissionMenu})
        Me.mnuadministrator.Name = "mnuadministrator"
        Me.mnuadministrator.Size = New System.Drawing.Size(185, 22)
        Me.mnuadministrator.Text = "&Date Administration"
        '
        'FreezDateMenu
        '
        Me.FreezDateMenu.Name = "FreezDateMenu"
        Me.FreezDateMenu.Size = New System.Drawing.Size(169, 22)
        Me.FreezDateMenu.Text = "&Freeze Date"
        '
        'UnFreezeDateMenu
        '
        Me.UnFreezeDateMenu.Name = "UnFreezeDateMenu"
        Me.UnFreezeDateMenu.Size = New System.Drawing.Size(169, 22)
        Me.UnFreezeDateMenu.Text = "&Un Freeze Date"
        '
        'CurrentDateMenu
        '
        Me.CurrentDateMenu.Name = "CurrentDateMenu"
        Me.CurrentDateMenu.Size = New System.Drawing.Size(169, 22)
        Me.CurrentDateMenu.Text = "&Current Date"
        '
        'UserPermissionMenu
        '
        Me.UserPermissionMenu.Name = "UserPermissionMenu"
        Me.UserPermissionMenu.Size = New System.Drawing.Size(169, 22)
        Me.UserPermissionMenu.Text = "User Permission"
        Me.UserPermissionMenu.Visible = False
        '
        'OPTIONMENU
        '
        Me.OPTIONMENU.Name = "OPTIONMENU"
        Me.OPTIONMENU.Size = New System.Drawing.Size(185, 22)
        Me.OPTIONMENU.Text = "&Option"
        Me.OPTIONMENU.Visible = False
        '
        'changepasswordmenu
        '
        Me.changepasswordmenu.Name = "changepasswordmenu"
        Me.changepasswordmenu.Size = New System.Drawing.Size(185, 22)
        Me.changepasswordmenu.Text = "Change Password"
        '
        'backupmenu
        '
        Me.backupmenu.Name = "backupmenu"
        Me.backupmenu.Size = New System.Drawing.Size(185, 22)
        Me.backupmenu.Text = "Backup"
        '
        'startupmenu
        '
        Me.startupmenu.Name = "startupmenu"
        Me.startupmenu.Size = New System.Drawing.Size(185, 22)
        Me.startupmenu.Text = "&Startup Screen"
        Me.startupmenu.Visible = False
        '
        'DataConnectivityMenu
        '
        Me.DataConnectivityMenu.Name = "DataConnectivityMenu"
        Me.DataConnectivityMenu.Size = New System.Drawing.Size(185, 22)
        Me.DataConnectivityMenu.Text = "&Data Connectivity"
        '
        'RestoreMenu
        '
        Me.RestoreMenu.Name = "RestoreMenu"
        Me.RestoreMenu.Size = New System.Drawing.Size(185, 22)
        Me.RestoreMenu.Text = "&Restore"
        '
        'BarcodeSettingToolStripMenuItem
        '
        Me.BarcodeSettingToolStripMenuItem.Name = "BarcodeSettingToolStripMenuItem"
        Me.BarcodeSettingToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.BarcodeSettingToolStripMenuItem.Text = "&Barcode Settings"
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShortketKeysMenu, Me.ContentsMenu, Me.IndexMenu, Me.SearchMenu, Me.ToolStripSeparator8, Me.AboutMenu})
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Size = New System.Drawing.Size(45, 20)
        Me.HelpMenu.Text = "&Help"
        '
        'ShortketKeysMenu
        '
        Me.ShortketKeysMenu.Name = "ShortketKeysMenu"
        Me.ShortketKeysMenu.Size = New System.Drawing.Size(152, 22)
        Me.ShortketKeysMenu.Text = "Shortcut Keys"
        '
        'ContentsMenu
        '
        Me.ContentsMenu.Name = "ContentsMenu"
        Me.ContentsMenu.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.ContentsMenu.Size = New System.Drawing.Size(152, 22)
        Me.ContentsMenu.Text = "&Contents"
        '
        'IndexMenu
        '
        Me.IndexMenu.Image = CType(resources.GetObject("IndexMenu.Image"), System.Drawing.Image)
        Me.IndexMenu.ImageTransparentColor = System.Drawing.Color.Black
        Me.IndexMenu.Name = "IndexMenu"
        Me.IndexMenu.Size = New System.Drawing.Size(152, 22)
        Me.IndexMenu.Text = "&Index"
        '
        'SearchMenu
        '
        Me.SearchMenu.Image = CType(resources.GetObject("SearchMenu.Image"), System.Drawing.Image)
        Me.SearchMenu.ImageTransparentColor = System.Drawing.Color.Black
        Me.SearchMenu.Name = "SearchMenu"
        Me.SearchMenu.Size = New System.Drawing.Size(152, 22)
        Me.SearchMenu.Text = "&Search"
        '
        'ToolStripSeparator8
        '
        Me.ToolStripSeparator8.Name = "ToolStripSeparator8"
        Me.ToolStripSeparator8.Size = New System.Drawing.Size(149, 6)
        '
        'AboutMenu
        '
        Me.AboutMenu.Name = "AboutMenu"
        Me.AboutMenu.Size = New System.Drawing.Size(152, 22)
        Me.AboutMenu.Text = "&About ..."
        '
        'StatusStrip
        '
        Me.StatusStrip.GripMargin = New System.Windows.Forms.Padding(3)
        Me.StatusStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.StatusStrip.Location = New System.Drawing.Point(0, 548)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusStrip.Size = New System.Drawing.Size(1007, 22)
        Me.StatusStrip.TabIndex = 7
        Me.StatusStrip.Text = "StatusStrip"
        '
        'MainLayoutPanel
        '
        Me.MainLayoutPanel.BackgroundImage = CType(resources.GetObject("MainLayoutPanel.BackgroundImage"), System.Drawing.Image)
        Me.MainLayoutPanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.MainLayoutPanel.ColumnCount = 2
        Me.MainLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.MainLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 223.0!))
        Me.MainLayoutPanel.Controls.Add(Me.DetailsLayoutPanel, 1, 2)
        Me.MainLayoutPanel.Location = New System.Drawing.Point(-9, 0)
        Me.MainLayoutPanel.Name = "MainLayoutPanel"
        Me.MainLayoutPanel.RowCount = 3
        Me.MainLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.MainLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.MainLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.MainLayoutPanel.Size = New System.Drawing.Size(200, 100)
        Me.MainLayoutPanel.TabIndex = 0
        '
        'DetailsLayoutPanel
        '
        Me.DetailsLayoutPanel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.DetailsLayoutPanel.BackColor = System.Drawing.Color.Transparent
        Me.DetailsLayoutPanel.ColumnCount = 1
        Me.DetailsLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 328.0!))
        Me.DetailsLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 142.0!))
        Me.DetailsLayoutPanel.Controls.Add(Me.Version, 0, 0)
        Me.DetailsLayoutPanel.Controls.Add(Me.Copyright, 0, 1)
        Me.DetailsLayoutPanel.Location = New System.Drawing.Point(123, 46)
        Me.DetailsLayoutPanel.Name = "DetailsLayoutPanel"
        Me.DetailsLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.0!))
        Me.DetailsLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 33.0!))
        Me.DetailsLayoutPanel.Size = New System.Drawing.Size(217, 48)
        Me.DetailsLayoutPanel.TabIndex = 1
        '
        'Version
        '
        Me.Version.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Version.BackColor = System.Drawing.Color.Transparent
        Me.Version.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Version.Location = New System.Drawing.Point(3, 2)
        Me.Version.Name = "Version"
        Me.Version.Size = New System.Drawing.Size(322, 20)
        Me.Version.TabIndex = 1
        Me.Version.Text = "Version {1}.{2:00}"
        '
        'Copyright
        '
        Me.Copyright.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Copyright.BackColor = System.Drawing.Color.Transparent
        Me.Copyright.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Copyright.Location = New System.Drawing.Point(3, 25)
        Me.Copyright.Name = "Copyright"
        Me.Copyright.Size = New System.Drawing.Size(322, 22)
        Me.Copyright.TabIndex = 2
        Me.Copyright.Text = "Copyright"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(386, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(341, 153)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Financial Accounting (Enterprise Edition)"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'BottomToolStripPanel
        '
        Me.BottomToolStripPanel.Location = New System.Drawing.Point(-9, 0)
        Me.BottomToolStripPanel.Name = "BottomToolStripPanel"
        Me.BottomToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.BottomToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.BottomToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'TopToolStripPanel
        '
        Me.TopToolStripPanel.Location = New System.Drawing.Point(-9, 0)
        Me.TopToolStripPanel.Name = "TopToolStripPanel"
        Me.TopToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.TopToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.TopToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'RightToolStripPanel
        '
        Me.RightToolStripPanel.Location = New System.Drawing.Point(-9, 0)
        Me.RightToolStripPanel.Name = "RightToolStripPanel"
        Me.RightToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.RightToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.RightToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'LeftToolStripPanel
        '
        Me.LeftToolStripPanel.Location = New System.Drawing.Point(-9, 0)
        Me.LeftToolStripPanel.Name = "LeftToolStripPanel"
        Me.LeftToolStripPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.LeftToolStripPanel.RowMargin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.LeftToolStripPanel.Size = New System.Drawing.Size(0, 0)
        '
        'ContentPanel
        '
        Me.ContentPanel.Size = New System.Drawing.Size(150, 150)
        '
        'NewToolStripButton
        '
        Me.NewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NewToolStripButton.Image = CType(resources.GetObject("NewToolStripButton.Image"), System.Drawing.Image)
        Me.NewToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.NewToolStripButton.Name = "NewToolStripButton"
        Me.NewToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.NewToolStripButton.Text = "New Company"
        '
        'OpenToolStripButton
        '
        Me.OpenToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.OpenToolStripButton.Image = CType(resources.GetObject("OpenToolStripButton.Image"), System.Drawing.Image)
        Me.OpenToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.OpenToolStripButton.Name = "OpenToolStripButton"
        Me.OpenToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.OpenToolStripButton.Text = "Open Company"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'PrintPreviewToolStripButton
        '
        Me.PrintPreviewToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.PrintPreviewToolStripButton.Image = CType(resources.GetObject("PrintPreviewToolStripButton.Image"), System.Drawing.Image)
        Me.PrintPreviewToolStripButton.ImageTransparentColor = System.Drawing.Color.Black
        Me.PrintPreviewToolStripButton.Name = "PrintPreviewToolStripButton"
        Me.PrintPreviewToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.PrintPreviewToolStripButton.Text = "Calculator"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStrip
        '
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewToolStripButton, Me.OpenToolStripButton, Me.ToolStripSeparator2, Me.PrintPreviewToolStripButton, Me.ToolStripSeparator1, Me.ToolStripButton1, Me.ToolStripButton2, Me.ToolStripButton3})
        Me.ToolStrip.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip.Name = "ToolStrip"
        Me.ToolStrip.Size = New System.Drawing.Size(1007, 25)
        Me.ToolStrip.TabIndex = 6
        Me.ToolStrip.Text = "ToolStrip"
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "Balance Sheet"
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "Trial Balance"
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "Profit and Loss Account"
        '
        'Content
        '
        Me.Content.Size = New System.Drawing.Size(100, 125)
        '
        'hpAdvancedCHM
        '
        Me.hpAdvancedCHM.HelpNamespace = "..\htmlhelp.chm"
        '
        'MDI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1007, 570)
        Me.Controls.Add(Me.StatusStrip)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.MenuStrip)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "MDI"
        Me.Text = "Financial Accounting (Enterprise Edition)"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.MainLayoutPanel.ResumeLayout(False)
        Me.DetailsLayoutPanel.ResumeLayout(False)
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
