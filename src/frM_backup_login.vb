''' <summary>
''' Backs up a company: copies Fineaccounts.mdb from str_Frompath, the company's folder, to the
''' .pdd file the user names, the kind Frm_Restorer restores. Label1 shows the company.
''' </summary>
Public Class frM_backup_login
    Public str_Frompath As String

    Private Sub cmd_browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_browse.Click
        SaveFileDialog1.FileName = ""
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then txt_to.Text = SaveFileDialog1.FileName
    End Sub

    Private Sub cmd_backup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_backup.Click
        If Trim(txt_to.Text) = "" Then
            MsgBox("Please select the backup file.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            cmd_browse.Focus()
            Exit Sub
        End If
        If LCase(Microsoft.VisualBasic.Right(txt_to.Text, 4)) <> ".pdd" Then txt_to.Text = txt_to.Text & ".pdd"
        FileCopy(str_Frompath & "\Fineaccounts.mdb", txt_to.Text)
        MsgBox("Backup completed successfully.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
        Me.Close()
    End Sub

    Private Sub cmd_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_cancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opened from the welcome screen's Backup, it brings back the login it hid.
    ''' </summary>
    Private Sub frM_backup_login_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.Modal Then Frm_Verify_Removec.Opacity = 100
    End Sub
End Class
