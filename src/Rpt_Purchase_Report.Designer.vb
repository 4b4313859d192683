<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Rpt_Purchase_Report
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
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Rpt_Purchase_Report))
    Me.GroupBox1 = New System.Windows.Forms.GroupBox
    Me.CheckBox1 = New System.Windows.Forms.CheckBox
    Me.ListBox1 = New System.Windows.Forms.CheckedListBox
    Me.Date_To = New System.Windows.Forms.DateTimePicker
    Me.Date_From = New System.Windows.Forms.DateTimePicker
    Me.Label5 = New System.Windows.Forms.Label
    Me.Label4 = New System.Windows.Forms.Label
    Me.Label3 = New System.Windows.Forms.Label
    Me.Label1 = New System.Windows.Forms.Label
    Me.GroupBox2 = New System.Windows.Forms.GroupBox
    Me.Cmd_exit = New System.Windows.Forms.Button
    Me.Button1 = New System.Windows.Forms.Button
    Me.CheckBox2 = New System.Windows.Forms.CheckBox
    Me.ListBox2 = New System.Windows.Forms.CheckedListBox
    Me.Label2 = New System.Windows.Forms.Label
    Me.GroupBox3 = New System.Windows.Forms.GroupBox
    Me.Label10 = New System.Windows.Forms.Label
    Me.Label11 = New System.Windows.Forms.Label
    Me.Label8 = New System.Windows.Forms.Label
    Me.Label9 = New System.Windows.Forms.Label
    Me.Button2 = New System.Windows.Forms.Button
    Me.lbl_customer = New System.Windows.Forms.Label
    Me.Label7 = New System.Windows.Forms.Label
    Me.exxi = New System.Windows.Forms.Button
    Me.cmd_export = New System.Windows.Forms.Button
    Me.cmd_print = New System.Windows.Forms.Button
    Me.Cmd_Back = New System.Windows.Forms.Button
    Me.Label6 = New System.Windows.Forms.Label
    Me.Grid1 = New AxMSFlexGridLib.AxMSFlexGrid
    Me.GroupBox1.SuspendLayout()
    Me.GroupBox2.SuspendLayout()
    Me.GroupBox3.SuspendLayout()
    CType(Me.Grid1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'GroupBox1
    '
    Me.GroupBox1.BackColor = System.Drawing.SystemColors.ActiveBorder
    Me.GroupBox1.Controls.Add(Me.CheckBox1)
    Me.GroupBox1.Controls.Add(Me.ListBox1)
    Me.GroupBox1.Controls.Add(Me.Date_To)
    Me.GroupBox1.Controls.Add(Me.Date_From)
    Me.GroupBox1.Controls.Add(Me.Label5)
    Me.GroupBox1.Controls.Add(Me.Label4)
    Me.GroupBox1.Controls.Add(Me.Label3)
    Me.GroupBox1.Controls.Add(Me.Label1)
    Me.GroupBox1.Controls.Add(Me.GroupBox2)
    Me.GroupBox1.Controls.Add(Me.CheckBox2)
    Me.GroupBox1.Controls.Add(Me.ListBox2)
    Me.GroupBox1.Controls.Add(Me.Label2)
    Me.GroupBox1.Location = New System.Drawing.Point(3, 1)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(471, 506)
    Me.GroupBox1.TabIndex = 0
    Me.GroupBox1.TabStop = False
    '
    'CheckBox1
    '
    Me.CheckBox1.AutoSize = True
    Me.CheckBox1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CheckBox1.Location = New System.Drawing.Point(24, 396)
    Me.CheckBox1.Name = "CheckBox1"
    Me.CheckBox1.Size = New System.Drawing.Size(141, 18)
    Me.CheckBox1.TabIndex = 3
    Me.CheckBox1.Text = "Select/Unselect All"
    Me.CheckBox1.UseVisualStyleBackColor = True
    '
    'ListBox1
    '
    Me.ListBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.ListBox1.CheckOnClick = True
    Me.ListBox1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ListBox1.FormattingEnabled = True
    Me.ListBox1.Location = New System.Drawing.Point(21, 139)
    Me.ListBox1.Name = "ListBox1"
    Me.ListBox1.Size = New System.Drawing.Size(422, 254)
    Me.ListBox1.TabIndex = 2
    '
    'Date_To
    '
    Me.Date_To.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Date_To.CustomFormat = ""
    Me.Date_To.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Date_To.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.Date_To.Location = New System.Drawing.Point(278, 96)
    Me.Date_To.Name = "Date_To"
    Me.Date_To.Size = New System.Drawing.Size(120, 22)
    Me.Date_To.TabIndex = 1
    '
    'Date_From
    '
    Me.Date_From.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Date_From.CustomFormat = ""
    Me.Date_From.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Date_From.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
    Me.Date_From.Location = New System.Drawing.Point(116, 96)
    Me.Date_From.Name = "Date_From"
    Me.Date_From.Size = New System.Drawing.Size(120, 22)
    Me.Date_From.TabIndex = 0
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label5.Location = New System.Drawing.Point(242, 99)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(30, 16)
    Me.Label5.TabIndex = 6
    Me.Label5.Text = "To "
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label4.Location = New System.Drawing.Point(25, 99)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(87, 16)
    Me.Label4.TabIndex = 5
    Me.Label4.Text = "Date From :"
    '
    'Label3
    '
    Me.Label3.BackColor = System.Drawing.SystemColors.ActiveBorder
    Me.Label3.Font = New System.Drawing.Font("Times New Roman", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label3.Location = New System.Drawing.Point(4, 3)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(467, 38)
    Me.Label3.TabIndex = 2
    Me.Label3.Text = "Purchase Report"
    Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    '
    'Label1
    '
    Me.Label1.BackColor = System.Drawing.Color.SlateGray
    Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label1.ForeColor = System.Drawing.Color.Yellow
    Me.Label1.Location = New System.Drawing.Point(21, 118)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(423, 21)
    Me.Label1.TabIndex = 0
    Me.Label1.Text = "Select Vendor Account No."
    Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    '
    'GroupBox2
    '
    Me.GroupBox2.Controls.Add(Me.Cmd_exit)
    Me.GroupBox2.Controls.Add(Me.Button1)
    Me.GroupBox2.Location = New System.Drawing.Point(6, 450)
    Me.GroupBox2.Name = "GroupBox2"
    Me.GroupBox2.Size = New System.Drawing.Size(465, 53)
    Me.GroupBox2.TabIndex = 9
    Me.GroupBox2.TabStop = False
    '
    'Cmd_exit
    '
    Me.Cmd_exit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Cmd_exit.Location = New System.Drawing.Point(236, 10)
    Me.Cmd_exit.Name = "Cmd_exit"
    Me.Cmd_exit.Size = New System.Drawing.Size(85, 27)
    Me.Cmd_exit.TabIndex = 8
    Me.Cmd_exit.Text = "&Exit"
    Me.Cmd_exit.UseVisualStyleBackColor = True
    '
    'Button1
    '
    Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Button1.Location = New System.Drawing.Point(145, 10)
    Me.Button1.Name = "Button1"
    Me.Button1.Size = New System.Drawing.Size(85, 27)
    Me.Button1.TabIndex = 7
    Me.Button1.Text = "&Show"
    Me.Button1.UseVisualStyleBackColor = True
    '
    'CheckBox2
    '
    Me.CheckBox2.AutoSize = True
    Me.CheckBox2.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.CheckBox2.Location = New System.Drawing.Point(321, 397)
    Me.CheckBox2.Name = "CheckBox2"
    Me.CheckBox2.Size = New System.Drawing.Size(141, 18)
    Me.CheckBox2.TabIndex = 5
    Me.CheckBox2.Text = "Select/Unselect All"
    Me.CheckBox2.UseVisualStyleBackColor = True
    Me.CheckBox2.Visible = False
    '
    'ListBox2
    '
    Me.ListBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.ListBox2.CheckOnClick = True
    Me.ListBox2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.ListBox2.FormattingEnabled = True
    Me.ListBox2.Location = New System.Drawing.Point(318, 139)
    Me.ListBox2.Name = "ListBox2"
    Me.ListBox2.Size = New System.Drawing.Size(320, 254)
    Me.ListBox2.TabIndex = 4
    Me.ListBox2.Visible = False
    '
    'Label2
    '
    Me.Label2.BackColor = System.Drawing.Color.SlateGray
    Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label2.ForeColor = System.Drawing.Color.Yellow
    Me.Label2.Location = New System.Drawing.Point(318, 118)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(321, 21)
    Me.Label2.TabIndex = 11
    Me.Label2.Text = "Select Item"
    Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
    Me.Label2.Visible = False
    '
    'GroupBox3
    '
    Me.GroupBox3.Controls.Add(Me.Label10)
    Me.GroupBox3.Controls.Add(Me.Label11)
    Me.GroupBox3.Controls.Add(Me.Label8)
    Me.GroupBox3.Controls.Add(Me.Label9)
    Me.GroupBox3.Controls.Add(Me.Button2)
    Me.GroupBox3.Controls.Add(Me.lbl_customer)
    Me.GroupBox3.Controls.Add(Me.Label7)
    Me.GroupBox3.Controls.Add(Me.exxi)
    Me.GroupBox3.Controls.Add(Me.cmd_export)
    Me.GroupBox3.Controls.Add(Me.cmd_print)
    Me.GroupBox3.Controls.Add(Me.Cmd_Back)
    Me.GroupBox3.Controls.Add(Me.Label6)
    Me.GroupBox3.Controls.Add(Me.Grid1)
    Me.GroupBox3.Location = New System.Drawing.Point(471, 3)
    Me.GroupBox3.Name = "GroupBox3"
    Me.GroupBox3.Size = New System.Drawing.Size(966, 606)
    Me.GroupBox3.TabIndex = 4
    Me.GroupBox3.TabStop = False
    Me.GroupBox3.Visible = False
    '
    'Label10
    '
    Me.Label10.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label10.ForeColor = System.Drawing.Color.Blue
    Me.Label10.Location = New System.Drawing.Point(222, 73)
    Me.Label10.Name = "Label10"
    Me.Label10.Size = New System.Drawing.Size(109, 16)
    Me.Label10.TabIndex = 15
    '
    'Label11
    '
    Me.Label11.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label11.ForeColor = System.Drawing.Color.Blue
    Me.Label11.Location = New System.Drawing.Point(98, 73)
    Me.Label11.Name = "Label11"
    Me.Label11.Size = New System.Drawing.Size(93, 16)
    Me.Label11.TabIndex = 14
    '
    'Label8
    '
    Me.Label8.AutoSize = True
    Me.Label8.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label8.Location = New System.Drawing.Point(193, 73)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(30, 16)
    Me.Label8.TabIndex = 13
    Me.Label8.Text = "To "
    '
    'Label9
    '
    Me.Label9.AutoSize = True
    Me.Label9.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label9.Location = New System.Drawing.Point(14, 73)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(87, 16)
    Me.Label9.TabIndex = 12
    Me.Label9.Text = "Date From :"
    '
    'Button2
    '
    Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Button2.Location = New System.Drawing.Point(7, 526)
    Me.Button2.Name = "Button2"
    Me.Button2.Size = New System.Drawing.Size(146, 28)
    Me.Button2.TabIndex = 11
    Me.Button2.Text = "Default Columns Width"
    Me.Button2.UseVisualStyleBackColor = True
    '
    'lbl_customer
    '
    Me.lbl_customer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lbl_customer.Location = New System.Drawing.Point(112, 53)
    Me.lbl_customer.Name = "lbl_customer"
    Me.lbl_customer.Size = New System.Drawing.Size(576, 15)
    Me.lbl_customer.TabIndex = 10
    '
    'Label7
    '
    Me.Label7.BackColor = System.Drawing.SystemColors.Control
    Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label7.Location = New System.Drawing.Point(10, 52)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(100, 17)
    Me.Label7.TabIndex = 8
    Me.Label7.Text = "Customer :"
    Me.Label7.Visible = False
    '
    'exxi
    '
    Me.exxi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.exxi.Location = New System.Drawing.Point(862, 525)
    Me.exxi.Name = "exxi"
    Me.exxi.Size = New System.Drawing.Size(96, 28)
    Me.exxi.TabIndex = 7
    Me.exxi.Text = "&Exit"
    Me.exxi.UseVisualStyleBackColor = True
    '
    'cmd_export
    '
    Me.cmd_export.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmd_export.Location = New System.Drawing.Point(154, 526)
    Me.cmd_export.Name = "cmd_export"
    Me.cmd_export.Size = New System.Drawing.Size(124, 28)
    Me.cmd_export.TabIndex = 6
    Me.cmd_export.Text = "Set Columns Width"
    Me.cmd_export.UseVisualStyleBackColor = True
    '
    'cmd_print
    '
    Me.cmd_print.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.cmd_print.Location = New System.Drawing.Point(765, 525)
    Me.cmd_print.Name = "cmd_print"
    Me.cmd_print.Size = New System.Drawing.Size(96, 28)
    Me.cmd_print.TabIndex = 5
    Me.cmd_print.Text = "&Print"
    Me.cmd_print.UseVisualStyleBackColor = True
    '
    'Cmd_Back
    '
    Me.Cmd_Back.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Cmd_Back.Location = New System.Drawing.Point(668, 525)
    Me.Cmd_Back.Name = "Cmd_Back"
    Me.Cmd_Back.Size = New System.Drawing.Size(96, 28)
    Me.Cmd_Back.TabIndex = 4
    Me.Cmd_Back.Text = "&Back"
    Me.Cmd_Back.UseVisualStyleBackColor = True
    '
    'Label6
    '
    Me.Label6.Font = New System.Drawing.Font("Times New Roman", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Label6.Location = New System.Drawing.Point(3, 6)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(941, 35)
    Me.Label6.TabIndex = 3
    Me.Label6.Text = "Purchase Report"
    Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
    '
    'Grid1
    '
    Me.Grid1.Location = New System.Drawing.Point(10, 92)
    Me.Grid1.Name = "Grid1"
    Me.Grid1.OcxState = CType(resources.GetObject("Grid1.OcxState"), System.Windows.Forms.AxHost.State)
    Me.Grid1.Size = New System.Drawing.Size(947, 434)
    Me.Grid1.TabIndex = 0
    '
    'Rpt_Purchase_Report
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(1000, 638)
    Me.Controls.Add(Me.GroupBox3)
    Me.Controls.Add(Me.GroupBox1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "Rpt_Purchase_Report"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "Purchase Report"
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    Me.GroupBox2.ResumeLayout(False)
    Me.GroupBox3.ResumeLayout(False)
    Me.GroupBox3.PerformLayout()
    CType(Me.Grid1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents Date_From As System.Windows.Forms.DateTimePicker
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents Date_To As System.Windows.Forms.DateTimePicker
  Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
  Friend WithEvents Grid1 As AxMSFlexGridLib.AxMSFlexGrid
  Friend WithEvents Label6 As System.Windows.Forms.Label
  Friend WithEvents exxi As System.Windows.Forms.Button
  Friend WithEvents cmd_export As System.Windows.Forms.Button
  Friend WithEvents cmd_print As System.Windows.Forms.Button
  Friend WithEvents Cmd_Back As System.Windows.Forms.Button
  Friend WithEvents lbl_customer As System.Windows.Forms.Label
  Friend WithEvents Label7 As System.Windows.Forms.Label
  Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
  Friend WithEvents Cmd_exit As System.Windows.Forms.Button
  Friend WithEvents Button1 As System.Windows.Forms.Button
  Friend WithEvents ListBox1 As System.Windows.Forms.CheckedListBox
  Friend WithEvents ListBox2 As System.Windows.Forms.CheckedListBox
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
  Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
  Friend WithEvents Button2 As System.Windows.Forms.Button
  Friend WithEvents Label10 As System.Windows.Forms.Label
  Friend WithEvents Label11 As System.Windows.Forms.Label
  Friend WithEvents Label8 As System.Windows.Forms.Label
  Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
