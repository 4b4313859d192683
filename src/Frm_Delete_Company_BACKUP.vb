' Lists the companies from the Companys table in a grid and hands the chosen one on to a
' verification dialog. On load, the welcome form is hidden and the shared connection is reopened.
' Each record then fills one grid row. A button click, a double-click or the Enter key all pass
' through Button1_Click. That handler copies the selected row into the shared company variables
' and the backup login's source path, then shows Frm_Verify_Removec modally.
Imports System.Data.Odbc
Public Class Frm_Delete_Company_BACKUP


    Private str2 As String
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_cancel.Click
        Me.Close()
    End Sub

    Private Sub Frm_Login_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The welcome form is shown again only while str2 is empty, but its opacity is restored in
        ' every case, undoing the hiding done on load.
        If str2 = "" Then
            Frm_welcome.Visible = True
        End If
        Frm_welcome.Opacity = 100
    End Sub
    Private Folder_name As String

    Private Sub Frm_Login_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim mycomputer() As Environment.SpecialFolder = System.Enum.GetValues(GetType(Environment.SpecialFolder))
        Dim i As Integer = 0
        Dim accessrights As Environment.SpecialFolder = Environment.SpecialFolder.Personal

        ' Resetting the grid to the header row first keeps a reload from appending to old rows.
        grid_setting()
        Frm_welcome.Opacity = 0
        str_path = Application.StartupPath
        ' Conn, Cmd and Reader are shared, so the connection is closed before reopening in case
        ' another form left it open.
        Conn.Close()
        OpenConnection()
        Cmd = New Odbc.OdbcCommand("Select * from Companys order by Folder_Name", Conn)
        Reader = Cmd.ExecuteReader
        ' Row 0 is the header, so the third record lands in row 3.
        Dim row As Integer = 1
        While Reader.Read
            Grid1.Rows += 1
            ' Appending "" turns a database null into an empty string.
            Grid1.TextMatrix(row, 1) = Reader.Item("Folder_Name") & ""
            Grid1.TextMatrix(row, 2) = Reader.Item("Company_Name") & ""
            Grid1.TextMatrix(row, 3) = Reader.Item("Folder_Name") & ""
            row = row + 1
        End While

    End Sub
    Private Sub grid_setting()
        With Grid1
            .Rows = 1
            .Cols = 4
            .TextMatrix(0, 0) = "S.No."
            .ColAlignment(0) = 0
            .TextMatrix(0, 1) = "Company Code"
            .ColAlignment(1) = 0
            .TextMatrix(0, 2) = "Company Name"
            .ColAlignment(2) = 0
            .TextMatrix(0, 3) = "Folder_Name"
            ' Zero width hides the folder column, which still supplies the path when a row is
            ' chosen.
            .ColWidth(3) = 0
            .ColWidth(0) = 0
            .ColWidth(1) = 2000
            .ColWidth(2) = 7000
            .RowHeight(0) = 500
        End With

    End Sub
  

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_show.Click
        ' One row means only the header exists, so there is no company to pick.
        If Grid1.Rows = 1 Then
            Exit Sub
        End If
        Dim str As String = Grid1.TextMatrix(Grid1.Row, 3)
        str_Company_Name = Grid1.TextMatrix(Grid1.Row, 2)
        Str_Company_ID = Grid1.TextMatrix(Grid1.Row, 1)
        ' A folder named C01 gives the startup path followed by \C01.
        str_path = Application.StartupPath & "\" & str
        frM_backup_login.str_Frompath = str_path
        ' This form is made invisible rather than closed, so it can still own the modal dialog.
        Me.Opacity = 0
        Frm_Verify_Removec.label6.Text = Str_Company_ID
        Frm_Verify_Removec.ShowDialog(Me)

    End Sub

    Private Sub Grid1_DblClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.DblClick
        Button1_Click(cmd_show, New System.EventArgs())
    End Sub

    Private Sub Grid1_KeyDownEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent) Handles Grid1.KeyDownEvent
        ' Key code 13 is Enter.
        If e.keyCode = 13 Then
            Button1_Click(cmd_show, New System.EventArgs())
        End If
    End Sub

    Private Sub Grid1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.Enter

    End Sub

    Private Sub Grid1_MouseMoveEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_MouseMoveEvent) Handles Grid1.MouseMoveEvent

    End Sub
End Class
