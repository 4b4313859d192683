Public Class Frm_Note_Report
    ''' <summary>
    ''' Debit Note Report, Credit Note Report or Production Report, set by the menu item that opens
    ''' the form (Set_Report).
    ''' </summary>
    Dim Report_Name As String = "Debit Note Report"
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
    Private Sub Frm_Note_Report_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GroupBox1.Location = New Point(1, 0)
        Call Button5_Click(Button5, New System.EventArgs)
        Call Financial_Year_Dates(DTPFrom, DTPTO)
    End Sub
    ''' <summary>
    ''' A note's lines are accounts with their debit, credit and narration; a production's are the
    ''' items made and the items used, with their amounts.
    ''' </summary>
    Private Sub Grid_Setting()
        Dim Heads() As String
        Dim Widths() As Integer = New Integer() {600, 1200, 1100, 1200, 1400, 2400, 1300, 1300, 1800}
        Dim icnt As Integer
        If Report_Name = "Production Report" Then
            Heads = New String() {"S.No.", "Date", "Voucher No.", "Store", "Item Code", "Item Name", "Qty Made", "Qty Used", "Amount"}
        Else
            Heads = New String() {"S.No.", "Date", "Voucher No.", "Nature", "Account Number", "Account Name", "Debit " & Get_Currencty_Symbol(), "Credit " & Get_Currencty_Symbol(), "Narration"}
        End If
        Grid.Rows = 1
        Grid.Rows = 2
        Grid.Cols = 9
        For icnt = 0 To 8
            Grid.TextMatrix(0, icnt) = Heads(icnt)
            Grid.ColWidth(icnt) = Widths(icnt)
        Next icnt
    End Sub
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim icnt As Integer
        Dim icnt1 As Integer
        Dim dblTotal(8) As Double
        Dim Voucher As String = ""
        ' Debits and credits are money; a production's quantities are shown as they are.
        Dim Number_Format As String = IIf(Report_Name = "Production Report", "", Currformat)
        If DateDiff(DateInterval.Day, DTPFrom.Value.Date, DTPTO.Value.Date) < 0 Then
            MsgBox("Date To should not be before the Date From.", MsgBoxStyle.Critical, "Financial Accounting (Enterprise Edition)")
            DTPFrom.Focus()
            Exit Sub
        End If
        Call Grid_Setting()
        Label7.Text = DTPFrom.Value.Date
        Label8.Text = DTPTO.Value.Date
        ' Every voucher between the dates with its lines, the masters joined to their lines by
        ' S_no; a production's items made (Production_Details) come before its items used
        ' (Production_Consumed).
        Select Case Report_Name
            Case "Production Report"
                SQL = "Select a.Dated, a.Voucher_No, a.Store_Name as Col3, b.Item_Code as Col4, b.Item_Name as Col5, b.Qty as Col6, Null as Col7, b.Amount as Col8 from Production_Master as a, Production_Details as b where a.S_no = b.S_no and a.Dated between ? and ?" & _
                    " union all Select a.Dated, a.Voucher_No, a.Store_Name, c.Item_Code, c.Item_Name, Null, c.Qty, c.Amount from Production_Master as a, Production_Consumed as c where a.S_no = c.S_no and a.Dated between ? and ? order by Dated, Voucher_No, Col7"
            Case Else
                ' Debit_Master/Debit_Details or Credit_Master/Credit_Details, after the report's name.
                SQL = "Select a.Delivery_Date as Dated, a.Voucher_No, b.Nature as Col3, b.Account_No as Col4, b.Account_Name as Col5, b.Debit as Col6, b.Credit as Col7, b.Narration as Col8 from " & Split(Report_Name)(0) & "_Master as a, " & Split(Report_Name)(0) & "_Details as b where a.S_no = b.S_no and a.Delivery_Date between ? and ? order by a.Delivery_Date, a.Voucher_No, b.Nature desc"
        End Select
        Call OpenConnection()
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Cmd.Parameters.AddWithValue("@DateFrom", DTPFrom.Value.Date)
        Cmd.Parameters.AddWithValue("@DateTo", DTPTO.Value.Date)
        If Report_Name = "Production Report" Then
            Cmd.Parameters.AddWithValue("@DateFrom", DTPFrom.Value.Date)
            Cmd.Parameters.AddWithValue("@DateTo", DTPTO.Value.Date)
        End If
        Reader = Cmd.ExecuteReader
        ' Each line fills the last grid row and adds a new one, which is left for the totals. The
        ' date and number are shown on a voucher's first line only.
        icnt = 1
        Do While Reader.Read
            Grid.TextMatrix(icnt, 0) = icnt
            If Voucher <> Reader("Dated") & " " & Reader("Voucher_No") Then
                Voucher = Reader("Dated") & " " & Reader("Voucher_No")
                Grid.TextMatrix(icnt, 1) = Reader("Dated") & ""
                Grid.TextMatrix(icnt, 2) = Reader("Voucher_No") & ""
            End If
            Grid.TextMatrix(icnt, 3) = Reader("Col3") & ""
            Grid.TextMatrix(icnt, 4) = Reader("Col4") & ""
            Grid.TextMatrix(icnt, 5) = Reader("Col5") & ""
            For icnt1 = 6 To 7
                If Val(Reader("Col" & icnt1) & "") <> 0 Then Grid.TextMatrix(icnt, icnt1) = Format(Val(Reader("Col" & icnt1) & ""), Number_Format)
                dblTotal(icnt1) = dblTotal(icnt1) + Val(Reader("Col" & icnt1) & "")
            Next icnt1
            Grid.TextMatrix(icnt, 8) = IIf(Report_Name = "Production Report", Format(Val(Reader("Col8") & ""), Currformat), Reader("Col8") & "")
            Grid.Rows = Grid.Rows + 1
            icnt = icnt + 1
        Loop
        Grid.TextMatrix(icnt, 5) = "Grand Total"
        Grid.TextMatrix(icnt, 6) = Format(dblTotal(6), Number_Format)
        Grid.TextMatrix(icnt, 7) = Format(dblTotal(7), Number_Format)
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
