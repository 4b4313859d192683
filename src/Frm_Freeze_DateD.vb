''' <summary>
''' Lets the user view and set one freeze period, stored in the Freeze_Date table. On load it reads
''' the saved period, then overwrites From_Date with Company_Creation's Fine_Year. On OK it checks
''' the user's rights and both dates with Check_Financial_Date, then replaces the table contents
''' with a single row and closes. Escape or the exit button close the form without saving.
''' </summary>
Public Class Frm_Freeze_DateD

    Private Sub cmd_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_exit.Click
        Me.Close()

    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub

    Private Sub Frm_Freeze_Date_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()

        End If
    End Sub


    Private Sub Frm_Freeze_Date_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        OpenConnection()

        SQL = "Select * from Freeze_Date"

        Cmd = New Odbc.OdbcCommand(SQL, Conn)

        Reader = Cmd.ExecuteReader

        If Reader.Read() = True Then
            To_Date.Value = Reader("To_Date")
            From_Date.Value = Reader("From_Date")

        End If

        ' This read runs after the Freeze_Date read, so whenever Company_Creation has a row,
        ' From_Date shows Fine_Year rather than the saved start date.
        OpenConnection()

        SQL = "Select * from Company_Creation"

        Cmd = New Odbc.OdbcCommand(SQL, Conn)

        Reader = Cmd.ExecuteReader

        If Reader.Read() = True Then
            From_Date.Value = Reader("Fine_Year")

        End If

    End Sub

    Private Sub From_Date_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles From_Date.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub To_Date_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles To_Date.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub cmd_ok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_ok.Click
        ' Each failed check leaves silently, with nothing written and the form still open.
        If User_Rights(1) = False Then
            Exit Sub

        End If
        If Check_Financial_Date(From_Date.Value.Date) = False Then
            Exit Sub

        End If

        If Check_Financial_Date(To_Date.Value.Date) = False Then
            Exit Sub

        End If

        OpenConnection()

        ' The delete runs first as its own command, so afterwards the table holds only the row
        ' inserted below.
        SQL = "Delete * from Freeze_Date"

        Cmd = New Odbc.OdbcCommand(SQL, Conn)

        Cmd.ExecuteReader()

        OpenConnection()

        SQL = "Insert into Freeze_Date(S_no,From_Date,To_Date) values(1,?,?)"

        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        ' ODBC binds the ? markers by position, not by name, so these calls must stay in
        ' From_Date, To_Date order.
        Cmd.Parameters.AddWithValue("From_Date", From_Date.Value.Date)
        Cmd.Parameters.AddWithValue("To_Date", To_Date.Value.Date)

        Cmd.ExecuteReader()

        Me.Close()

    End Sub
End Class
