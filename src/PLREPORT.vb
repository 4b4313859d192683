''' <summary>
''' Builds a profit and loss style statement for a chosen date range in an MSFlexGrid, then lets the
''' user drill into a row and print either grid. Load fills the month-name table and presets both
''' dates from the company record. Button4 rebuilds Grid through Grid1_setting, which adds two stock
''' rows and one row per account group, then sums each group's Summery_Record amounts into debit or
''' credit and appends Grand Total and Net Profit or Net Loss rows. Double-click or Enter on a Grid
''' row fills Grid2 with that row's detail, and Button1 or Button6 pass Grid or Grid2 to FillDataSet
''' for Frm_Reporter. Every query uses the shared Conn, SQL, Cmd and Reader, after a call to
''' OpenConnection.
''' </summary>
Public Class PLREPORT
    ''' <summary>
    ''' Month names indexed by DateTime.Month, so only slots 1 to 12 are filled; slots 0 and 13 stay
    ''' Nothing.
    ''' </summary>
    Dim Str12(13) As String
    Private Sub PLREPORT_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Str12(1) = "January"
        Str12(2) = "February"
        Str12(3) = "March"
        Str12(4) = "April"
        Str12(5) = "May"
        Str12(6) = "June"
        Str12(7) = "July"
        Str12(8) = "August"
        Str12(9) = "September"
        Str12(10) = "October"
        Str12(11) = "November"
        Str12(12) = "December"
        ' Both group boxes sit at the same spot, and Visible decides which one shows: the date
        ' entry form, the report or the detail panel.
        GroupBox1.Location = New Point(1, 0)
        GroupBox3.Location = New Point(1, 0)
        ' The form starts small for date entry; Button4 enlarges it to 841 by 589 once the report
        ' is built.
        Me.Size = New Size(580, 315)
        Call Center_Me(Me)
        Call Grid2_Setting()
        Call OpenConnection()
        SQL = "select  * from Company_Creation"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            ' Only the first Company_Creation row is read; its Fine_Year and Fine_to fields preset
            ' the From and To dates.
            DTPFrom.Value = Reader("Fine_Year")
            DTPTO.Value = Reader("Fine_to")
        Else
            MsgBox("Company Detail  Missing.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
        End If
    End Sub
    Private Sub Grid1_setting()
        Dim icnt As Integer
        With Grid
            ' Cutting Rows to 1 drops every data row from an earlier run, and growing it back to 4
            ' gives blank rows 1 to 3.
            .Rows = 1
            .Rows = 4
            ' Column 4 is hidden by a zero width later on and holds each group's Under value,
            ' which no visible column shows.
            .Cols = 5
            .TextMatrix(0, 0) = "S.No."
            .ColWidth(0) = 700
            .TextMatrix(0, 1) = "Account Group"
            .ColWidth(1) = 5000
            .TextMatrix(0, 2) = "Debit " & Get_Currencty_Symbol()
            .ColWidth(2) = 3000
            .TextMatrix(0, 3) = "Credit " & Get_Currencty_Symbol()
            .ColWidth(3) = 3000
            .TextMatrix(1, 0) = "1"
            .TextMatrix(2, 0) = "2"
            .TextMatrix(1, 1) = "Opening Stock"
            .TextMatrix(2, 1) = "Closing Stock"
            Call OpenConnection()
            ' Opening stock is the sum of opening balances of accounts whose Under is '26'. A
            ' positive sum goes in the credit column; otherwise it is negated into debit, so -2000
            ' shows 2000 as debit.
            SQL = "Select sum(opening_balance) as vel1 From Account_Creation where Under = '26'"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            If Reader.Read Then
                If Val(Reader("Vel1") & "") > 0 Then
                    .TextMatrix(1, 3) = Val(Reader("Vel1") & "")
                Else
                    .TextMatrix(1, 2) = -Val(Reader("vel1") & "")
                End If
            End If
            Call OpenConnection()
            ' Closing stock is chosen by the name of the To date's month, so a To date in March
            ' looks up rows whose Month is "March".
            SQL = "Select sum(Amount) as vel1 From Closing_Stock where Month ='" & Str12(DTPTO.Value.Month) & "'"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            If Reader.Read Then

                If Val(Reader("Vel1") & "") > 0 Then
                    .TextMatrix(2, 3) = -Val(Reader("Vel1") & "")
                Else
                    .TextMatrix(2, 2) = Val(Reader("Vel1") & "")
                End If
            End If
            .ColWidth(4) = 0
            Call OpenConnection()
            SQL = "Select * From Account_Group_Master where superid = 9 and Primary is null"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader()
            ' Group rows start at 3, after the two stock rows. Each read adds one grid row, so one
            ' row beyond the groups always stays blank. With 2 groups, rows 3 and 4 hold them,
            ' Rows becomes 6, and row 5 later becomes Grand Total.
            icnt = 3
            Do While Reader.Read()
                .TextMatrix(icnt, 0) = icnt
                .TextMatrix(icnt, 1) = Reader("Group_Name") & ""
                .TextMatrix(icnt, 4) = Reader("Under") & ""
                Grid.Rows = Grid.Rows + 1
                icnt = icnt + 1
            Loop
            .MergeRow(0) = True
            .RowHeight(0) = 460
        End With
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim icnt As Integer
        Dim dblDebitTotal As Double
        Dim dblCreditTotal As Double
        ' A To date earlier than the From date gives a negative day count and stops the run before
        ' the grid is touched.
        If DateDiff(DateInterval.Day, DTPFrom.Value.Date, DTPTO.Value.Date) < 0 Then
            MsgBox("Date To should not be before the Date From.", MsgBoxStyle.Critical, "Financial Accounting (Enterprise Edition)")
            DTPFrom.Focus()
            Exit Sub
        End If
        Call Grid1_setting()
        Label7.Text = DTPFrom.Value.Date
        Label8.Text = DTPTO.Value.Date
        Call OpenConnection()
        ' Rows - 2 stops at the last group row, leaving out the blank row that Grid1_setting
        ' leaves for the total.
        For icnt = 3 To Grid.Rows - 2
            SQL = "Select sum (amount) as vel1 from Summery_Record where Account_Group= ? And Dated between ? and ?"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            ' ODBC binds the ? markers by position, not by name, so the three parameters must be
            ' added in the order group, from, to.
            Cmd.Parameters.AddWithValue("@Account_Group", Grid.TextMatrix(icnt, 1))
            Cmd.Parameters.AddWithValue("@DateFrom", DTPFrom.Value.Date)
            Cmd.Parameters.AddWithValue("@DateTo", DTPTO.Value.Date)
            Reader = Cmd.ExecuteReader()

            If Reader.Read Then
                ' A negative sum is shown as its absolute value in debit; zero, positive or a null
                ' sum (Val of "" is 0) goes in credit.
                If Val(Reader("Vel1") & "") < 0 Then
                    Grid.TextMatrix(icnt, 2) = Format(Math.Abs(Val(Reader("Vel1") & "")), Currformat)
                Else
                    Grid.TextMatrix(icnt, 3) = Format(Val(Reader("Vel1") & ""), Currformat)
                End If
            End If

        Next icnt
        Dim icnt1 As Integer
        For icnt1 = 1 To Grid.Cols - 1
            ' Setting Row and Col selects one cell at a time, and CellBackColor and CellForeColor
            ' act only on that selected cell, so the whole last row is coloured cell by cell.
            Grid.Row = Grid.Rows - 1
            Grid.Col = icnt1
            Grid.CellBackColor = Color.Chartreuse
            Grid.CellForeColor = Color.Blue
        Next icnt1
        ' Summing from row 1 includes the stock rows. The blank last row adds 0 because Val of an
        ' empty string is 0.
        For icnt = 1 To Grid.Rows - 1
            dblCreditTotal = dblCreditTotal + Val(Grid.TextMatrix(icnt, 3))
            dblDebitTotal = dblDebitTotal + Val(Grid.TextMatrix(icnt, 2))
        Next icnt
        Grid.TextMatrix(Grid.Rows - 1, 1) = "Grand Total " & Get_Currencty_Symbol()
        Grid.TextMatrix(Grid.Rows - 1, 3) = Format(dblCreditTotal, Currformat)
        Grid.TextMatrix(Grid.Rows - 1, 2) = Format(dblDebitTotal, Currformat)

        Grid.Rows = Grid.Rows + 1
        Dim icnt2 As Integer
        For icnt2 = 1 To Grid.Cols - 1
            Grid.Row = Grid.Rows - 1
            Grid.Col = icnt2
            Grid.CellBackColor = Color.BurlyWood
            Grid.CellForeColor = Color.Blue
        Next icnt2
        ' Credit minus debit decides the final row. For example, credit 1500 and debit 1000 give
        ' Net Profit 500 in credit, while a difference of exactly 0 falls to Net Loss.
        If dblCreditTotal - dblDebitTotal > 0 Then
            Grid.TextMatrix(Grid.Rows - 1, 1) = "Net Profit " & Get_Currencty_Symbol()
            Grid.TextMatrix(Grid.Rows - 1, 3) = Format(dblCreditTotal - dblDebitTotal, Currformat)
        Else
            Grid.TextMatrix(Grid.Rows - 1, 1) = "Net Loss " & Get_Currencty_Symbol()
            Grid.TextMatrix(Grid.Rows - 1, 2) = Format(Math.Abs(dblCreditTotal - dblDebitTotal), "#.00")
        End If
        ' Shows the report panel in place of the date entry panel and resizes the form to fit it.
        GroupBox1.Visible = True
        GroupBox2.Visible = False
        Me.Size = New Size(841, 589)
        Call Center_Me(Me)
    End Sub
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
    Private Sub DTPFrom_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DTPFrom.KeyDown
        Call sendKeyss(e)
    End Sub
    Private Sub DTPTO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DTPTO.KeyDown
        Call sendKeyss(e)
    End Sub
    Private Sub Grid_DblClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.DblClick
        ' Row 1 opens opening-stock detail and row 2 opens the closing stock dialog. Any other
        ' row, including the total rows, is treated as a group name and queried.
        If Grid.Row = 1 Then
            Call Show_Opening_Stock()
        ElseIf Grid.Row = 2 Then
            Frm_Closing_Stock.ShowDialog(Me)
        Else
            If Show_Group_wise() = False Then Exit Sub
        End If
    End Sub
    Private Sub Grid_KeyDownEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent) Handles Grid.KeyDownEvent
        ' Key code 13 is Enter, which opens the same drill-down as a double-click on the current
        ' row.
        If e.keyCode = 13 Then
            If Grid.Row = 1 Then
                Call Show_Opening_Stock()
            ElseIf Grid.Row = 2 Then
                Frm_Closing_Stock.ShowDialog(Me)
            Else
                If Show_Group_wise() = False Then Exit Sub
            End If
        End If
    End Sub
    Private Sub Grid_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Enter

    End Sub
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Me.Close()
    End Sub
    Private Sub Grid2_Setting()
        With Grid2
            ' Grid2 holds drill-down detail for both opening stock and groups. Column 0 keeps the
            ' serial number at zero width.
            .Rows = 2
            .Cols = 6
            .TextMatrix(0, 0) = "S.No."
            .ColWidth(0) = 0
            .TextMatrix(0, 1) = "Account Group"
            .ColWidth(1) = 3500
            .TextMatrix(0, 2) = "Account Number"
            .ColWidth(2) = 2000
            .TextMatrix(0, 3) = "Debit"
            .ColWidth(3) = 1800
            .TextMatrix(0, 4) = "Credit"
            .ColWidth(4) = 1800
            .TextMatrix(0, 5) = "Narration"
            .ColWidth(5) = 3000
        End With
    End Sub
    ''' <summary>
    ''' This lists the nonzero entries of the group named in the current report row between the
    ''' report's dates, ordered by date: the entries its row sums.
    ''' </summary>
    Private Function Show_Group_wise() As Boolean
        Dim icnt As Integer
        Dim dblDebitTotal As Double
        Dim dblCreditTotal As Double
        Show_Group_wise = False
        Call OpenConnection()
        ' Only nonzero amounts are listed, ordered by date, so this list covers the same entries
        ' that Button4 summed for the group.
        SQL = "Select * from Summery_Record where Account_Group = ? and Dated between ? and ? and Amount <>0  order  by Dated"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        ' The group name comes from column 1 of the currently selected Grid row, so the selection
        ' must be on a group row.
        Cmd.Parameters.AddWithValue("@Account_Group", Grid.TextMatrix(Grid.Row, 1))
        Cmd.Parameters.AddWithValue("@DateFrom", DTPFrom.Value.Date)
        Cmd.Parameters.AddWithValue("@DateTo", DTPTO.Value.Date)
        Reader = Cmd.ExecuteReader()
        icnt = 1
        ' Clears earlier detail in the same way as Grid1_setting, leaving one blank data row to
        ' fill.
        Grid2.Rows = 1
        Grid2.Rows = 2
        Do While Reader.Read()
            Grid2.TextMatrix(icnt, 0) = icnt
            Grid2.TextMatrix(icnt, 1) = Reader("Account_Group") & ""
            Grid2.TextMatrix(icnt, 2) = Reader("Party_Code") & ""
            ' Follows the same sign rule as the main report: a negative amount becomes a debit,
            ' shown as its absolute value, and any other amount becomes a credit.
            If Val(Reader("Amount") & "") < 0 Then
                Grid2.TextMatrix(icnt, 3) = Format(Math.Abs(Val(Reader("Amount") & "")), Currformat)
            Else
                Grid2.TextMatrix(icnt, 4) = Format(Val(Reader("Amount") & ""), Currformat)
            End If
            Grid2.TextMatrix(icnt, 5) = Reader("Narration") & ""
            icnt = icnt + 1
            Grid2.Rows = Grid2.Rows + 1
        Loop
        ' The growth loop leaves the last row blank; it adds 0 to both totals and then becomes the
        ' Grand Total row.
        For icnt = 1 To Grid2.Rows - 1
            dblDebitTotal = dblDebitTotal + Val(Grid2.TextMatrix(icnt, 3))
            dblCreditTotal = dblCreditTotal + Val(Grid2.TextMatrix(icnt, 4))
        Next icnt
        Grid2.TextMatrix(Grid2.Rows - 1, 1) = "Grand Total " & Get_Currencty_Symbol()
        Grid2.TextMatrix(Grid2.Rows - 1, 3) = Format(dblDebitTotal, Currformat)
        Grid2.TextMatrix(Grid2.Rows - 1, 4) = Format(dblCreditTotal, Currformat)
        Dim icnt1 As Integer
        For icnt1 = 1 To Grid2.Cols - 1
            Grid2.Row = Grid2.Rows - 1
            Grid2.Col = icnt1
            Grid2.CellFontBold = True
            Grid2.CellForeColor = Color.Yellow
            Grid2.CellBackColor = Color.Blue
        Next icnt1
        GroupBox3.Visible = True

        ' Reaching the end always returns True; callers stop only on False.
        Show_Group_wise = True
    End Function
    Private Sub Button5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Hides the detail panel and uncovers the report beneath it, which was not changed.
        GroupBox3.Visible = False
    End Sub
    Private Function Show_Opening_Stock() As Boolean
        Dim icnt As Integer
        Dim dblDebitTotal As Double
        Dim dblCreditTotal As Double
        Show_Opening_Stock = False
        Call OpenConnection()
        ' Lists each account counted in the opening stock figure, the same Under = '26' set that
        ' Grid1_setting sums.
        SQL = "select * from Account_Creation where Under  = '26'"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        icnt = 1
        Grid2.Rows = 1
        Grid2.Rows = 2
        Do While Reader.Read()
            Grid2.TextMatrix(icnt, 0) = icnt
            Grid2.TextMatrix(icnt, 1) = Reader("Account_Group") & ""
            Grid2.TextMatrix(icnt, 2) = Reader("Account_No") & ""
            ' Debit values are absolute numbers, but credit values are written as the raw field
            ' text without Currformat.
            If Val(Reader("Opening_Balance") & "") < 0 Then
                Grid2.TextMatrix(icnt, 3) = Math.Abs(Val(Reader("Opening_Balance") & ""))
            Else
                Grid2.TextMatrix(icnt, 4) = Reader("opening_Balance") & ""
            End If
            Grid2.TextMatrix(icnt, 5) = Reader("Comments") & ""
            icnt = icnt + 1
            Grid2.Rows = Grid2.Rows + 1
        Loop
        ' The result is set before the totals are written, so a caller checking it sees True even
        ' while the total row is still unfilled.
        Show_Opening_Stock = True
        GroupBox3.Visible = True
        For icnt = 1 To Grid2.Rows - 1
            dblDebitTotal = dblDebitTotal + Val(Grid2.TextMatrix(icnt, 3))
            dblCreditTotal = dblCreditTotal + Val(Grid2.TextMatrix(icnt, 4))
        Next icnt
        Grid2.TextMatrix(Grid2.Rows - 1, 1) = "Grand Total " & Get_Currencty_Symbol()
        Grid2.TextMatrix(Grid2.Rows - 1, 3) = Format(dblDebitTotal, Currformat)
        Grid2.TextMatrix(Grid2.Rows - 1, 4) = Format(dblCreditTotal, Currformat)
        Dim icnt1 As Integer
        For icnt1 = 1 To Grid2.Cols - 1
            Grid2.Row = Grid2.Rows - 1
            Grid2.Col = icnt1
            Grid2.CellFontBold = True
            Grid2.CellForeColor = Color.DarkGreen
            Grid2.CellBackColor = Color.DarkSeaGreen
        Next icnt1
    End Function
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Right number 5 gates printing; without it the click does nothing.
        If User_Rights(5) = False Then
            Exit Sub
        End If
        Dim tblcrdetail As CRDataSet
        Dim strccnm As String 'Company name
        Dim strccd As String 'Company detail
        Dim strcName As String ' Company ID
        Dim strfinanceyear As String ' country
        Dim strRName As String
        Dim strprnby As String
        Dim Strboby As String
        Dim strveuby As String
        Dim strfrto As String
        Dim stracname As String
        Dim stracname1 As String
        strccnm = ""
        strccd = ""
        strcName = ""
        strfinanceyear = ""
        ' Puts this form's name in the shared Crpt_Form before the report data is built.
        Crpt_Form = Me.Name
        Call OpenConnection()
        SQL = "Select * from Company_Creation"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader()
        If Reader.Read Then
            strccnm = Reader("Company_Name") & ""
            strcName = Reader("Company_id") & ""
            strfinanceyear = Reader("Country") & ""
            strccd = Reader("Street") & ""
            strccd = strccd & " " & Reader("Street2") & ""
            strccd = strccd & " " & Reader("City") & "" & " " & Reader("Zip_Code") & ""
            strccd = strccd & " " & Reader("State") & ""
            strccd = Trim(strccd & " " & Reader("Country") & "")
        End If
        tblcrdetail = New CRDataSet
        strRName = ""
        strprnby = ""
        Strboby = ""
        strveuby = ""
        strfrto = ""
        ' The labels hold the From and To dates that Button4 wrote. They go to FillDataSet, and
        ' the variables are written back into the labels afterwards.
        stracname = Label7.Text
        stracname1 = Label8.Text
        Call FillDataSet(strccnm, strccd, strcName, strfinanceyear, strRName, strprnby, Strboby, strveuby, strfrto, "", stracname, stracname1, Grid, tblcrdetail)
        Label8.Text = stracname1
        Label7.Text = stracname

        ' One dataset feeds both the main and the detail binding source before the report dialog
        ' opens.
        Frm_Reporter.MainTableBindingSource.DataSource = tblcrdetail
        Frm_Reporter.DetailTableBindingSource.DataSource = tblcrdetail
        Frm_Reporter.ShowDialog(Me)

    End Sub
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If User_Rights(5) = False Then
            Exit Sub
        End If
        Dim tblcrdetail As CRDataSet
        Dim strccnm As String 'Company name
        Dim strccd As String 'Company detail
        Dim strcName As String ' Company ID
        Dim strfinanceyear As String
        Dim strRName As String
        Dim strprnby As String
        Dim Strboby As String
        Dim strveuby As String
        Dim strfrto As String
        Dim stracname As String
        Dim stracname1 As String
        strccnm = ""
        strccd = ""
        strcName = ""
        strfinanceyear = ""
        Crpt_Form = Me.Name
        Call OpenConnection()
        SQL = "Select * from Company_Creation"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader()
        If Reader.Read Then
            strccnm = Reader("Company_Name") & ""
            strcName = Reader("Company_id") & ""
            strccd = Reader("Street") & ""
            strccd = strccd & " " & Reader("Street2") & ""
            strccd = strccd & " " & Reader("City") & "" & " " & Reader("Zip_Code") & ""
            strccd = strccd & " " & Reader("State") & ""
            strccd = Trim(strccd & " " & Reader("Country") & "")
        End If
        tblcrdetail = New CRDataSet
        strRName = ""
        strprnby = ""
        Strboby = ""
        strveuby = ""
        strfrto = ""
        stracname = Label7.Text
        stracname1 = Label8.Text
        ' Works like Button1, but prints the Grid2 detail rather than the main report, with the
        ' finance-year argument left empty.
        Call FillDataSet(strccnm, strccd, strcName, strfinanceyear, strRName, strprnby, Strboby, strveuby, strfrto, "", stracname, stracname1, Grid2, tblcrdetail)
        Label8.Text = stracname1
        Label7.Text = stracname
        Frm_Reporter.MainTableBindingSource.DataSource = tblcrdetail
        Frm_Reporter.DetailTableBindingSource.DataSource = tblcrdetail
        Frm_Reporter.ShowDialog(Me)
    End Sub
    Private Sub GroupBox3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBox3.Enter

    End Sub
    Private Sub Grid2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid2.Enter

    End Sub
End Class
