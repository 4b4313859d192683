' Designer-generated half of a Windows Forms form that declares its menu items, toolbar buttons,
' help provider and tool strip panels as fields for the designer code to fill. The constructor
' zeroes a counter and then calls InitializeComponent, so the controls exist by the time it
' returns. Dispose releases the component container and then hands off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MDI
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets handler methods declared with Handles attach automatically whenever one of
    ''' these fields is assigned.
    ''' </summary>
    Friend WithEvents JournalBookMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnFreezeDateMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DayBookMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DebitNoteReportMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreditNoteReportMenu As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Helpprovider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BarcodeSettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BottomToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents TopToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents RightToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents LeftToolStripPanel As System.Windows.Forms.ToolStripPanel
    Friend WithEvents ContentPanel As System.Windows.Forms.ToolStripContentPanel
    Public UID As String
    Public valdd As Integer

    ''' <summary>
    ''' Zeroed in the constructor before any controls are created.
    ''' </summary>
    Private m_ChildFormNumber As Integer


    Sub New()
        m_ChildFormNumber = 0
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only on an explicit Dispose, not during finalization, and only
        ' if one was created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in every case so that the base form always frees its own resources.
        MyBase.Dispose(disposing)
    End Sub
End Class
