''' <summary>
''' The trial dialog MDI_Load shows: Label3 holds the days left, Button2 continues the trial while
''' it is enabled, Button1 opens the activation form. Closing it any other way ends the program.
''' </summary>
Public Class Frm_Licences1
    Private str_exit As String

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        str_exit = "OK"
        Me.Close()
    End Sub

    ''' <summary>
    ''' Frm_Licences ends the program unless its key is accepted, so returning here means the
    ''' activation went through.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Frm_Licences.ShowDialog(Me)
        str_exit = "OK"
        Me.Close()
    End Sub

    Private Sub Frm_Licences1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If str_exit = "" Then End
    End Sub
End Class
