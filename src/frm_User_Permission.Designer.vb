<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_User_Permission
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("New Company")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Open Company")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Edit Company")
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Close Company")
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Exit")
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Company", New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode3, TreeNode4, TreeNode5})
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Account Creation")
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Account Group")
        Dim TreeNode9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Account", New System.Windows.Forms.TreeNode() {TreeNode7, TreeNode8})
        Dim TreeNode10 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Customer")
        Dim TreeNode11 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Vendor")
        Dim TreeNode12 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Item Creation")
        Dim TreeNode13 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Item Group Creation")
        Dim TreeNode14 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Item", New System.Windows.Forms.TreeNode() {TreeNode12, TreeNode13})
        Dim TreeNode15 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Voucher")
        Dim TreeNode16 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Unit Creation")
        Dim TreeNode17 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Currency Creation")
        Dim TreeNode18 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Currency Convertor")
        Dim TreeNode19 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Currency", New System.Windows.Forms.TreeNode() {TreeNode17, TreeNode18})
        Dim TreeNode20 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Bill Sundry Creation")
        Dim TreeNode21 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Tax Type")
        Dim TreeNode22 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Sale Transfer Form")
        Dim TreeNode23 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Master", New System.Windows.Forms.TreeNode() {TreeNode9, TreeNode10, TreeNode11, TreeNode14, TreeNode15, TreeNode16, TreeNode19, TreeNode20, TreeNode21, TreeNode22})
        Dim TreeNode24 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Sale Order")
        Dim TreeNode25 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Purchase Order")
        Dim TreeNode26 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Quotation", New System.Windows.Forms.TreeNode() {TreeNode24, TreeNode25})
        Dim TreeNode27 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Sale Register")
        Dim TreeNode28 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Sale Return")
        Dim TreeNode29 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Sale", New System.Windows.Forms.TreeNode() {TreeNode27, TreeNode28})
        Dim TreeNode30 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Purchase Register")
        Dim TreeNode31 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Purchase Return")
        Dim TreeNode32 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Purchase", New System.Windows.Forms.TreeNode() {TreeNode30, TreeNode31})
        Dim TreeNode33 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Stock")
        Dim TreeNode34 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Cash Voucher")
        Dim TreeNode35 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Bank Voucher")
        Dim TreeNode36 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Journal Voucher")
        Dim TreeNode37 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Debit Note")
        Dim TreeNode38 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Credit Note")
        Dim TreeNode39 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Production")
        Dim TreeNode40 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Voucher Entry", New System.Windows.Forms.TreeNode() {TreeNode26, TreeNode29, TreeNode32, TreeNode33, TreeNode34, TreeNode35, TreeNode36, TreeNode37, TreeNode38, TreeNode39})
        Dim TreeNode41 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Balance Sheet")
        Dim TreeNode42 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Trial Balance")
        Dim TreeNode43 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Profit & Loss Report")
        Dim TreeNode44 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Final Report", New System.Windows.Forms.TreeNode() {TreeNode41, TreeNode42, TreeNode43})
        Dim TreeNode45 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Account Statement")
        Dim TreeNode46 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Day Book")
        Dim TreeNode47 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Cash Book")
        Dim TreeNode48 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Bank Book")
        Dim TreeNode49 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Journal Book")
        Dim TreeNode50 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Debit Note Report")
        Dim TreeNode51 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Credit Note Report")
        Dim TreeNode52 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Account Report", New System.Windows.Forms.TreeNode() {TreeNode45, TreeNode46, TreeNode47, TreeNode48, TreeNode49, TreeNode50, TreeNode51})
        Dim TreeNode53 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Stock Report")
        Dim TreeNode54 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Sale Report")
        Dim TreeNode55 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Purchase Report")
        Dim TreeNode56 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Production Menu")
        Dim TreeNode57 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Report", New System.Windows.Forms.TreeNode() {TreeNode44, TreeNode52, TreeNode53, TreeNode54, TreeNode55, TreeNode56})
        Dim TreeNode58 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("New User")
        Dim TreeNode59 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Modify User")
        Dim TreeNode60 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete User")
        Dim TreeNode61 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("User Setting", New System.Windows.Forms.TreeNode() {TreeNode58, TreeNode59, TreeNode60})
        Dim TreeNode62 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Freeze Date")
        Dim TreeNode63 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Unfreeze Date")
        Dim TreeNode64 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Current Date")
        Dim TreeNode65 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("User Permission")
        Dim TreeNode66 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Administrator Setting", New System.Windows.Forms.TreeNode() {TreeNode62, TreeNode63, TreeNode64, TreeNode65})
        Dim TreeNode67 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Option")
        Dim TreeNode68 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Printing Setting")
        Dim TreeNode69 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Change Password")
        Dim TreeNode70 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Backup")
        Dim TreeNode71 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Startup Screen")
        Dim TreeNode72 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Data Connectivity")
        Dim TreeNode73 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Restore")
        Dim TreeNode74 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Setting", New System.Windows.Forms.TreeNode() {TreeNode61, TreeNode66, TreeNode67, TreeNode68, TreeNode69, TreeNode70, TreeNode71, TreeNode72, TreeNode73})
        Dim TreeNode75 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Shortcut Keys")
        Dim TreeNode76 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Contents")
        Dim TreeNode77 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Index")
        Dim TreeNode78 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Search")
        Dim TreeNode79 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("About...")
        Dim TreeNode80 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Help", New System.Windows.Forms.TreeNode() {TreeNode75, TreeNode76, TreeNode77, TreeNode78, TreeNode79})
        Dim TreeNode81 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Permission", New System.Windows.Forms.TreeNode() {TreeNode6, TreeNode23, TreeNode40, TreeNode57, TreeNode74, TreeNode80})
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_User_Permission))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txt_username = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Chk_Select = New System.Windows.Forms.CheckBox
        Me.chk_delete = New System.Windows.Forms.CheckBox
        Me.chk_edit = New System.Windows.Forms.CheckBox
        Me.chk_view = New System.Windows.Forms.CheckBox
        Me.chk_adding = New System.Windows.Forms.CheckBox
        Me.chk_printing = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.TreeNodeImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.MenuBar
        Me.GroupBox1.Controls.Add(Me.txt_username)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.ComboBox1)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.TreeView1)
        Me.GroupBox1.Location = New System.Drawing.Point(-1, -6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(776, 506)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'txt_username
        '
        Me.txt_username.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.txt_username.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_username.Location = New System.Drawing.Point(106, 106)
        Me.txt_username.Name = "txt_username"
        Me.txt_username.ReadOnly = True
        Me.txt_username.Size = New System.Drawing.Size(238, 22)
        Me.txt_username.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(15, 111)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(85, 14)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "User Name :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(18, 86)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 14)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "User Code :"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(106, 82)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(238, 22)
        Me.ComboBox1.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Chk_Select)
        Me.GroupBox2.Controls.Add(Me.chk_delete)
        Me.GroupBox2.Controls.Add(Me.chk_edit)
        Me.GroupBox2.Controls.Add(Me.chk_view)
        Me.GroupBox2.Controls.Add(Me.chk_adding)
        Me.GroupBox2.Controls.Add(Me.chk_printing)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.GroupBox2.Location = New System.Drawing.Point(9, 277)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(342, 224)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "User Rights"
        '
        'Chk_Select
        '
        Me.Chk_Select.AutoSize = True
        Me.Chk_Select.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Select.Location = New System.Drawing.Point(58, 163)
        Me.Chk_Select.Name = "Chk_Select"
        Me.Chk_Select.Size = New System.Drawing.Size(90, 21)
        Me.Chk_Select.TabIndex = 8
        Me.Chk_Select.Text = "Select All"
        Me.Chk_Select.UseVisualStyleBackColor = True
        '
        'chk_delete
        '
        Me.chk_delete.AutoSize = True
        Me.chk_delete.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_delete.Location = New System.Drawing.Point(58, 137)
        Me.chk_delete.Name = "chk_delete"
        Me.chk_delete.Size = New System.Drawing.Size(57, 20)
        Me.chk_delete.TabIndex = 7
        Me.chk_delete.Text = "Print"
        Me.chk_delete.UseVisualStyleBackColor = True
        '
        'chk_edit
        '
        Me.chk_edit.AutoSize = True
        Me.chk_edit.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_edit.Location = New System.Drawing.Point(58, 112)
        Me.chk_edit.Name = "chk_edit"
        Me.chk_edit.Size = New System.Drawing.Size(69, 20)
        Me.chk_edit.TabIndex = 6
        Me.chk_edit.Text = "Delete"
        Me.chk_edit.UseVisualStyleBackColor = True
        '
        'chk_view
        '
        Me.chk_view.AutoSize = True
        Me.chk_view.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_view.Location = New System.Drawing.Point(58, 87)
        Me.chk_view.Name = "chk_view"
        Me.chk_view.Size = New System.Drawing.Size(70, 20)
        Me.chk_view.TabIndex = 5
        Me.chk_view.Text = "Modify"
        Me.chk_view.UseVisualStyleBackColor = True
        '
        'chk_adding
        '
        Me.chk_adding.AutoSize = True
        Me.chk_adding.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_adding.Location = New System.Drawing.Point(58, 62)
        Me.chk_adding.Name = "chk_adding"
        Me.chk_adding.Size = New System.Drawing.Size(52, 20)
        Me.chk_adding.TabIndex = 4
        Me.chk_adding.Text = "Edit"
        Me.chk_adding.UseVisualStyleBackColor = True
        '
        'chk_printing
        '
        Me.chk_printing.AutoSize = True
        Me.chk_printing.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_printing.Location = New System.Drawing.Point(58, 37)
        Me.chk_printing.Name = "chk_printing"
        Me.chk_printing.Size = New System.Drawing.Size(60, 20)
        Me.chk_printing.TabIndex = 3
        Me.chk_printing.Text = "Save"
        Me.chk_printing.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(-5, 6)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(780, 48)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "User Permission"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TreeView1
        '
        Me.TreeView1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TreeView1.CheckBoxes = True
        Me.TreeView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TreeView1.FullRowSelect = True
        Me.TreeView1.HotTracking = True
        Me.TreeView1.ImageIndex = 1
        Me.TreeView1.ImageList = Me.TreeNodeImageList
        Me.TreeView1.LabelEdit = True
        Me.TreeView1.Location = New System.Drawing.Point(354, 81)
        Me.TreeView1.Name = "TreeView1"
        TreeNode1.Name = "Mnu_newcompany"
        TreeNode1.Text = "New Company"
        TreeNode2.Name = "mnuopencompany"
        TreeNode2.Text = "Open Company"
        TreeNode3.Name = "mnueditcompany"
        TreeNode3.Text = "Edit Company"
        TreeNode4.Name = "mnuclosecompany"
        TreeNode4.Text = "Close Company"
        TreeNode5.Name = "mnuexit"
        TreeNode5.Text = "Exit"
        TreeNode6.Name = "Mnu_Company"
        TreeNode6.Text = "Company"
        TreeNode7.Name = "mnuaccount"
        TreeNode7.Text = "Account Creation"
        TreeNode8.Name = "accountgrouptoolstripmenuitem"
        TreeNode8.Text = "Account Group"
        TreeNode9.Name = "mnu_account"
        TreeNode9.Text = "Account"
        TreeNode10.Name = "mnucustomer"
        TreeNode10.Text = "Customer"
        TreeNode11.Name = "mnu_vendor"
        TreeNode11.Text = "Vendor"
        TreeNode12.Name = "Item_Group"
        TreeNode12.Text = "Item Creation"
        TreeNode13.Name = "mnu_item_Creation"
        TreeNode13.Text = "Item Group Creation"
        TreeNode14.Name = "mnu_item"
        TreeNode14.Text = "Item"
        TreeNode15.Name = "mnuvoucher"
        TreeNode15.Text = "Voucher"
        TreeNode16.Name = "mnu_ledger"
        TreeNode16.Text = "Unit Creation"
        TreeNode17.Name = "currencymenu"
        TreeNode17.Text = "Currency Creation"
        TreeNode18.Name = "Currencyconvertormenu"
        TreeNode18.Text = "Currency Convertor"
        TreeNode19.Name = "mnu_currency"
        TreeNode19.Text = "Currency"
        TreeNode20.Name = "sundrymenu"
        TreeNode20.Text = "Bill Sundry Creation"
        TreeNode21.Name = "Taxtypemenu"
        TreeNode21.Text = "Tax Type"
        TreeNode22.Name = "STFormmenu"
        TreeNode22.Text = "Sale Transfer Form"
        TreeNode23.Name = "mnumaster"
        TreeNode23.Text = "Master"
        TreeNode24.Name = "saleordermenu"
        TreeNode24.Text = "Sale Order"
        TreeNode25.Name = "purchaseordermenu"
        TreeNode25.Text = "Purchase Order"
        TreeNode26.Name = "Quotmenu"
        TreeNode26.Text = "Quotation"
        TreeNode27.Name = "salemenu"
        TreeNode27.Text = "Sale Register"
        TreeNode28.Name = "salereturnmenu"
        TreeNode28.Text = "Sale Return"
        TreeNode29.Name = "mnu_sale"
        TreeNode29.Text = "Sale"
        TreeNode30.Name = "mnu_purchase_order"
        TreeNode30.Text = "Purchase Register"
        TreeNode31.Name = "mnu_purchase_return"
        TreeNode31.Text = "Purchase Return"
        TreeNode32.Name = "mnupurchase"
        TreeNode32.Text = "Purchase"
        TreeNode33.Name = "stockmenu"
        TreeNode33.Text = "Stock"
        TreeNode34.Name = "mnu_cash"
        TreeNode34.Text = "Cash Voucher"
        TreeNode35.Name = "mnu_bank"
        TreeNode35.Text = "Bank Voucher"
        TreeNode36.Name = "mnu_journal"
        TreeNode36.Text = "Journal Voucher"
        TreeNode37.Name = "mnu_debit"
        TreeNode37.Text = "Debit Note"
        TreeNode38.Name = "mnu_credit"
        TreeNode38.Text = "Credit Note"
        TreeNode39.Name = "Productionmenu"
        TreeNode39.Text = "Production"
        TreeNode40.Name = "mnuentry"
        TreeNode40.Text = "Voucher Entry"
        TreeNode41.Name = "balancesheetreportmenu"
        TreeNode41.Text = "Balance Sheet"
        TreeNode42.Name = "TrialBalancemenu"
        TreeNode42.Text = "Trial Balance"
        TreeNode43.Name = "PLREPORT"
        TreeNode43.Text = "Profit & Loss Report"
        TreeNode44.Name = "FinalReportmenu"
        TreeNode44.Text = "Final Report"
        TreeNode45.Name = "Accountstatementmenu"
        TreeNode45.Text = "Account Statement"
        TreeNode46.Name = "Daybookmenu"
        TreeNode46.Text = "Day Book"
        TreeNode47.Name = "cashbookmenu"
        TreeNode47.Text = "Cash Book"
        TreeNode48.Name = "bankbookmenu"
        TreeNode48.Text = "Bank Book"
        TreeNode49.Name = "Journalbookmenu"
        TreeNode49.Text = "Journal Book"
        TreeNode50.Name = "debitnotereportmenu"
        TreeNode50.Text = "Debit Note Report"
        TreeNode51.Name = "creditnotereportmenu"
        TreeNode51.Text = "Credit Note Report"
        TreeNode52.Name = "Acreport"
        TreeNode52.Text = "Account Report"
        TreeNode53.Name = "Stockreportmenu"
        TreeNode53.Text = "Stock Report"
        TreeNode54.Name = "salereportmenu"
        TreeNode54.Text = "Sale Report"
        TreeNode55.Name = "Purchasereportmenu"
        TreeNode55.Text = "Purchase Report"
        TreeNode56.Name = "productionreportmenu"
        TreeNode56.Text = "Production Menu"
        TreeNode57.Name = "mnureport"
        TreeNode57.Text = "Report"
        TreeNode58.Name = "newusermenu"
        TreeNode58.Text = "New User"
        TreeNode59.Name = "Modifyusermenu"
        TreeNode59.Text = "Modify User"
        TreeNode60.Name = "Deleteusermenu"
        TreeNode60.Text = "Delete User"
        TreeNode61.Name = "Usermenu"
        TreeNode61.Text = "User Setting"
        TreeNode62.Name = "Freezedatemenu"
        TreeNode62.Text = "Freeze Date"
        TreeNode63.Name = "Unfreezedatemenu"
        TreeNode63.Text = "Unfreeze Date"
        TreeNode64.Name = "currentdate"
        TreeNode64.Text = "Current Date"
        TreeNode65.Name = "userpermissionmenu"
        TreeNode65.Text = "User Permission"
        TreeNode66.Name = "mnuadministrator"
        TreeNode66.Text = "Administrator Setting"
        TreeNode67.Name = "OPTIONMENU"
        TreeNode67.Text = "Option"
        TreeNode68.Name = "printingsetting"
        TreeNode68.Text = "Printing Setting"
        TreeNode69.Name = "Changepasswordmenu"
        TreeNode69.Text = "Change Password"
        TreeNode70.Name = "Backupmenu"
        TreeNode70.Text = "Backup"
        TreeNode71.Name = "Startupmenu"
        TreeNode71.Text = "Startup Screen"
        TreeNode72.Name = "Dataconnectivitymenu"
        TreeNode72.Text = "Data Connectivity"
        TreeNode73.Name = "Restoremenu"
        TreeNode73.Text = "Restore"
        TreeNode74.Name = "mnuoption"
        TreeNode74.Text = "Setting"
        TreeNode75.Name = "Shortketkeys Menu"
        TreeNode75.Text = "Shortcut Keys"
        TreeNode76.Name = "contentsmenu"
        TreeNode76.Text = "Contents"
        TreeNode77.Name = "Indexmenu"
        TreeNode77.Text = "Index"
        TreeNode78.Name = "Searchmenu"
        TreeNode78.Text = "Search"
        TreeNode79.Name = "Aboutmenu"
        TreeNode79.Text = "About..."
        TreeNode80.Name = "Helpmenu"
        TreeNode80.Text = "Help"
        TreeNode81.Name = "MDI"
        TreeNode81.Text = "Permission"
        Me.TreeView1.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode81})
        Me.TreeView1.SelectedImageIndex = 0
        Me.TreeView1.Size = New System.Drawing.Size(420, 423)
        Me.TreeView1.TabIndex = 2
        '
        'TreeNodeImageList
        '
        Me.TreeNodeImageList.ImageStream = CType(resources.GetObject("TreeNodeImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.TreeNodeImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(597, 510)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(83, 30)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "&Save"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(686, 510)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(83, 30)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "&Exit"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Frm_User_Permission
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(774, 548)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_User_Permission"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "User Permission"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chk_edit As System.Windows.Forms.CheckBox
    Friend WithEvents chk_view As System.Windows.Forms.CheckBox
    Friend WithEvents chk_adding As System.Windows.Forms.CheckBox
    Friend WithEvents chk_printing As System.Windows.Forms.CheckBox
    Friend WithEvents chk_delete As System.Windows.Forms.CheckBox
    Friend WithEvents Chk_Select As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_username As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TreeNodeImageList As System.Windows.Forms.ImageList
End Class
