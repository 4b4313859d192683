Public Class Frm_Book_Report
    ''' <summary>
    ''' The book this form lists, set by the menu item that opens it (Set_Report): Day Book, Cash
    ''' Book, Bank Book, Journal Book or Account Statement.
    ''' </summary>
    Dim Book_Name As String = "Day Book"
    ''' <summary>
    ''' The menu handler names the book before it shows the form, and again when the form is
    ''' already open; the form then goes back to its date panel. Only the statement asks for an
    ''' account.
    ''' </summary>
    Public Sub Set_Report(ByVal Report As String)
        Book_Name = Report
        Me.Text = Report
        Label4.Text = Report
        Label1.Text = Report
        Label9.Visible = (Report = "Account Statement")
        cmb_account.Visible = (Report = "Account Statement")
        cmb_account.Items.Clear()
        If Report = "Account Statement" Then
            Call OpenConnection()
            SQL = "Select Account_No from Account_Creation order by Account_No"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            Do While Reader.Read
                cmb_account.Items.Add(Reader("Account_No") & "")
            Loop
        End If
        Call Button5_Click(Button5, New System.EventArgs)
    End Sub
    Private Sub Frm_Book_Report_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GroupBox1.Location = New Point(1, 0)
        Call Button5_Click(Button5, New System.EventArgs)
        Call Financial_Year_Dates(DTPFrom, DTPTO)
    End Sub
    ''' <summary>
    ''' Column 9 (the running balance) is only for the statement; the other books have 9 columns,
    ''' which is also what Print hands the preview.
    ''' </summary>
    Private Sub Grid_Setting()
        With Grid
            .Rows = 1
            .Rows = 2
            .Cols = IIf(Book_Name = "Account Statement", 10, 9)
            .TextMatrix(0, 0) = "S.No."
            .ColWidth(0) = 500
            .TextMatrix(0, 1) = "Date"
            .ColWidth(1) = 1100
            .TextMatrix(0, 2) = "Voucher"
            .ColWidth(2) = 1100
            .TextMatrix(0, 3) = "Voucher No."
            .ColWidth(3) = 1000
            .TextMatrix(0, 4) = "Account Number"
            .ColWidth(4) = 1300
            .TextMatrix(0, 5) = "Account Name"
            .ColWidth(5) = 2000
            .TextMatrix(0, 6) = "Debit " & Get_Currencty_Symbol()
            .ColWidth(6) = 1200
            .TextMatrix(0, 7) = "Credit " & Get_Currencty_Symbol()
            .ColWidth(7) = 1200
            .TextMatrix(0, 8) = "Narration"
            .ColWidth(8) = 1500
            If .Cols > 9 Then
                .TextMatrix(0, 9) = "Balance"
                .ColWidth(9) = 1500
            End If
        End With
    End Sub
    ''' <summary>A balance as the ledger keeps it (debits negative) shown as its size with Dr or Cr.</summary>
    Private Function Balance_Text(ByVal Balance As Double) As String
        Balance_Text = Format(Math.Abs(Balance), Currformat) & IIf(Balance < 0, " Dr", " Cr")
    End Function
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim icnt As Integer
        Dim dblDebitTotal As Double
        Dim dblCreditTotal As Double
        Dim dblBalance As Double
        Dim Filter As String = ""
        Dim First_Row As Integer = 1
        Dim Codes As New List(Of String)
        If DateDiff(DateInterval.Day, DTPFrom.Value.Date, DTPTO.Value.Date) < 0 Then
            MsgBox("Date To should not be before the Date From.", MsgBoxStyle.Critical, "Financial Accounting (Enterprise Edition)")
            DTPFrom.Focus()
            Exit Sub
        End If
        ' Which ledger rows the book lists: cash accounts are Under 14, bank accounts Under 12 and
        ' 13, as the vouchers pick them; the statement takes one account's rows in its own group.
        Select Case Book_Name
            Case "Cash Book"
                Filter = " and Under = '14'"
            Case "Bank Book"
                Filter = " and Under in ('12','13')"
            Case "Journal Book"
                Filter = " and Transaction_Type = 'JOURNAL'"
            Case "Account Statement"
                If cmb_account.Text = "" Then
                    MsgBox("Please Select an Account.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                    cmb_account.Focus()
                    Exit Sub
                End If
                Filter = " and Party_Code = ? and Account_Group in (select Account_Group from Account_Creation where Account_No = ?)"
                Codes.Add(cmb_account.Text)
                Codes.Add(cmb_account.Text)
        End Select
        Call Grid_Setting()
        Label7.Text = DTPFrom.Value.Date
        Label8.Text = DTPTO.Value.Date
        Call OpenConnection()
        If Book_Name = "Account Statement" Then
            ' The balance brought forward is the account's ledger total before the start date.
            SQL = "Select sum(Amount) as vel1 from Summery_Record where Dated < ?" & Filter
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("@DateFrom", DTPFrom.Value.Date)
            For Each Code As String In Codes
                Cmd.Parameters.AddWithValue("@Account_No", Code)
            Next
            Reader = Cmd.ExecuteReader
            If Reader.Read Then dblBalance = Val(Reader("vel1") & "")
            Label1.Text = Book_Name & " : " & cmb_account.Text
            Grid.TextMatrix(1, 5) = "Opening Balance"
            Grid.TextMatrix(1, 9) = Balance_Text(dblBalance)
            Grid.Rows = 3
            First_Row = 2
        End If
        SQL = "Select * from Summery_Record where Dated between ? and ?" & Filter & " order by Dated, Transaction_Type, ID"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Cmd.Parameters.AddWithValue("@DateFrom", DTPFrom.Value.Date)
        Cmd.Parameters.AddWithValue("@DateTo", DTPTO.Value.Date)
        For Each Code As String In Codes
            Cmd.Parameters.AddWithValue("@Account_No", Code)
        Next
        Reader = Cmd.ExecuteReader
        ' Each ledger row fills the last row and adds a new one, which is left for the totals. The
        ' statement's rows come after its opening balance.
        icnt = First_Row
        Do While Reader.Read
            Grid.TextMatrix(icnt, 0) = icnt - First_Row + 1
            Grid.TextMatrix(icnt, 1) = Reader("Dated") & ""
            Grid.TextMatrix(icnt, 2) = Reader("Transaction_Type") & ""
            Grid.TextMatrix(icnt, 3) = Reader("Bill_No") & ""
            Grid.TextMatrix(icnt, 4) = Reader("Party_Code") & ""
            Grid.TextMatrix(icnt, 5) = Reader("Party_Name") & ""
            ' The ledger keeps debits negative and credits positive, as PLREPORT reads it.
            If Val(Reader("Amount") & "") < 0 Then
                Grid.TextMatrix(icnt, 6) = Format(Math.Abs(Val(Reader("Amount") & "")), Currformat)
                dblDebitTotal = dblDebitTotal - Val(Reader("Amount") & "")
            Else
                Grid.TextMatrix(icnt, 7) = Format(Val(Reader("Amount") & ""), Currformat)
                dblCreditTotal = dblCreditTotal + Val(Reader("Amount") & "")
            End If
            Grid.TextMatrix(icnt, 8) = Reader("Narration") & ""
            dblBalance = dblBalance + Val(Reader("Amount") & "")
            If Grid.Cols > 9 Then Grid.TextMatrix(icnt, 9) = Balance_Text(dblBalance)
            Grid.Rows = Grid.Rows + 1
            icnt = icnt + 1
        Loop
        Grid.TextMatrix(icnt, 5) = "Grand Total " & Get_Currencty_Symbol()
        Grid.TextMatrix(icnt, 6) = Format(dblDebitTotal, Currformat)
        Grid.TextMatrix(icnt, 7) = Format(dblCreditTotal, Currformat)
        If Grid.Cols > 9 Then Grid.TextMatrix(icnt, 9) = Balance_Text(dblBalance)
        Call Colour_Total_Row(Grid, icnt)
        GroupBox1.Visible = True
        GroupBox2.Visible = False
        Me.Size = New Size(841, 589)
        Call Center_Me(Me)
    End Sub
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        GroupBox1.Visible = False
        GroupBox2.Visible = True
        Me.Size = New Size(580, 315)
        Call Center_Me(Me)
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click, Button3.Click
        Me.Close()
    End Sub
    Private Sub DTPFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DTPFrom.KeyDown, DTPTO.KeyDown, cmb_account.KeyDown
        Call sendKeyss(e)
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Printing needs user right 5, as in the other reports.
        If User_Rights(5) = False Then
            Exit Sub
        End If
        ' The report's title (the book, and the statement's account) is the first heading.
        Print_Report(Me, Label1.Text, Label7.Text, Label8.Text, Grid)
    End Sub
End Class
