' Lists the companies from the Companys table in a flex grid. When the user picks one, by button,
' double-click or Enter, it stores that company's name, code and folder path in shared variables
' and opens Frm_Verify_Remove as a modal dialog. Loading builds the grid header first, then adds
' one row per record, ordered by folder name. Closing restores Frm_welcome.
Imports System.Data.Odbc
Imports System.Environment
Public Class Frm_bkp_Company
    Private str2 As String
    Private Folder_name As String

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_cancel.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Runs on every close, including the Me.Close after the dialog, so Frm_welcome reappears
    ''' however this form ends.
    ''' </summary>
    Private Sub Frm_Login_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Frm_welcome.Visible = True
        Frm_welcome.Opacity = 100
    End Sub
    Private Sub Frm_Login_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim spf As System.Environment.SpecialFolder
        ' for enumerations, you can get an array of the enumeration
        Dim spfs As Array = System.Enum.GetValues(spf.GetType)

        spf = System.Environment.SpecialFolder.Personal

        grid_setting()
        Me.Hide()
        str_path = Application.StartupPath
        ' Conn is closed first so OpenConnection always starts from a closed connection.
        Conn.Close()

        OpenConnection()

        Cmd = New Odbc.OdbcCommand("Select * from Companys order by Folder_Name", Conn)
        Reader = Cmd.ExecuteReader()

        ' Row 0 is the fixed header, so data starts at row 1. Each record adds a row before
        ' filling it, so two records give Rows = 3.
        Dim r As Integer = 1
        While (Reader.Read() = True)
            Me.Grid1.Rows = Me.Grid1.Rows + 1
            Me.Grid1.TextMatrix(r, 1) = Reader.Item("Folder_Name") & ""
            Me.Grid1.TextMatrix(r, 2) = Reader.Item("Company_Name") & ""
            ' Folder_Name fills both the visible code column and hidden column 3, which
            ' Button1_Click reads for the path.
            Me.Grid1.TextMatrix(r, 3) = Reader.Item("Folder_Name") & ""
            r = r + 1
        End While
    End Sub

    Private Sub grid_setting()
        With Grid1
            ' Resetting to the single fixed row clears any earlier data rows.
            .Rows = 1 ' Only fixed Row
            .Cols = 4

            .TextMatrix(0, 0) = "S.No."
            .ColAlignment(0) = 0
            .TextMatrix(0, 1) = "Company Code"
            .ColAlignment(1) = 0
            .TextMatrix(0, 2) = "Company Name"
            .ColAlignment(2) = 0
            .TextMatrix(0, 3) = "Folder_Name"
            ' Zero width hides columns 3 and 0, but their cells still hold values.
            .ColWidth(3) = 0
            .ColWidth(0) = 0
            .ColWidth(1) = 2000
            .ColWidth(2) = 7000
            .RowHeight(0) = 500
        End With
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_show.Click
        ' Only the header row exists, so there is no company to select.
        If (Grid1.Rows = 1) Then

            Exit Sub
        End If
        Dim c_name As String = Grid1.TextMatrix(Grid1.Row, 3)

        Me.Hide()

        Str_Company_Name = Grid1.TextMatrix(Grid1.Row, 2)
        Str_Company_ID = Grid1.TextMatrix(Grid1.Row, 1)

        ' For example, a folder named A under the startup path gives the startup path followed by
        ' "\A".
        str_path = Application.StartupPath & "\" & c_name

        Frm_Verify_Remove.label6.Text = Str_Company_ID
        Frm_Verify_Remove.ShowDialog(Me)
        ' The dialog has returned, so this form now closes, which fires FormClosing.
        Me.Close()
    End Sub

    Private Sub Grid1_DblClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.DblClick
        Call Button1_Click(cmd_show, New System.EventArgs())
    End Sub

    Private Sub Grid1_KeyDownEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent) Handles Grid1.KeyDownEvent
        If e.keyCode = Keys.Enter Then
            Call Button1_Click(cmd_show, New System.EventArgs())
        End If
    End Sub


    Private Sub Grid1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.Enter

    End Sub


    Private Sub Grid1_MouseMoveEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_MouseMoveEvent) Handles Grid1.MouseMoveEvent

    End Sub
End Class
