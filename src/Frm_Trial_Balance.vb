Public Class Frm_Trial_Balance
    ''' <summary>
    ''' Trial Balance or Balance Sheet, set by the menu item that opens the form (Set_Report).
    ''' </summary>
    Dim Report_Name As String = "Trial Balance"
    ''' <summary>
    ''' The menu handler names the report before it shows the form, and again when the form is
    ''' already open; the form then goes back to its date panel.
    ''' </summary>
    Public Sub Set_Report(ByVal Report As String)
        Report_Name = Report
        Me.Text = Report
        Label4.Text = Report
        Label1.Text = Report
        Call Button5_Click(Button5, New System.EventArgs)
    End Sub
    Private Sub Frm_Trial_Balance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GroupBox1.Location = New Point(1, 0)
        Call Button5_Click(Button5, New System.EventArgs)
        Call Financial_Year_Dates(DTPFrom, DTPTO)
    End Sub
    ''' <summary>The balance sheet lists groups, so it hides the account column.</summary>
    Private Sub Grid_Setting()
        With Grid
            .Rows = 1
            .Rows = 2
            .Cols = 5
            .TextMatrix(0, 0) = "S.No."
            .ColWidth(0) = 700
            .TextMatrix(0, 1) = "Account Group"
            .ColWidth(1) = 4000
            .TextMatrix(0, 2) = "Account Number"
            .ColWidth(2) = IIf(Report_Name = "Balance Sheet", 0, 2500)
            .TextMatrix(0, 3) = "Debit " & Get_Currencty_Symbol()
            .ColWidth(3) = 2500
            .TextMatrix(0, 4) = "Credit " & Get_Currencty_Symbol()
            .ColWidth(4) = 2500
        End With
    End Sub
    ''' <summary>
    ''' The net profit (positive) or loss (negative) that PLREPORT's Show gives for the same range:
    ''' what its rows add up to, credits less debits. That is the opening stock accounts' balances
    ''' (Under 26), less the closing stock kept for the end date's month, plus the ledger totals of
    ''' PLREPORT's groups (Superid 9, not primary).
    ''' </summary>
    Private Function Net_Profit() As Double
        Call OpenConnection()
        SQL = "Select sum(opening_balance) as vel1 From Account_Creation where Under = '26'"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then Net_Profit = Val(Reader("vel1") & "")
        SQL = "Select sum(Amount) as vel1 From Closing_Stock where Month = ?"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Cmd.Parameters.AddWithValue("@Month", DTPTO.Value.ToString("MMMM", Globalization.CultureInfo.InvariantCulture))
        Reader = Cmd.ExecuteReader
        If Reader.Read Then Net_Profit = Net_Profit - Val(Reader("vel1") & "")
        SQL = "Select sum(a.Amount) as vel1 from Summery_Record as a, Account_Group_Master as b where a.Account_Group = b.Group_Name and b.Superid = 9 and b.Primary is null and a.Dated between ? and ?"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Cmd.Parameters.AddWithValue("@DateFrom", DTPFrom.Value.Date)
        Cmd.Parameters.AddWithValue("@DateTo", DTPTO.Value.Date)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then Net_Profit = Net_Profit + Val(Reader("vel1") & "")
    End Function
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim icnt As Integer
        Dim dblDebitTotal As Double
        Dim dblCreditTotal As Double
        Dim dblNet As Double
        If DateDiff(DateInterval.Day, DTPFrom.Value.Date, DTPTO.Value.Date) < 0 Then
            MsgBox("Date To should not be before the Date From.", MsgBoxStyle.Critical, "Financial Accounting (Enterprise Edition)")
            DTPFrom.Focus()
            Exit Sub
        End If
        Call Grid_Setting()
        Label7.Text = DTPFrom.Value.Date
        Label8.Text = DTPTO.Value.Date
        ' The ledger keeps debits negative and credits positive. The trial balance totals each
        ' account's debits and its credits; the balance sheet nets each of the groups PLREPORT
        ' leaves out (the balance-sheet groups, Superid other than 9) to one side, as PLREPORT
        ' nets its own.
        If Report_Name = "Balance Sheet" Then
            SQL = "Select b.Group_Name as Account_Group, '' as Party_Code, (Abs(sum(a.Amount)) - sum(a.Amount)) / 2 as Dr, (Abs(sum(a.Amount)) + sum(a.Amount)) / 2 as Cr from Account_Group_Master as b, Summery_Record as a where a.Account_Group = b.Group_Name and b.Superid <> 9 and a.Dated between ? and ? group by b.Group_Name, b.S_no order by b.S_no"
        Else
            SQL = "Select Account_Group, Party_Code, sum((Abs(Amount) - Amount) / 2) as Dr, sum((Abs(Amount) + Amount) / 2) as Cr from Summery_Record where Dated between ? and ? group by Account_Group, Party_Code order by Account_Group, Party_Code"
        End If
        Call OpenConnection()
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Cmd.Parameters.AddWithValue("@DateFrom", DTPFrom.Value.Date)
        Cmd.Parameters.AddWithValue("@DateTo", DTPTO.Value.Date)
        Reader = Cmd.ExecuteReader
        ' Each row fills the last grid row and adds a new one, which is left for the totals.
        icnt = 1
        Do While Reader.Read
            Grid.TextMatrix(icnt, 0) = icnt
            Grid.TextMatrix(icnt, 1) = Reader("Account_Group") & ""
            Grid.TextMatrix(icnt, 2) = Reader("Party_Code") & ""
            ' A side with nothing on it is left blank; a row with nothing on either side shows 0 as
            ' a credit, as PLREPORT shows it.
            If Val(Reader("Dr") & "") <> 0 Then Grid.TextMatrix(icnt, 3) = Format(Val(Reader("Dr") & ""), Currformat)
            If Val(Reader("Cr") & "") <> 0 Or Val(Reader("Dr") & "") = 0 Then Grid.TextMatrix(icnt, 4) = Format(Val(Reader("Cr") & ""), Currformat)
            dblDebitTotal = dblDebitTotal + Val(Reader("Dr") & "")
            dblCreditTotal = dblCreditTotal + Val(Reader("Cr") & "")
            Grid.Rows = Grid.Rows + 1
            icnt = icnt + 1
        Loop
        ' The balance sheet carries over the profit and loss account's net result: a profit to
        ' the credit side, a loss (or a tie, as PLREPORT shows it) to the debit side.
        If Report_Name = "Balance Sheet" Then
            dblNet = Net_Profit()
            If dblNet > 0 Then
                Grid.TextMatrix(icnt, 1) = "Net Profit " & Get_Currencty_Symbol()
                Grid.TextMatrix(icnt, 4) = Format(dblNet, Currformat)
                dblCreditTotal = dblCreditTotal + dblNet
            Else
                Grid.TextMatrix(icnt, 1) = "Net Loss " & Get_Currencty_Symbol()
                Grid.TextMatrix(icnt, 3) = Format(Math.Abs(dblNet), Currformat)
                dblDebitTotal = dblDebitTotal + Math.Abs(dblNet)
            End If
            Grid.Rows = Grid.Rows + 1
            icnt = icnt + 1
        End If
        Grid.TextMatrix(icnt, 1) = "Grand Total " & Get_Currencty_Symbol()
        Grid.TextMatrix(icnt, 3) = Format(dblDebitTotal, Currformat)
        Grid.TextMatrix(icnt, 4) = Format(dblCreditTotal, Currformat)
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
    Private Sub DTPFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DTPFrom.KeyDown, DTPTO.KeyDown
        Call sendKeyss(e)
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Printing needs user right 5, as in the other reports.
        If User_Rights(5) = False Then
            Exit Sub
        End If
        ' The report's title is the first heading.
        Print_Report(Me, Label1.Text, Label7.Text, Label8.Text, Grid)
    End Sub
End Class
