Imports System.IO
Imports System.Reflection
Imports Financial_Accounting.My.MyProject

''' <summary>
''' Settings and Help, logged in as the administrator on a company of the test's own.
''' </summary>
Public Class SettingsTests
    Implements IDisposable
    ''' <summary>
    ''' All tests work on the main window's default instance, whose menus show the logged-in user's
    ''' rights.
    ''' </summary>
    Private ReadOnly Main As MDI = Forms.MDI

    Public Sub New()
        OpenNewCompany()
        ' The company's administrator logs in with the default code and password; any message here
        ' would mean the log-in failed.
        Assert.Empty(LogIn("admin", "admin"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Forms left open by a test are disposed, so the next test gets new default instances.
        DisposeForms()
    End Sub

    ''' <summary>
    ''' Clicks an item of the main window and checks that it opened the form. Hidden in a test (its
    ''' Load runs the trial), the main window only takes the form in without showing it: the form is
    ''' let go, and the test shows the next one of its kind on its own.
    ''' </summary>
    Private Sub ClickMenu(ByVal item As ToolStripItem, ByVal opened As Form)
        item.PerformClick()
        ' The menu item must have made the main window the form's MDI parent.
        Assert.Same(Main, opened.MdiParent)
        ' Disposing it means the next use of the same default form property creates a new
        ' instance, which the test then shows itself.
        opened.Dispose()
    End Sub

    ''' <summary>
    ''' Shows a form as the active window. The tests' display has no window manager, so Mono raises
    ''' no Activated there; in the main window it does, and the user forms fill their lists then.
    ''' </summary>
    Private Shared Sub ShowActive(ByVal f As Form)
        f.Show()
        ' OnActivated is protected, so it is called through reflection to raise Activated by hand.
        GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {EventArgs.Empty})
    End Sub

    ''' <summary>Logs in through the login screen; returns the messages it gave.</summary>
    Private Function LogIn(ByVal code As String, ByVal password As String) As List(Of String)
        ' The login screen is the default instance, shown fresh for each log-in.
        Dim v = Forms.Frm_Verify
        v.Show()
        v.txt_username.Text = code
        v.txt_password.Text = password
        Using u As New User()
            v.cmd_login.PerformClick()
            ' A failed log-in leaves the screen up; it is closed so the next log-in starts on a
            ' new instance.
            If v.Visible Then v.Close()
            ' The messages are read before the User is disposed.
            Return u.Messages
        End Using
    End Function

    ''' <summary>Makes a user through New User, with Save and the rights of the given menu items.</summary>
    Private Sub NewUser(ByVal code As String, ByVal ParamArray items() As String)
        ' The menu item is checked first; that instance is disposed, and the property below gives
        ' a new one.
        ClickMenu(Main.NewUserMenu, Forms.Frm_User_Creation)
        Dim f = Forms.Frm_User_Creation
        f.Show()
        f.txt_user_name.Text = code & " name"
        f.txt_user_id.Text = code
        f.txt_user_password.Text = "pw"
        f.txt_verify.Text = "pw"
        ' Rights are given by ticking the tree nodes whose text matches a listed menu item; a user
        ' made with no items gets no rights.
        Tick(f.TreeView1.Nodes, items)
        f.chk_printing.Checked = True
        Using u As New User()
            ' Button1 saves the user; any message would mean the save was refused.
            f.Button1.PerformClick()
            Assert.Empty(u.Messages)
        End Using
        f.Close()
    End Sub

    ''' <summary>
    ''' Walks the tree depth-first and ticks every node whose text equals one of the items, at any
    ''' level, so a name found twice is ticked twice.
    ''' </summary>
    Private Shared Sub Tick(ByVal nodes As TreeNodeCollection, ByVal items() As String)
        For Each n As TreeNode In nodes
            If items.Contains(n.Text) Then n.Checked = True
            Tick(n.Nodes, items)
        Next
    End Sub

    <Fact>
    Public Sub NewUserSeesOnlyTheMenusHisRightsAllow()
        NewUser("clerk", "Open Company")
        ' The password is not stored as typed.
        Assert.NotEqual("pw", Scalar("select User_Password from User_Creation where User_ID = 'clerk'"))

        ' The clerk's only right is Open Company, so that menu is on and creating a company,
        ' masters and user management are off.
        Assert.Empty(LogIn("clerk", "pw"))
        Assert.True(Main.mnuopencompany.Enabled)
        Assert.False(Main.mnu_newcompany.Enabled)
        Assert.False(Main.mnumaster.Enabled)
        Assert.False(Main.usermenu.Enabled)
    End Sub

    <Fact>
    Public Sub ModifiedUserGetsTheNewRights()
        NewUser("clerk", "Open Company")
        ClickMenu(Main.ModifyUserMenu, Forms.Frm_User_Modification)
        Dim f = Forms.Frm_User_Modification
        ShowActive(f)
        f.cmb_User_name.SelectedItem = "clerk"
        ' Choosing the user loads his saved rights into the tree, which shows them ticked.
        Assert.True(f.TreeView1.Nodes(0).Nodes(0).Nodes(1).Checked)
        Tick(f.TreeView1.Nodes, {"Customer"})
        Using u As New User()
            f.Button1.PerformClick()
            Assert.Empty(u.Messages)
        End Using
        f.Close()

        Assert.Empty(LogIn("clerk", "pw"))
        ' Ticking Customer also enables its parent Masters menu, and the earlier Open Company
        ' right is kept.
        Assert.True(Main.mnucustomer.Enabled)
        Assert.True(Main.mnumaster.Enabled)
        Assert.True(Main.mnuopencompany.Enabled)
    End Sub

    <Fact>
    Public Sub DeletedUserCanNotLogIn()
        NewUser("clerk", "Open Company")
        ClickMenu(Main.DeleteuserMenu, Forms.Frm_Delete)
        Dim f = Forms.Frm_Delete
        ShowActive(f)
        f.cmb_user.SelectedItem = "clerk"
        ' "Yes" answers the delete confirmation, which is the only message.
        Using u As New User("Yes")
            f.Button1.PerformClick()
            Assert.Equal({"Are you sure want to Delete ?"}, u.Messages)
        End Using
        f.Close()

        ' Once deleted, the same code and password are refused.
        Assert.Equal({"Invalid User Code or Password."}, LogIn("clerk", "pw"))
    End Sub

    <Fact>
    Public Sub OnlyAnAdministratorDeletesAUserAndNobodyHimself()
        NewUser("clerk", "Delete User")
        NewUser("typist")
        ' The clerk, holding Delete User, logs in and opens the delete form straight away.
        Assert.Empty(LogIn("clerk", "pw"))
        Dim f = Forms.Frm_Delete
        ShowActive(f)
        ' The list offers an empty entry and the other user only, without the clerk and the
        ' administrator.
        Assert.Equal({"", "typist"}, f.cmb_user.Items.Cast(Of String))
        f.cmb_user.SelectedItem = "typist"
        Using u As New User()
            f.Button1.PerformClick()
            Assert.Equal({"You do not have the permission to delete this user."}, u.Messages)
        End Using
        f.Close()
        ' All three users remain: the administrator, the clerk and the typist.
        Assert.Equal(3, CInt(Scalar("select count(*) from User_Creation")))
    End Sub

    <Fact>
    Public Sub UserPermissionWritesTheRightsAUserLogsInWith()
        NewUser("clerk", "Open Company")
        ClickMenu(Main.UserPermissionMenu, Forms.Frm_User_Permission)
        Dim f = Forms.Frm_User_Permission
        ShowActive(f)
        f.ComboBox1.SelectedItem = "clerk"
        ' After this save the clerk logs in with Vendor but without Open Company, so the rights
        ' written here replace the ones he was created with.
        Tick(f.TreeView1.Nodes, {"Permission", "Master", "Vendor"})
        f.Button1.PerformClick()
        f.Close()

        Assert.Empty(LogIn("clerk", "pw"))
        Assert.True(Main.mnu_vendor.Enabled)
        Assert.False(Main.mnuopencompany.Enabled)
    End Sub

    ''' <summary>
    ''' Saves a credit note on the given date with nothing else filled and returns the messages it
    ''' gave, so callers look only for the freeze message.
    ''' </summary>
    Private Function SaveCreditNoteDatedOn(ByVal d As Date) As List(Of String)
        Dim v = Forms.Frm_Credit
        v.Show()
        v.dtp_Date.Value = d
        Using u As New User()
            v.Cmd_Save.PerformClick()
            v.Close()
            Return u.Messages
        End Using
    End Function

    <Fact>
    Public Sub FrozenDateRefusesAVoucherUntilUnfrozen()
        ' The freeze runs up to 30 days after the company's year start, and the note is dated on
        ' that last frozen day.
        Dim frozen As Date = CDate(Scalar("select Fine_Year from Company_Creation")).AddDays(30)
        ClickMenu(Main.FreezDateMenu, Forms.Frm_Freeze_DateD)
        Dim f = Forms.Frm_Freeze_DateD
        f.Show()
        f.To_Date.Value = frozen
        f.cmd_ok.PerformClick()
        Assert.Contains("Date has been freeze.", SaveCreditNoteDatedOn(frozen))

        ' The first Unfreeze is answered "No" and keeps the freeze row; the second is answered
        ' "Yes" and lifts it, after which the same date is accepted.
        Using u As New User("No", "Yes")
            Main.UnFreezeDateMenu.PerformClick()
            Assert.Equal(1, CInt(Scalar("select count(*) from Freeze_Date")))
            Main.UnFreezeDateMenu.PerformClick()
            Assert.Equal({"Are you sure want to Unfreeze the Date ?", "Are you sure want to Unfreeze the Date ?"}, u.Messages)
        End Using
        Assert.DoesNotContain("Date has been freeze.", SaveCreditNoteDatedOn(frozen))
    End Sub

    <Fact>
    Public Sub FreezeEndsOnItsToDate()
        Dim d As Date = CDate(Scalar("select Fine_Year from Company_Creation")).AddDays(30)
        Dim f = Forms.Frm_Freeze_DateD
        f.Show()
        f.To_Date.Value = d
        f.cmd_ok.PerformClick()
        Using u As New User()
            ' Check_Freez refuses the freeze's own To date and allows the day after, e.g. year
            ' start + 30 refused and + 31 allowed.
            Assert.False(Check_Freez(d))
            Assert.True(Check_Freez(d.AddDays(1)))
        End Using
    End Sub

    <Fact>
    Public Sub CurrentDateShowsOnNewVouchers()
        ' A date 45 days into the year is set as the working date, which a newly shown credit note
        ' then takes.
        Dim d As Date = CDate(Scalar("select Fine_Year from Company_Creation")).AddDays(45)
        ClickMenu(Main.CurrentDateMenu, Forms.Today_Date)
        Dim f = Forms.Today_Date
        f.Show()
        f.From_Date.Value = d
        f.cmd_ok.PerformClick()

        Dim v = Forms.Frm_Credit
        v.Show()
        Assert.Equal(d, v.dtp_Date.Value.Date)
        v.Close()
    End Sub

    <Fact>
    Public Sub ChangedPasswordIsNeededAtTheNextLogin()
        ClickMenu(Main.changepasswordmenu, Forms.Frm_Change_Password)
        Dim f = Forms.Frm_Change_Password
        f.Show()
        f.txt_present.Text = "wrong"
        f.txt_password.Text = "secret"
        f.txt_confirm.Text = "secret"
        Using u As New User()
            ' The first click has the wrong current password and is refused; the second, with
            ' "admin", changes it to "secret".
            f.Button1.PerformClick()
            f.txt_present.Text = "admin"
            f.Button1.PerformClick()
            Assert.Equal({"Current Password not match !", "Successfully change !"}, u.Messages)
        End Using
        f.Close()

        ' The old password no longer logs in, and the new one does.
        Assert.Equal({"Invalid User Code or Password."}, LogIn("admin", "admin"))
        Assert.Empty(LogIn("admin", "secret"))
    End Sub

    <Fact>
    Public Sub BarcodeSettingsPersist()
        ClickMenu(Main.BarcodeSettingToolStripMenuItem, Forms.Frm_Barcodesetting)
        Dim f = Forms.Frm_Barcodesetting
        f.Show()
        f.CheckBoxEnablebarcode.Checked = True
        f.ComboBox2.SelectedItem = "CODE39"
        Assert.Equal("*012345012345*", f.barcodelabel.Text)
        f.CheckBox1.Checked = True
        ' The colours are set on the label directly, as the colour dialogs would leave them.
        f.barcodelabel.BackColor = Drawing.Color.FromArgb(255, 255, 128)  ' as the colour dialogs leave them
        f.barcodelabel.ForeColor = Drawing.Color.FromArgb(0, 0, 160)
        f.BtnOk.PerformClick()

        ' The form is shown again and must load every setting saved by OK, including the unticked
        ' CheckBox2.
        f = Forms.Frm_Barcodesetting
        f.Show()
        Assert.True(f.CheckBoxEnablebarcode.Checked)
        Assert.Equal("CODE39", f.ComboBox2.Text)
        Assert.True(f.CheckBox1.Checked)
        Assert.False(f.CheckBox2.Checked)
        ' Colours are compared by ARGB value, since a saved and reloaded Color may not equal the
        ' original as a Color.
        Assert.Equal(Drawing.Color.FromArgb(255, 255, 128).ToArgb(), f.barcodelabel.BackColor.ToArgb())
        Assert.Equal(Drawing.Color.FromArgb(0, 0, 160).ToArgb(), f.barcodelabel.ForeColor.ToArgb())
        f.Close()
    End Sub

    <Fact>
    Public Sub ShortcutKeysAreListed()
        ClickMenu(Main.ShortketKeysMenu, Forms.Frm_Shortcutkey)
        Dim f = Forms.Frm_Shortcutkey
        f.Show()
        ' Row 2 of the grid lists Open Company with its key.
        Assert.Equal("Open Company", f.Grid1.TextMatrix(2, 0))
        Assert.Equal("Ctrl + O", f.Grid1.TextMatrix(2, 1))
        f.Close()
    End Sub

    ''' <summary>
    ''' FAHelp.chm is not among the sources, and Mono's help has no viewer for a .chm: Contents
    ''' says so, naming the file it was asked for. Index and Search ask for the same file's index
    ''' and search, which Mono passes over.
    ''' </summary>
    <Fact>
    Public Sub HelpAsksForTheHelpFile()
        Using u As New User()
            Main.ContentsMenu.PerformClick()
            Main.IndexMenu.PerformClick()
            Main.SearchMenu.PerformClick()
            ' The three help items together must give exactly one message, which names the help
            ' file next to the program.
            Assert.Contains(Path.Combine(System.Windows.Forms.Application.StartupPath, "FAHelp.chm"), Assert.Single(u.Messages))
        End Using
    End Sub

    <Fact>
    Public Sub AboutBoxShowsTheProductAndVersion()
        ClickMenu(Main.AboutMenu, Forms.About_us)
        Dim f = Forms.About_us
        f.Show()
        Assert.Equal("Financial Accounting (Enterprise Edition)", f.Label2.Text)
        Assert.Equal("Version 1.00", f.Version.Text)
        f.Close()
    End Sub

    ''' <summary>The toolbar's Calculator starts calc.exe, found on the PATH: the stand-in's galculator.</summary>
    <Fact>
    Public Sub CalculatorStarts()
        ' The directory four levels above the program's folder, in stubs/calc, is put first on
        ' PATH with ':' as separator, so it is found before any other calculator.
        Dim stand_in As String = Path.GetFullPath(Path.Combine(System.Windows.Forms.Application.StartupPath, "..", "..", "..", "..", "stubs", "calc"))
        Environment.SetEnvironmentVariable("PATH", stand_in & ":" & Environment.GetEnvironmentVariable("PATH"))
        ' Process ids are taken before the click, so a calculator already running is not mistaken
        ' for the new one.
        Dim before = Process.GetProcesses().Select(Function(p) p.Id).ToList()
        Main.PrintPreviewToolStripButton.PerformClick()
        Dim started As Process = Nothing
        ' Polls every 100 ms for up to 100 tries, about 10 seconds, for a new process with the
        ' expected name.
        For i As Integer = 1 To 100
            started = Process.GetProcesses().FirstOrDefault(Function(p) Not before.Contains(p.Id) AndAlso p.ProcessName.EndsWith("galculator"))
            If started IsNot Nothing Then Exit For
            Threading.Thread.Sleep(100)
        Next
        Assert.NotNull(started)
        ' After a second the process must still be running, showing it started and did not exit at
        ' once; it is then killed so it does not outlive the test.
        Threading.Thread.Sleep(1000)
        Assert.False(started.HasExited)
        started.Kill()
    End Sub
End Class
