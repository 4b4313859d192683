''' <summary>
''' The welcome form is the program's start screen. Its buttons open the company dialogs as modal
''' windows owned by this form, and each one is disposed after it closes so that the next use starts
''' fresh. F1 and the help button both show the help file from the program folder. Whether the
''' window may close is decided by the public Str_Exit, which other code sets. On load, the shared
''' Crcompany flag can open the new-company dialog at once.
''' </summary>
Public Class Frm_welcome


    ''' <summary>
    ''' FormClosing reads this value. Empty keeps the form open, "OK" lets it close, and any other
    ''' value ends the whole application.
    ''' </summary>
    Public Str_Exit As String

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdexit.Click
        Application.Exit()
    End Sub

    Private Sub Frm_welcome_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated


    End Sub

    Private Sub Frm_welcome_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Str_Exit = "" Then
            Me.Visible = True
            e.Cancel = True
        ElseIf Str_Exit <> "OK" Then
            Application.Exit()
            e.Cancel = True
        End If
    End Sub

    Private Sub Frm_welcome_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' F1 reuses the help button's handler, so both paths open the same file.
        If e.KeyCode = Keys.F1 Then cmdhelp_Click(cmdhelp, e)
    End Sub

    Private Sub Frm_welcome_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GroupBox1.Location = New Point(-2, -5)
        str_path = ""

        ' The flag is cleared after the dialog returns, so a later Load of this form does not open
        ' the new-company dialog again.
        If Crcompany = True Then
            cmd_newcompany_Click(cmd_newcompany, New System.EventArgs)
            Crcompany = False
        End If
    End Sub

    Public Sub cmd_newcompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_newcompany.Click
        ' A new company is made from the welcome screen's state: the program folder's database open
        ' and no company (str_path = ""), whatever the other dialogs left open.
        Conn.Close()
        str_path = Application.StartupPath
        OpenConnection()
        str_path = ""
        ' Opacity 0 hides this form while it still owns the dialog; it comes back when the dialog
        ' closes, and the dialog is disposed so that the next one starts blank.
        Me.Opacity = 0
        Frm_Edit_Company.ShowDialog(Me)
        Frm_Edit_Company.Dispose()
        Me.Opacity = 100
    End Sub

    Private Sub cmd_openocompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_openocompany.Click
        Me.Opacity = 0
        Frm_Login.ShowDialog(Me)
        Frm_Login.Dispose()
    End Sub

    Private Sub cmdhelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdhelp.Click
        ' Any error raised while setting or showing the help file is reported in a message box
        ' titled with the error number.
        On Error GoTo myerrorhand
        Dim chmStrPath As String = Application.StartupPath & "\FAHelp.chm"
        hpAdvancedCHM.HelpNamespace = chmStrPath
        Help.ShowHelp(Me, hpAdvancedCHM.HelpNamespace)
        Exit Sub
myerrorhand:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation, Err.Number)
    End Sub

    Private Sub cmddeltecompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmddeltecompany.Click
        ' This form is hidden rather than made transparent while the dialog runs.
        Me.Hide()
        Frm_bkp_Company.ShowDialog(Me)
        Frm_bkp_Company.Dispose()
    End Sub

    Private Sub cmdbackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdbackup.Click
        Frm_Delete_Company_BACKUP.ShowDialog(Me)
        Frm_Delete_Company_BACKUP.Dispose()
    End Sub

    Private Sub GroupBox3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox3.Enter

    End Sub
End Class
