' Edits the open company's profile in two wizard pages: company details on GroupBox2 and the
' contact person on GroupBox3. Load fills both pages from the first row of Company_Creation and of
' Company_Contact_Person. Next checks the first page and moves to the second, Back returns, and
' Finish saves. The shared globals str_path and Conn choose the database. The code points str_path
' at the startup folder to reach the Companys list, then back at the company folder for its own
' tables, and reopens the connection after each switch.
Imports System.Data.Odbc

Public Class Frm_Edit_Company
    ''' <summary>
    ''' End of the financial period, which is the financial start plus idate, set by cmdnext_Click.
    ''' </summary>
    Dim Vl_Date As Date
    ''' <summary>
    ''' Length of the financial period in days, set only by cmdnext_Click; cmdfinish_Click reuses it
    ''' for Fine_To and Book_To, so Finish uses the value from the latest Next.
    ''' </summary>
    Dim idate As Integer
    ''' <summary>
    ''' Legal name (Company_ID) as loaded, so the duplicate check can skip the company's own row
    ''' even after txtlegalname is edited.
    ''' </summary>
    Dim Parant_COmpany As String
    ''' <summary>
    ''' Checks the first page in order: company name, legal name, legal name not used by another
    ''' company, books date not before the financial start, business type, and books date not past
    ''' the period end. The first failure shows a message, focuses its field and stops; success
    ''' switches to the contact page. Every check runs again on each click.
    ''' </summary>
    Private Sub cmdnext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdnext.Click

        Dim CP As String = ""
        Dim DT As Date
        ' The period runs to the same day a year on, so its length counts the days between: for a
        ' start of 1 Apr 2023 idate is 366 and the end is 1 Apr 2024, for 1 Jan 2024 it is 366 and
        ' the end is 1 Jan 2025.
        DT = dtpFinancial.Value.AddYears(1)
        idate = DateDiff(DateInterval.Day, dtpFinancial.Value.Date, DT.Date)

        If Trim(txtcompanyname.Text) = "" Then
            MsgBox("Please enter company name.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txtcompanyname.Focus()

        ElseIf Trim(txtlegalname.Text) = "" Then
            MsgBox("Please enter company legal name.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txtlegalname.Focus()

        Else
            ' CP keeps the current company's path so it can be restored after the lookup in the
            ' startup folder's database.
            CP = str_path
            str_path = Application.StartupPath
            OpenConnection()
            ' A row here means another company in Companys already has this legal name. The
            ' Company_ID <> Parant_COmpany part lets the company keep its own unchanged name. The
            ' new name is compared after trimming.
            SQL = "Select * from Companys where Company_ID  = '" & QuoteHandler(Trim(txtlegalname.Text)) & "' and Company_ID <>'" & QuoteHandler(Parant_COmpany) & "'"
            Cmd = New OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader()
            If Reader.Read Then
                MsgBox("Company Legal Name already exist.", MsgBoxStyle.Critical, "Financial Accounting (Enterprise Edition)")
                txtlegalname.Focus()
                ' This exit restores str_path and reopens the connection, as the success path does
                ' just below, so later code talks to the company database again.
                str_path = CP
                OpenConnection()
                Exit Sub
            End If
            str_path = CP
            OpenConnection()



            DT = dtpbooks.Value
            ' Lower bound of the books date; the upper bound is checked after business type,
            ' against the start plus idate.
            If DT.Date < dtpFinancial.Value.Date Then
                MsgBox("Books date should be in financial year range.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")

                dtpbooks.Focus()
                Exit Sub
            End If


            Vl_Date = dtpFinancial.Value.AddDays(idate).Date


            If cmbbusinesstype.Text = "" Then
                MsgBox("Please Select  business type.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                cmbbusinesstype.Focus()
                Exit Sub
            ElseIf dtpbooks.Value.Date > dtpFinancial.Value.AddDays(idate).Date Then
                MsgBox("Books Date is out of Financial Range.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                dtpbooks.Focus()
                Exit Sub

            End If

            ' Moving from page 1 to page 2 disables Next and enables Back and Finish, so Finish
            ' becomes available here, after the checks above have passed.
            If GroupBox2.Visible = True Then
                GroupBox2.Visible = False
                GroupBox3.Visible = True
                cmd_back.Enabled = True
                txt_contactname.Focus()
                cmdnext.Enabled = False
                cmdfinish.Enabled = True
            ElseIf GroupBox3.Visible = True Then
                If Trim(txt_contactname.Text) = "" Then
                    MsgBox("Enter Contact Person Name", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                    Exit Sub
                ElseIf txt_role.Text = "" Then
                    MsgBox("Select Role of Person.", MsgBoxStyle.Exclamation, "Financial Accounting (Enterprise Edition)")
                    Exit Sub
                Else

                End If
            End If
        End If


    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_cancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Undoes the page switch made by Next and restores the first page's button states, with Finish
    ''' off again. On the first page nothing happens.
    ''' </summary>
    Private Sub cmd_back_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmd_back.Click
        If GroupBox3.Visible = True Then
            GroupBox3.Visible = False
            GroupBox2.Visible = True
            cmd_back.Enabled = False
            cmdnext.Enabled = True
            cmdfinish.Enabled = False

        ElseIf GroupBox2.Visible = True Then


        End If

    End Sub

    Private Sub Frm_Edit_Company_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated

    End Sub

    ''' <summary>
    ''' F1 opens help through the help button's handler; the form's KeyDown sees keys typed into
    ''' child controls only when KeyPreview is on.
    ''' </summary>
    Private Sub Frm_Edit_Company_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            Button4_Click(cmd_help, e)
        End If
    End Sub

    ''' <summary>
    ''' Fills both pages from whichever database str_path points at when the form loads. Appending
    ''' "" turns a DBNull column into an empty string, so a missing value leaves its field blank.
    ''' </summary>
    Private Sub Frm_CreateCompany_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GroupBox3.Location = New Point(2, 51)
        OpenConnection()
        SQL = "Select * from Company_Creation"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader()

        If Reader.Read Then
            txtcompanyname.Text = Reader.Item("Company_name") & ""
            txtlegalname.Text = Reader.Item("Company_ID") & ""
            Parant_COmpany = Reader.Item("Company_ID") & ""
            txtstreet.Text = Reader.Item("Street") & ""
            txt_street2.Text = Reader.Item("Street2") & ""
            txtcity.Text = Reader.Item("City") & ""
            TextBox1.Text = Reader.Item("State") & ""
            TextBox2.Text = Reader.Item("Zip_Code") & ""
            ComboBox1.Text = Reader.Item("Country") & ""
            txtphone.Text = Reader.Item("Phone") & ""
            txt_fax.Text = Reader.Item("Fax") & ""
            txt_email.Text = Reader.Item("E_mail") & ""
            txt_website.Text = Reader.Item("Web_site") & ""
            cmb_annual_revenue.Text = Reader.Item("Annual_Revenue") & ""
            cmbbusinesstype.Text = Reader.Item("Business_type") & ""
            ' The financial start is set through Text and the books date through Value; both
            ' depend on the stored column converting to a date.
            dtpFinancial.Text = Reader.Item("Fine_Year") & ""
            dtpbooks.Value = Reader.Item("Book_From") & ""


        End If
        OpenConnection()
        SQL = "Select * from Company_Contact_Person"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader()

        If Reader.Read Then
            txt_contactname.Text = Reader.Item("person_Name") & ""
            txt_streetname.Text = Reader.Item("Street") & ""
            txt_city.Text = Reader.Item("City") & ""
            txt_state.Text = Reader.Item("State") & ""
            txt_phone.Text = Reader.Item("Phone") & ""
            txt_contact_fax.Text = Reader.Item("Fax") & ""
            txt_role.Text = Reader.Item("Role") & ""
            txt_contactperson_email.Text = Reader.Item("E_Mail") & ""
            website2.Text = Reader.Item("Web_Site") & ""
            txt_country.Text = Reader.Item("Country") & ""
            txt_zipcode.Text = Reader.Item("Zip_Code") & ""


        End If

    End Sub

    ''' <summary>
    ''' Opens FAHelp.chm from the application folder; any error raised here is shown with its
    ''' description, and the error number becomes the message box title.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_help.Click
        On Error GoTo L0
        Dim strpath As String
        strpath = Application.StartupPath & "\FAHelp.chm"
        hpAdvancedCHM.HelpNamespace = strpath
        Help.ShowHelp(Me, hpAdvancedCHM.HelpNamespace)
        Exit Sub
