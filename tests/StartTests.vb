Imports System.IO

''' <summary>
''' The start: behind the trial dialog, the welcome screen's jobs and the Company menu.
''' </summary>
Public Class StartTests
    Implements IDisposable

    ''' <summary>
    ''' DisposeForms disposes every open window and clears each My.Forms default instance, so the
    ''' next test's property reads create fresh forms instead of reusing ones a failed or finished
    ''' test left in some state.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        DisposeForms()
    End Sub

    ''' <summary>
    ''' Reading a form property through My.Forms creates a new default instance whenever the stored
    ''' one is Nothing or disposed, so every Forms.X below gets a live form even after DisposeForms
    ''' has run.
    ''' </summary>
    Private Shared ReadOnly Property Forms As Financial_Accounting.My.MyProject.MyForms
        Get
            Return Financial_Accounting.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Fills the company page, Next, the contact page, Finish and answers Yes.</summary>
    Private Shared Sub CreateCompany(ByVal name As String)
        ' Create new company is pressed on the welcome screen, so the master database must be the
        ' open connection, with str_path at the startup folder, before the button is clicked.
        AtWelcomeScreen()
        ' The replies are used in order: the Sub works the first modal window, the creation
        ' dialog, across both its pages, and "Yes" presses Yes on the next message box that comes
        ' up.
        Using u As New User(CType(Sub(f As Form)
                                      Dim c As Frm_Edit_Company = f
                                      c.txtcompanyname.Text = name
                                      c.txtlegalname.Text = name & " Ltd"
                                      c.cmbbusinesstype.Text = "Architect"
                                      c.cmdnext.PerformClick()
                                      c.txt_contactname.Text = "John Smith"
                                      c.cmdfinish.PerformClick()
                                  End Sub, Action(Of Form)), "Yes")
            ' PerformClick only returns once the modal windows are gone, because User answers them
            ' from timer ticks that run inside their modal message loops.
            Forms.Frm_welcome.cmd_newcompany.PerformClick()
        End Using
    End Sub

    ''' <summary>
    ''' The company connection is closed and str_path pointed back at the startup folder, the same
    ''' steps AtWelcomeScreen takes for the master database, so that Scalar queries the Companys
    ''' list. When no row matches, Scalar returns Nothing; the delete test relies on that.
    ''' </summary>
    Private Shared Function FolderOf(ByVal name As String) As String
        Conn.Close()
        str_path = Application.StartupPath
        Return CStr(Scalar("select Folder_Name from Companys where Company_Name = '" & name & "'"))
    End Function

    ''' <summary>
    ''' Row 0 is the header, so the scan starts at 1. If several rows match, the last one stays
    ''' selected. If none matches, the grid's current row is left as it was.
    ''' </summary>
    Private Shared Sub PickRow(ByVal grid As AxMSFlexGridLib.AxMSFlexGrid, ByVal col As Integer, ByVal value As String)
        For r As Integer = 1 To grid.Rows - 1
            If grid.get_TextMatrix(r, col) = value Then grid.Row = r
        Next
    End Sub

    <Fact>
    Public Sub CreateNewCompany_MakesItsFolderAndListsIt()
        ' Six hex characters of a fresh GUID give a name such as "Create 3f9a1c", so companies
        ' made by different tests in the one master database never share a name for FolderOf to
        ' look up.
        Dim name As String = "Create " & Guid.NewGuid().ToString("N").Substring(0, 6)
        ' The company list looked at and cancelled first, as a user may do, changes nothing.
        AtWelcomeScreen()
        ' The Sub closes whatever modal window Open Company brings up, which cancels it before
        ' anything is chosen.
        Using u As New User(Sub(f As Form) f.Close())
            Forms.Frm_welcome.cmd_openocompany.PerformClick()
        End Using
        CreateCompany(name)
        Dim folder As String = FolderOf(name)
        ' The program names company folders COMP plus exactly four digits, for example COMP0003.
        ' The regex anchors both ends, so a longer or differently prefixed name fails.
        Assert.Matches("^COMP\d{4}$", folder)
        ' The company's own database is opened directly by path, without the login, so its tables
        ' can be read.
        OpenCompany(Application.StartupPath & "\" & folder)
        Assert.Equal(name, Scalar("select Company_Name from Company_Creation"))
        Assert.Equal("John Smith", Scalar("select Person_Name from Company_Contact_Person"))
    End Sub

    <Fact>
    Public Sub OpenCompany_RefusesAWrongPasswordThenLogsIn()
        Dim name As String = "Open " & Guid.NewGuid().ToString("N").Substring(0, 6)
        CreateCompany(name)
        Dim folder As String = FolderOf(name)
        AtWelcomeScreen()
        ' One Frm_Verify window gets two attempts. The wrong password raises a message box while
        ' cmd_login's click runs; no reply is left in the queue by then, so User presses OK, and
        ' the second click with the right password logs in.
        Dim login As Action(Of Form) = Sub(f As Form)
                                           Dim v As Frm_Verify = f
                                           v.txt_username.Text = "admin"
                                           v.txt_password.Text = "wrong"
                                           v.cmd_login.PerformClick()
                                           v.txt_password.Text = "admin"
                                           v.cmd_login.PerformClick()
                                       End Sub
        ' The replies are used in order: the company list picks this company's folder row and
        ' presses Show, then the login Sub works Frm_Verify.
        Using u As New User(CType(Sub(f As Form)
                                      Dim l As Frm_Login = f
                                      PickRow(l.Grid1, 1, folder)
                                      l.cmd_show.PerformClick()
                                  End Sub, Action(Of Form)), login)
            Forms.Frm_welcome.cmd_openocompany.PerformClick()
            ' The whole open sequence shows exactly one message box: the refusal of the wrong
            ' password.
            Assert.Equal({"Invalid User Code or Password."}, u.Messages)
        End Using
        ' After login, str_path points at the company folder, the user id is the name typed, and
        ' the main window's title carries the company name followed by " -F.Y.".
        Assert.Equal(Application.StartupPath & "\" & folder, str_path)
        Assert.Equal("admin", Com_UserID)
        Assert.Contains("(" & name & " -F.Y.", Forms.MDI.Text)
        Assert.True(Forms.MDI.mnueditcompany.Enabled)
    End Sub

    <Fact>
    Public Sub EditCompany_UpdatesTheCompanyAndItsListing()
        Dim name As String = "Edit " & Guid.NewGuid().ToString("N").Substring(0, 6)
        CreateCompany(name)
        Dim folder As String = FolderOf(name)
        OpenCompany(Application.StartupPath & "\" & folder)
        Str_Company_ID = folder
        Dim c As Frm_Edit_Company = Forms.Frm_Edit_Company
        c.Show()
        ' A day-first regional setting, and a year that starts in February before a leap day.
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        ' VB date literals are always month/day/year, so #2/5/2024# is 5 February 2024. Under
        ' en-GB, that date formats as 05/02/2024, so any month/day swap would surface as 2 May.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("en-GB")
        Using u As New User("Yes")
            c.txtcompanyname.Text = name & " Renamed"
            c.dtpFinancial.Value = #2/5/2024# : c.dtpbooks.Value = #2/5/2024#
            c.cmdnext.PerformClick()
            c.cmdfinish.PerformClick()
        End Using
        ' The culture is put back as soon as the save is done, so the reads and comparisons below
        ' run under the thread's original culture.
        Threading.Thread.CurrentThread.CurrentCulture = culture
        Assert.Equal(name & " Renamed", Scalar("select Company_Name from Company_Creation"))
        ' The financial year and the books both start on 5 Feb 2024 and end on 5 Feb 2025, one
        ' calendar year later even though 29 Feb 2024 lies between. The columns are read in the
        ' order of the select.
        Assert.Equal({#2/5/2024#, #2/5/2025#, #2/5/2024#, #2/5/2025#}, Rows("select Fine_Year,Fine_To,Book_From,Book_To from Company_Creation").Rows(0).ItemArray.Select(Function(d) CDate(d)))
        ' The master listing row is renamed in place: the new name still maps to the original
        ' folder rather than to a new entry.
        Assert.Equal(folder, FolderOf(name & " Renamed"))
    End Sub

    <Fact>
    Public Sub CloseCompany_ClosesTheWindowsAndShowsTheWelcomeScreen()
        OpenNewCompany()
        Dim m As MDI = Forms.MDI
        ' Opening Account Group gives the main window at least one MDI child, so Close Company has
        ' something to close.
        m.AccountGroupToolStripMenuItem.PerformClick()
        Assert.NotEmpty(m.MdiChildren)
        Dim welcome As Boolean
        ' Closing the company brings up the welcome screen modally. The Sub records that it was
        ' Frm_welcome, sets Str_Exit to "OK" and closes it, which is the same sequence the other
        ' tests use to leave the welcome screen.
        Using u As New User(CType(Sub(f As Form)
                                      welcome = TypeOf f Is Frm_welcome
                                      Forms.Frm_welcome.Str_Exit = "OK"
                                      f.Close()
                                  End Sub, Action(Of Form)))
            m.mnuclosecompany.PerformClick()
        End Using
        Assert.True(welcome)
        Assert.Empty(m.MdiChildren)
        ' After Close Company, str_path is left empty, not at the startup folder.
        Assert.Equal("", str_path)
    End Sub

    <Fact>
    Public Sub BackupThenRestore_MakesANewCompanyFromTheBackup()
        Dim name As String = "Backup " & Guid.NewGuid().ToString("N").Substring(0, 6)
        CreateCompany(name)
        Dim folder As String = FolderOf(name)
        ' The backup file gets a unique name in the temp folder, prefixed with the company folder,
        ' so repeated runs never overwrite or find an older file.
        Dim backup As String = Path.Combine(Path.GetTempPath(), folder & Guid.NewGuid().ToString("N") & ".pdd")
        AtWelcomeScreen()
        ' The replies are used in order. The company list picks the row, presses Show and then
        ' Cancel on the same dialog. The Frm_Verify_Removec login enters the credentials, then
        ' presses Exit. The backup dialog gets the destination file. "OK" answers the first
        ' message box.
        Using u As New User(CType(Sub(f As Form)
                                      Dim l As Frm_Delete_Company_BACKUP = f
                                      PickRow(l.Grid1, 1, folder)
                                      l.cmd_show.PerformClick()
                                      l.cmd_cancel.PerformClick()
                                  End Sub, Action(Of Form)),
                            CType(Sub(f As Form)
                                      Dim v As Frm_Verify_Removec = f
                                      v.txt_username.Text = "admin"
                                      v.txt_password.Text = "admin"
                                      v.cmd_login.PerformClick()
                                      v.cmd_exit.PerformClick()
                                  End Sub, Action(Of Form)),
                            CType(Sub(f As Form)
                                      Dim b As frM_backup_login = f
                                      b.txt_to.Text = backup
                                      b.cmd_backup.PerformClick()
                                  End Sub, Action(Of Form)),
                            "OK")
            Forms.Frm_welcome.cmdbackup.PerformClick()
            Assert.Contains("Backup completed successfully.", u.Messages)
        End Using
        Assert.True(File.Exists(backup))

        ' Settings > Restore, in the company that is open: No keeps it and adds a new company.
        OpenNewCompany()
        ' The restore runs from a second, newly opened company, so the backup is not restored over
        ' the company it came from.
        Dim r As Frm_Restorer = Forms.Frm_Restorer
        r.Show()
        r.txt_from.Text = backup
        r.TextBox1.Text = "admin"
        r.TextBox2.Text = "admin"
        Using u As New User("No", "OK")
            r.Button1.PerformClick()
            ' Last() is used because the success text must be the final message box, after the
            ' question answered No.
            Assert.Equal("Successfully restore.", u.Messages.Last())
        End Using
        r.Close()
        Conn.Close()
        str_path = Application.StartupPath
        ' With the master database open again, the restored company is the Companys row with the
        ' highest S_no, that is, the one added last.
        Dim restored As String = CStr(Scalar("select Folder_Name from Companys where S_no = (select max(S_no) from Companys)"))
        ' The restored row's Company_Id is the legal name given at creation ("<name> Ltd"), and
        ' its folder holds a Fineaccounts.mdb, so the new company came from the backup.
        Assert.Equal(name & " Ltd", Scalar("select Company_Id from Companys where Folder_Name = '" & restored & "'"))
        Assert.True(File.Exists(Path.Combine(Application.StartupPath, restored, "Fineaccounts.mdb")))
    End Sub

    <Fact>
    Public Sub DeleteCompany_RemovesItFromTheListAndGivesBackTheWelcomeScreen()
        Dim name As String = "Delete " & Guid.NewGuid().ToString("N").Substring(0, 6)
        ' Two companies whose names share a prefix. Only the folder of the exact name is picked,
        ' and the final Null check is also by exact name.
        CreateCompany(name & " Kept")
        CreateCompany(name)
        Dim folder As String = FolderOf(name)
        AtWelcomeScreen()
        Dim listed As New List(Of String)
        ' Each time the company list opens, listed is overwritten with its folder column. The
        ' second run therefore captures the list as it stands after the delete.
        Dim pick As Action(Of Form) = Sub(f As Form)
                                          Dim l As Frm_bkp_Company = f
                                          ' Enumerable.Range(1, Rows - 1) yields the data rows
                                          ' only; for example, Rows = 4 gives 1, 2, 3, skipping
                                          ' header row 0.
                                          listed = Enumerable.Range(1, l.Grid1.Rows - 1).Select(Function(r) l.Grid1.get_TextMatrix(r, 1)).ToList()
                                          PickRow(l.Grid1, 1, folder)
                                          l.cmd_show.PerformClick()
                                      End Sub
        ' Deleted, then Delete Company again and Exit on the user check: each time the welcome screen is back.
        Using u As New User(pick, CType(Sub(f As Form)
                                            Dim v As Frm_Verify_Remove = f
                                            v.txt_username.Text = "admin"
                                            v.txt_password.Text = "admin"
                                            v.cmd_login.PerformClick()
                                        End Sub, Action(Of Form)), "Yes", "OK",
                            pick, CType(Sub(f As Form) CType(f, Frm_Verify_Remove).cmd_exit.PerformClick(), Action(Of Form)))
            Forms.Frm_welcome.cmddeltecompany.PerformClick()
            Assert.Contains("Company successfully deleted.", u.Messages)
            Assert.True(Forms.Frm_welcome.Visible And Forms.Frm_welcome.Enabled)
            Forms.Frm_welcome.cmddeltecompany.PerformClick()
        End Using
        Assert.True(Forms.Frm_welcome.Visible And Forms.Frm_welcome.Enabled)
        Assert.DoesNotContain(folder, listed)
        Assert.Null(FolderOf(name))
    End Sub

    <Fact>
    Public Sub DataConnectivity_PointsTheProgramAtACompanyFile()
        Dim folder As String = OpenNewCompany()
        ' OpenNewCompany returns str_path, the startup path plus "\" plus the folder. The Replace
        ' gives, for example, ".../T1a2b3c4d/Fineaccounts.mdb".
        Dim picked As String = OpenNewCompany().Replace("\", "/") & "/Fineaccounts.mdb"
        ' Exec runs on the open connection, the second company, so only the picked database is
        ' renamed and the window title can tell the two apart.
        Exec("update Company_Creation set Company_Name = 'Picked'")
        Conn.Close()
        str_path = Application.StartupPath
        Dim d As frmMain = Forms.frmMain
        d.Show()
        d.txtDatabasePath.Text = folder & "\Fineaccounts.mdb"
        d.txtUserName.Text = "admin"
        d.txtPassword.Text = "wrong"
        ' Two message boxes are expected: a refusal for the wrong password, then success once the
        ' right one is typed.
        Using u As New User("OK", "OK")
            d.cmdCreate.PerformClick()
            d.txtPassword.Text = "admin"
            d.cmdCreate.PerformClick()
            Assert.Equal({"Connection Failed.", "Data Path Successfully has been created."}, u.Messages)
        End Using
        ' str_path becomes the folder part of the typed path, without the database file name.
        Assert.Equal(folder, str_path)
        ' Select: Mono's file dialog gives the picked file with "/" separators. The user goes to the
        ' company's folder first, as the dialog may start in one left from another run.
        Using u As New User(CType(Sub(f As Form)
                                      ' The first editable combo box is taken as the name box. The
                                      ' folder is typed and opened first, then the file. DoEvents
                                      ' lets the dialog handle each navigation before the next
                                      ' name is typed.
                                      For Each typed As String In {Path.GetDirectoryName(picked), picked}
                                          f.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = typed
                                          f.Controls.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "Open").PerformClick()
                                          Application.DoEvents()
                                      Next
                                  End Sub, Action(Of Form)), "OK")
            d.Button1.PerformClick()
            ' The path box holds exactly what the dialog returned, "/" separators included.
            Assert.Equal(picked, d.txtDatabasePath.Text)
            d.cmdCreate.PerformClick()
            Assert.Equal({"Data Path Successfully has been created."}, u.Messages)
        End Using
        d.Close()
        Assert.Equal(Path.GetDirectoryName(picked), str_path)
        ' The main window's title now shows the renamed company, so the program is reading the
        ' picked database.
        Assert.Contains("(Picked -F.Y", Forms.MDI.Text)
    End Sub

    <Fact>
    Public Sub Licence_AWrongKeyGetsItsMessage()
        Dim l As Frm_Licences = Forms.Frm_Licences
        l.Show()
        l.TextBox1.Text = "A User"
        l.TextBox2.Text = "user@example.com"
        l.TextBox3.Text = "A Company"
        l.TextBox4.Text = "NOT-A-KEY"
        Using u As New User("OK")
            l.Button1.PerformClick()
            ' The message is compared with its leading and trailing spaces exactly.
            Assert.Equal({"       Invalid Key "}, u.Messages)
        End Using
        ' The licence form stays open after a bad key. The Dispose at the end puts it away without
        ' closing it.
        Assert.True(l.Visible)
    End Sub
    <Fact>
    Public Sub NewCompanyFromTheMenu_AsksThenOffersABlankCompany()
        OpenNewCompany()
        ' Rows runs the update through a data adapter, which executes it and fills an empty table.
        ' The name is changed so an offered name could be told from a blank one.
        Rows("update Company_Creation set Company_Name = 'Open One'")
        Dim offered As String = Nothing
        ' The welcome screen opens the creation dialog from its Load: read what it offers, cancel,
        ' then leave the welcome screen once it is up.
        Dim reply As Action(Of Form) = Sub(f As Form)
                                           If TypeOf f Is Frm_Edit_Company Then
                                               offered = CType(f, Frm_Edit_Company).txtcompanyname.Text
                                               f.Close()
                                               Forms.Frm_welcome.Str_Exit = "OK"
                                               ' Closing the welcome screen is posted rather than
                                               ' called, so it runs from the message loop after
                                               ' this reply and the creation dialog's close have
                                               ' returned.
                                               Forms.Frm_welcome.BeginInvoke(New MethodInvoker(AddressOf Forms.Frm_welcome.Close))
                                           End If
                                       End Sub
        ' "Yes" answers the confirmation. The Sub is given twice because both the welcome screen
        ' and the creation dialog are modal and either may be answered first; a call on the
        ' welcome screen does nothing.
        Using u As New User("Yes", reply, reply)
            Forms.MDI.mnu_newcompany.PerformClick()
            ' Single() requires exactly one message box over the whole sequence.
            Assert.Equal("This action will close the company that is now open." & vbNewLine & "Do you want to continue?", u.Messages.Single())
        End Using
        ' The creation dialog offered an empty name, not "Open One", and no company path is left
        ' open.
        Assert.Equal("", offered)
        Assert.Equal("", str_path)
    End Sub

    <Fact>
    Public Sub BackupFromTheSettingsMenu_HandsOverTheOpenCompany()
        Dim folder As String = OpenNewCompany()
        Str_Company_Name = "Menu Backup"
        Forms.MDI.backupmenu.PerformClick()
        Dim b As frM_backup_login = Forms.frM_backup_login
        ' The backup form opened from the menu becomes a child of the main window and is handed
        ' the open company's folder and the name set above.
        Assert.Same(Forms.MDI, b.MdiParent)
        Assert.Equal(folder, b.str_Frompath)
        Assert.Equal("Company - Menu Backup", b.Label1.Text)
    End Sub
End Class
