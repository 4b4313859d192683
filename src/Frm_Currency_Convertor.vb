''' <summary>
''' Maintains rows of the Currency_Relation table, where each row links a secondary currency
''' (Currency1), a conversion rate and a primary currency (Currency2), using one entry panel and a
''' pop-up list grid. Two pieces of state carry the form's mode between handlers: the Adding flag
''' and the serial number held in lbl_serial. Load and Add set insert mode with no serial, while
''' choosing a grid row in Show_Record loads that row's S_no and switches to update mode. Save reads
''' both values to choose between INSERT and UPDATE. button_setting sets the command buttons for
''' each stage, and the list panel GroupBox3 is shown by the list buttons and hidden again by Back,
''' Escape or a row choice.
''' </summary>
Public Class Frm_Currency_Convertor
    ''' <summary>
    ''' When True, Save inserts a new row; when False, it updates the row whose S_no is in
    ''' lbl_serial. It is set True by Load and Add, and False only by Show_Record.
    ''' </summary>
    Dim Adding As Boolean
    Private Sub Cmd_exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_exit.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Sets the Add, Save, Cancel, Update and Delete buttons in a fixed pattern for each stage.
    ''' Stages 1 and 4 are editing states (Save on, Add off), and 4 also allows Delete of a loaded
    ''' row. Stage 2 follows a successful save and stage 3 follows Cancel. Any number outside 1 to 5
    ''' leaves the buttons unchanged.
    ''' </summary>
    Sub button_setting(ByVal button_n0 As Integer)
        ' Any runtime error jumps to Err1, which shows the error description with the error number
        ' as the box title.
        On Error GoTo Err1
        Select Case button_n0
            Case 1
                Cmd_Add.Enabled = False
                Cmd_Save.Enabled = True
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = False
                Cmd_delete.Enabled = False
            Case 2
                Cmd_Add.Enabled = True
                Cmd_Save.Enabled = False
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = True
                Cmd_delete.Enabled = True
            Case 3
                Cmd_Add.Enabled = True
                Cmd_Save.Enabled = False
                Cmd_Cancel.Enabled = False
                Cmd_update.Enabled = True
                Cmd_delete.Enabled = False
            Case 4
                Cmd_Add.Enabled = False
                Cmd_Save.Enabled = True
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = False
                Cmd_delete.Enabled = True
            Case 5
                Cmd_Add.Enabled = True
                Cmd_Save.Enabled = False
                Cmd_Cancel.Enabled = True
                Cmd_update.Enabled = True
                Cmd_delete.Enabled = False
        End Select
        Exit Sub
