Imports Microsoft.VisualBasic.Compatibility
Public Class Frm_Closing_Stock
    ''' <summary>
    ''' Month names indexed by month number 1 to 12; slot 0 is left empty.
    ''' </summary>
    Dim Str12(13) As String
    ''' <summary>
    ''' Read from Company_Creation's Fine_Year when the form loads. Button1_Click dates each row's
    ''' summary entry by adding (row - 1) months to it. For example, if it holds the first of April,
    ''' row 12 is dated the first of March of the following year.
    ''' </summary>
    Dim Fine_Date As Date
    ''' <summary>
    ''' Fills the grid in two stages. Grid1_Setting first writes twelve default month rows. Stored
    ''' Closing_Stock rows then overwrite them from row 1 down. This handler also re-enables
    ''' Button1, which is the only place the save button is turned back on after a save.
    ''' </summary>
    Private Sub Frm_Closing_Stock_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Button1.Enabled = True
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
        Grid1_Setting()
        Call OpenConnection()
        SQL = "Select * From Company_Creation"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' Only the first Company_Creation row is read. With no row, Fine_Date keeps the default
        ' Date value.
        If Reader.Read Then
            Fine_Date = Reader("Fine_Year")
        End If

        Call OpenConnection()
        SQL = "select * from Closing_Stock order by Nature,S_No"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' Starts at 1 because row 0 holds the headers.
        Dim M_Row = 1

        ' Marks the Group column as mergeable. Ordering the query by Nature keeps equal groups
        ' adjacent so they can merge.
        Grid1.MergeCol(4) = True

        While Reader.Read
            ' Setting Rows to M_Row + 1 resizes the grid to the rows read so far, which drops the
            ' default rows below. When any stored row exists, the grid ends with one row per
            ' record plus the header. The twelve defaults survive only when the table is empty.
            Grid1.Rows = M_Row + 1

            ' The S.No. column is renumbered from grid position rather than read from the stored
            ' S_No.
            Grid1.TextMatrix(M_Row, 0) = M_Row
            Grid1.TextMatrix(M_Row, 1) = Reader("Month") & ""
            ' Only the magnitude is shown, with two decimals. For example, -1500 shows as
            ' "1500.00", and 0 shows as ".00".
            Grid1.TextMatrix(M_Row, 2) = Format(Math.Abs(Val(Reader("Amount") & "")), "#.00")
            ' The sign of Amount carries the nature: positive loads as CREDIT, and negative loads as
            ' DEBIT. Zero, a month not entered yet, keeps Grid1_Setting's default DEBIT, the nature
            ' of a closing stock (it raises the profit in PLREPORT).
            If Val(Reader("Amount") & "") > 0 Then
                Grid1.TextMatrix(M_Row, 3) = "CREDIT"
            Else
                Grid1.TextMatrix(M_Row, 3) = "DEBIT"
            End If
            Grid1.TextMatrix(M_Row, 4) = Reader("Nature") & ""
            ' Columns 5 to 9 are hidden at zero width. They carry the account fields unchanged
            ' from load to save.
            Grid1.TextMatrix(M_Row, 5) = Reader("Serial") & ""
            Grid1.TextMatrix(M_Row, 6) = Reader("AcName") & ""
            Grid1.TextMatrix(M_Row, 7) = Reader("Acgroup") & ""
            Grid1.TextMatrix(M_Row, 8) = Reader("Super_group") & ""
            Grid1.TextMatrix(M_Row, 9) = Reader("Under") & ""


            M_Row = M_Row + 1
        End While
    End Sub
    ''' <summary>
    ''' Sets up a header row plus twelve rows running April to March, so row n is n - 1 months after
    ''' Fine_Date. Column 3 is headed Nature and holds DEBIT or CREDIT. Column 4 is headed Group and
    ''' holds the stored Nature field.
    ''' </summary>
    Private Sub Grid1_Setting()
        With Grid1
            .Rows = 13
            .Cols = 10
            .ColWidth(5) = 0
            .ColWidth(6) = 0
            .ColWidth(7) = 0
            .ColWidth(8) = 0
            .ColWidth(9) = 0
            .TextMatrix(0, 0) = "S.No."
            .ColWidth(0) = 700
            .TextMatrix(0, 1) = "Month"
            .ColWidth(1) = 2000
            .TextMatrix(0, 3) = "Nature"
            .ColWidth(2) = 2000
            .TextMatrix(0, 2) = "Value"
            .ColWidth(3) = 2000
            .TextMatrix(0, 4) = "Group"
            .ColWidth(4) = 2000


            .TextMatrix(1, 0) = 1
            .TextMatrix(1, 1) = "April"
            .TextMatrix(2, 0) = 2
            .TextMatrix(2, 1) = "May"
            .TextMatrix(3, 0) = 3
            .TextMatrix(3, 1) = "June"
            .TextMatrix(4, 0) = 4
            .TextMatrix(4, 1) = "July"
            .TextMatrix(5, 0) = 5
            .TextMatrix(5, 1) = "August"
            .TextMatrix(6, 0) = 6
            .TextMatrix(6, 1) = "September"
            .TextMatrix(7, 0) = 7
            .TextMatrix(7, 1) = "October"
            .TextMatrix(8, 0) = 8
            .TextMatrix(8, 1) = "November"
            .TextMatrix(9, 0) = 9
            .TextMatrix(9, 1) = "December"
            .TextMatrix(10, 0) = 10
            .TextMatrix(10, 1) = "January"
            .TextMatrix(11, 0) = 11
            .TextMatrix(11, 1) = "February"
            .TextMatrix(12, 0) = 12
            .TextMatrix(12, 1) = "March"

            ' Every default row starts as DEBIT. Its Group column stays empty.
            .TextMatrix(1, 3) = "DEBIT"
            .TextMatrix(2, 3) = "DEBIT"
            .TextMatrix(3, 3) = "DEBIT"
            .TextMatrix(4, 3) = "DEBIT"
            .TextMatrix(5, 3) = "DEBIT"
            .TextMatrix(6, 3) = "DEBIT"
            .TextMatrix(7, 3) = "DEBIT"
            .TextMatrix(8, 3) = "DEBIT"
            .TextMatrix(9, 3) = "DEBIT"
            .TextMatrix(10, 3) = "DEBIT"
            .TextMatrix(11, 3) = "DEBIT"
            .TextMatrix(12, 3) = "DEBIT"
        End With

    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Validates every row before touching the database, so a failed check leaves Closing_Stock and
    ''' Summery_Record unchanged. Then it replaces Closing_Stock wholesale and reposts one summary
    ''' entry per row.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        For M_Row = 1 To Grid1.Rows - 1
            ' A zero value with an empty nature passes this check and is saved as positive by the
            ' Else branch below.
            If Val(Grid1.TextMatrix(M_Row, 2)) > 0 And Grid1.TextMatrix(M_Row, 3) = "" Then
                MsgBox("check it")
                Exit Sub
            End If
            ' Rows created only by Grid1_Setting have an empty column 4, so they stop the save
            ' here.
            If Trim(Grid1.TextMatrix(M_Row, 4)) = "" Then
                MsgBox("No group Exist.")
                Grid1.Focus()
                Exit Sub
            End If
        Next M_Row
        Call OpenConnection()
        ' All stored rows are removed first. The loop below then inserts the grid rows, so the
        ' table mirrors the grid exactly.
        SQL = "Delete * from Closing_Stock"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Cmd.ExecuteReader()
        Call OpenConnection()
        For M_Row = 1 To Grid1.Rows - 1
            Dim M_Amt As String = Grid1.TextMatrix(M_Row, 3)
            Dim M_Data_Save As Double
            ' Reverses the sign mapping used on load. DEBIT becomes negative, and anything else
            ' (CREDIT, empty or other text) becomes positive. For example, "250.00" with DEBIT is
            ' saved as -250.
            If Grid1.TextMatrix(M_Row, 3) = "DEBIT" Then
                M_Data_Save = -Val(Grid1.TextMatrix(M_Row, 2))
            Else
                M_Data_Save = Val(Grid1.TextMatrix(M_Row, 2))
            End If
            ' S_No is the grid row number. Text fields are trimmed, except Month, and passed
            ' through QuoteHandler before being embedded in the statement.
            SQL = "insert into Closing_Stock(S_No,Month,Amount,Nature,Serial,Acname,Acgroup,Super_group,Under) values(" & M_Row & ",'" & QuoteHandler(Grid1.TextMatrix(M_Row, 1)) & "'," & Val(M_Data_Save) & ",'" & QuoteHandler(Trim(Grid1.TextMatrix(M_Row, 4))) & "','" & QuoteHandler(Trim(Grid1.TextMatrix(M_Row, 5))) & "','" & QuoteHandler(Trim(Grid1.TextMatrix(M_Row, 6))) & "','" & QuoteHandler(Trim(Grid1.TextMatrix(M_Row, 7))) & "','" & QuoteHandler(Trim(Grid1.TextMatrix(M_Row, 8))) & "','" & QuoteHandler(Trim(Grid1.TextMatrix(M_Row, 9))) & "')"
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()

        Next M_Row
        ' Deletes by Transaction_Type 'Closing Stock'. The entries posted below pass 'OPENING' as
        ' the type and 'Closing Stock' as the narration to Summery_Saving.
        SQL = "Delete From Summery_Record where Transaction_Type  = 'Closing Stock'"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Cmd.ExecuteReader()

        ' Recomputes the signed value with the same DEBIT-negative rule as the insert loop.
        For M_Row = 1 To Grid1.Rows - 1
            Dim M_Data_Save As Double
            If Grid1.TextMatrix(M_Row, 3) = "DEBIT" Then
                M_Data_Save = -Val(Grid1.TextMatrix(M_Row, 2))
            Else
                M_Data_Save = Val(Grid1.TextMatrix(M_Row, 2))
            End If
            Dim M_Ref_Serial As String = Grid1.TextMatrix(M_Row, 5)
            ' Row 1 is dated at Fine_Date itself, and each later row one month further on.
            Dim M_Transaction_Date As DateTime = Fine_Date.AddMonths(M_Row - 1)
            Dim M_Account_Group As String = Grid1.TextMatrix(M_Row, 4)
            Dim M_Ac_Name As String = Grid1.TextMatrix(M_Row, 6)
            Dim M_Transaction_Type As String = "OPENING"
            ' The hidden Serial column is passed both as the reference serial and as the
            ' cheque/LC/DD number.
            Dim M_Cheque_LC_DD_No As String = Grid1.TextMatrix(M_Row, 5)
            Dim M_Narration As String = "Closing Stock"
            Dim M_Value As Double = Val(M_Data_Save)
            Dim M_Super_Group As String = Grid1.TextMatrix(M_Row, 7)
            Dim M_Head_Account As String = Grid1.TextMatrix(M_Row, 8)
            Dim M_Under As String = Grid1.TextMatrix(M_Row, 9)
            Dim M_Adhoc_AC As String = ""
            Call Summery_Saving(M_Ref_Serial, M_Transaction_Date, M_Account_Group, M_Ac_Name, M_Transaction_Type, M_Cheque_LC_DD_No, M_Narration, M_Value, M_Super_Group, M_Head_Account, M_Under, M_Adhoc_AC)
        Next M_Row
        ' Disabled after posting. Only reloading the form enables it again.
        Button1.Enabled = False
    End Sub
    Private Sub Txt_Value_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Txt_Value.KeyDown
        ' Focusing the grid takes focus from Txt_Value, and its LostFocus handler then writes the
        ' typed value into the current cell.
        If e.KeyCode = Keys.Enter Then
            Grid1.Focus()
            Call Move_Next_Panal(Grid1)
        End If
    End Sub
    Private Sub Txt_Value_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txt_Value.LostFocus
        ' Val reads leading digits only. "12abc" stores "12.00", and non-numeric text stores
        ' ".00".
        Grid1.TextMatrix(Grid1.Row, 2) = Format(Val(Txt_Value.Text), "#.00")
        Txt_Value.Visible = False
    End Sub
    Private Sub Txt_Value_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Txt_Value.TextChanged

    End Sub
    Private Sub Grid1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.Enter

    End Sub
    Private Sub Grid1_KeyDownEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent) Handles Grid1.KeyDownEvent
        With Grid1
            Select Case e.keyCode
                Case Keys.Enter
                    Call Move_Next_Panal(Grid1)
            End Select
        End With

    End Sub
    Private Sub cmb_nature_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_nature.KeyDown
        If e.KeyCode = Keys.Enter Then
            Grid1.Focus()
            Call Move_Next_Panal(Grid1)
        End If
    End Sub
    Private Sub cmb_nature_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_nature.LostFocus
        ' The combo text is copied as typed, so values other than DEBIT or CREDIT can reach the
        ' grid. Button1_Click treats any of them as positive.
        Grid1.TextMatrix(Grid1.Row, 3) = cmb_nature.Text
        cmb_nature.Visible = False
    End Sub
    Private Sub cmb_nature_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmb_nature.SelectedIndexChanged

    End Sub
    ''' <summary>
    ''' Any key other than Enter opens an in-place editor over the current cell. A text box opens
    ''' over Value and the nature combo over Nature. Other columns ignore the key. Enter is left to
    ''' Grid1_KeyDownEvent.
    ''' </summary>
    Private Sub Grid1_KeyPressEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyPressEvent) Handles Grid1.KeyPressEvent
        With Grid1
            Select Case e.keyAscii
                Case 13
                Case Else
                    Select Case .Col
                        Case 2
                            ' The pressed key seeds the text box only when it is a digit.
                            Txt_Value.Text = IIf(IsNumeric(Chr(e.keyAscii)), Chr(e.keyAscii), "")
                            Txt_Value.SelectionStart = Len(Txt_Value.Text)
                            ' CellTop and CellLeft are in twips while the grid position is in
                            ' pixels. The position is converted to twips, summed, then converted
                            ' back to pixels.
                            Txt_Value.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Grid1.Top) + .CellTop)
                            Txt_Value.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grid1.Left) + .CellLeft)
                            Txt_Value.Width = VB6.TwipsToPixelsX(.CellWidth)
                            Txt_Value.Height = VB6.TwipsToPixelsY(.CellHeight)
                            Txt_Value.Visible = True
                            Txt_Value.Focus()
                        Case 3
                            With cmb_nature
                                .Visible = True
                                .Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Grid1.Top) + Grid1.CellTop)
                                .Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Grid1.Left) + Grid1.CellLeft)
                                .Width = VB6.TwipsToPixelsX(Grid1.CellWidth)
                                .Focus()
                            End With
                    End Select
            End Select
        End With
    End Sub
End Class
