Public Class Frm_Reporter


    ''' <summary>
    ''' Renders the embedded Report1.rdlc against the CRDataSet bindings set up in
    ''' InitializeComponent.
    ''' </summary>
    Private Sub Frm_Reporter_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ReportViewer1.RefreshReport()
    End Sub

    ''' <summary>
    ''' Every Print points the bindings at its own dataset before showing the preview, but only the
    ''' vouchers point DataTable1BindingSource. Pointing all three back at the form's empty dataset
    ''' on close keeps one print's rows (a voucher's bill sundries) out of the next one's preview.
    ''' </summary>
    Private Sub Frm_Reporter_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        DataTable1BindingSource.DataSource = CRDataSet
        MainTableBindingSource.DataSource = CRDataSet
        DetailTableBindingSource.DataSource = CRDataSet
    End Sub

    Private Sub ReportViewer1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportViewer1.Load

    End Sub

    Private Sub DataTable1BindingSource_CurrentChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
