' Supports the item form's barcode preview, printing and group lookup. Two text boxes are mirrored
' into preview labels, and key presses from the inputs go to sendKeyss. Changing the parent group
' reloads the item group list from Item_Group_Creation. The print handler checks save state,
' rights and barcode length, then reads the first Company_Creation row. It fills one main, one
' detail and one extra row of a CRDataSet and binds it to Frm_Reporter, which is shown modally.
' Queries reuse the shared SQL, Cmd, Reader and Conn, and OpenConnection is called before each
' query.
Imports System.Data.Odbc
Partial Public Class Frm_Item_Group
    Inherits System.Windows.Forms.Form

    Friend WithEvents Cmd_update As System.Windows.Forms.Button
    Friend WithEvents Cmd_Save As System.Windows.Forms.Button
    Friend WithEvents BARCA As System.Windows.Forms.Label
    Friend WithEvents BARVALUE As System.Windows.Forms.Label

    ''' <summary>
    ''' SETBarcode redraws the preview from the symbology, and the BARVALUE label keeps the raw text
    ''' for printing.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox1.TextChanged
        ''Handles the Text changed Event to display in the respective Symbology(E.g Code39 /UPC)
        SETBarcode(Me.Symbology, TextBox1, bARCODE, Me)
        BARVALUE.Text = Me.TextBox1.Text
    End Sub

    Private Sub TextBox2_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As System.EventArgs) Handles TextBox2.TextChanged
        ' When the BARCA label is visible, Cmd_Print_Click reads its text as the printed caption.
        BARCA.Text = TextBox2.Text
    End Sub

    Private Sub Cmd_Print_Click(sender As System.Object, e As System.EventArgs) Handles Cmd_Print.Click
        Dim Company_Address, CompanyName, ITEMREF, BACOLOR, ITEMAAME, Unit, Group, Compan As String
        Dim MRP, PURPRICE, DEVCODE, SALES As String
        ' An enabled Save button is taken to mean unsaved changes, and answering No moves focus to
        ' Save and cancels printing.
        If Cmd_Save.Enabled = True Then
            If MsgBox("You have not saved the records yet." & vbCrLf & "Do you want to continue print anyway?", MsgBoxStyle.Information + MsgBoxStyle.YesNo, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.No Then
                Cmd_Save.Focus() : Exit Sub
            End If
        End If

        Compan = Nothing
        ' These locals shadow the label fields of the same name, so the labels are reached through
        ' Me. in the rest of this method.
        Dim BARCA As String = ""
        Dim BARVALUE As String = ""
        ' Without right 5 the handler does nothing and shows no message.
        If User_Rights(5) = False Then
        Else

            If TextBox1.Enabled = True Then
                ' The check runs only while TextBox1 is enabled, so for example "AB" (length 2) is
                ' rejected.
                If Len(TextBox1.Text) < 3 Then
                    MsgBox("Your Barcode length is shorter than 3 characters.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                    TextBox1.Focus()
                    Exit Sub
                End If
            End If
            ' A blank caption becomes a single space, and this raises TextChanged so the BARCA
            ' label shows that space too.
            If Me.TextBox2.Text = "" And Me.BARCA.Visible = True Then
                Me.TextBox2.Text = " "
            End If
            Company_Address = ""
            CompanyName = ""
            ITEMREF = ""
            ITEMAAME = ""
            ''''Printing Module Starts
            Crpt_Form = Me.Name ''This Line is used to identify when the Fucntion is called from which form and Name (Eg:Ledger_Creation) of the form is stored in the Variable Crpt_Form

            Dim bc As String
            Dim BARSIZE3 As Double
            ' BarfontSize1 is read right after BARCODE_PROPERTIES runs with the barcode font name,
            ' and a hidden caption falls back to size 0.6.
            If Me.BARCA.Visible = True Then
                BARCA = Me.BARCA.Text : bc = Me.bARCODE.Font.Name
                BARCODE_PROPERTIES(bc)
                BARSIZE3 = BarfontSize1
            Else
                BARCA = ""
                BARSIZE3 = 0.6
            End If

            ' A hidden barcode prints with empty text and an empty value.
            If Me.bARCODE.Visible = True Then
                If Me.BARVALUE.Visible = True Then
                    BARVALUE = Me.BARVALUE.Text
                End If
            Else
                Me.bARCODE.Text = ""
                BARVALUE = ""
            End If

            OpenConnection()
            SQL = "Select * from Company_Creation"
            Cmd = New OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader
            ' Only the first company row is used. Appending "" turns null fields into empty
            ' strings, and Trim drops the spaces left outside when edge parts are empty.
            If Reader.Read Then
                Company_Address = Reader("Company_Name") & ""
                ITEMAAME = Reader("Company_id") & ""
                CompanyName = Reader("Street") & ""
                CompanyName = Trim(CompanyName & " " & Reader("Street2") & "" & " " & Reader("City") & "" & " " & Reader("Zip_Code") & "" & " " & Reader("State") & "" & " " & Reader("Country") & "")
            End If
            Dim Forbarcode As Boolean = bARCODE.Visible


            Dim DS2 As New CRDataSet
            Dim DS3 As New CRDataSet()

            '==================PURINVOICE=============
            DS3.EnforceConstraints = False

            ' Constraints stay off while rows are added and are turned back on after the last one.
            ' Each price gets the currency symbol appended, for example "100" followed by the
            ' symbol.
            DS3.MainTable.AddMainTableRow(BARSIZE3, Company_Address, CompanyName, txt_item_name.Text, txt_itemcode.Text, txt_item_group.Text, Txt_Unit.Text, txt_sale.Text & Get_Currencty_Symboll(), txt_mrp.Text & Get_Currencty_Symboll(), txt_purprice.Text & Get_Currencty_Symboll(), txt_devprice.Text & Get_Currencty_Symboll(), txt_comments.Text, BARVALUE, BARCA, bARCODE.Text)

            Dim R As String = Format(Me.bARCODE.ForeColor.R, "#000")
            Dim G As String = Format(Me.bARCODE.ForeColor.G, "#000")
            Dim B As String = Format(Me.bARCODE.ForeColor.B, "#000")
            Dim RC As String = R & G & B

            Dim R1 As String = Format(Me.bARCODE.BackColor.R, "#000")
            Dim G1 As String = Format(Me.bARCODE.BackColor.G, "#000")
            Dim B1 As String = Format(Me.bARCODE.BackColor.B, "#000")
            Dim RB As String = R1 & G1 & B1

            ' The font name fills three columns, and Forbarcode records whether the barcode was
            ' visible.
            DS3.DetailTable.AddDetailTableRow(1, bARCODE.Font.Name, bARCODE.Font.Name, bARCODE.Font.Name, BSIZE, "", "", "", "", "", Forbarcode, GetHexColorForeround(bARCODE.ForeColor), GetHexColorBackground(bARCODE.BackColor))
            ' ComboBox2 and ComboBox1 text are passed into the third table.
            DS3.DataTable1.AddDataTable1Row(1, "", "", "", Me.ComboBox2.Text, Me.ComboBox1.Text, "", "", "", "", "", "", "", "", "", "")
            DS3.EnforceConstraints = True
            ' All three binding sources share the one DataSet. ShowDialog(Me) blocks until the
            ' report closes.
            Frm_Reporter.MainTableBindingSource.DataSource = DS3
            Frm_Reporter.DetailTableBindingSource.DataSource = DS3
            Frm_Reporter.DataTable1BindingSource.DataSource = DS3
            Frm_Reporter.ShowDialog(Me)


        End If
    End Sub

    ''' <summary>
    ''' Key presses are handed to sendKeyss.
    ''' </summary>
    Private Sub ComboBox1_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Despite its name, this handler serves ComboBox2.
    ''' </summary>
    Private Sub ComboBox1_KeyDown1(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles ComboBox2.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged_1(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub ComboBox1_KeyDown2(sender As System.Object, e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged_2(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub txt_devprice_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Button1_Click_1(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' The creation form opens as a child of MDI. Refresh repaints it if it was already open.
        Frm_Item_Group_Creation.MdiParent = MDI
        Frm_Item_Group_Creation.Show()
        Frm_Item_Group_Creation.Refresh()
    End Sub

    Private Sub Button2_Click(sender As System.Object, e As System.EventArgs) Handles Button2.Click
        Frm_Unit.MdiParent = MDI
        Frm_Unit.Show()
        Frm_Unit.Refresh()
    End Sub

    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        ' Button3 runs the update handler, passing Cmd_update as the sender.
        Cmd_update_Click(Cmd_update, e)
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' An empty parent clears the group list without querying.
        If ComboBox2.Text = "" Then
            Me.txt_item_group.Items.Clear()
        Else
            OpenConnection()
            ' ODBC binds "?" by position, so the parameter name given below is not used for
            ' matching.
            SQL = "select * from Item_Group_Creation where Under = ?"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("@Under", ComboBox2.Text)
            Reader = Cmd.ExecuteReader
            Me.txt_item_group.Items.Clear()
            ' The blank first entry allows no group to be chosen, and "& """ keeps null group
            ' names as empty items.
            Me.txt_item_group.Items.Add("")
            Do While Reader.Read
                Me.txt_item_group.Items.Add(Reader("Item_Group") & "")
            Loop
        End If
    End Sub

    Private Sub ComboBox2_SelectionChangeCommitted(sender As Object, e As System.EventArgs)

    End Sub

    Private Sub Grid1_Enter(sender As Object, e As System.EventArgs)


    End Sub
End Class
