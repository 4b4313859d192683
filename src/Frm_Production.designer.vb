<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Production
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Production))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Frm_list = New System.Windows.Forms.GroupBox
        Me.lst_item_code = New System.Windows.Forms.ListBox
        Me.lbl_error = New System.Windows.Forms.Label
        Me.txt_search = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txt_grid = New System.Windows.Forms.TextBox
        Me.Grid2 = New AxMSFlexGridLib.AxMSFlexGrid
        Me.Label33 = New System.Windows.Forms.Label
        Me.Button13 = New System.Windows.Forms.Button
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.lbl_serial = New System.Windows.Forms.Label
        Me.Txt_Grid2 = New System.Windows.Forms.TextBox
        Me.txt_shipping = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.lbl_qty = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.lbl_amount = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.txt_Address = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txt_customer_name = New System.Windows.Forms.TextBox
        Me.cmb_customer = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txt_voucher_no = New System.Windows.Forms.TextBox
        Me.dtp_Date = New System.Windows.Forms.DateTimePicker
        Me.cmd_remove = New System.Windows.Forms.Button
        Me.cmd_insert = New System.Windows.Forms.Button
        Me.Grid1 = New AxMSFlexGridLib.AxMSFlexGrid
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbl_total = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.dtp_expiration_date = New System.Windows.Forms.DateTimePicker
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.GroupBox11 = New System.Windows.Forms.GroupBox
        Me.cmb_Voucher = New System.Windows.Forms.ComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.BARLABEL = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.cmb_Sale_Type = New System.Windows.Forms.ComboBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.CMD_READ = New System.Windows.Forms.Button
        Me.txt_barread = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txt_narration = New System.Windows.Forms.TextBox
        Me.cmb_currency = New System.Windows.Forms.ComboBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Cmd_Save = New System.Windows.Forms.Button
        Me.Cmd_Print = New System.Windows.Forms.Button
        Me.Cmd_exit = New System.Windows.Forms.Button
        Me.Cmd_delete = New System.Windows.Forms.Button
        Me.Cmd_update = New System.Windows.Forms.Button
        Me.Cmd_Cancel = New System.Windows.Forms.Button
        Me.Cmd_Add = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.cmd_back = New System.Windows.Forms.Button
        Me.Grid3 = New AxMSFlexGridLib.AxMSFlexGrid
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.DateTimePicker3 = New System.Windows.Forms.DateTimePicker
        Me.DateTimePicker4 = New System.Windows.Forms.DateTimePicker
        Me.Label29 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button10 = New System.Windows.Forms.Button
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker
        Me.Label27 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.txt_amt_to = New System.Windows.Forms.TextBox
        Me.txt_amt_from = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.DTP2 = New System.Windows.Forms.DateTimePicker
        Me.dtp1 = New System.Windows.Forms.DateTimePicker
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Rpt_voucher = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.cmd_amount = New System.Windows.Forms.Button
        Me.Cmd_item_wise = New System.Windows.Forms.Button
        Me.cmd_close = New System.Windows.Forms.Button
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmd_datewise = New System.Windows.Forms.Button
        Me.cmd_orderno = New System.Windows.Forms.Button
        Me.cmd_customer = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.Frm_list.SuspendLayout()
        CType(Me.Grid2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.Grid3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.Frm_list)
        Me.GroupBox1.Controls.Add(Me.txt_grid)
        Me.GroupBox1.Controls.Add(Me.Grid2)
        Me.GroupBox1.Controls.Add(Me.Label33)
        Me.GroupBox1.Controls.Add(Me.Button13)
        Me.GroupBox1.Controls.Add(Me.TextBox3)
        Me.GroupBox1.Controls.Add(Me.lbl_serial)
        Me.GroupBox1.Controls.Add(Me.Txt_Grid2)
        Me.GroupBox1.Controls.Add(Me.txt_shipping)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.lbl_qty)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.lbl_amount)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txt_Address)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txt_customer_name)
        Me.GroupBox1.Controls.Add(Me.cmb_customer)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txt_voucher_no)
        Me.GroupBox1.Controls.Add(Me.dtp_Date)
        Me.GroupBox1.Controls.Add(Me.cmd_remove)
        Me.GroupBox1.Controls.Add(Me.cmd_insert)
        Me.GroupBox1.Controls.Add(Me.Grid1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.lbl_total)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.dtp_expiration_date)
        Me.GroupBox1.Controls.Add(Me.GroupBox10)
        Me.GroupBox1.Controls.Add(Me.GroupBox11)
        Me.GroupBox1.Controls.Add(Me.cmb_Voucher)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.BARLABEL)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.cmb_Sale_Type)
        Me.GroupBox1.Controls.Add(Me.Label34)
        Me.GroupBox1.Controls.Add(Me.CMD_READ)
        Me.GroupBox1.Controls.Add(Me.txt_barread)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txt_narration)
        Me.GroupBox1.Controls.Add(Me.cmb_currency)
        Me.GroupBox1.Controls.Add(Me.Label35)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Location = New System.Drawing.Point(0, -6)
        Me.GroupBox1.Size = New System.Drawing.Size(922, 586)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'Frm_list
        '
        Me.Frm_list.BackColor = System.Drawing.Color.Cyan
        Me.Frm_list.Controls.Add(Me.lst_item_code)
        Me.Frm_list.Controls.Add(Me.lbl_error)
        Me.Frm_list.Controls.Add(Me.txt_search)
        Me.Frm_list.Controls.Add(Me.Label9)
        resources.ApplyResources(Me.Frm_list, "Frm_list")
        Me.Frm_list.Visible = False
        Me.Frm_list.Location = New System.Drawing.Point(201, 110)
        Me.Frm_list.Size = New System.Drawing.Size(437, 365)
        Me.Frm_list.TabIndex = 40
        Me.Frm_list.Name = "Frm_list"
        Me.Frm_list.TabStop = False
        '
        'lst_item_code
        '
        Me.lst_item_code.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lst_item_code, "lst_item_code")
        Me.lst_item_code.Location = New System.Drawing.Point(3, 52)
        Me.lst_item_code.Size = New System.Drawing.Size(431, 290)
        Me.lst_item_code.TabIndex = 2
        Me.lst_item_code.FormattingEnabled = True
        Me.lst_item_code.Name = "lst_item_code"
        '
        'lbl_error
        '
        Me.lbl_error.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lbl_error.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lbl_error, "lbl_error")
        Me.lbl_error.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_error.Visible = False
        Me.lbl_error.Location = New System.Drawing.Point(3, 343)
        Me.lbl_error.Size = New System.Drawing.Size(431, 20)
        Me.lbl_error.TabIndex = 3
        Me.lbl_error.Text = "Not in the list"
        Me.lbl_error.ForeColor = System.Drawing.Color.Red
        Me.lbl_error.Name = "lbl_error"
        '
        'txt_search
        '
        Me.txt_search.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_search, "txt_search")
        Me.txt_search.Location = New System.Drawing.Point(3, 30)
        Me.txt_search.Size = New System.Drawing.Size(431, 20)
        Me.txt_search.TabIndex = 1
        Me.txt_search.Name = "txt_search"
        '
        'Label9
        '
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label9.Location = New System.Drawing.Point(3, 8)
        Me.Label9.Size = New System.Drawing.Size(431, 22)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Select an Item"
        Me.Label9.Name = "Label9"
        '
        'txt_grid
        '
        Me.txt_grid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_grid, "txt_grid")
        Me.txt_grid.MaxLength = 9
        Me.txt_grid.Visible = False
        Me.txt_grid.Location = New System.Drawing.Point(86, 200)
        Me.txt_grid.Size = New System.Drawing.Size(75, 20)
        Me.txt_grid.TabIndex = 41
        Me.txt_grid.Name = "txt_grid"
        '
        'Grid2
        '
        resources.ApplyResources(Me.Grid2, "Grid2")
        Me.Grid2.Location = New System.Drawing.Point(16, 373)
        Me.Grid2.Size = New System.Drawing.Size(884, 115)
        Me.Grid2.TabIndex = 15
        Me.Grid2.Name = "Grid2"
        Me.Grid2.OcxState = CType(resources.GetObject("Grid2.OcxState"), System.Windows.Forms.AxHost.State)
        '
        'Label33
        '
        resources.ApplyResources(Me.Label33, "Label33")
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label33.Location = New System.Drawing.Point(520, 351)
        Me.Label33.Size = New System.Drawing.Size(185, 16)
        Me.Label33.TabIndex = 61
        Me.Label33.Text = "Barcode (item consumed) :"
        Me.Label33.Name = "Label33"
        '
        'Button13
        '
        resources.ApplyResources(Me.Button13, "Button13")
        Me.Button13.Location = New System.Drawing.Point(836, 346)
        Me.Button13.Size = New System.Drawing.Size(65, 23)
        Me.Button13.TabIndex = 14
        Me.Button13.Text = "R&ead"
        Me.Button13.Name = "Button13"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'TextBox3
        '
        Me.TextBox3.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.TextBox3, "TextBox3")
        Me.TextBox3.MaxLength = 15
        Me.TextBox3.Location = New System.Drawing.Point(710, 348)
        Me.TextBox3.Size = New System.Drawing.Size(125, 20)
        Me.TextBox3.TabIndex = 13
        Me.TextBox3.Name = "TextBox3"
        '
        'lbl_serial
        '
        Me.lbl_serial.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.lbl_serial.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lbl_serial, "lbl_serial")
        Me.lbl_serial.Visible = False
        Me.lbl_serial.Location = New System.Drawing.Point(16, 29)
        Me.lbl_serial.Size = New System.Drawing.Size(91, 21)
        Me.lbl_serial.TabIndex = 67
        Me.lbl_serial.Name = "lbl_serial"
        '
        'Txt_Grid2
        '
        Me.Txt_Grid2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Txt_Grid2, "Txt_Grid2")
        Me.Txt_Grid2.MaxLength = 9
        Me.Txt_Grid2.Visible = False
        Me.Txt_Grid2.Location = New System.Drawing.Point(86, 230)
        Me.Txt_Grid2.Size = New System.Drawing.Size(75, 20)
        Me.Txt_Grid2.TabIndex = 42
        Me.Txt_Grid2.Name = "Txt_Grid2"
        '
        'txt_shipping
        '
        Me.txt_shipping.BackColor = System.Drawing.Color.White
        Me.txt_shipping.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.txt_shipping, "txt_shipping")
        Me.txt_shipping.Location = New System.Drawing.Point(513, 496)
        Me.txt_shipping.Size = New System.Drawing.Size(100, 23)
        Me.txt_shipping.TabIndex = 63
        Me.txt_shipping.Name = "txt_shipping"
        Me.txt_shipping.ReadOnly = True
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label15.Location = New System.Drawing.Point(433, 309)
        Me.Label15.Size = New System.Drawing.Size(80, 23)
        Me.Label15.TabIndex = 56
        Me.Label15.Text = "Qty Made :"
        Me.Label15.Name = "Label15"
        '
        'lbl_qty
        '
        Me.lbl_qty.BackColor = System.Drawing.SystemColors.Menu
        Me.lbl_qty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lbl_qty, "lbl_qty")
        Me.lbl_qty.Location = New System.Drawing.Point(513, 309)
        Me.lbl_qty.Size = New System.Drawing.Size(100, 23)
        Me.lbl_qty.TabIndex = 57
        Me.lbl_qty.Name = "lbl_qty"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label14.Location = New System.Drawing.Point(613, 309)
        Me.Label14.Size = New System.Drawing.Size(70, 23)
        Me.Label14.TabIndex = 58
        Me.Label14.Text = "Amount :"
        Me.Label14.Name = "Label14"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label13, "Label13")
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label13.Location = New System.Drawing.Point(613, 496)
        Me.Label13.Size = New System.Drawing.Size(70, 23)
        Me.Label13.TabIndex = 64
        Me.Label13.Text = "Amount :"
        Me.Label13.Name = "Label13"
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.SystemColors.ControlLight
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label12.Location = New System.Drawing.Point(433, 496)
        Me.Label12.Size = New System.Drawing.Size(80, 23)
        Me.Label12.TabIndex = 62
        Me.Label12.Text = "Qty Used :"
        Me.Label12.Name = "Label12"
        '
        'lbl_amount
        '
        Me.lbl_amount.BackColor = System.Drawing.SystemColors.Menu
        Me.lbl_amount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lbl_amount, "lbl_amount")
        Me.lbl_amount.Location = New System.Drawing.Point(683, 309)
        Me.lbl_amount.Size = New System.Drawing.Size(217, 23)
        Me.lbl_amount.TabIndex = 59
        Me.lbl_amount.Name = "lbl_amount"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(621, 58)
        Me.Label6.Size = New System.Drawing.Size(80, 16)
        Me.Label6.TabIndex = 52
        Me.Label6.Text = "Address :"
        Me.Label6.Name = "Label6"
        '
        'txt_Address
        '
        resources.ApplyResources(Me.txt_Address, "txt_Address")
        Me.txt_Address.MaxLength = 255
        Me.txt_Address.Location = New System.Drawing.Point(710, 55)
        Me.txt_Address.Size = New System.Drawing.Size(191, 20)
        Me.txt_Address.TabIndex = 5
        Me.txt_Address.Name = "txt_Address"
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Visible = False
        Me.Label5.Location = New System.Drawing.Point(19, 154)
        Me.Label5.Size = New System.Drawing.Size(100, 16)
        Me.Label5.TabIndex = 48
        Me.Label5.Text = "Name :"
        Me.Label5.Name = "Label5"
        '
        'txt_customer_name
        '
        resources.ApplyResources(Me.txt_customer_name, "txt_customer_name")
        Me.txt_customer_name.Visible = False
        Me.txt_customer_name.Location = New System.Drawing.Point(127, 151)
        Me.txt_customer_name.Size = New System.Drawing.Size(205, 20)
        Me.txt_customer_name.TabIndex = 49
        Me.txt_customer_name.Name = "txt_customer_name"
        Me.txt_customer_name.ReadOnly = True
        '
        'cmb_customer
        '
        Me.cmb_customer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmb_customer, "cmb_customer")
        Me.cmb_customer.Location = New System.Drawing.Point(127, 127)
        Me.cmb_customer.Size = New System.Drawing.Size(205, 21)
        Me.cmb_customer.TabIndex = 3
        Me.cmb_customer.FormattingEnabled = True
        Me.cmb_customer.Name = "cmb_customer"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(19, 130)
        Me.Label4.Size = New System.Drawing.Size(100, 16)
        Me.Label4.TabIndex = 47
        Me.Label4.Text = "Store :"
        Me.Label4.Name = "Label4"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(19, 106)
        Me.Label3.Size = New System.Drawing.Size(100, 16)
        Me.Label3.TabIndex = 46
        Me.Label3.Text = "Date :"
        Me.Label3.Name = "Label3"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(19, 82)
        Me.Label2.Size = New System.Drawing.Size(100, 16)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = "Voucher No. :"
        Me.Label2.Name = "Label2"
        '
        'txt_voucher_no
        '
        resources.ApplyResources(Me.txt_voucher_no, "txt_voucher_no")
        Me.txt_voucher_no.MaxLength = 15
        Me.txt_voucher_no.Location = New System.Drawing.Point(127, 79)
        Me.txt_voucher_no.Size = New System.Drawing.Size(205, 20)
        Me.txt_voucher_no.TabIndex = 1
        Me.txt_voucher_no.Name = "txt_voucher_no"
        '
        'dtp_Date
        '
        resources.ApplyResources(Me.dtp_Date, "dtp_Date")
        Me.dtp_Date.Location = New System.Drawing.Point(127, 103)
        Me.dtp_Date.Size = New System.Drawing.Size(205, 20)
        Me.dtp_Date.TabIndex = 2
        Me.dtp_Date.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp_Date.Name = "dtp_Date"
        '
        'cmd_remove
        '
        Me.cmd_remove.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.cmd_remove, "cmd_remove")
        Me.cmd_remove.Location = New System.Drawing.Point(110, 309)
        Me.cmd_remove.Size = New System.Drawing.Size(96, 26)
        Me.cmd_remove.TabIndex = 12
        Me.cmd_remove.Text = "&Remove Row"
        Me.cmd_remove.ForeColor = System.Drawing.Color.Red
        Me.cmd_remove.Name = "cmd_remove"
        Me.cmd_remove.UseVisualStyleBackColor = False
        '
        'cmd_insert
        '
        Me.cmd_insert.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.cmd_insert, "cmd_insert")
        Me.cmd_insert.Location = New System.Drawing.Point(16, 309)
        Me.cmd_insert.Size = New System.Drawing.Size(94, 26)
        Me.cmd_insert.TabIndex = 11
        Me.cmd_insert.Text = "&Insert Row"
        Me.cmd_insert.ForeColor = System.Drawing.Color.Black
        Me.cmd_insert.Name = "cmd_insert"
        Me.cmd_insert.UseVisualStyleBackColor = False
        '
        'Grid1
        '
        resources.ApplyResources(Me.Grid1, "Grid1")
        Me.Grid1.Location = New System.Drawing.Point(16, 176)
        Me.Grid1.Size = New System.Drawing.Size(884, 130)
        Me.Grid1.TabIndex = 10
        Me.Grid1.Name = "Grid1"
        Me.Grid1.OcxState = CType(resources.GetObject("Grid1.OcxState"), System.Windows.Forms.AxHost.State)
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(235, Byte), Integer))
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label1.Location = New System.Drawing.Point(-2, 6)
        Me.Label1.Size = New System.Drawing.Size(926, 44)
        Me.Label1.TabIndex = 43
        Me.Label1.Text = "Production"
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Name = "Label1"
        '
        'lbl_total
        '
        Me.lbl_total.BackColor = System.Drawing.Color.White
        Me.lbl_total.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.lbl_total, "lbl_total")
        Me.lbl_total.Location = New System.Drawing.Point(683, 496)
        Me.lbl_total.Size = New System.Drawing.Size(217, 23)
        Me.lbl_total.TabIndex = 65
        Me.lbl_total.Name = "lbl_total"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(621, 82)
        Me.Label7.Size = New System.Drawing.Size(80, 16)
        Me.Label7.TabIndex = 53
        Me.Label7.Text = "Expiry Date :"
        Me.Label7.Name = "Label7"
        '
        'dtp_expiration_date
        '
        resources.ApplyResources(Me.dtp_expiration_date, "dtp_expiration_date")
        Me.dtp_expiration_date.Location = New System.Drawing.Point(710, 79)
        Me.dtp_expiration_date.Size = New System.Drawing.Size(191, 20)
        Me.dtp_expiration_date.TabIndex = 6
        Me.dtp_expiration_date.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp_expiration_date.Name = "dtp_expiration_date"
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Button12)
        Me.GroupBox10.Controls.Add(Me.Button11)
        resources.ApplyResources(Me.GroupBox10, "GroupBox10")
        Me.GroupBox10.Location = New System.Drawing.Point(16, 486)
        Me.GroupBox10.Size = New System.Drawing.Size(196, 40)
        Me.GroupBox10.TabIndex = 16
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.TabStop = False
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.Transparent
        Me.Button12.ForeColor = System.Drawing.Color.Black
        resources.ApplyResources(Me.Button12, "Button12")
        Me.Button12.Location = New System.Drawing.Point(3, 10)
        Me.Button12.Size = New System.Drawing.Size(94, 26)
        Me.Button12.TabIndex = 0
        Me.Button12.Text = "I&nsert Row"
        Me.Button12.Name = "Button12"
        Me.Button12.UseVisualStyleBackColor = False
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.Transparent
        Me.Button11.ForeColor = System.Drawing.Color.Red
        resources.ApplyResources(Me.Button11, "Button11")
        Me.Button11.Location = New System.Drawing.Point(97, 10)
        Me.Button11.Size = New System.Drawing.Size(96, 26)
        Me.Button11.TabIndex = 1
        Me.Button11.Text = "Re&move Row"
        Me.Button11.Name = "Button11"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'GroupBox11
        '
        resources.ApplyResources(Me.GroupBox11, "GroupBox11")
        Me.GroupBox11.Location = New System.Drawing.Point(16, 334)
        Me.GroupBox11.Size = New System.Drawing.Size(400, 14)
        Me.GroupBox11.TabIndex = 60
        Me.GroupBox11.Text = "Items consumed"
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.TabStop = False
        '
        'cmb_Voucher
        '
        Me.cmb_Voucher.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmb_Voucher, "cmb_Voucher")
        Me.cmb_Voucher.Location = New System.Drawing.Point(127, 55)
        Me.cmb_Voucher.Size = New System.Drawing.Size(205, 21)
        Me.cmb_Voucher.TabIndex = 0
        Me.cmb_Voucher.FormattingEnabled = True
        Me.cmb_Voucher.Name = "cmb_Voucher"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(19, 58)
        Me.Label10.Size = New System.Drawing.Size(100, 16)
        Me.Label10.TabIndex = 44
        Me.Label10.Text = "Voucher Type :"
        Me.Label10.Name = "Label10"
        '
        'BARLABEL
        '
        Me.BARLABEL.BackColor = System.Drawing.Color.White
        Me.BARLABEL.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        resources.ApplyResources(Me.BARLABEL, "BARLABEL")
        Me.BARLABEL.Visible = False
        Me.BARLABEL.Location = New System.Drawing.Point(338, 55)
        Me.BARLABEL.Size = New System.Drawing.Size(268, 68)
        Me.BARLABEL.TabIndex = 50
        Me.BARLABEL.Name = "BARLABEL"
        '
        'Label32
        '
        resources.ApplyResources(Me.Label32, "Label32")
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(338, 130)
        Me.Label32.Size = New System.Drawing.Size(90, 16)
        Me.Label32.TabIndex = 51
        Me.Label32.Text = "Sale Type :"
        Me.Label32.Name = "Label32"
        '
        'cmb_Sale_Type
        '
        Me.cmb_Sale_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmb_Sale_Type, "cmb_Sale_Type")
        Me.cmb_Sale_Type.Location = New System.Drawing.Point(436, 127)
        Me.cmb_Sale_Type.Size = New System.Drawing.Size(170, 21)
        Me.cmb_Sale_Type.TabIndex = 4
        Me.cmb_Sale_Type.FormattingEnabled = True
        Me.cmb_Sale_Type.Name = "cmb_Sale_Type"
        '
        'Label34
        '
        resources.ApplyResources(Me.Label34, "Label34")
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label34.Location = New System.Drawing.Point(520, 154)
        Me.Label34.Size = New System.Drawing.Size(185, 16)
        Me.Label34.TabIndex = 55
        Me.Label34.Text = "Barcode (item made) :"
        Me.Label34.Name = "Label34"
        '
        'CMD_READ
        '
        resources.ApplyResources(Me.CMD_READ, "CMD_READ")
        Me.CMD_READ.Location = New System.Drawing.Point(836, 149)
        Me.CMD_READ.Size = New System.Drawing.Size(65, 23)
        Me.CMD_READ.TabIndex = 9
        Me.CMD_READ.Text = "&Read"
        Me.CMD_READ.Name = "CMD_READ"
        Me.CMD_READ.UseVisualStyleBackColor = True
        '
        'txt_barread
        '
        Me.txt_barread.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_barread.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        resources.ApplyResources(Me.txt_barread, "txt_barread")
        Me.txt_barread.MaxLength = 15
        Me.txt_barread.Location = New System.Drawing.Point(710, 151)
        Me.txt_barread.Size = New System.Drawing.Size(125, 20)
        Me.txt_barread.TabIndex = 8
        Me.txt_barread.Name = "txt_barread"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(19, 531)
        Me.Label8.Size = New System.Drawing.Size(100, 16)
        Me.Label8.TabIndex = 66
        Me.Label8.Text = "Narration :"
        Me.Label8.Name = "Label8"
        '
        'txt_narration
        '
        resources.ApplyResources(Me.txt_narration, "txt_narration")
        Me.txt_narration.MaxLength = 255
        Me.txt_narration.Multiline = True
        Me.txt_narration.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_narration.Location = New System.Drawing.Point(127, 528)
        Me.txt_narration.Size = New System.Drawing.Size(773, 48)
        Me.txt_narration.TabIndex = 17
        Me.txt_narration.Name = "txt_narration"
        '
        'cmb_currency
        '
        Me.cmb_currency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        resources.ApplyResources(Me.cmb_currency, "cmb_currency")
        Me.cmb_currency.Location = New System.Drawing.Point(710, 103)
        Me.cmb_currency.Size = New System.Drawing.Size(191, 21)
        Me.cmb_currency.TabIndex = 7
        Me.cmb_currency.FormattingEnabled = True
        Me.cmb_currency.Name = "cmb_currency"
        '
        'Label35
        '
        resources.ApplyResources(Me.Label35, "Label35")
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(621, 106)
        Me.Label35.Size = New System.Drawing.Size(80, 16)
        Me.Label35.TabIndex = 54
        Me.Label35.Text = "Currency :"
        Me.Label35.Name = "Label35"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.Cmd_Save)
        Me.GroupBox2.Controls.Add(Me.Cmd_Print)
        Me.GroupBox2.Controls.Add(Me.Cmd_exit)
        Me.GroupBox2.Controls.Add(Me.Cmd_delete)
        Me.GroupBox2.Controls.Add(Me.Cmd_update)
        Me.GroupBox2.Controls.Add(Me.Cmd_Cancel)
        Me.GroupBox2.Controls.Add(Me.Cmd_Add)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Location = New System.Drawing.Point(0, 576)
        Me.GroupBox2.Size = New System.Drawing.Size(922, 65)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'Cmd_Save
        '
        Me.Cmd_Save.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Cmd_Save, "Cmd_Save")
        Me.Cmd_Save.Location = New System.Drawing.Point(155, 19)
        Me.Cmd_Save.Size = New System.Drawing.Size(103, 32)
        Me.Cmd_Save.TabIndex = 1
        Me.Cmd_Save.Text = "&Save"
        Me.Cmd_Save.Name = "Cmd_Save"
        Me.Cmd_Save.UseVisualStyleBackColor = False
        '
        'Cmd_Print
        '
        Me.Cmd_Print.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Cmd_Print, "Cmd_Print")
        Me.Cmd_Print.Location = New System.Drawing.Point(659, 19)
        Me.Cmd_Print.Size = New System.Drawing.Size(103, 32)
        Me.Cmd_Print.TabIndex = 5
        Me.Cmd_Print.Text = "&Print"
        Me.Cmd_Print.Name = "Cmd_Print"
        Me.Cmd_Print.UseVisualStyleBackColor = False
        '
        'Cmd_exit
        '
        Me.Cmd_exit.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Cmd_exit, "Cmd_exit")
        Me.Cmd_exit.Location = New System.Drawing.Point(785, 19)
        Me.Cmd_exit.Size = New System.Drawing.Size(103, 32)
        Me.Cmd_exit.TabIndex = 6
        Me.Cmd_exit.Text = "E&xit"
        Me.Cmd_exit.Name = "Cmd_exit"
        Me.Cmd_exit.UseVisualStyleBackColor = False
        '
        'Cmd_delete
        '
        Me.Cmd_delete.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Cmd_delete, "Cmd_delete")
        Me.Cmd_delete.Location = New System.Drawing.Point(533, 19)
        Me.Cmd_delete.Size = New System.Drawing.Size(103, 32)
        Me.Cmd_delete.TabIndex = 4
        Me.Cmd_delete.Text = "&Delete"
        Me.Cmd_delete.Name = "Cmd_delete"
        Me.Cmd_delete.UseVisualStyleBackColor = False
        '
        'Cmd_update
        '
        Me.Cmd_update.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Cmd_update, "Cmd_update")
        Me.Cmd_update.Location = New System.Drawing.Point(407, 19)
        Me.Cmd_update.Size = New System.Drawing.Size(103, 32)
        Me.Cmd_update.TabIndex = 3
        Me.Cmd_update.Text = "&Edit"
        Me.Cmd_update.Name = "Cmd_update"
        Me.Cmd_update.UseVisualStyleBackColor = False
        '
        'Cmd_Cancel
        '
        Me.Cmd_Cancel.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Cmd_Cancel, "Cmd_Cancel")
        Me.Cmd_Cancel.Location = New System.Drawing.Point(281, 19)
        Me.Cmd_Cancel.Size = New System.Drawing.Size(103, 32)
        Me.Cmd_Cancel.TabIndex = 2
        Me.Cmd_Cancel.Text = "&Cancel"
        Me.Cmd_Cancel.Name = "Cmd_Cancel"
        Me.Cmd_Cancel.UseVisualStyleBackColor = False
        '
        'Cmd_Add
        '
        Me.Cmd_Add.BackColor = System.Drawing.Color.Transparent
        resources.ApplyResources(Me.Cmd_Add, "Cmd_Add")
        Me.Cmd_Add.Location = New System.Drawing.Point(29, 19)
        Me.Cmd_Add.Size = New System.Drawing.Size(103, 32)
        Me.Cmd_Add.TabIndex = 0
        Me.Cmd_Add.Text = "&Add"
        Me.Cmd_Add.Name = "Cmd_Add"
        Me.Cmd_Add.UseVisualStyleBackColor = False
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox3.Controls.Add(Me.cmd_back)
        Me.GroupBox3.Controls.Add(Me.Grid3)
        Me.GroupBox3.Controls.Add(Me.GroupBox9)
        Me.GroupBox3.Controls.Add(Me.GroupBox8)
        Me.GroupBox3.Controls.Add(Me.GroupBox7)
        Me.GroupBox3.Controls.Add(Me.GroupBox6)
        Me.GroupBox3.Controls.Add(Me.GroupBox5)
        Me.GroupBox3.Controls.Add(Me.GroupBox4)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Visible = False
        Me.GroupBox3.Location = New System.Drawing.Point(3, 46)
        Me.GroupBox3.Size = New System.Drawing.Size(916, 590)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'cmd_back
        '
        resources.ApplyResources(Me.cmd_back, "cmd_back")
        Me.cmd_back.Visible = False
        Me.cmd_back.Location = New System.Drawing.Point(812, 540)
        Me.cmd_back.Size = New System.Drawing.Size(95, 29)
        Me.cmd_back.TabIndex = 1
        Me.cmd_back.Text = "&Back"
        Me.cmd_back.Name = "cmd_back"
        Me.cmd_back.UseVisualStyleBackColor = True
        '
        'Grid3
        '
        resources.ApplyResources(Me.Grid3, "Grid3")
        Me.Grid3.Visible = False
        Me.Grid3.Location = New System.Drawing.Point(3, 46)
        Me.Grid3.Size = New System.Drawing.Size(908, 490)
        Me.Grid3.TabIndex = 0
        Me.Grid3.Name = "Grid3"
        Me.Grid3.OcxState = CType(resources.GetObject("Grid3.OcxState"), System.Windows.Forms.AxHost.State)
        '
        'GroupBox9
        '
        Me.GroupBox9.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox9.Controls.Add(Me.Label28)
        Me.GroupBox9.Controls.Add(Me.DateTimePicker3)
        Me.GroupBox9.Controls.Add(Me.DateTimePicker4)
        Me.GroupBox9.Controls.Add(Me.Label29)
        Me.GroupBox9.Controls.Add(Me.TextBox1)
        Me.GroupBox9.Controls.Add(Me.Button9)
        Me.GroupBox9.Controls.Add(Me.Button10)
        Me.GroupBox9.Controls.Add(Me.Label30)
        Me.GroupBox9.Controls.Add(Me.Label31)
        resources.ApplyResources(Me.GroupBox9, "GroupBox9")
        Me.GroupBox9.Visible = False
        Me.GroupBox9.Location = New System.Drawing.Point(209, 134)
        Me.GroupBox9.Size = New System.Drawing.Size(508, 261)
        Me.GroupBox9.TabIndex = 2
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.TabStop = False
        '
        'Label28
        '
        resources.ApplyResources(Me.Label28, "Label28")
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(120, 128)
        Me.Label28.Size = New System.Drawing.Size(90, 16)
        Me.Label28.TabIndex = 12
        Me.Label28.Text = "To :"
        Me.Label28.Name = "Label28"
        '
        'DateTimePicker3
        '
        resources.ApplyResources(Me.DateTimePicker3, "DateTimePicker3")
        Me.DateTimePicker3.Location = New System.Drawing.Point(233, 125)
        Me.DateTimePicker3.Size = New System.Drawing.Size(128, 20)
        Me.DateTimePicker3.TabIndex = 2
        Me.DateTimePicker3.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker3.Name = "DateTimePicker3"
        '
        'DateTimePicker4
        '
        resources.ApplyResources(Me.DateTimePicker4, "DateTimePicker4")
        Me.DateTimePicker4.Location = New System.Drawing.Point(233, 95)
        Me.DateTimePicker4.Size = New System.Drawing.Size(128, 20)
        Me.DateTimePicker4.TabIndex = 1
        Me.DateTimePicker4.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker4.Name = "DateTimePicker4"
        '
        'Label29
        '
        resources.ApplyResources(Me.Label29, "Label29")
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(120, 98)
        Me.Label29.Size = New System.Drawing.Size(90, 16)
        Me.Label29.TabIndex = 11
        Me.Label29.Text = "From :"
        Me.Label29.Name = "Label29"
        '
        'TextBox1
        '
        resources.ApplyResources(Me.TextBox1, "TextBox1")
        Me.TextBox1.Location = New System.Drawing.Point(233, 65)
        Me.TextBox1.Size = New System.Drawing.Size(160, 20)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.Name = "TextBox1"
        '
        'Button9
        '
        resources.ApplyResources(Me.Button9, "Button9")
        Me.Button9.Location = New System.Drawing.Point(233, 199)
        Me.Button9.Size = New System.Drawing.Size(94, 27)
        Me.Button9.TabIndex = 4
        Me.Button9.Text = "&Close"
        Me.Button9.Name = "Button9"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button10
        '
        resources.ApplyResources(Me.Button10, "Button10")
        Me.Button10.Location = New System.Drawing.Point(133, 199)
        Me.Button10.Size = New System.Drawing.Size(94, 27)
        Me.Button10.TabIndex = 3
        Me.Button10.Text = "&Show"
        Me.Button10.Name = "Button10"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Label30
        '
        resources.ApplyResources(Me.Label30, "Label30")
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(120, 68)
        Me.Label30.Size = New System.Drawing.Size(90, 16)
        Me.Label30.TabIndex = 10
        Me.Label30.Text = "Item Code :"
        Me.Label30.Name = "Label30"
        '
        'Label31
        '
        resources.ApplyResources(Me.Label31, "Label31")
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label31.Location = New System.Drawing.Point(5, 8)
        Me.Label31.Size = New System.Drawing.Size(499, 33)
        Me.Label31.TabIndex = 9
        Me.Label31.Text = "Item wise Records"
        Me.Label31.Name = "Label31"
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox8.Controls.Add(Me.Label24)
        Me.GroupBox8.Controls.Add(Me.DateTimePicker1)
        Me.GroupBox8.Controls.Add(Me.DateTimePicker2)
        Me.GroupBox8.Controls.Add(Me.Label27)
        Me.GroupBox8.Controls.Add(Me.TextBox2)
        Me.GroupBox8.Controls.Add(Me.Button1)
        Me.GroupBox8.Controls.Add(Me.Button8)
        Me.GroupBox8.Controls.Add(Me.Label25)
        Me.GroupBox8.Controls.Add(Me.Label26)
        resources.ApplyResources(Me.GroupBox8, "GroupBox8")
        Me.GroupBox8.Visible = False
        Me.GroupBox8.Location = New System.Drawing.Point(209, 134)
        Me.GroupBox8.Size = New System.Drawing.Size(508, 261)
        Me.GroupBox8.TabIndex = 2
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.TabStop = False
        '
        'Label24
        '
        resources.ApplyResources(Me.Label24, "Label24")
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(120, 98)
        Me.Label24.Size = New System.Drawing.Size(90, 16)
        Me.Label24.TabIndex = 11
        Me.Label24.Text = "From :"
        Me.Label24.Name = "Label24"
        '
        'DateTimePicker1
        '
        resources.ApplyResources(Me.DateTimePicker1, "DateTimePicker1")
        Me.DateTimePicker1.Location = New System.Drawing.Point(233, 95)
        Me.DateTimePicker1.Size = New System.Drawing.Size(128, 20)
        Me.DateTimePicker1.TabIndex = 1
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker1.Name = "DateTimePicker1"
        '
        'DateTimePicker2
        '
        resources.ApplyResources(Me.DateTimePicker2, "DateTimePicker2")
        Me.DateTimePicker2.Location = New System.Drawing.Point(233, 125)
        Me.DateTimePicker2.Size = New System.Drawing.Size(128, 20)
        Me.DateTimePicker2.TabIndex = 2
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker2.Name = "DateTimePicker2"
        '
        'Label27
        '
        resources.ApplyResources(Me.Label27, "Label27")
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(120, 128)
        Me.Label27.Size = New System.Drawing.Size(90, 16)
        Me.Label27.TabIndex = 12
        Me.Label27.Text = "To :"
        Me.Label27.Name = "Label27"
        '
        'TextBox2
        '
        resources.ApplyResources(Me.TextBox2, "TextBox2")
        Me.TextBox2.Location = New System.Drawing.Point(233, 65)
        Me.TextBox2.Size = New System.Drawing.Size(160, 20)
        Me.TextBox2.TabIndex = 0
        Me.TextBox2.Name = "TextBox2"
        '
        'Button1
        '
        resources.ApplyResources(Me.Button1, "Button1")
        Me.Button1.Location = New System.Drawing.Point(233, 199)
        Me.Button1.Size = New System.Drawing.Size(94, 27)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "&Close"
        Me.Button1.Name = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button8
        '
        resources.ApplyResources(Me.Button8, "Button8")
        Me.Button8.Location = New System.Drawing.Point(133, 199)
        Me.Button8.Size = New System.Drawing.Size(94, 27)
        Me.Button8.TabIndex = 3
        Me.Button8.Text = "&Show"
        Me.Button8.Name = "Button8"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Label25
        '
        resources.ApplyResources(Me.Label25, "Label25")
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(120, 68)
        Me.Label25.Size = New System.Drawing.Size(90, 16)
        Me.Label25.TabIndex = 10
        Me.Label25.Text = "Account No. :"
        Me.Label25.Name = "Label25"
        '
        'Label26
        '
        resources.ApplyResources(Me.Label26, "Label26")
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label26.Location = New System.Drawing.Point(5, 8)
        Me.Label26.Size = New System.Drawing.Size(499, 33)
        Me.Label26.TabIndex = 9
        Me.Label26.Text = "Account wise Records"
        Me.Label26.Name = "Label26"
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox7.Controls.Add(Me.txt_amt_to)
        Me.GroupBox7.Controls.Add(Me.txt_amt_from)
        Me.GroupBox7.Controls.Add(Me.Label21)
        Me.GroupBox7.Controls.Add(Me.Button6)
        Me.GroupBox7.Controls.Add(Me.Button7)
        Me.GroupBox7.Controls.Add(Me.Label22)
        Me.GroupBox7.Controls.Add(Me.Label23)
        resources.ApplyResources(Me.GroupBox7, "GroupBox7")
        Me.GroupBox7.Visible = False
        Me.GroupBox7.Location = New System.Drawing.Point(209, 134)
        Me.GroupBox7.Size = New System.Drawing.Size(508, 261)
        Me.GroupBox7.TabIndex = 2
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.TabStop = False
        '
        'txt_amt_to
        '
        resources.ApplyResources(Me.txt_amt_to, "txt_amt_to")
        Me.txt_amt_to.Location = New System.Drawing.Point(224, 121)
        Me.txt_amt_to.Size = New System.Drawing.Size(143, 20)
        Me.txt_amt_to.TabIndex = 1
        Me.txt_amt_to.Name = "txt_amt_to"
        '
        'txt_amt_from
        '
        resources.ApplyResources(Me.txt_amt_from, "txt_amt_from")
        Me.txt_amt_from.Location = New System.Drawing.Point(224, 98)
        Me.txt_amt_from.Size = New System.Drawing.Size(143, 20)
        Me.txt_amt_from.TabIndex = 0
        Me.txt_amt_from.Name = "txt_amt_from"
        '
        'Label21
        '
        resources.ApplyResources(Me.Label21, "Label21")
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(140, 124)
        Me.Label21.Size = New System.Drawing.Size(60, 16)
        Me.Label21.TabIndex = 11
        Me.Label21.Text = "To :"
        Me.Label21.Name = "Label21"
        '
        'Button6
        '
        resources.ApplyResources(Me.Button6, "Button6")
        Me.Button6.Location = New System.Drawing.Point(233, 199)
        Me.Button6.Size = New System.Drawing.Size(94, 27)
        Me.Button6.TabIndex = 3
        Me.Button6.Text = "&Close"
        Me.Button6.Name = "Button6"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        resources.ApplyResources(Me.Button7, "Button7")
        Me.Button7.Location = New System.Drawing.Point(133, 199)
        Me.Button7.Size = New System.Drawing.Size(94, 27)
        Me.Button7.TabIndex = 2
        Me.Button7.Text = "&Show"
        Me.Button7.Name = "Button7"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Label22
        '
        resources.ApplyResources(Me.Label22, "Label22")
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(140, 101)
        Me.Label22.Size = New System.Drawing.Size(60, 16)
        Me.Label22.TabIndex = 10
        Me.Label22.Text = "From :"
        Me.Label22.Name = "Label22"
        '
        'Label23
        '
        resources.ApplyResources(Me.Label23, "Label23")
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label23.Location = New System.Drawing.Point(5, 8)
        Me.Label23.Size = New System.Drawing.Size(499, 33)
        Me.Label23.TabIndex = 9
        Me.Label23.Text = "Amount wise Records"
        Me.Label23.Name = "Label23"
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox6.Controls.Add(Me.Label20)
        Me.GroupBox6.Controls.Add(Me.DTP2)
        Me.GroupBox6.Controls.Add(Me.dtp1)
        Me.GroupBox6.Controls.Add(Me.Button4)
        Me.GroupBox6.Controls.Add(Me.Button5)
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.GroupBox6.Controls.Add(Me.Label19)
        resources.ApplyResources(Me.GroupBox6, "GroupBox6")
        Me.GroupBox6.Visible = False
        Me.GroupBox6.Location = New System.Drawing.Point(209, 134)
        Me.GroupBox6.Size = New System.Drawing.Size(508, 261)
        Me.GroupBox6.TabIndex = 2
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.TabStop = False
        '
        'Label20
        '
        resources.ApplyResources(Me.Label20, "Label20")
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(140, 130)
        Me.Label20.Size = New System.Drawing.Size(60, 16)
        Me.Label20.TabIndex = 11
        Me.Label20.Text = "To :"
        Me.Label20.Name = "Label20"
        '
        'DTP2
        '
        resources.ApplyResources(Me.DTP2, "DTP2")
        Me.DTP2.Location = New System.Drawing.Point(233, 124)
        Me.DTP2.Size = New System.Drawing.Size(128, 20)
        Me.DTP2.TabIndex = 1
        Me.DTP2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTP2.Name = "DTP2"
        '
        'dtp1
        '
        resources.ApplyResources(Me.dtp1, "dtp1")
        Me.dtp1.Location = New System.Drawing.Point(233, 101)
        Me.dtp1.Size = New System.Drawing.Size(128, 20)
        Me.dtp1.TabIndex = 0
        Me.dtp1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp1.Name = "dtp1"
        '
        'Button4
        '
        resources.ApplyResources(Me.Button4, "Button4")
        Me.Button4.Location = New System.Drawing.Point(233, 199)
        Me.Button4.Size = New System.Drawing.Size(94, 27)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "&Close"
        Me.Button4.Name = "Button4"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        resources.ApplyResources(Me.Button5, "Button5")
        Me.Button5.Location = New System.Drawing.Point(133, 199)
        Me.Button5.Size = New System.Drawing.Size(94, 27)
        Me.Button5.TabIndex = 2
        Me.Button5.Text = "&Show"
        Me.Button5.Name = "Button5"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(140, 104)
        Me.Label18.Size = New System.Drawing.Size(60, 16)
        Me.Label18.TabIndex = 10
        Me.Label18.Text = "From :"
        Me.Label18.Name = "Label18"
        '
        'Label19
        '
        resources.ApplyResources(Me.Label19, "Label19")
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label19.Location = New System.Drawing.Point(5, 8)
        Me.Label19.Size = New System.Drawing.Size(499, 33)
        Me.Label19.TabIndex = 9
        Me.Label19.Text = "Date wise Records"
        Me.Label19.Name = "Label19"
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBox5.Controls.Add(Me.Button3)
        Me.GroupBox5.Controls.Add(Me.Button2)
        Me.GroupBox5.Controls.Add(Me.Rpt_voucher)
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Controls.Add(Me.Label16)
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.Visible = False
        Me.GroupBox5.Location = New System.Drawing.Point(209, 134)
        Me.GroupBox5.Size = New System.Drawing.Size(508, 261)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        '
        'Button3
        '
        resources.ApplyResources(Me.Button3, "Button3")
        Me.Button3.Location = New System.Drawing.Point(237, 187)
        Me.Button3.Size = New System.Drawing.Size(94, 27)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "&Close"
        Me.Button3.Name = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        resources.ApplyResources(Me.Button2, "Button2")
        Me.Button2.Location = New System.Drawing.Point(137, 187)
        Me.Button2.Size = New System.Drawing.Size(94, 27)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "&Show"
        Me.Button2.Name = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Rpt_voucher
        '
        resources.ApplyResources(Me.Rpt_voucher, "Rpt_voucher")
        Me.Rpt_voucher.Location = New System.Drawing.Point(237, 115)
        Me.Rpt_voucher.Size = New System.Drawing.Size(193, 20)
        Me.Rpt_voucher.TabIndex = 0
        Me.Rpt_voucher.Name = "Rpt_voucher"
        '
        'Label17
        '
        resources.ApplyResources(Me.Label17, "Label17")
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(143, 118)
        Me.Label17.Size = New System.Drawing.Size(90, 16)
        Me.Label17.TabIndex = 10
        Me.Label17.Text = "Voucher No. :"
        Me.Label17.Name = "Label17"
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label16.Location = New System.Drawing.Point(5, 8)
        Me.Label16.Size = New System.Drawing.Size(499, 33)
        Me.Label16.TabIndex = 9
        Me.Label16.Text = "Voucher wise Records"
        Me.Label16.Name = "Label16"
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Silver
        Me.GroupBox4.Controls.Add(Me.cmd_amount)
        Me.GroupBox4.Controls.Add(Me.Cmd_item_wise)
        Me.GroupBox4.Controls.Add(Me.cmd_close)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.cmd_datewise)
        Me.GroupBox4.Controls.Add(Me.cmd_orderno)
        Me.GroupBox4.Controls.Add(Me.cmd_customer)
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Location = New System.Drawing.Point(304, 141)
        Me.GroupBox4.Size = New System.Drawing.Size(303, 251)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'cmd_amount
        '
        resources.ApplyResources(Me.cmd_amount, "cmd_amount")
        Me.cmd_amount.Location = New System.Drawing.Point(82, 143)
        Me.cmd_amount.Size = New System.Drawing.Size(137, 31)
        Me.cmd_amount.TabIndex = 3
        Me.cmd_amount.Text = "&Amount wise"
        Me.cmd_amount.Name = "cmd_amount"
        Me.cmd_amount.UseVisualStyleBackColor = True
        '
        'Cmd_item_wise
        '
        resources.ApplyResources(Me.Cmd_item_wise, "Cmd_item_wise")
        Me.Cmd_item_wise.Location = New System.Drawing.Point(82, 112)
        Me.Cmd_item_wise.Size = New System.Drawing.Size(137, 31)
        Me.Cmd_item_wise.TabIndex = 2
        Me.Cmd_item_wise.Text = "&Item wise"
        Me.Cmd_item_wise.Name = "Cmd_item_wise"
        Me.Cmd_item_wise.UseVisualStyleBackColor = True
        '
        'cmd_close
        '
        resources.ApplyResources(Me.cmd_close, "cmd_close")
        Me.cmd_close.Location = New System.Drawing.Point(82, 202)
        Me.cmd_close.Size = New System.Drawing.Size(137, 30)
        Me.cmd_close.TabIndex = 5
        Me.cmd_close.Text = "C&lose"
        Me.cmd_close.Name = "cmd_close"
        Me.cmd_close.UseVisualStyleBackColor = True
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label11.Location = New System.Drawing.Point(3, 7)
        Me.Label11.Size = New System.Drawing.Size(296, 33)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "Filter Records"
        Me.Label11.ForeColor = System.Drawing.Color.Black
        Me.Label11.Name = "Label11"
        '
        'cmd_datewise
        '
        resources.ApplyResources(Me.cmd_datewise, "cmd_datewise")
        Me.cmd_datewise.Location = New System.Drawing.Point(82, 81)
        Me.cmd_datewise.Size = New System.Drawing.Size(137, 31)
        Me.cmd_datewise.TabIndex = 1
        Me.cmd_datewise.Text = "&Date wise"
        Me.cmd_datewise.Name = "cmd_datewise"
        Me.cmd_datewise.UseVisualStyleBackColor = True
        '
        'cmd_orderno
        '
        resources.ApplyResources(Me.cmd_orderno, "cmd_orderno")
        Me.cmd_orderno.Location = New System.Drawing.Point(82, 50)
        Me.cmd_orderno.Size = New System.Drawing.Size(137, 31)
        Me.cmd_orderno.TabIndex = 0
        Me.cmd_orderno.Text = "&Voucher No. wise"
        Me.cmd_orderno.Name = "cmd_orderno"
        Me.cmd_orderno.UseVisualStyleBackColor = True
        '
        'cmd_customer
        '
        resources.ApplyResources(Me.cmd_customer, "cmd_customer")
        Me.cmd_customer.Visible = False
        Me.cmd_customer.Location = New System.Drawing.Point(82, 174)
        Me.cmd_customer.Size = New System.Drawing.Size(137, 31)
        Me.cmd_customer.TabIndex = 4
        Me.cmd_customer.Text = "A&ccount wise"
        Me.cmd_customer.Name = "cmd_customer"
        Me.cmd_customer.UseVisualStyleBackColor = True
        '
        'Frm_Production
        '
        resources.ApplyResources(Me, "$this")
        Me.ClientSize = New System.Drawing.Size(922, 641)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Production"
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Production"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Frm_list.ResumeLayout(False)
        Me.Frm_list.PerformLayout()
        CType(Me.Grid2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.Grid3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Frm_list As System.Windows.Forms.GroupBox
    Friend WithEvents lst_item_code As System.Windows.Forms.ListBox
    Friend WithEvents lbl_error As System.Windows.Forms.Label
    Friend WithEvents txt_search As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txt_grid As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmd_remove As System.Windows.Forms.Button
    Friend WithEvents cmd_insert As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Cmd_Print As System.Windows.Forms.Button
    Friend WithEvents Cmd_exit As System.Windows.Forms.Button
    Friend WithEvents Cmd_delete As System.Windows.Forms.Button
    Friend WithEvents Cmd_update As System.Windows.Forms.Button
    Friend WithEvents Cmd_Add As System.Windows.Forms.Button
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Cmd_item_wise As System.Windows.Forms.Button
    Friend WithEvents cmd_close As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmd_datewise As System.Windows.Forms.Button
    Friend WithEvents cmd_customer As System.Windows.Forms.Button
End Class
