<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_Sales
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
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Frm_list = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txt_search = New System.Windows.Forms.TextBox
        Me.lst_item_code = New System.Windows.Forms.ListBox
        Me.lbl_error = New System.Windows.Forms.Label
        Me.txt_grid = New System.Windows.Forms.TextBox
        Me.Txt_Grid2 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.lbl_serial = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.cmb_Voucher = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.txt_voucher_no = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.dtp_Date = New System.Windows.Forms.DateTimePicker
        Me.Label7 = New System.Windows.Forms.Label
        Me.dtp_expiration_date = New System.Windows.Forms.DateTimePicker
        Me.Label33 = New System.Windows.Forms.Label
        Me.cmb_store = New System.Windows.Forms.ComboBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.txt_barread = New System.Windows.Forms.TextBox
        Me.CMD_READ = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.cmb_customer = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txt_customer_name = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.txt_Address = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.cmb_Sale_Type = New System.Windows.Forms.ComboBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.Cmb_Currency = New System.Windows.Forms.ComboBox
        Me.BARLABEL = New System.Windows.Forms.Label
        Me.Grid1 = New AxMSFlexGridLib.AxMSFlexGrid
        Me.cmd_insert = New System.Windows.Forms.Button
        Me.cmd_remove = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.lbl_qty = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.lbl_amount = New System.Windows.Forms.Label
        Me.Grid2 = New AxMSFlexGridLib.AxMSFlexGrid
        Me.Button12 = New System.Windows.Forms.Button
        Me.Button11 = New System.Windows.Forms.Button
        Me.Label8 = New System.Windows.Forms.Label
        Me.txt_narration = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txt_shipping = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.lbl_total = New System.Windows.Forms.Label
        Me.Cmd_Add = New System.Windows.Forms.Button
        Me.Cmd_Save = New System.Windows.Forms.Button
        Me.Cmd_Cancel = New System.Windows.Forms.Button
        Me.Cmd_update = New System.Windows.Forms.Button
        Me.Cmd_delete = New System.Windows.Forms.Button
        Me.Cmd_Print = New System.Windows.Forms.Button
        Me.Cmd_exit = New System.Windows.Forms.Button
        Me.cmd_back = New System.Windows.Forms.Button
        Me.Grid3 = New AxMSFlexGridLib.AxMSFlexGrid
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.Rpt_voucher = New System.Windows.Forms.TextBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.dtp1 = New System.Windows.Forms.DateTimePicker
        Me.Label20 = New System.Windows.Forms.Label
        Me.DTP2 = New System.Windows.Forms.DateTimePicker
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.txt_amt_from = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.txt_amt_to = New System.Windows.Forms.TextBox
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox9 = New System.Windows.Forms.GroupBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label30 = New System.Windows.Forms.Label
        Me.DateTimePicker4 = New System.Windows.Forms.DateTimePicker
        Me.Label31 = New System.Windows.Forms.Label
        Me.DateTimePicker3 = New System.Windows.Forms.DateTimePicker
        Me.Button10 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmd_orderno = New System.Windows.Forms.Button
        Me.cmd_datewise = New System.Windows.Forms.Button
        Me.Cmd_item_wise = New System.Windows.Forms.Button
        Me.cmd_customer = New System.Windows.Forms.Button
        Me.cmd_amount = New System.Windows.Forms.Button
        Me.cmd_close = New System.Windows.Forms.Button
        Me.GroupBox3.BackColor = System.Drawing.SystemColors.ControlLight
        Me.GroupBox3.Controls.Add(Me.cmd_back)
        Me.GroupBox3.Controls.Add(Me.Grid3)
        Me.GroupBox3.Controls.Add(Me.GroupBox5)
        Me.GroupBox3.Controls.Add(Me.GroupBox6)
        Me.GroupBox3.Controls.Add(Me.GroupBox7)
        Me.GroupBox3.Controls.Add(Me.GroupBox8)
        Me.GroupBox3.Controls.Add(Me.GroupBox9)
        Me.GroupBox3.Controls.Add(Me.GroupBox4)
        Me.GroupBox3.Location = New System.Drawing.Point(3, 46)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(916, 478)
        Me.GroupBox3.Visible = False
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(216, Byte), Integer), CType(CType(228, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.Frm_list)
        Me.GroupBox1.Controls.Add(Me.txt_grid)
        Me.GroupBox1.Controls.Add(Me.Txt_Grid2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.lbl_serial)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.cmb_Voucher)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txt_voucher_no)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.dtp_Date)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.dtp_expiration_date)
        Me.GroupBox1.Controls.Add(Me.Label33)
        Me.GroupBox1.Controls.Add(Me.cmb_store)
        Me.GroupBox1.Controls.Add(Me.Label34)
        Me.GroupBox1.Controls.Add(Me.txt_barread)
        Me.GroupBox1.Controls.Add(Me.CMD_READ)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.cmb_customer)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txt_customer_name)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txt_Address)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.cmb_Sale_Type)
        Me.GroupBox1.Controls.Add(Me.Label35)
        Me.GroupBox1.Controls.Add(Me.Cmb_Currency)
        Me.GroupBox1.Controls.Add(Me.BARLABEL)
        Me.GroupBox1.Controls.Add(Me.Grid1)
        Me.GroupBox1.Controls.Add(Me.cmd_insert)
        Me.GroupBox1.Controls.Add(Me.cmd_remove)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.lbl_qty)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.lbl_amount)
        Me.GroupBox1.Controls.Add(Me.Grid2)
        Me.GroupBox1.Controls.Add(Me.Button12)
        Me.GroupBox1.Controls.Add(Me.Button11)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txt_narration)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.txt_shipping)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.lbl_total)
        Me.GroupBox1.Location = New System.Drawing.Point(0, -6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(922, 533)
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.Cmd_Add)
        Me.GroupBox2.Controls.Add(Me.Cmd_Save)
        Me.GroupBox2.Controls.Add(Me.Cmd_Cancel)
        Me.GroupBox2.Controls.Add(Me.Cmd_update)
        Me.GroupBox2.Controls.Add(Me.Cmd_delete)
        Me.GroupBox2.Controls.Add(Me.Cmd_Print)
        Me.GroupBox2.Controls.Add(Me.Cmd_exit)
        Me.GroupBox2.Location = New System.Drawing.Point(0, 527)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(922, 60)
        Me.Frm_list.BackColor = System.Drawing.Color.Cyan
        Me.Frm_list.Controls.Add(Me.Label9)
        Me.Frm_list.Controls.Add(Me.txt_search)
        Me.Frm_list.Controls.Add(Me.lst_item_code)
        Me.Frm_list.Controls.Add(Me.lbl_error)
        Me.Frm_list.Location = New System.Drawing.Point(201, 110)
        Me.Frm_list.Name = "Frm_list"
        Me.Frm_list.Size = New System.Drawing.Size(437, 365)
        Me.Frm_list.Visible = False
        Me.Label9.Location = New System.Drawing.Point(3, 8)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(431, 22)
        Me.Label9.Text = "Select an Item"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.txt_search.Location = New System.Drawing.Point(3, 32)
        Me.txt_search.Name = "txt_search"
        Me.txt_search.Size = New System.Drawing.Size(431, 22)
        Me.txt_search.TabIndex = 0
        Me.lst_item_code.Location = New System.Drawing.Point(3, 56)
        Me.lst_item_code.Name = "lst_item_code"
        Me.lst_item_code.Size = New System.Drawing.Size(431, 280)
        Me.lst_item_code.TabIndex = 1
        Me.lbl_error.ForeColor = System.Drawing.Color.Red
        Me.lbl_error.Location = New System.Drawing.Point(3, 340)
        Me.lbl_error.Name = "lbl_error"
        Me.lbl_error.Size = New System.Drawing.Size(431, 20)
        Me.lbl_error.Text = "Ah!"
        Me.lbl_error.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_error.Visible = False
        Me.txt_grid.Location = New System.Drawing.Point(86, 240)
        Me.txt_grid.MaxLength = 9
        Me.txt_grid.Name = "txt_grid"
        Me.txt_grid.Size = New System.Drawing.Size(75, 21)
        Me.txt_grid.TabIndex = 0
        Me.txt_grid.Visible = False
        Me.Txt_Grid2.Location = New System.Drawing.Point(86, 430)
        Me.Txt_Grid2.MaxLength = 9
        Me.Txt_Grid2.Name = "Txt_Grid2"
        Me.Txt_Grid2.Size = New System.Drawing.Size(75, 21)
        Me.Txt_Grid2.TabIndex = 1
        Me.Txt_Grid2.Visible = False
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(157, Byte), Integer), CType(CType(185, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(0, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(922, 40)
        Me.Label1.Text = "Sale Order"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_serial.Location = New System.Drawing.Point(340, 55)
        Me.lbl_serial.Name = "lbl_serial"
        Me.lbl_serial.Size = New System.Drawing.Size(91, 21)
        Me.lbl_serial.Visible = False
        Me.Label10.Location = New System.Drawing.Point(16, 58)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(110, 16)
        Me.Label10.Text = "Voucher Type :"
        Me.cmb_Voucher.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Voucher.Location = New System.Drawing.Point(130, 55)
        Me.cmb_Voucher.Name = "cmb_Voucher"
        Me.cmb_Voucher.Size = New System.Drawing.Size(200, 21)
        Me.cmb_Voucher.TabIndex = 2
        Me.Label2.Location = New System.Drawing.Point(16, 82)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 16)
        Me.Label2.Text = "Voucher No. :"
        Me.txt_voucher_no.Location = New System.Drawing.Point(130, 79)
        Me.txt_voucher_no.MaxLength = 15
        Me.txt_voucher_no.Name = "txt_voucher_no"
        Me.txt_voucher_no.Size = New System.Drawing.Size(200, 21)
        Me.txt_voucher_no.TabIndex = 3
        Me.Label3.Location = New System.Drawing.Point(16, 106)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 16)
        Me.Label3.Text = "Date :"
        Me.dtp_Date.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp_Date.Location = New System.Drawing.Point(130, 103)
        Me.dtp_Date.Name = "dtp_Date"
        Me.dtp_Date.Size = New System.Drawing.Size(200, 21)
        Me.dtp_Date.TabIndex = 4
        Me.Label7.Location = New System.Drawing.Point(16, 130)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(110, 16)
        Me.Label7.Text = "Expiration Date :"
        Me.dtp_expiration_date.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp_expiration_date.Location = New System.Drawing.Point(130, 127)
        Me.dtp_expiration_date.Name = "dtp_expiration_date"
        Me.dtp_expiration_date.Size = New System.Drawing.Size(200, 21)
        Me.dtp_expiration_date.TabIndex = 5
        Me.Label33.Location = New System.Drawing.Point(16, 154)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(110, 16)
        Me.Label33.Text = "Store :"
        Me.cmb_store.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_store.Location = New System.Drawing.Point(130, 151)
        Me.cmb_store.Name = "cmb_store"
        Me.cmb_store.Size = New System.Drawing.Size(200, 21)
        Me.cmb_store.TabIndex = 6
        Me.Label34.Location = New System.Drawing.Point(16, 178)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(110, 16)
        Me.Label34.Text = "Decode Barcode :"
        Me.txt_barread.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.txt_barread.Location = New System.Drawing.Point(130, 175)
        Me.txt_barread.MaxLength = 15
        Me.txt_barread.Name = "txt_barread"
        Me.txt_barread.Size = New System.Drawing.Size(200, 21)
        Me.txt_barread.TabIndex = 7
        Me.CMD_READ.Location = New System.Drawing.Point(335, 173)
        Me.CMD_READ.Name = "CMD_READ"
        Me.CMD_READ.Size = New System.Drawing.Size(65, 25)
        Me.CMD_READ.TabIndex = 8
        Me.CMD_READ.Text = "&Read"
        Me.Label4.Location = New System.Drawing.Point(466, 58)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 16)
        Me.Label4.Text = "Account No. :"
        Me.cmb_customer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_customer.Location = New System.Drawing.Point(590, 55)
        Me.cmb_customer.Name = "cmb_customer"
        Me.cmb_customer.Size = New System.Drawing.Size(200, 21)
        Me.cmb_customer.TabIndex = 9
        Me.Label5.Location = New System.Drawing.Point(466, 82)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 16)
        Me.Label5.Text = "Customer Name :"
        Me.txt_customer_name.Location = New System.Drawing.Point(590, 79)
        Me.txt_customer_name.Name = "txt_customer_name"
        Me.txt_customer_name.Size = New System.Drawing.Size(310, 21)
        Me.txt_customer_name.TabIndex = 10
        Me.Label6.Location = New System.Drawing.Point(466, 106)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(110, 16)
        Me.Label6.Text = "Address :"
        Me.txt_Address.Location = New System.Drawing.Point(590, 103)
        Me.txt_Address.Name = "txt_Address"
        Me.txt_Address.Size = New System.Drawing.Size(310, 21)
        Me.txt_Address.TabIndex = 11
        Me.Label32.Location = New System.Drawing.Point(466, 130)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(110, 16)
        Me.Label32.Text = "Sale Type :"
        Me.cmb_Sale_Type.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Sale_Type.Location = New System.Drawing.Point(590, 127)
        Me.cmb_Sale_Type.Name = "cmb_Sale_Type"
        Me.cmb_Sale_Type.Size = New System.Drawing.Size(200, 21)
        Me.cmb_Sale_Type.TabIndex = 12
        Me.Label35.Location = New System.Drawing.Point(466, 154)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(110, 16)
        Me.Label35.Text = "Currency :"
        Me.Cmb_Currency.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_Currency.Location = New System.Drawing.Point(590, 151)
        Me.Cmb_Currency.Name = "Cmb_Currency"
        Me.Cmb_Currency.Size = New System.Drawing.Size(200, 21)
        Me.Cmb_Currency.TabIndex = 13
        Me.BARLABEL.Location = New System.Drawing.Point(590, 175)
        Me.BARLABEL.Name = "BARLABEL"
        Me.BARLABEL.Size = New System.Drawing.Size(310, 24)
        Me.BARLABEL.Visible = False
        Me.Grid1.Location = New System.Drawing.Point(16, 204)
        Me.Grid1.Name = "Grid1"
        Me.Grid1.Size = New System.Drawing.Size(884, 158)
        Me.Grid1.TabIndex = 14
        Me.cmd_insert.Location = New System.Drawing.Point(16, 366)
        Me.cmd_insert.Name = "cmd_insert"
        Me.cmd_insert.Size = New System.Drawing.Size(94, 26)
        Me.cmd_insert.TabIndex = 15
        Me.cmd_insert.Text = "&Insert Row"
        Me.cmd_remove.Location = New System.Drawing.Point(110, 366)
        Me.cmd_remove.Name = "cmd_remove"
        Me.cmd_remove.Size = New System.Drawing.Size(96, 26)
        Me.cmd_remove.TabIndex = 16
        Me.cmd_remove.Text = "&Remove Row"
        Me.Label15.Location = New System.Drawing.Point(466, 370)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(80, 18)
        Me.Label15.Text = "Total Qty :"
        Me.lbl_qty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_qty.Location = New System.Drawing.Point(548, 368)
        Me.lbl_qty.Name = "lbl_qty"
        Me.lbl_qty.Size = New System.Drawing.Size(100, 22)
        Me.Label14.Location = New System.Drawing.Point(660, 370)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(70, 18)
        Me.Label14.Text = "Amount :"
        Me.lbl_amount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_amount.Location = New System.Drawing.Point(730, 368)
        Me.lbl_amount.Name = "lbl_amount"
        Me.lbl_amount.Size = New System.Drawing.Size(170, 22)
        Me.Grid2.Location = New System.Drawing.Point(16, 398)
        Me.Grid2.Name = "Grid2"
        Me.Grid2.Size = New System.Drawing.Size(430, 98)
        Me.Grid2.TabIndex = 17
        Me.Button12.Location = New System.Drawing.Point(16, 498)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(94, 25)
        Me.Button12.TabIndex = 18
        Me.Button12.Text = "Add Ro&w"
        Me.Button11.Location = New System.Drawing.Point(110, 498)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(96, 25)
        Me.Button11.TabIndex = 19
        Me.Button11.Text = "Remo&ve Row"
        Me.Label8.Location = New System.Drawing.Point(466, 400)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(90, 18)
        Me.Label8.Text = "Narration :"
        Me.txt_narration.Location = New System.Drawing.Point(560, 398)
        Me.txt_narration.MaxLength = 255
        Me.txt_narration.Multiline = True
        Me.txt_narration.Name = "txt_narration"
        Me.txt_narration.Size = New System.Drawing.Size(340, 60)
        Me.txt_narration.TabIndex = 20
        Me.Label12.Location = New System.Drawing.Point(466, 467)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(90, 18)
        Me.Label12.Text = "Shipping :"
        Me.Label12.Visible = False
        Me.txt_shipping.Location = New System.Drawing.Point(560, 465)
        Me.txt_shipping.Name = "txt_shipping"
        Me.txt_shipping.Size = New System.Drawing.Size(100, 21)
        Me.txt_shipping.TabIndex = 21
        Me.txt_shipping.Visible = False
        Me.Label13.Location = New System.Drawing.Point(636, 494)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(94, 18)
        Me.Label13.Text = "Grand Total :"
        Me.lbl_total.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_total.Location = New System.Drawing.Point(730, 492)
        Me.lbl_total.Name = "lbl_total"
        Me.lbl_total.Size = New System.Drawing.Size(170, 22)
        Me.Cmd_Add.Location = New System.Drawing.Point(29, 17)
        Me.Cmd_Add.Name = "Cmd_Add"
        Me.Cmd_Add.Size = New System.Drawing.Size(103, 32)
        Me.Cmd_Add.TabIndex = 0
        Me.Cmd_Add.Text = "&Add"
        Me.Cmd_Save.Location = New System.Drawing.Point(155, 17)
        Me.Cmd_Save.Name = "Cmd_Save"
        Me.Cmd_Save.Size = New System.Drawing.Size(103, 32)
        Me.Cmd_Save.TabIndex = 1
        Me.Cmd_Save.Text = "&Save"
        Me.Cmd_Cancel.Location = New System.Drawing.Point(281, 17)
        Me.Cmd_Cancel.Name = "Cmd_Cancel"
        Me.Cmd_Cancel.Size = New System.Drawing.Size(103, 32)
        Me.Cmd_Cancel.TabIndex = 2
        Me.Cmd_Cancel.Text = "&Cancel"
        Me.Cmd_update.Location = New System.Drawing.Point(407, 17)
        Me.Cmd_update.Name = "Cmd_update"
        Me.Cmd_update.Size = New System.Drawing.Size(103, 32)
        Me.Cmd_update.TabIndex = 3
        Me.Cmd_update.Text = "&Edit"
        Me.Cmd_delete.Location = New System.Drawing.Point(533, 17)
        Me.Cmd_delete.Name = "Cmd_delete"
        Me.Cmd_delete.Size = New System.Drawing.Size(103, 32)
        Me.Cmd_delete.TabIndex = 4
        Me.Cmd_delete.Text = "&Delete"
        Me.Cmd_Print.Location = New System.Drawing.Point(659, 17)
        Me.Cmd_Print.Name = "Cmd_Print"
        Me.Cmd_Print.Size = New System.Drawing.Size(103, 32)
        Me.Cmd_Print.TabIndex = 5
        Me.Cmd_Print.Text = "&Print"
        Me.Cmd_exit.Location = New System.Drawing.Point(785, 17)
        Me.Cmd_exit.Name = "Cmd_exit"
        Me.Cmd_exit.Size = New System.Drawing.Size(103, 32)
        Me.Cmd_exit.TabIndex = 6
        Me.Cmd_exit.Text = "E&xit"
        Me.cmd_back.Location = New System.Drawing.Point(810, 436)
        Me.cmd_back.Name = "cmd_back"
        Me.cmd_back.Size = New System.Drawing.Size(95, 29)
        Me.cmd_back.TabIndex = 0
        Me.cmd_back.Text = "&Back"
        Me.cmd_back.Visible = False
        Me.Grid3.Location = New System.Drawing.Point(3, 46)
        Me.Grid3.Name = "Grid3"
        Me.Grid3.Size = New System.Drawing.Size(908, 384)
        Me.Grid3.TabIndex = 1
        Me.Grid3.Visible = False
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Controls.Add(Me.Rpt_voucher)
        Me.GroupBox5.Controls.Add(Me.Button2)
        Me.GroupBox5.Controls.Add(Me.Button3)
        Me.GroupBox5.Location = New System.Drawing.Point(209, 134)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(508, 261)
        Me.GroupBox5.Visible = False
        Me.Label16.Font = New System.Drawing.Font("Times New Roman", 18!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(5, 12)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(498, 36)
        Me.Label16.Text = "Voucher wise Records"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label17.Location = New System.Drawing.Point(140, 104)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(92, 18)
        Me.Label17.Text = "Voucher No. :"
        Me.Rpt_voucher.Location = New System.Drawing.Point(237, 101)
        Me.Rpt_voucher.Name = "Rpt_voucher"
        Me.Rpt_voucher.Size = New System.Drawing.Size(193, 22)
        Me.Rpt_voucher.TabIndex = 0
        Me.Button2.Location = New System.Drawing.Point(137, 187)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(94, 27)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "&Show"
        Me.Button3.Location = New System.Drawing.Point(237, 187)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(94, 27)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "&Close"
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.GroupBox6.Controls.Add(Me.dtp1)
        Me.GroupBox6.Controls.Add(Me.Label20)
        Me.GroupBox6.Controls.Add(Me.DTP2)
        Me.GroupBox6.Controls.Add(Me.Button5)
        Me.GroupBox6.Controls.Add(Me.Button4)
        Me.GroupBox6.Location = New System.Drawing.Point(209, 134)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(508, 261)
        Me.GroupBox6.Visible = False
        Me.Label19.Font = New System.Drawing.Font("Times New Roman", 18!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(5, 12)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(498, 36)
        Me.Label19.Text = "Date wise Records"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label18.Location = New System.Drawing.Point(140, 104)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(60, 18)
        Me.Label18.Text = "From :"
        Me.dtp1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtp1.Location = New System.Drawing.Point(233, 101)
        Me.dtp1.Name = "dtp1"
        Me.dtp1.Size = New System.Drawing.Size(128, 22)
        Me.dtp1.TabIndex = 0
        Me.Label20.Location = New System.Drawing.Point(140, 130)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(60, 18)
        Me.Label20.Text = "To :"
        Me.DTP2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DTP2.Location = New System.Drawing.Point(233, 127)
        Me.DTP2.Name = "DTP2"
        Me.DTP2.Size = New System.Drawing.Size(128, 22)
        Me.DTP2.TabIndex = 1
        Me.Button5.Location = New System.Drawing.Point(137, 199)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(94, 27)
        Me.Button5.TabIndex = 2
        Me.Button5.Text = "&Show"
        Me.Button4.Location = New System.Drawing.Point(237, 199)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(94, 27)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "&Close"
        Me.GroupBox7.Controls.Add(Me.Label23)
        Me.GroupBox7.Controls.Add(Me.Label22)
        Me.GroupBox7.Controls.Add(Me.txt_amt_from)
        Me.GroupBox7.Controls.Add(Me.Label21)
        Me.GroupBox7.Controls.Add(Me.txt_amt_to)
        Me.GroupBox7.Controls.Add(Me.Button7)
        Me.GroupBox7.Controls.Add(Me.Button6)
        Me.GroupBox7.Location = New System.Drawing.Point(209, 134)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(508, 261)
        Me.GroupBox7.Visible = False
        Me.Label23.Font = New System.Drawing.Font("Times New Roman", 18!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(5, 12)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(498, 36)
        Me.Label23.Text = "Amount wise Records"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label22.Location = New System.Drawing.Point(140, 104)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(60, 18)
        Me.Label22.Text = "From :"
        Me.txt_amt_from.Location = New System.Drawing.Point(224, 101)
        Me.txt_amt_from.Name = "txt_amt_from"
        Me.txt_amt_from.Size = New System.Drawing.Size(143, 22)
        Me.txt_amt_from.TabIndex = 0
        Me.Label21.Location = New System.Drawing.Point(140, 130)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(60, 18)
        Me.Label21.Text = "To :"
        Me.txt_amt_to.Location = New System.Drawing.Point(224, 127)
        Me.txt_amt_to.Name = "txt_amt_to"
        Me.txt_amt_to.Size = New System.Drawing.Size(143, 22)
        Me.txt_amt_to.TabIndex = 1
        Me.Button7.Location = New System.Drawing.Point(137, 199)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(94, 27)
        Me.Button7.TabIndex = 2
        Me.Button7.Text = "&Show"
        Me.Button6.Location = New System.Drawing.Point(237, 199)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(94, 27)
        Me.Button6.TabIndex = 3
        Me.Button6.Text = "&Close"
        Me.GroupBox8.Controls.Add(Me.Label24)
        Me.GroupBox8.Controls.Add(Me.Label25)
        Me.GroupBox8.Controls.Add(Me.TextBox2)
        Me.GroupBox8.Controls.Add(Me.DateTimePicker1)
        Me.GroupBox8.Controls.Add(Me.DateTimePicker2)
        Me.GroupBox8.Controls.Add(Me.Button8)
        Me.GroupBox8.Controls.Add(Me.Button1)
        Me.GroupBox8.Location = New System.Drawing.Point(209, 134)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(508, 261)
        Me.GroupBox8.Visible = False
        Me.Label24.Font = New System.Drawing.Font("Times New Roman", 18!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(5, 12)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(498, 36)
        Me.Label24.Text = "Account wise Records"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label25.Location = New System.Drawing.Point(120, 104)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(100, 18)
        Me.Label25.Text = "Account No. :"
        Me.TextBox2.Location = New System.Drawing.Point(224, 101)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(193, 22)
        Me.TextBox2.TabIndex = 0
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker1.Location = New System.Drawing.Point(224, 127)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(128, 22)
        Me.DateTimePicker1.TabIndex = 1
        Me.DateTimePicker1.Visible = False
        Me.DateTimePicker2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker2.Location = New System.Drawing.Point(224, 153)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(128, 22)
        Me.DateTimePicker2.TabIndex = 2
        Me.DateTimePicker2.Visible = False
        Me.Button8.Location = New System.Drawing.Point(137, 199)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(94, 27)
        Me.Button8.TabIndex = 3
        Me.Button8.Text = "&Show"
        Me.Button1.Location = New System.Drawing.Point(237, 199)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(94, 27)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "&Close"
        Me.GroupBox9.Controls.Add(Me.Label28)
        Me.GroupBox9.Controls.Add(Me.Label29)
        Me.GroupBox9.Controls.Add(Me.TextBox1)
        Me.GroupBox9.Controls.Add(Me.Label30)
        Me.GroupBox9.Controls.Add(Me.DateTimePicker4)
        Me.GroupBox9.Controls.Add(Me.Label31)
        Me.GroupBox9.Controls.Add(Me.DateTimePicker3)
        Me.GroupBox9.Controls.Add(Me.Button10)
        Me.GroupBox9.Controls.Add(Me.Button9)
        Me.GroupBox9.Location = New System.Drawing.Point(209, 134)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(508, 261)
        Me.GroupBox9.Visible = False
        Me.Label28.Font = New System.Drawing.Font("Times New Roman", 18!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.Location = New System.Drawing.Point(5, 12)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(498, 36)
        Me.Label28.Text = "Item wise Records"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label29.Location = New System.Drawing.Point(120, 80)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(100, 18)
        Me.Label29.Text = "Item Code :"
        Me.TextBox1.Location = New System.Drawing.Point(224, 77)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(193, 22)
        Me.TextBox1.TabIndex = 0
        Me.Label30.Location = New System.Drawing.Point(120, 106)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(100, 18)
        Me.Label30.Text = "From :"
        Me.DateTimePicker4.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker4.Location = New System.Drawing.Point(224, 103)
        Me.DateTimePicker4.Name = "DateTimePicker4"
        Me.DateTimePicker4.Size = New System.Drawing.Size(128, 22)
        Me.DateTimePicker4.TabIndex = 1
        Me.Label31.Location = New System.Drawing.Point(120, 132)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(100, 18)
        Me.Label31.Text = "To :"
        Me.DateTimePicker3.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker3.Location = New System.Drawing.Point(224, 129)
        Me.DateTimePicker3.Name = "DateTimePicker3"
        Me.DateTimePicker3.Size = New System.Drawing.Size(128, 22)
        Me.DateTimePicker3.TabIndex = 2
        Me.Button10.Location = New System.Drawing.Point(137, 199)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(94, 27)
        Me.Button10.TabIndex = 3
        Me.Button10.Text = "&Show"
        Me.Button9.Location = New System.Drawing.Point(237, 199)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(94, 27)
        Me.Button9.TabIndex = 4
        Me.Button9.Text = "&Close"
        Me.GroupBox4.BackColor = System.Drawing.Color.Silver
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.cmd_orderno)
        Me.GroupBox4.Controls.Add(Me.cmd_datewise)
        Me.GroupBox4.Controls.Add(Me.Cmd_item_wise)
        Me.GroupBox4.Controls.Add(Me.cmd_customer)
        Me.GroupBox4.Controls.Add(Me.cmd_amount)
        Me.GroupBox4.Controls.Add(Me.cmd_close)
        Me.GroupBox4.Location = New System.Drawing.Point(306, 100)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(303, 290)
        Me.Label11.Font = New System.Drawing.Font("Times New Roman", 18!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(3, 12)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(296, 33)
        Me.Label11.Text = "Filter Records"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmd_orderno.Location = New System.Drawing.Point(82, 50)
        Me.cmd_orderno.Name = "cmd_orderno"
        Me.cmd_orderno.Size = New System.Drawing.Size(137, 31)
        Me.cmd_orderno.TabIndex = 0
        Me.cmd_orderno.Text = "&Voucher No. wise"
        Me.cmd_datewise.Location = New System.Drawing.Point(82, 82)
        Me.cmd_datewise.Name = "cmd_datewise"
        Me.cmd_datewise.Size = New System.Drawing.Size(137, 31)
        Me.cmd_datewise.TabIndex = 1
        Me.cmd_datewise.Text = "&Date wise"
        Me.Cmd_item_wise.Location = New System.Drawing.Point(82, 114)
        Me.Cmd_item_wise.Name = "Cmd_item_wise"
        Me.Cmd_item_wise.Size = New System.Drawing.Size(137, 31)
        Me.Cmd_item_wise.TabIndex = 2
        Me.Cmd_item_wise.Text = "&Item wise"
        Me.cmd_customer.Location = New System.Drawing.Point(82, 146)
        Me.cmd_customer.Name = "cmd_customer"
        Me.cmd_customer.Size = New System.Drawing.Size(137, 31)
        Me.cmd_customer.TabIndex = 3
        Me.cmd_customer.Text = "A&ccount wise"
        Me.cmd_amount.Location = New System.Drawing.Point(82, 178)
        Me.cmd_amount.Name = "cmd_amount"
        Me.cmd_amount.Size = New System.Drawing.Size(137, 31)
        Me.cmd_amount.TabIndex = 4
        Me.cmd_amount.Text = "&Amount wise"
        Me.cmd_close.Location = New System.Drawing.Point(82, 230)
        Me.cmd_close.Name = "cmd_close"
        Me.cmd_close.Size = New System.Drawing.Size(137, 31)
        Me.cmd_close.TabIndex = 5
        Me.cmd_close.Text = "C&lose"
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(922, 587)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_Sales"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sale Order"

    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Cmd_exit As System.Windows.Forms.Button
    Friend WithEvents Cmd_delete As System.Windows.Forms.Button
    Friend WithEvents Cmd_update As System.Windows.Forms.Button
    Friend WithEvents Cmd_Cancel As System.Windows.Forms.Button
    Friend WithEvents Cmd_Save As System.Windows.Forms.Button
    Friend WithEvents Cmd_Add As System.Windows.Forms.Button
    Friend WithEvents Cmd_Print As System.Windows.Forms.Button
    Friend WithEvents Grid2 As AxMSFlexGridLib.AxMSFlexGrid
    Friend WithEvents Grid1 As AxMSFlexGridLib.AxMSFlexGrid
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmd_remove As System.Windows.Forms.Button
    Friend WithEvents cmd_insert As System.Windows.Forms.Button
    Friend WithEvents dtp_Date As System.Windows.Forms.DateTimePicker
    Friend WithEvents txt_voucher_no As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmb_customer As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txt_customer_name As System.Windows.Forms.TextBox
    Friend WithEvents txt_Address As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents dtp_expiration_date As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txt_narration As System.Windows.Forms.TextBox
    Friend WithEvents Frm_list As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lst_item_code As System.Windows.Forms.ListBox
    Friend WithEvents txt_search As System.Windows.Forms.TextBox
    Friend WithEvents lbl_error As System.Windows.Forms.Label
    Friend WithEvents txt_grid As System.Windows.Forms.TextBox
    Friend WithEvents lbl_amount As System.Windows.Forms.Label
    Friend WithEvents lbl_total As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lbl_qty As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txt_shipping As System.Windows.Forms.TextBox
    Friend WithEvents Txt_Grid2 As System.Windows.Forms.TextBox
    Friend WithEvents lbl_serial As System.Windows.Forms.Label
    Friend WithEvents cmb_Voucher As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As Label
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmd_datewise As System.Windows.Forms.Button
    Friend WithEvents Cmd_item_wise As System.Windows.Forms.Button
    Friend WithEvents cmd_customer As System.Windows.Forms.Button
    Friend WithEvents cmd_close As System.Windows.Forms.Button
End Class
