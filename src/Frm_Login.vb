Imports System.Data.Odbc
''' <summary>
''' Open an Existing Company: lists Companys; Select points str_path at the company's folder and
''' opens Frm_Verify, which logs in and closes this list and the welcome screen.
''' </summary>
Public Class Frm_Login

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_cancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Whether the list closes through Cancel or after a login, the welcome screen is set back to
    ''' full opacity.
    ''' </summary>
    Private Sub Frm_Login_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Frm_welcome.Opacity = 100
    End Sub

    Private Sub Frm_Login_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        grid_setting()
        ' str_path goes back to the program folder, and the connection is closed and opened again,
        ' so the company list is read from there and not from a company opened earlier.
        str_path = Application.StartupPath
        Conn.Close()
        OpenConnection()

        Cmd = New Odbc.OdbcCommand("Select * from Companys order by Folder_Name", Conn)
        Reader = Cmd.ExecuteReader()
        ' r is the grid row for the next company, starting under the header, and each company adds
        ' a row before it is filled. The folder name fills both column 1, shown as the company
        ' code, and hidden column 3, which Select reads to build the path.
        Dim r As Integer = 1
        While Reader.Read()
            Grid1.Rows = Grid1.Rows + 1
            Grid1.TextMatrix(r, 1) = Reader.Item("Folder_Name") & ""
            Grid1.TextMatrix(r, 2) = Reader.Item("Company_Name") & ""
            Grid1.TextMatrix(r, 3) = Reader.Item("Folder_Name") & ""
            r = r + 1
        End While
    End Sub

    Private Sub grid_setting()
        With Grid1
            ' Rows = 1 leaves only the header, so the loop in Load adds exactly one row per
            ' company. Columns 0 and 3 get width 0 and stay hidden.
            .Rows = 1
            .Cols = 4
            .TextMatrix(0, 0) = "S.No."
            .TextMatrix(0, 1) = "Company Code"
            .TextMatrix(0, 2) = "Company Name"
            .TextMatrix(0, 3) = "Folder_Name"
            .ColWidth(3) = 0
            .ColWidth(0) = 0
            .ColWidth(1) = 2000
            .ColWidth(2) = 7000
            .RowHeight(0) = 500
        End With
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_show.Click
        ' With only the header row there is no company to pick. Otherwise the current grid row is
        ' opened, and its column 1 becomes Str_Company_ID.
        If Grid1.Rows = 1 Then Exit Sub
        Str_Company_Name = Grid1.TextMatrix(Grid1.Row, 2)
        Str_Company_ID = Grid1.TextMatrix(Grid1.Row, 1)
        ' The company's own database lies in its folder beneath the program folder.
        str_path = Application.StartupPath & "\" & Grid1.TextMatrix(Grid1.Row, 3)
        ' The connection is closed after str_path changes, so the next OpenConnection reaches the
        ' chosen company. The list is made invisible, not closed, while Frm_Verify runs as a modal
        ' dialog over it.
        Conn.Close()
        Me.Opacity = 0
        Frm_Verify.Label6.Text = Str_Company_ID
        Frm_Verify.ShowDialog(Me)
    End Sub

    Private Sub Grid1_DblClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.DblClick
        ' A double-click on a company acts like Select.
        Button1_Click(cmd_show, New System.EventArgs())
    End Sub

    Private Sub Grid1_KeyDownEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent) Handles Grid1.KeyDownEvent
        ' Enter on the grid also acts like Select.
        If e.keyCode = Keys.Enter Then Button1_Click(cmd_show, New System.EventArgs())
    End Sub
End Class