L0:
        MsgBox(Err.Description, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Err.Number)
    End Sub

    ''' <summary>
    ''' Every field's KeyDown on both pages passes its key event to the shared sendKeyss helper, so
    ''' each field gets the same keyboard handling.
    ''' </summary>
    Private Sub txtcompanyname_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcompanyname.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txtcompanyname_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcompanyname.TextChanged

    End Sub

    Private Sub txtlegalname_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtlegalname.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txtlegalname_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtlegalname.LostFocus

    End Sub

    Private Sub txtlegalname_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtlegalname.TextChanged

    End Sub
    Private Sub txtstreet_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtstreet.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txtstreet_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtstreet.TextChanged

    End Sub

    Private Sub txt_street2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_street2.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_street2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_street2.TextChanged

    End Sub

    Private Sub txtcity_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcity.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txtcity_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtcity.TextChanged

    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub

    Private Sub ComboBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

    End Sub
    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtphone.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtphone.TextChanged

    End Sub

    Private Sub txt_fax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_fax.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_fax.TextChanged

    End Sub

    Private Sub txt_email_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_email.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_email_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_email.TextChanged

    End Sub

    Private Sub txt_website_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_website.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_website_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_website.TextChanged

    End Sub

    Private Sub dtpFinancial_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpFinancial.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub dtpFinancial_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFinancial.ValueChanged

    End Sub

    Private Sub dtpbooks_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dtpbooks.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub dtpbooks_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpbooks.ValueChanged

    End Sub
    Private Sub cmbbusinesstype_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmbbusinesstype.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub cmbbusinesstype_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbbusinesstype.SelectedIndexChanged

    End Sub

    Private Sub cmb_annual_revenue_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cmb_annual_revenue.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub cmb_annual_revenue_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmb_annual_revenue.SelectedIndexChanged

    End Sub

    Private Sub txt_contactname_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_contactname.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_contactname_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_contactname.TextChanged

    End Sub
    Private Sub txt_streetname_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_streetname.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_streetname_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_streetname.TextChanged

    End Sub

    Private Sub txt_city_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_city.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_city_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_city.TextChanged

    End Sub

    Private Sub txt_state_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_state.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_state_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_state.TextChanged

    End Sub

    Private Sub txt_country_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_country.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_country_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_country.SelectedIndexChanged

    End Sub

    Private Sub txt_phone_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_phone.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_contactperson_email_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_contactperson_email.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub website2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles website2.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_role_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_role.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_zipcode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_zipcode.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_contact_fax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_contact_fax.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub cmb_security_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub

    Private Sub txt_username_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub

    Private Sub txt_password_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub

    Private Sub txt_verify_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub

    Private Sub txt_symbol_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub

    Private Sub txt_formal_name_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub

    ''' <summary>
    ''' Saves both pages after a rights check and a Yes/No confirmation. If User_Rights(3) is False
    ''' it exits without a message. It updates the company's name and legal name in the Companys
    ''' list in the startup database, then rewrites the profile and contact tables in the company
    ''' database.
    ''' </summary>
    Private Sub cmdfinish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdfinish.Click

        If User_Rights(3) = False Then
            Exit Sub
        ElseIf MsgBox("Save this information ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Financial Accounting (Enterprise Edition)") = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim CP As String = str_path
        If Trim(txt_contactname.Text) = "" Then
            MsgBox("Please Enter Contact Person Name.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_contactname.Focus()

            Exit Sub
        End If

        ' From the welcome screen no company is open (str_path = ""): Finish makes one first, a
        ' folder COMPnnnn holding a copy of the blank company database and its Companys row, as
        ' Frm_Restorer does for a restored company. The writes below then go to the new company.
        Dim Creating As Boolean = (CP = "")
        If Creating Then
            str_path = Application.StartupPath
            Conn.Close()
            OpenConnection()
            Dim snod As Integer
            Cmd = New OdbcCommand("select Max(S_no) as ver1 from Companys", Conn)
            Reader = Cmd.ExecuteReader
            ' Max over an empty table gives NULL, so Val("") yields 0 and the first company gets
            ' S_no 1; otherwise the new number is one above the highest.
            If Reader.Read Then snod = CInt(Val(Reader.Item("Ver1") & "") + 1)
            ' The folder name comes from that number: 1 gives COMP0001 and 27 gives COMP0027, and
            ' a number over four digits is written in full.
            Str_Company_ID = "COMP" & Format(snod, "0###")
            System.IO.Directory.CreateDirectory(Application.StartupPath & "\" & Str_Company_ID)
            FileCopy(Application.StartupPath & "\Blank\Fineaccounts.mdb", Application.StartupPath & "\" & Str_Company_ID & "\Fineaccounts.mdb")
            ' ODBC binds ? placeholders by position, not by name, so the parameters must be added
            ' in the column order of the statement.
            Cmd = New OdbcCommand("Insert into Companys(S_no,Company_id,Company_Name,Folder_Name) values (?,?,?,?)", Conn)
            Cmd.Parameters.AddWithValue("@S_no", snod)
            Cmd.Parameters.AddWithValue("@Company_id", Trim(txtlegalname.Text))
            Cmd.Parameters.AddWithValue("@Company_Name", Trim(txtcompanyname.Text))
            Cmd.Parameters.AddWithValue("@Folder_Name", Str_Company_ID)
            Cmd.ExecuteReader()
            CP = Application.StartupPath & "\" & Str_Company_ID
        End If

        str_path = Application.StartupPath
        Conn.Close()
        OpenConnection()

        ' Matches on Folder_Name through the global Str_Company_ID, which names the open company's
        ' folder when editing, or the folder just made when creating. In the second case it
        ' rewrites the values just inserted.
        SQL = "Update Companys Set Company_Name = '" & QuoteHandler(Trim(txtcompanyname.Text)) & "' ,Company_ID = '" & QuoteHandler(Trim(txtlegalname.Text)) & "' where Folder_Name = '" & QuoteHandler(Trim(Str_Company_ID)) & "'"

        Cmd = New OdbcCommand(SQL, Conn)

        Cmd.ExecuteReader()
        ' Switches back to the company database; CP is either the path saved on entry or the new
        ' folder.
        str_path = CP
        Conn.Close()
        OpenConnection()

        ' With no WHERE clause, every row of Company_Creation receives these values, and Load
        ' reads back the first. Dates go in as #MM/dd/yyyy# literals, and the backslash keeps a
        ' literal slash whatever the culture's date separator. Fine_To is the start plus idate.
        ' Book_To is the books date plus idate, so 15 June with idate 365 gives 15 June a year on
        ' when no 29 February falls between.
        SQL = "UPDATE Company_Creation Set S_No =1,Company_Name= '" & QuoteHandler(Trim(txtcompanyname.Text)) & "',Company_Id  ='" & QuoteHandler(Trim(txtlegalname.Text)) & "',Street = '" & QuoteHandler(Trim(txtstreet.Text)) & "',Street2= '" _
       & QuoteHandler(Trim(txt_street2.Text)) & "',City= '" & QuoteHandler(Trim(txtcity.Text)) & "',State = '" & QuoteHandler(Trim(TextBox1.Text)) & "',Zip_Code = '" & _
       QuoteHandler(TextBox2.Text) & "',Country = '" & QuoteHandler(ComboBox1.Text) & "',Phone = '" & QuoteHandler(txtphone.Text) & "',Fax= '" & QuoteHandler(Trim(txt_fax.Text)) & "',E_Mail = '" & QuoteHandler(Trim(txt_email.Text)) & "',Web_Site = '" & _
       QuoteHandler(Trim(txt_website.Text)) & "',Fine_Year= #" & Format(dtpFinancial.Value.Date, "MM\/dd\/yyyy") & "#,Book_From=#" & Format(dtpbooks.Value.Date, "MM\/dd\/yyyy") & "#,BUSINESS_TYPE='" & _
       QuoteHandler(Trim(cmbbusinesstype.Text)) & "',ANNUAL_REVENUE='" & QuoteHandler(cmb_annual_revenue.Text) & "',Fine_To=#" & Format(dtpFinancial.Value.AddDays(idate).Date, "MM\/dd\/yyyy") & "#,Book_To=#" & Format(dtpbooks.Value.AddDays(idate).Date, "MM\/dd\/yyyy") & "#"


        Cmd = New OdbcCommand(SQL, Conn)

        Cmd.ExecuteReader()


        ' Like the profile update, this sets every row of Company_Contact_Person from the contact
        ' page, trimming only some of the fields.
        SQL = "Update Company_Contact_Person  set S_No =1,Person_Name='" & QuoteHandler(Trim(txt_contactname.Text)) & "' ,Street='" & QuoteHandler(Trim(txt_streetname.Text)) & "',City='" & QuoteHandler(Trim(txt_city.Text)) & "',State='" & QuoteHandler(Trim(txt_state.Text)) & "',Country='" & QuoteHandler(txt_country.Text) & "',Phone='" & QuoteHandler(txt_phone.Text) & "',Zip_Code='" & QuoteHandler(txt_zipcode.Text) & "',E_Mail='" & QuoteHandler(txt_contactperson_email.Text) & "',Fax='" & QuoteHandler(txt_contact_fax.Text) & "',web_Site='" & QuoteHandler(website2.Text) & "',Role='" & QuoteHandler(txt_role.Text) & "'"

        Cmd = New OdbcCommand(SQL, Conn)

        Cmd.ExecuteReader()

        ' A company made from the welcome screen is not open yet: the title stays.
        If Creating Then
            Me.Close()
            Exit Sub
        End If

        ' When an already open company is edited, the main window title is refreshed with the
        ' saved name and financial start date. The date is turned into text by the current
        ' culture's default Date-to-string conversion.
        MDI.Text = "Financial Accounting (Enterprise Edition) (" & Trim(txtcompanyname.Text) & " -F.Y. From " & CDate(dtpFinancial.Value.Date) & ")"

        Me.Close()

    End Sub

    Private Sub cmb_security_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
