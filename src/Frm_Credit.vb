' Holds the designer-managed half of a Windows Forms form: one field per control, a constructor,
' and disposal of the designer's component container. The controls are two ActiveX flex grids,
' date pickers, combo boxes, text boxes and a row of command buttons, grouped into several group
' boxes. The constructor must build these controls before any other code touches them. A few plain
' fields at the end keep form-level state between event handlers.
Imports System.Data.OleDb
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Credit
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first, because every control field below stays Nothing until
    ''' something assigns it, and any handler touching a control before then would throw a
    ''' NullReferenceException.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' components is Nothing when no designer component needed a container, so the check avoids
        ' a null call. The disposing flag is False on the finalizer path, where other managed
        ' objects must not be touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs on both paths so the base Form always releases its window handle and child
        ' controls, whichever branch above was taken.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods elsewhere in this partial class attach to these controls with
    ''' Handles clauses, and assigning a new object to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Cmd_exit As System.Windows.Forms.Button
    Friend WithEvents Cmd_delete As System.Windows.Forms.Button
    Friend WithEvents Cmd_update As System.Windows.Forms.Button
    Friend WithEvents Cmd_Cancel As System.Windows.Forms.Button
    Friend WithEvents Cmd_Save As System.Windows.Forms.Button
    Friend WithEvents Cmd_Add As System.Windows.Forms.Button
    Friend WithEvents Cmd_Print As System.Windows.Forms.Button
    ''' <summary>
    ''' Grid1 and Grid3 are interop wrappers around an ActiveX grid, so the form can only be created
    ''' where that COM control is registered.
    ''' </summary>
    Friend WithEvents Grid1 As AxMSFlexGridLib.AxMSFlexGrid
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmd_remove As System.Windows.Forms.Button
    Friend WithEvents cmd_insert As System.Windows.Forms.Button
    Friend WithEvents dtp_Date As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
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
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents lbl_qty As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lbl_serial As System.Windows.Forms.Label
    Friend WithEvents cmb_Voucher As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Txt_Grid_text As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents cmd_back As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_amt_to As System.Windows.Forms.TextBox
    Friend WithEvents txt_amt_from As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents DTP2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtp1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Rpt_voucher As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents cmd_amount As System.Windows.Forms.Button
    Friend WithEvents cmd_close As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmd_datewise As System.Windows.Forms.Button
    Friend WithEvents cmd_orderno As System.Windows.Forms.Button
    Friend WithEvents cmb_nature As System.Windows.Forms.ComboBox
    Friend WithEvents txt_voucher_no As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents CMD_READ As System.Windows.Forms.Button
    Friend WithEvents txt_barread As System.Windows.Forms.TextBox
    Friend WithEvents Grid3 As AxMSFlexGridLib.AxMSFlexGrid
    Friend WithEvents cmb_currency As System.Windows.Forms.ComboBox
    Friend WithEvents Label35 As System.Windows.Forms.Label

    ''' <summary>
    ''' Public, so other code holding this form can read or set it. It starts as False until
    ''' something assigns it.
    ''' </summary>
    Public Adding As Boolean
    ''' <summary>
    ''' Class-level Dim is Private, so only this class sees Identifier and Filter, and both start at
    ''' 0.
    ''' </summary>
    Dim Identifier As Integer
    Dim Filter As Integer
    ''' <summary>
    ''' Starts at 0.0. Double division by it before assignment gives Infinity or NaN rather than
    ''' raising an exception, for example 5 / 0.0 = Infinity.
    ''' </summary>
    Dim Conv_Rate As Double

End Class
