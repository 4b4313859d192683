Partial Class MDI
    Inherits System.Windows.Forms.Form

    Friend WithEvents DeleteuserMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_bank As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_journal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_debit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnu_credit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TaxTypeMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Productionmenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuadministrator As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FreezDateMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CurrentDateMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserPermissionMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip As System.Windows.Forms.StatusStrip
    Friend WithEvents ShortketKeysMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents DetailsLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Version As System.Windows.Forms.Label
    Friend WithEvents Copyright As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintPreviewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents Content As System.Windows.Forms.ToolStripContentPanel
    Friend WithEvents currencymenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CurrencyConvertormenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuotMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaleOrderMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurchaseOrderMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents sundrymenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents STFormMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents hpAdvancedCHM As System.Windows.Forms.HelpProvider
    Friend WithEvents DataConnectivityMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StockReportMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaleReportMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurchaseReportMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProductionReportMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FinalReportMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BalancesheetReportMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TrialBalanceMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents plrepot As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StockMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StockTranSMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StockInMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RestoreMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AccountStatementMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CashBookMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BankBookMenu As System.Windows.Forms.ToolStripMenuItem

End Class
