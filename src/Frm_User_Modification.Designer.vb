<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_User_Modification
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
        Dim TreeNode15 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Store Center")
        Dim TreeNode16 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Store Group")
        Dim TreeNode17 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Store", New System.Windows.Forms.TreeNode() {TreeNode15, TreeNode16})
        Dim TreeNode18 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Unit Creation")
        Dim TreeNode19 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Currency Creation")
        Dim TreeNode20 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Currency Convertor")
        Dim TreeNode21 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Currency", New System.Windows.Forms.TreeNode() {TreeNode19, TreeNode20})
        Dim TreeNode22 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Bill Sundry Creation")
        Dim TreeNode23 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Tax Type")
        Dim TreeNode24 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Sale Transfer Form")
        Dim TreeNode25 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Master", New System.Windows.Forms.TreeNode() {TreeNode9, TreeNode10, TreeNode11, TreeNode14, TreeNode17, TreeNode18, TreeNode21, TreeNode22, TreeNode23, TreeNode24})
        Dim TreeNode26 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Sale Order")
        Dim TreeNode27 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Purchase Order")
        Dim TreeNode28 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Quotation", New System.Windows.Forms.TreeNode() {TreeNode26, TreeNode27})
        Dim TreeNode29 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Sale Register")
        Dim TreeNode30 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Sale Return")
        Dim TreeNode31 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Sale", New System.Windows.Forms.TreeNode() {TreeNode29, TreeNode30})
        Dim TreeNode32 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Purchase Register")
        Dim TreeNode33 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Purchase Return")
        Dim TreeNode34 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Purchase", New System.Windows.Forms.TreeNode() {TreeNode32, TreeNode33})
        Dim TreeNode35 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Stock Transfer")
        Dim TreeNode36 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Material In")
        Dim TreeNode37 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Stock", New System.Windows.Forms.TreeNode() {TreeNode35, TreeNode36})
        Dim TreeNode38 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Payment Voucher")
        Dim TreeNode39 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Receipt Voucher")
        Dim TreeNode40 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Journal Voucher")
        Dim TreeNode41 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Debit Note")
        Dim TreeNode42 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Credit Note")
        Dim TreeNode43 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Production")
        Dim TreeNode44 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Voucher Entry", New System.Windows.Forms.TreeNode() {TreeNode28, TreeNode31, TreeNode34, TreeNode37, TreeNode38, TreeNode39, TreeNode40, TreeNode41, TreeNode42, TreeNode43})
        Dim TreeNode45 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Balance Sheet")
        Dim TreeNode46 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Trial Balance")
        Dim TreeNode47 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Profit & Loss Report")
        Dim TreeNode48 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Final Report", New System.Windows.Forms.TreeNode() {TreeNode45, TreeNode46, TreeNode47})
        Dim TreeNode49 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Account Statement")
        Dim TreeNode50 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Day Book")
        Dim TreeNode51 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Cash Book")
        Dim TreeNode52 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Bank Book")
        Dim TreeNode53 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Journal Book")
        Dim TreeNode54 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Debit Note Report")
        Dim TreeNode55 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Credit Note Report")
        Dim TreeNode56 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Account Report", New System.Windows.Forms.TreeNode() {TreeNode49, TreeNode50, TreeNode51, TreeNode52, TreeNode53, TreeNode54, TreeNode55})
        Dim TreeNode57 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Stock Report")
        Dim TreeNode58 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Sale Report")
        Dim TreeNode59 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Purchase Report")
        Dim TreeNode60 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Production Menu")
        Dim TreeNode61 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Report", New System.Windows.Forms.TreeNode() {TreeNode48, TreeNode56, TreeNode57, TreeNode58, TreeNode59, TreeNode60})
        Dim TreeNode62 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("New User")
        Dim TreeNode63 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Modify User")
        Dim TreeNode64 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Delete User")
        Dim TreeNode65 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("User Settings", New System.Windows.Forms.TreeNode() {TreeNode62, TreeNode63, TreeNode64})
        Dim TreeNode66 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Freeze Date")
        Dim TreeNode67 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Unfreeze Date")
        Dim TreeNode68 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Current Date")
        Dim TreeNode69 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Date Administration", New System.Windows.Forms.TreeNode() {TreeNode66, TreeNode67, TreeNode68})
        Dim TreeNode70 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Change Password")
        Dim TreeNode71 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Backup")
        Dim TreeNode72 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Data Connectivity")
        Dim TreeNode73 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Restore")
        Dim TreeNode74 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Barcode Settings")
        Dim TreeNode75 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Settings", New System.Windows.Forms.TreeNode() {TreeNode65, TreeNode69, TreeNode70, TreeNode71, TreeNode72, TreeNode73, TreeNode74})
        Dim TreeNode76 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Shortcut Keys")
        Dim TreeNode77 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Contents")
        Dim TreeNode78 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Index")
        Dim TreeNode79 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Search")
        Dim TreeNode80 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("About...")
        Dim TreeNode81 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Help", New System.Windows.Forms.TreeNode() {TreeNode76, TreeNode77, TreeNode78, TreeNode79, TreeNode80})
        Dim TreeNode82 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Permission", New System.Windows.Forms.TreeNode() {TreeNode6, TreeNode25, TreeNode44, TreeNode61, TreeNode75, TreeNode81})
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_User_Modification))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Chk_Select = New System.Windows.Forms.CheckBox
        Me.chk_delete = New System.Windows.Forms.CheckBox
        Me.chk_edit = New System.Windows.Forms.CheckBox
        Me.chk_view = New System.Windows.Forms.CheckBox
        Me.chk_adding = New System.Windows.Forms.CheckBox
        Me.chk_printing = New System.Windows.Forms.CheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.lbl_serial = New System.Windows.Forms.Label
        Me.cmb_User_name = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txt_verify = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.txt_comments = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.user_type = New System.Windows.Forms.CheckBox
        Me.txt_user_id = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txt_user_password = New System.Windows.Forms.TextBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.cmd_exit = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.TreeView1)
        Me.GroupBox1.Controls.Add(Me.lbl_serial)
        Me.GroupBox1.Controls.Add(Me.cmb_User_name)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txt_verify)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.txt_comments)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.user_type)
        Me.GroupBox1.Controls.Add(Me.txt_user_id)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txt_user_password)
        Me.GroupBox1.Location = New System.Drawing.Point(-1, -6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(908, 521)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Chk_Select)
        Me.GroupBox3.Controls.Add(Me.chk_delete)
        Me.GroupBox3.Controls.Add(Me.chk_edit)
        Me.GroupBox3.Controls.Add(Me.chk_view)
        Me.GroupBox3.Controls.Add(Me.chk_adding)
        Me.GroupBox3.Controls.Add(Me.chk_printing)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.ForeColor = System.Drawing.Color.Black
        Me.GroupBox3.Location = New System.Drawing.Point(23, 300)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(339, 218)
        Me.GroupBox3.TabIndex = 23
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "User Rights"
        '
        'Chk_Select
        '
        Me.Chk_Select.AutoSize = True
        Me.Chk_Select.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chk_Select.ForeColor = System.Drawing.Color.Black
        Me.Chk_Select.Location = New System.Drawing.Point(105, 160)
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
        Me.chk_delete.ForeColor = System.Drawing.Color.Black
        Me.chk_delete.Location = New System.Drawing.Point(105, 126)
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
        Me.chk_edit.ForeColor = System.Drawing.Color.Black
        Me.chk_edit.Location = New System.Drawing.Point(105, 101)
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
        Me.chk_view.ForeColor = System.Drawing.Color.Black
        Me.chk_view.Location = New System.Drawing.Point(105, 76)
        Me.chk_view.Name = "chk_view"
        Me.chk_view.Size = New System.Drawing.Size(70, 20)
        Me.chk_view.TabIndex = 5
        Me.chk_view.Text = "Modify"
        Me.chk_view.UseVisualStyleBackColor = True
        '
        'chk_adding
        '
        Me.chk_adding.AutoSize = True
        Me.chk_adding.Checked = True
        Me.chk_adding.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chk_adding.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_adding.ForeColor = System.Drawing.Color.Black
        Me.chk_adding.Location = New System.Drawing.Point(153, 34)
        Me.chk_adding.Name = "chk_adding"
        Me.chk_adding.Size = New System.Drawing.Size(58, 20)
        Me.chk_adding.TabIndex = 4
        Me.chk_adding.Text = "View"
        Me.chk_adding.UseVisualStyleBackColor = True
        Me.chk_adding.Visible = False
        '
        'chk_printing
        '
        Me.chk_printing.AutoSize = True
        Me.chk_printing.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_printing.ForeColor = System.Drawing.Color.Black
        Me.chk_printing.Location = New System.Drawing.Point(105, 50)
        Me.chk_printing.Name = "chk_printing"
        Me.chk_printing.Size = New System.Drawing.Size(60, 20)
        Me.chk_printing.TabIndex = 3
        Me.chk_printing.Text = "Save"
        Me.chk_printing.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(468, 67)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(415, 17)
        Me.Label4.TabIndex = 22
        Me.Label4.Text = "Software Modules Access Permission"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TreeView1
        '
        Me.TreeView1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TreeView1.CheckBoxes = True
        Me.TreeView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TreeView1.FullRowSelect = True
        Me.TreeView1.HotTracking = True
        Me.TreeView1.LabelEdit = True
        Me.TreeView1.Location = New System.Drawing.Point(465, 86)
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
        TreeNode15.Name = "Node0"
        TreeNode15.Text = "Store Center"
        TreeNode16.Name = "Node1"
        TreeNode16.Text = "Store Group"
        TreeNode17.Name = "mnuvoucher"
        TreeNode17.Text = "Store"
        TreeNode18.Name = "mnu_ledger"
        TreeNode18.Text = "Unit Creation"
        TreeNode19.Name = "currencymenu"
        TreeNode19.Text = "Currency Creation"
        TreeNode20.Name = "Currencyconvertormenu"
        TreeNode20.Text = "Currency Convertor"
        TreeNode21.Name = "mnu_currency"
        TreeNode21.Text = "Currency"
        TreeNode22.Name = "sundrymenu"
        TreeNode22.Text = "Bill Sundry Creation"
        TreeNode23.Name = "Taxtypemenu"
        TreeNode23.Text = "Tax Type"
        TreeNode24.Name = "STFormmenu"
        TreeNode24.Text = "Sale Transfer Form"
        TreeNode25.Name = "mnumaster"
        TreeNode25.Text = "Master"
        TreeNode26.Name = "saleordermenu"
        TreeNode26.Text = "Sale Order"
        TreeNode27.Name = "purchaseordermenu"
        TreeNode27.Text = "Purchase Order"
        TreeNode28.Name = "Quotmenu"
        TreeNode28.Text = "Quotation"
        TreeNode29.Name = "salemenu"
        TreeNode29.Text = "Sale Register"
        TreeNode30.Name = "salereturnmenu"
        TreeNode30.Text = "Sale Return"
        TreeNode31.Name = "mnu_sale"
        TreeNode31.Text = "Sale"
        TreeNode32.Name = "mnu_purchase_order"
        TreeNode32.Text = "Purchase Register"
        TreeNode33.Name = "mnu_purchase_return"
        TreeNode33.Text = "Purchase Return"
        TreeNode34.Name = "mnupurchase"
        TreeNode34.Text = "Purchase"
        TreeNode35.Name = "Node0"
        TreeNode35.Text = "Stock Transfer"
        TreeNode36.Name = "Node1"
        TreeNode36.Text = "Material In"
        TreeNode37.Name = "stockmenu"
        TreeNode37.Text = "Stock"
        TreeNode38.Name = "mnu_cash"
        TreeNode38.Text = "Payment Voucher"
        TreeNode39.Name = "mnu_bank"
        TreeNode39.Text = "Receipt Voucher"
        TreeNode40.Name = "mnu_journal"
        TreeNode40.Text = "Journal Voucher"
        TreeNode41.Name = "mnu_debit"
        TreeNode41.Text = "Debit Note"
        TreeNode42.Name = "mnu_credit"
        TreeNode42.Text = "Credit Note"
        TreeNode43.Name = "Productionmenu"
        TreeNode43.Text = "Production"
        TreeNode44.Name = "mnuentry"
        TreeNode44.Text = "Voucher Entry"
        TreeNode45.Name = "balancesheetreportmenu"
        TreeNode45.Text = "Balance Sheet"
        TreeNode46.Name = "TrialBalancemenu"
        TreeNode46.Text = "Trial Balance"
        TreeNode47.Name = "PLREPORT"
        TreeNode47.Text = "Profit & Loss Report"
        TreeNode48.Name = "FinalReportmenu"
        TreeNode48.Text = "Final Report"
        TreeNode49.Name = "Accountstatementmenu"
        TreeNode49.Text = "Account Statement"
        TreeNode50.Name = "Daybookmenu"
        TreeNode50.Text = "Day Book"
        TreeNode51.Name = "cashbookmenu"
        TreeNode51.Text = "Cash Book"
        TreeNode52.Name = "bankbookmenu"
        TreeNode52.Text = "Bank Book"
        TreeNode53.Name = "Journalbookmenu"
        TreeNode53.Text = "Journal Book"
        TreeNode54.Name = "debitnotereportmenu"
        TreeNode54.Text = "Debit Note Report"
        TreeNode55.Name = "creditnotereportmenu"
        TreeNode55.Text = "Credit Note Report"
        TreeNode56.Name = "Acreport"
        TreeNode56.Text = "Account Report"
        TreeNode57.Name = "Stockreportmenu"
        TreeNode57.Text = "Stock Report"
        TreeNode58.Name = "salereportmenu"
        TreeNode58.Text = "Sale Report"
        TreeNode59.Name = "Purchasereportmenu"
        TreeNode59.Text = "Purchase Report"
        TreeNode60.Name = "productionreportmenu"
        TreeNode60.Text = "Production Menu"
        TreeNode61.Name = "mnureport"
        TreeNode61.Text = "Report"
        TreeNode62.Name = "newusermenu"
        TreeNode62.Text = "New User"
        TreeNode63.Name = "Modifyusermenu"
        TreeNode63.Text = "Modify User"
        TreeNode64.Name = "Deleteusermenu"
        TreeNode64.Text = "Delete User"
        TreeNode65.Name = "Usermenu"
        TreeNode65.Text = "User Settings"
        TreeNode66.Name = "Freezedatemenu"
        TreeNode66.Text = "Freeze Date"
        TreeNode67.Name = "Unfreezedatemenu"
        TreeNode67.Text = "Unfreeze Date"
        TreeNode68.Name = "currentdate"
        TreeNode68.Text = "Current Date"
        TreeNode69.Name = "mnuadministrator"
        TreeNode69.Text = "Date Administration"
        TreeNode70.Name = "Changepasswordmenu"
        TreeNode70.Text = "Change Password"
        TreeNode71.Name = "Backupmenu"
        TreeNode71.Text = "Backup"
        TreeNode72.Name = "Dataconnectivitymenu"
        TreeNode72.Text = "Data Connectivity"
        TreeNode73.Name = "Restoremenu"
        TreeNode73.Text = "Restore"
        TreeNode74.Name = "Node0"
        TreeNode74.Text = "Barcode Settings"
        TreeNode75.Name = "mnuoption"
        TreeNode75.Text = "Settings"
        TreeNode76.Name = "Shortketkeys Menu"
        TreeNode76.Text = "Shortcut Keys"
        TreeNode77.Name = "contentsmenu"
        TreeNode77.Text = "Contents"
        TreeNode78.Name = "Indexmenu"
        TreeNode78.Text = "Index"
        TreeNode79.Name = "Searchmenu"
        TreeNode79.Text = "Search"
        TreeNode80.Name = "Aboutmenu"
        TreeNode80.Text = "About..."
        TreeNode81.Name = "Helpmenu"
        TreeNode81.Text = "Help"
        TreeNode82.Name = "MDI"
        TreeNode82.Text = "Permission"
        Me.TreeView1.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode82})
        Me.TreeView1.Size = New System.Drawing.Size(420, 423)
        Me.TreeView1.TabIndex = 21
        '
        'lbl_serial
        '
        Me.lbl_serial.BackColor = System.Drawing.SystemColors.ControlLight
        Me.lbl_serial.Location = New System.Drawing.Point(130, 101)
        Me.lbl_serial.Name = "lbl_serial"
        Me.lbl_serial.Size = New System.Drawing.Size(103, 18)
        Me.lbl_serial.TabIndex = 19
        Me.lbl_serial.Visible = False
        '
        'cmb_User_name
        '
        Me.cmb_User_name.FormattingEnabled = True
        Me.cmb_User_name.Location = New System.Drawing.Point(129, 122)
        Me.cmb_User_name.Name = "cmb_User_name"
        Me.cmb_User_name.Size = New System.Drawing.Size(207, 21)
        Me.cmb_User_name.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(35, 196)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(53, 17)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Verify :"
        '
        'txt_verify
        '
        Me.txt_verify.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_verify.Location = New System.Drawing.Point(128, 194)
        Me.txt_verify.MaxLength = 20
        Me.txt_verify.Name = "txt_verify"
        Me.txt_verify.Size = New System.Drawing.Size(208, 22)
        Me.txt_verify.TabIndex = 3
        Me.txt_verify.UseSystemPasswordChar = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(35, 242)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(82, 17)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Description :"
        '
        'txt_comments
        '
        Me.txt_comments.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_comments.Location = New System.Drawing.Point(128, 240)
        Me.txt_comments.Multiline = True
        Me.txt_comments.Name = "txt_comments"
        Me.txt_comments.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_comments.Size = New System.Drawing.Size(303, 46)
        Me.txt_comments.TabIndex = 5
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(35, 219)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, 17)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "User Type :"
        '
        'user_type
        '
        Me.user_type.AutoSize = True
        Me.user_type.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.user_type.Location = New System.Drawing.Point(129, 220)
        Me.user_type.Name = "user_type"
        Me.user_type.Size = New System.Drawing.Size(94, 20)
        Me.user_type.TabIndex = 4
        Me.user_type.Text = "Power user"
        Me.user_type.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.user_type.UseVisualStyleBackColor = True
        '
        'txt_user_id
        '
        Me.txt_user_id.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_user_id.Location = New System.Drawing.Point(128, 146)
        Me.txt_user_id.Name = "txt_user_id"
        Me.txt_user_id.Size = New System.Drawing.Size(208, 22)
        Me.txt_user_id.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(35, 126)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(79, 17)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "User Code :"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Silver
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(1, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(907, 48)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "User Modification"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(35, 173)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(73, 17)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Password :"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(35, 149)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 17)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "User Name :"
        '
        'txt_user_password
        '
        Me.txt_user_password.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_user_password.Location = New System.Drawing.Point(128, 170)
        Me.txt_user_password.MaxLength = 20
        Me.txt_user_password.Name = "txt_user_password"
        Me.txt_user_password.Size = New System.Drawing.Size(208, 22)
        Me.txt_user_password.TabIndex = 2
        Me.txt_user_password.UseSystemPasswordChar = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Silver
        Me.GroupBox2.Controls.Add(Me.Button2)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Controls.Add(Me.cmd_exit)
        Me.GroupBox2.Location = New System.Drawing.Point(-2, 501)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(909, 66)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        '
        'Button2
        '
        Me.Button2.Enabled = False
        Me.Button2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(617, 25)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(84, 29)
        Me.Button2.TabIndex = 21
        Me.Button2.Text = "&Modify"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(712, 25)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(84, 29)
        Me.Button1.TabIndex = 19
        Me.Button1.Text = "&Save"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'cmd_exit
        '
        Me.cmd_exit.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_exit.Location = New System.Drawing.Point(802, 25)
        Me.cmd_exit.Name = "cmd_exit"
        Me.cmd_exit.Size = New System.Drawing.Size(84, 29)
        Me.cmd_exit.TabIndex = 20
        Me.cmd_exit.Text = "&Exit"
        Me.cmd_exit.UseVisualStyleBackColor = True
        '
        'Frm_User_Modification
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(900, 567)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_User_Modification"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "User Modification"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_user_password As System.Windows.Forms.TextBox
    Friend WithEvents txt_user_id As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents user_type As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt_comments As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txt_verify As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cmd_exit As System.Windows.Forms.Button
    Friend WithEvents cmb_User_name As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_serial As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Chk_Select As System.Windows.Forms.CheckBox
    Friend WithEvents chk_delete As System.Windows.Forms.CheckBox
    Friend WithEvents chk_edit As System.Windows.Forms.CheckBox
    Friend WithEvents chk_view As System.Windows.Forms.CheckBox
    Friend WithEvents chk_adding As System.Windows.Forms.CheckBox
    Friend WithEvents chk_printing As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
End Class
