<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_SETTING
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_SETTING))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tab_setting = New System.Windows.Forms.TabPage
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.Tabaccount = New System.Windows.Forms.TabPage
        Me.Tab_Print = New System.Windows.Forms.TabPage
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmb_dataformat = New System.Windows.Forms.ComboBox
        Me.Tabinvoice = New System.Windows.Forms.TabPage
        Me.Label2 = New System.Windows.Forms.Label
        Me.txt_note = New System.Windows.Forms.TextBox
        Me.cmd_exit = New System.Windows.Forms.Button
        Me.cmd_save = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.tab_setting.SuspendLayout()
        Me.Tab_Print.SuspendLayout()
        Me.Tabinvoice.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tab_setting)
        Me.TabControl1.Controls.Add(Me.Tabaccount)
        Me.TabControl1.Controls.Add(Me.Tab_Print)
        Me.TabControl1.Controls.Add(Me.Tabinvoice)
        Me.TabControl1.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(3, 15)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(591, 413)
        Me.TabControl1.TabIndex = 0
        '
        'tab_setting
        '
        Me.tab_setting.Controls.Add(Me.Label5)
        Me.tab_setting.Controls.Add(Me.Label4)
        Me.tab_setting.Controls.Add(Me.Label3)
        Me.tab_setting.Controls.Add(Me.TextBox7)
        Me.tab_setting.Controls.Add(Me.TextBox6)
        Me.tab_setting.Controls.Add(Me.TextBox5)
        Me.tab_setting.Controls.Add(Me.TextBox4)
        Me.tab_setting.Controls.Add(Me.TextBox3)
        Me.tab_setting.Controls.Add(Me.TextBox2)
        Me.tab_setting.Controls.Add(Me.TextBox1)
        Me.tab_setting.Controls.Add(Me.ComboBox2)
        Me.tab_setting.Controls.Add(Me.ComboBox1)
        Me.tab_setting.Controls.Add(Me.Button4)
        Me.tab_setting.Controls.Add(Me.Button3)
        Me.tab_setting.Controls.Add(Me.Button2)
        Me.tab_setting.Controls.Add(Me.Button1)
        Me.tab_setting.Location = New System.Drawing.Point(4, 23)
        Me.tab_setting.Name = "tab_setting"
        Me.tab_setting.Size = New System.Drawing.Size(583, 386)
        Me.tab_setting.TabIndex = 3
        Me.tab_setting.Text = "Currency Setting"
        Me.tab_setting.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(16, 203)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(97, 14)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Server Name :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 175)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(93, 14)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Driver Name :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 147)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 14)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "DSN Name"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(119, 312)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(100, 22)
        Me.TextBox7.TabIndex = 12
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(119, 284)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(100, 22)
        Me.TextBox6.TabIndex = 11
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(119, 256)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(100, 22)
        Me.TextBox5.TabIndex = 10
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(119, 228)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(100, 22)
        Me.TextBox4.TabIndex = 9
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(119, 200)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(100, 22)
        Me.TextBox3.TabIndex = 8
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(119, 172)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(100, 22)
        Me.TextBox2.TabIndex = 7
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(119, 144)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 22)
        Me.TextBox1.TabIndex = 6
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(119, 61)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(357, 22)
        Me.ComboBox2.TabIndex = 5
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(119, 33)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(357, 22)
        Me.ComboBox1.TabIndex = 4
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(5, 102)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(75, 23)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "Button4"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(5, 73)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(75, 23)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "Button3"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(5, 44)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(5, 15)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Tabaccount
        '
        Me.Tabaccount.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tabaccount.Location = New System.Drawing.Point(4, 23)
        Me.Tabaccount.Name = "Tabaccount"
        Me.Tabaccount.Padding = New System.Windows.Forms.Padding(3)
        Me.Tabaccount.Size = New System.Drawing.Size(583, 386)
        Me.Tabaccount.TabIndex = 0
        Me.Tabaccount.Text = "Other"
        Me.Tabaccount.UseVisualStyleBackColor = True
        '
        'Tab_Print
        '
        Me.Tab_Print.Controls.Add(Me.Label1)
        Me.Tab_Print.Controls.Add(Me.cmb_dataformat)
        Me.Tab_Print.Location = New System.Drawing.Point(4, 23)
        Me.Tab_Print.Name = "Tab_Print"
        Me.Tab_Print.Size = New System.Drawing.Size(583, 386)
        Me.Tab_Print.TabIndex = 2
        Me.Tab_Print.Text = "Printing Setting"
        Me.Tab_Print.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(94, 56)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 14)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Date Format :"
        '
        'cmb_dataformat
        '
        Me.cmb_dataformat.FormattingEnabled = True
        Me.cmb_dataformat.Items.AddRange(New Object() {"M/d/yyyy", "M/d/yy", "MM/dd/yyyy", "MM/dd/yy"})
        Me.cmb_dataformat.Location = New System.Drawing.Point(194, 53)
        Me.cmb_dataformat.Name = "cmb_dataformat"
        Me.cmb_dataformat.Size = New System.Drawing.Size(170, 22)
        Me.cmb_dataformat.TabIndex = 0
        '
        'Tabinvoice
        '
        Me.Tabinvoice.BackColor = System.Drawing.Color.Transparent
        Me.Tabinvoice.Controls.Add(Me.Label2)
        Me.Tabinvoice.Controls.Add(Me.txt_note)
        Me.Tabinvoice.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Tabinvoice.Location = New System.Drawing.Point(4, 23)
        Me.Tabinvoice.Name = "Tabinvoice"
        Me.Tabinvoice.Padding = New System.Windows.Forms.Padding(3)
        Me.Tabinvoice.Size = New System.Drawing.Size(583, 386)
        Me.Tabinvoice.TabIndex = 1
        Me.Tabinvoice.Text = "Invoice Setting"
        Me.Tabinvoice.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(19, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(103, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Invoice Note :"
        '
        'txt_note
        '
        Me.txt_note.Location = New System.Drawing.Point(16, 44)
        Me.txt_note.MaxLength = 700
        Me.txt_note.Multiline = True
        Me.txt_note.Name = "txt_note"
        Me.txt_note.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txt_note.Size = New System.Drawing.Size(550, 185)
        Me.txt_note.TabIndex = 0
        '
        'cmd_exit
        '
        Me.cmd_exit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_exit.Location = New System.Drawing.Point(501, 429)
        Me.cmd_exit.Name = "cmd_exit"
        Me.cmd_exit.Size = New System.Drawing.Size(86, 28)
        Me.cmd_exit.TabIndex = 1
        Me.cmd_exit.Text = "&Exit"
        Me.cmd_exit.UseVisualStyleBackColor = True
        '
        'cmd_save
        '
        Me.cmd_save.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_save.Location = New System.Drawing.Point(413, 429)
        Me.cmd_save.Name = "cmd_save"
        Me.cmd_save.Size = New System.Drawing.Size(82, 28)
        Me.cmd_save.TabIndex = 2
        Me.cmd_save.Text = "&Save"
        Me.cmd_save.UseVisualStyleBackColor = True
        '
        'Frm_SETTING
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(591, 466)
        Me.Controls.Add(Me.cmd_save)
        Me.Controls.Add(Me.cmd_exit)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_SETTING"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Setting"
        Me.TabControl1.ResumeLayout(False)
        Me.tab_setting.ResumeLayout(False)
        Me.tab_setting.PerformLayout()
        Me.Tab_Print.ResumeLayout(False)
        Me.Tab_Print.PerformLayout()
        Me.Tabinvoice.ResumeLayout(False)
        Me.Tabinvoice.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents Tabaccount As System.Windows.Forms.TabPage
    Friend WithEvents Tabinvoice As System.Windows.Forms.TabPage
    Friend WithEvents cmd_exit As System.Windows.Forms.Button
    Friend WithEvents cmd_save As System.Windows.Forms.Button
    Friend WithEvents tab_setting As System.Windows.Forms.TabPage
    Friend WithEvents Tab_Print As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmb_dataformat As System.Windows.Forms.ComboBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents txt_note As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
