' Lets the user view and reset the one stored current date. On load it reads the Current_Date
' table into the From_Date picker. On OK it checks the user's right and the financial range, then
' replaces the table's contents with one row holding the picked date. Each step reassigns the
' shared Conn, Cmd, Reader and SQL values.
Imports System.Data.SqlClient
Imports System.Data.Odbc
Public Class Today_Date

    Private Sub cmd_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_exit.Click
        Me.Close()
    End Sub

    Private Sub Frm_Freeze_Date_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub Frm_Freeze_Date_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Da As Date
        OpenConnection()
        SQL = "Select * from Current_Date"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' Only the first row is read; if the table is empty the picker keeps its default value.
        If Reader.Read Then
            Da = CDate(Reader.Item("Current_Date"))
            Me.From_Date.Value = Da
        End If

    End Sub
    Private Sub From_Date_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles From_Date.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub To_Date_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        sendKeyss(e)
    End Sub

    Private Sub To_Date_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
  
    Private Sub cmd_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_ok.Click
        Dim d1 As Date
        ' Without right 1, OK does nothing and the form stays open.
        If Not User_Rights(1) Then

        Else
            d1 = From_Date.Value()
            ' Only the date part is range-checked, and on failure nothing is written.
            If Not Check_Financial_Date(d1.Date) Then
                MsgBox("Date is out of Range of Financial Date.", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Financial Accounting (Enterprise Edition)")
            Else
                OpenConnection()
                ' Deleting every row before the insert leaves the table with the single row S_no
                ' 1.
                SQL = "Delete * from Current_Date"
                Cmd = New OdbcCommand(SQL, Conn)
                Cmd.ExecuteReader()
                OpenConnection()
                SQL = "Insert into Current_Date(S_no,Current_Date) values (1,?)"
                Cmd = New OdbcCommand(SQL, Conn)
                ' ODBC binds the ? placeholder by position, so the parameter's name is not used to
                ' match it.
                Cmd.Parameters.AddWithValue("Current_Date", From_Date.Value)
                Cmd.ExecuteReader()
                Me.Close()
            End If
        End If
    End Sub
End Class