Err1:
        MsgBox(Err.Description, , Err.Number)
    End Sub
    Private Sub Frm_Currency_Convertor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape leaves the list while it is shown, and closes the form otherwise.
        If e.KeyCode = Keys.Escape Then
            If GroupBox3.Visible = True Then cmd_back_Click(cmd_back, e) Else Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Buttons start in the editing stage and the grid headers are built before any data is read.
    ''' currency1 gets every Currency_symbol from Currency_Creation, while currency2 gets only the
    ''' single value from Get_Currency.
    ''' </summary>
    Private Sub Frm_Currency_Convertor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        button_setting(1)
        Grid1_Setting()
        Call OpenConnection()
        SQL = "Select * from Currency_Creation"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Do While Reader.Read
            ' Appending an empty string turns a database null into an empty string, so the Add
            ' call does not receive DBNull.
            currency1.Items.Add(Reader.Item("Currency_symbol") & "")
        Loop
        currency2.Items.Add(Get_Currency)
        ' Pins the list panel to the form's top-left corner so that, when shown, it sits over the
        ' entry area.
        GroupBox3.Location = New Point(1, 5)
        Adding = True
    End Sub

    Private Sub txt_currency1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub

    Private Sub txt_value_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_value.KeyDown
        sendKeyss(e)
    End Sub
    Private Sub txt_currency2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub

    Private Sub currency1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles currency1.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub currency2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles currency2.KeyDown
        sendKeyss(e)
    End Sub

    ''' <summary>
    ''' Checks run in this order: secondary currency, then a non-zero rate, then primary currency,
    ''' then that the two currencies differ. The first failing check focuses its control and stops.
    ''' Val of non-numeric text such as "abc" is 0, so that text fails the rate check.
    ''' </summary>
    Private Sub Cmd_Save_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Save.Click
        If Trim(currency1.Text) = "" Then
            MsgBox("Please Select Secondary currency.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            currency1.Focus()
        ElseIf Val(txt_value.Text) = 0 Then
            MsgBox("Please enter valid Conversion Rate.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_value.Focus()
        ElseIf Trim(currency2.Text) = "" Then
            MsgBox("Please Select Primary currency.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            currency2.Focus()
        ElseIf Trim(currency1.Text) = Trim(currency2.Text) Then
            MsgBox("Primary and Secondary Currency are Same.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            currency2.Focus()
        Else
            Call OpenConnection()
            ' The S_no filter keeps the row being edited from counting as its own duplicate. For
            ' example, editing row 3 with an unchanged pair matches only row 3, which is excluded.
            ' In add mode lbl_serial is empty, so Val gives 0 and every row is compared.
            SQL = "Select * from Currency_Relation where Currency1 ='" & QuoteHandler(Trim(currency1.Text)) & "' and Currency2 ='" & QuoteHandler(Trim(currency2.Text)) & "' and S_no <> " & Val(lbl_serial.Text) & ""
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            If Reader.Read Then
                MsgBox("Relation already exist.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                currency1.Focus()
            Else
                If Adding = True Then
                    ' If the rights check fails, nothing is written and the form stays in its
                    ' editing stage.
                    If User_Rights(1) = False Then Exit Sub

                    Dim srn As Integer
                    Call OpenConnection()
                    SQL = "Select max(s_no) as ver1 from Currency_Relation"
                    Cmd = New Odbc.OdbcCommand(SQL, Conn)
                    Reader = Cmd.ExecuteReader
                    If Reader.Read Then
                        ' The new serial is one above the current maximum. An empty table returns
                        ' a null MAX, so srn starts at 0 and becomes 1; a maximum of 7 gives 8.
                        ' Putting it in lbl_serial lets Delete target the new row straight after
                        ' saving.
                        srn = IIf(Reader.IsDBNull(0), 0, Reader.Item("ver1"))
                    End If
                    srn = srn + 1
                    lbl_serial.Text = srn
                    Call OpenConnection()
                    ' Str writes the rate with a period as the decimal separator whatever the
                    ' regional settings are, so the number stays valid inside the SQL text.
                    SQL = "insert into Currency_Relation (S_no,Currency1,Rate,Currency2) values (" & srn & ",'" & QuoteHandler(currency1.Text) & "'," & Str(Val(txt_value.Text)) & ",'" & QuoteHandler(currency2.Text) & "')"
                    Cmd = New Odbc.OdbcCommand(SQL, Conn)
                    Cmd.ExecuteReader()
                Else
                    If User_Rights(3) = False Then Exit Sub
                    Call OpenConnection()
                    ' The row is chosen by the S_no that Show_Record put in lbl_serial.
                    SQL = "Update Currency_Relation set Currency1='" & QuoteHandler(currency1.Text) & "',Rate=" & Str(Val(txt_value.Text)) & ",Currency2='" & QuoteHandler(currency2.Text) & "' where S_no = " & Val(lbl_serial.Text) & ""
                    Cmd = New Odbc.OdbcCommand(SQL, Conn)
                    Cmd.ExecuteReader()
                End If
                ' After a save the entry panel is locked and the buttons move to stage 2, so Add
                ' or Update is needed before editing again.
                button_setting(2)
                GroupBox1.Enabled = False
            End If
        End If
    End Sub

    Private Sub Cmd_Add_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Add.Click
        Adding = True
        ' Clearing lbl_serial makes Val return 0, which the duplicate check relies on in add mode.
        Clear_All()
        lbl_serial.Text = ""
        button_setting(1)
        GroupBox1.Enabled = True
        currency1.Focus()
    End Sub

    ''' <summary>
    ''' Also reached from Back and after a delete. It empties the fields but leaves lbl_serial as it
    ''' was.
    ''' </summary>
    Private Sub Cmd_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_Cancel.Click
        Clear_All()
        button_setting(3)
        GroupBox1.Enabled = False
        Cmd_Add.Focus()
    End Sub
    Private Sub Clear_All()
        currency1.Text = ""
        currency2.Text = ""
        txt_value.Text = ""
    End Sub

    ''' <summary>
    ''' Lists every Currency_Relation row in Grid1 from row 1 down. Column 0 holds a running count,
    ''' column 1 Currency2, column 2 the rate and column 3 Currency1; the hidden ID column is not
    ''' filled.
    ''' </summary>
    Private Sub Cmd_update_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_update.Click
        If User_Rights(2) = False Then Exit Sub
        Call OpenConnection()
        SQL = "Select * from Currency_Relation"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        ' Cutting the grid to just its header removes rows from an earlier listing. If Rows is
        ' still 1 after the loop, no records were read.
        Grid1.Rows = 1
        Dim i As Integer
        i = 1
        Do While Reader.Read
            Grid1.Rows = Grid1.Rows + 1
            Grid1.set_TextMatrix(i, 0, i)
            Grid1.set_TextMatrix(i, 3, Reader("Currency1") & "")
            Grid1.set_TextMatrix(i, 2, Reader("Rate"))
            Grid1.set_TextMatrix(i, 1, Reader("Currency2") & "")
            i = i + 1
        Loop
        If Grid1.Rows = 1 Then
            MsgBox("No Records Found.", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
            Cmd_Add.Focus()
        Else
            GroupBox3.Visible = True
            GroupBox2.Enabled = False
            Grid1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Returns from the list to the entry form and resets it through Cancel, which also runs when
    ''' Escape is pressed while the list is visible.
    ''' </summary>
    Private Sub cmd_back_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_back.Click
        GroupBox3.Visible = False
        GroupBox2.Enabled = True
        Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs())
    End Sub
    Private Sub Grid1_Setting()
        With Grid1
            ' Column 4 has zero width, so it is hidden. Two rows leave one blank data row under
            ' the header until a list is loaded.
            .Rows = 2
            .Cols = 5
            .set_TextMatrix(0, 0, "S.No.")
            .set_ColWidth(0, 600)
            .set_TextMatrix(0, 1, "Primary Currency")
            .set_ColWidth(1, 3000)
            .set_TextMatrix(0, 2, "Conversion Rate")
            .set_ColWidth(2, 2000)
            .set_TextMatrix(0, 3, "Secondory Currency")
            .set_ColWidth(3, 3000)
            .set_TextMatrix(0, 4, "ID")
            .set_ColWidth(4, 0)
        End With
    End Sub
    Private Sub Grid1_DblClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.DblClick
        Call Show_Record()
    End Sub
    Private Sub Grid1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid1.Enter

    End Sub
    ''' <summary>
    ''' Looks up the record by the currency pair in the selected grid row, not by serial, and loads
    ''' the first match. The rate is shown with "#.00", so 74.5 appears as "74.50" and 0.5 as ".50".
    ''' The form then enters edit mode even if no row matched, in which case the fields keep their
    ''' previous values.
    ''' </summary>
    Private Sub Show_Record()
        Call OpenConnection()
        SQL = "Select * from Currency_Relation where Currency1='" & QuoteHandler(Grid1.get_TextMatrix(Grid1.Row, 3)) & "' and Currency2 ='" & QuoteHandler(Trim(Grid1.get_TextMatrix(Grid1.Row, 1))) & "'"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            currency1.Text = Reader("Currency1") & ""
            currency2.Text = Reader("Currency2") & ""
            txt_value.Text = Format(Reader("Rate"), "#.00")
            lbl_serial.Text = Reader("S_no")
        End If
        GroupBox3.Visible = False
        GroupBox2.Enabled = True
        GroupBox1.Enabled = True
        Call button_setting(4)
        Adding = False
        currency1.Focus()
    End Sub
    Private Sub Grid1_KeyDownEvent(ByVal sender As Object, ByVal e As AxMSFlexGridLib.DMSFlexGridEvents_KeyDownEvent) Handles Grid1.KeyDownEvent
        ' Key code 13 is Enter, so Enter opens the selected row just as a double-click does.
        If e.keyCode = 13 Then
            Call Show_Record()
        End If
    End Sub
    Private Sub Cmd_delete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmd_delete.Click
        ' Deletes the row whose S_no is in lbl_serial, only after the user confirms, then resets
        ' the form through Cancel.
        If User_Rights(4) = False Then Exit Sub
        If MsgBox("Are you want to Delete ?", MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.Yes Then
            Call OpenConnection()
            SQL = "Delete from Currency_Relation where S_no= " & Val(lbl_serial.Text) & ""
            Cmd = New Odbc.OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()
            Cmd_Cancel_Click(Cmd_Cancel, New System.EventArgs())
        End If
    End Sub
    Private Sub cmd_print1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_print1.Click
        ' Prints whatever the grid currently holds, which can be the blank starting row if no list
        ' has been loaded.
        If User_Rights(5) = False Then Exit Sub
        Print_List(Me, Grid1)
    End Sub

    Private Sub txt_value_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txt_value.KeyPress
        Check_Numeric(txt_value, e)
    End Sub

    Private Sub txt_value_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_value.LostFocus
        ' Reformats the rate when focus leaves, so "5" becomes "5.00". An empty box becomes ".00",
        ' which Val still reads as 0, so Save rejects it.
        txt_value.Text = Format(Val(txt_value.Text), "#.00")

    End Sub

    Private Sub txt_value_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_value.TextChanged

    End Sub
    ''' <summary>
    ''' Fills the grid and opens the list exactly as Update does, behind the same rights check.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If User_Rights(2) = False Then Exit Sub
        Call OpenConnection()
        SQL = "Select * from Currency_Relation"
        Cmd = New Odbc.OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        Grid1.Rows = 1
        Dim i As Integer
        i = 1
        Do While Reader.Read
            Grid1.Rows = Grid1.Rows + 1
            Grid1.set_TextMatrix(i, 0, i)
            Grid1.set_TextMatrix(i, 3, Reader("Currency1") & "")
            Grid1.set_TextMatrix(i, 2, Reader("Rate"))
            Grid1.set_TextMatrix(i, 1, Reader("Currency2") & "")
            i = i + 1
        Loop
        If Grid1.Rows = 1 Then
            MsgBox("No Records Found.", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
            Cmd_Add.Focus()
        Else
            GroupBox3.Visible = True
            GroupBox2.Enabled = False
            Grid1.Focus()
        End If
    End Sub
End Class
