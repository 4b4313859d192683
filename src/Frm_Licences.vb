' Holds startup behind an activation form. The user must fill in a name, e-mail, company and key,
' and the key must exactly match one of the strings held in the public fields. A matching key is
' passed through Encrypt and stored twice: under a Software key in the local-machine registry and
' as a row in the Serial table with today's date. Only then is str_exit set, so the form closes
' normally. Every other way of closing the form ends the whole application.
Imports Microsoft.Win32
Public Class Frm_Licences
    Dim ARREYLICENCE(4) As String
    Public Str1 As String
    Public str2 As String
    Public Str3 As String
    Public Str4 As String
    Public str5 As String
    Public str6 As String
    ''' <summary>
    ''' Stays empty until activation succeeds; FormClosing checks it to decide whether to end the
    ''' program.
    ''' </summary>
    Private str_exit As String

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub TextBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        End
    End Sub

    Private Sub Frm_Licences_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' End stops the entire process, so closing an unactivated window cannot lead into the rest
        ' of the application.
        If str_exit = "" Then End
    End Sub

    ''' <summary>
    ''' Only four of the six compared fields are assigned here; str5 and str6 are not set in this
    ''' file.
    ''' </summary>
    Private Sub Frm_Licences_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Str1 = "PX5SZ-WB3NW-G4EOQ-A5LRK"
        str2 = "MT2IW-LA7TW-K4EPQ-5VBPM"
        Str3 = "KHTX6-QYB4R-IV6MY-MH1ZT"
        Str4 = "SLEM3-9QRYB-FPAE7-CON05"
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click


        ' Checks run in field order and stop at the first empty one, focusing it; because of Trim,
        ' whitespace-only input counts as empty.
        If Trim(TextBox1.Text) = "" Then
            MsgBox("Please enter name.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            TextBox1.Focus()
            Exit Sub
        End If

        If Trim(TextBox2.Text) = "" Then
            MsgBox("Please enter e-mail address.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            TextBox2.Focus()
            Exit Sub
        End If

        If Trim(TextBox3.Text) = "" Then
            MsgBox("Please enter company Name.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            TextBox3.Focus()
            Exit Sub
        End If

        If Trim(TextBox4.Text) = "" Then
            MsgBox("Please enter activation key.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            TextBox4.Focus()
            Exit Sub
        End If

        With Registry.LocalMachine.OpenSubKey("SOFTWARE", True)

            ' CreateSubKey opens the key if it already exists, so this makes sure the reopen below
            ' finds it on a first run.
            .CreateSubKey("Financial Accounting Enterprise Edition")
            .Close()
        End With

        With Registry.LocalMachine.OpenSubKey("Software\Financial Accounting Enterprise Edition", True)
            Dim MyKey As String = .GetValue("KEYS", "")
            ' The stored value is overwritten immediately, so the comparison uses only the typed
            ' text, untrimmed; stray spaces make a valid key fail.
            MyKey = TextBox4.Text
            If MyKey = Str1 Or MyKey = str2 Or MyKey = Str3 Or MyKey = Str4 Or MyKey = str5 Or MyKey = str6 Then
                ' Only the Encrypt output is written, not the plain key, and the same value goes
                ' to the database below.
                .SetValue("KEYS", Encrypt(TextBox4.Text))
            Else
                MsgBox("       Invalid Key ", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
                Me.TextBox4.Focus()
                Exit Sub
            End If

            str_path = Application.StartupPath
            OpenConnection()
            ' ODBC binds ? markers by position, so the key must be added before the date; the
            ' parameter names are not used for matching.
            SQL = "insert into Serial values(?,?)"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("@KEYS", Encrypt(TextBox4.Text))
            Cmd.Parameters.AddWithValue("@SERIAL_DATE", Today.Date)
            Cmd.ExecuteReader()
            ' Set before Me.Close so the FormClosing handler sees it and does not end the program.
            str_exit = "OK"
            .Close()
            Me.Close()
        End With


    End Sub
End Class
