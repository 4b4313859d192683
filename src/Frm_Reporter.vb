Public Class Frm_Reporter


    ''' <summary>
    ''' Renders the embedded Report1.rdlc against the CRDataSet bindings set up in
    ''' InitializeComponent.
    ''' </summary>
    Private Sub Frm_Reporter_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.ReportViewer1.RefreshReport()
    End Sub

    Private Sub ReportViewer1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportViewer1.Load

    End Sub

    Private Sub DataTable1BindingSource_CurrentChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
