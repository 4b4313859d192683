<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Frm_welcome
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_welcome))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmdbackup = New System.Windows.Forms.Button
        Me.cmddeltecompany = New System.Windows.Forms.Button
        Me.cmd_openocompany = New System.Windows.Forms.Button
        Me.cmd_newcompany = New System.Windows.Forms.Button
        Me.lbl_title = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cmdexit = New System.Windows.Forms.Button
        Me.cmdhelp = New System.Windows.Forms.Button
        Me.hpAdvancedCHM = New System.Windows.Forms.HelpProvider
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cmdbackup)
        Me.GroupBox1.Controls.Add(Me.cmddeltecompany)
        Me.GroupBox1.Controls.Add(Me.cmd_openocompany)
        Me.GroupBox1.Controls.Add(Me.cmd_newcompany)
        Me.GroupBox1.Controls.Add(Me.lbl_title)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, -8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(826, 556)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(79, 69)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 11
        Me.PictureBox1.TabStop = False
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(210, 331)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(365, 20)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Backup and Delete Company  ___________"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(210, 246)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(365, 21)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Start with Existing Company   ___________"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(210, 178)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(441, 23)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Start with New Company         ___________"
        '
        'cmdbackup
        '
        Me.cmdbackup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmdbackup.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdbackup.Location = New System.Drawing.Point(563, 399)
        Me.cmdbackup.Name = "cmdbackup"
        Me.cmdbackup.Size = New System.Drawing.Size(222, 38)
        Me.cmdbackup.TabIndex = 5
        Me.cmdbackup.Text = "Backup"
        Me.cmdbackup.UseVisualStyleBackColor = True
        '
        'cmddeltecompany
        '
        Me.cmddeltecompany.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmddeltecompany.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmddeltecompany.Location = New System.Drawing.Point(563, 354)
        Me.cmddeltecompany.Name = "cmddeltecompany"
        Me.cmddeltecompany.Size = New System.Drawing.Size(222, 38)
        Me.cmddeltecompany.TabIndex = 4
        Me.cmddeltecompany.Text = "Delete Company"
        Me.cmddeltecompany.UseVisualStyleBackColor = True
        '
        'cmd_openocompany
        '
        Me.cmd_openocompany.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_openocompany.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_openocompany.Location = New System.Drawing.Point(563, 270)
        Me.cmd_openocompany.Name = "cmd_openocompany"
        Me.cmd_openocompany.Size = New System.Drawing.Size(222, 38)
        Me.cmd_openocompany.TabIndex = 3
        Me.cmd_openocompany.Text = "Open an Existing Company"
        Me.cmd_openocompany.UseVisualStyleBackColor = True
        '
        'cmd_newcompany
        '
        Me.cmd_newcompany.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cmd_newcompany.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_newcompany.Location = New System.Drawing.Point(563, 203)
        Me.cmd_newcompany.Name = "cmd_newcompany"
        Me.cmd_newcompany.Size = New System.Drawing.Size(222, 38)
        Me.cmd_newcompany.TabIndex = 2
        Me.cmd_newcompany.Text = "Create New Company"
        Me.cmd_newcompany.UseVisualStyleBackColor = True
        '
        'lbl_title
        '
        Me.lbl_title.AutoSize = True
        Me.lbl_title.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_title.Location = New System.Drawing.Point(117, 57)
        Me.lbl_title.Name = "lbl_title"
        Me.lbl_title.Size = New System.Drawing.Size(440, 20)
        Me.lbl_title.TabIndex = 1
        Me.lbl_title.Text = "SeltaNix Financial Accounting (Enterprise Edition)"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(-2, 61)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(829, 26)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "_____________________________________________________________________________________________________________________________________________"
        Me.Label1.UseCompatibleTextRendering = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(241, Byte), Integer))
        Me.GroupBox2.Controls.Add(Me.cmdexit)
        Me.GroupBox2.Controls.Add(Me.cmdhelp)
        Me.GroupBox2.Location = New System.Drawing.Point(-1, 541)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(827, 57)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        '
        'cmdexit
        '
        Me.cmdexit.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdexit.Location = New System.Drawing.Point(700, 15)
        Me.cmdexit.Name = "cmdexit"
        Me.cmdexit.Size = New System.Drawing.Size(87, 28)
        Me.cmdexit.TabIndex = 1
        Me.cmdexit.Text = "&Exit"
        Me.cmdexit.UseVisualStyleBackColor = True
        '
        'cmdhelp
        '
        Me.cmdhelp.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdhelp.Location = New System.Drawing.Point(36, 15)
        Me.cmdhelp.Name = "cmdhelp"
        Me.cmdhelp.Size = New System.Drawing.Size(87, 28)
        Me.cmdhelp.TabIndex = 0
        Me.cmdhelp.Text = "&Help"
        Me.cmdhelp.UseVisualStyleBackColor = True
        '
        'hpAdvancedCHM
        '
        Me.hpAdvancedCHM.HelpNamespace = "..\htmlhelp.chm"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(35, 452)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(751, 91)
        Me.GroupBox3.TabIndex = 12
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Demo Limitation"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(10, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(735, 69)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = resources.GetString("Label5.Text")
        '
        'Frm_welcome
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ClientSize = New System.Drawing.Size(824, 596)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Frm_welcome"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SeltaNix Financial Accounting (Enterprise Edition)"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdexit As System.Windows.Forms.Button
    Friend WithEvents cmdhelp As System.Windows.Forms.Button
    Friend WithEvents lbl_title As System.Windows.Forms.Label
    Friend WithEvents cmd_newcompany As System.Windows.Forms.Button
    Friend WithEvents cmdbackup As System.Windows.Forms.Button
    Friend WithEvents cmddeltecompany As System.Windows.Forms.Button
    Friend WithEvents cmd_openocompany As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents hpAdvancedCHM As System.Windows.Forms.HelpProvider
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label

End Class
