Imports System.IO
Imports System.Reflection

''' <summary>
''' What the tests share: a company of their own, made as Open Company leaves one (str_path at its
''' folder, logged in as the administrator), and a user at the keyboard who answers the program's
''' message boxes and dialogs as they come. The tests start behind the trial dialog.
''' </summary>
Public Module Support
    ''' <summary>Each run starts from a fresh master database (companies list, trial count).</summary>
    Sub New()
        File.Copy(Path.Combine(Application.StartupPath, "Blank", "Fineaccounts.mdb"), Path.Combine(Application.StartupPath, "Fineaccounts.mdb"), True)
    End Sub

    ''' <summary>
    ''' Makes a company folder holding a copy of the blank company database and opens it as the
    ''' welcome screen's Open Company does; returns the folder.
    ''' </summary>
    Public Function OpenNewCompany() As String
        Dim folder As String = "T" & Guid.NewGuid().ToString("N").Substring(0, 8)
        Directory.CreateDirectory(Path.Combine(Application.StartupPath, folder))
        File.Copy(Path.Combine(Application.StartupPath, "Blank", "Fineaccounts.mdb"), Path.Combine(Application.StartupPath, folder, "Fineaccounts.mdb"))
        OpenCompany(Application.StartupPath & "\" & folder)
        Return str_path
    End Function

    ''' <summary>The welcome screen, shown over the master database: no company open.</summary>
    Public Sub AtWelcomeScreen()
        Conn.Close()
        str_path = Application.StartupPath
        OpenConnection()
        Financial_Accounting.My.MyProject.Forms.Frm_welcome.Show()
    End Sub

    Public Sub OpenCompany(ByVal folder As String)
        Conn.Close()
        str_path = folder
        OpenConnection()
        Com_UserID = "admin"
    End Sub

    Public Sub Exec(ByVal sql As String)
        OpenConnection()
        Call New Odbc.OdbcCommand(sql, Conn).ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Clicks the menu item, checks that it took the form into the main window (hidden in a test,
    ''' so the form is let go), then shows the form afresh and activates it as the main window does.
    ''' </summary>
    Public Function Open(Of T As Form)(ByVal item As ToolStripItem, ByVal form As Func(Of T)) As T
        item.PerformClick()
        Assert.Same(Financial_Accounting.My.MyProject.Forms.MDI, form().MdiParent)
        form().Dispose()
        Return Show(form())
    End Function

    ''' <summary>Accounts made as a user makes them in Masters > Account Creation, each "number|name|group".</summary>
    Public Sub CreateAccounts(ByVal ParamArray accounts() As String)
        Dim f = Open(Financial_Accounting.My.MyProject.Forms.MDI.mnuaccount, Function() Financial_Accounting.My.MyProject.Forms.Frm_Accounts_l)
        For Each a As String() In accounts.Select(Function(x) x.Split("|"c))
            f.txt_accountno.Text = a(0) : f.txt_accountname.Text = a(1) : f.txt_accountgroup.Text = a(2)
            Click(f, "Cmd_Save")
            Click(f, "Cmd_Add")
        Next
        f.Dispose()
    End Sub

    ''' <summary>Shows the form and activates it, as the main window does when it comes up.</summary>
    Public Function Show(Of T As Form)(ByVal f As T) As T
        f.Show()
        GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {EventArgs.Empty})
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>A control of the form by its name.</summary>
    Public Function C(Of T As Control)(ByVal f As Form, ByVal name As String) As T
        Return CType(f.Controls.Find(name, True)(0), T)
    End Function

    ''' <summary>A key pressed on the control, as the user presses it.</summary>
    Public Sub Key(ByVal c As Control, ByVal k As Keys)
        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New KeyEventArgs(k)})
        Application.DoEvents()
    End Sub

    ''' <summary>A character typed on the control.</summary>
    Public Sub Type(ByVal c As Control, ByVal ch As Char)
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New KeyPressEventArgs(ch)})
        Application.DoEvents()
    End Sub

    ''' <summary>The form's button of that name pressed.</summary>
    Public Sub Click(ByVal f As Form, ByVal button As String)
        C(Of Button)(f, button).PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>The rows a query gives, read through the program's connection.</summary>
    Public Function Rows(ByVal sql As String) As DataTable
        OpenConnection()
        Dim t As New DataTable
        Using a As New Odbc.OdbcDataAdapter(sql, Conn)
            a.Fill(t)
        End Using
        Return t
    End Function

    ''' <summary>
    ''' Puts away every window a test left open, and the program's default form instances (My.Forms),
    ''' so that the next test starts them anew. Dispose, not Close: the licence forms end the
    ''' program when they are closed unregistered.
    ''' </summary>
    Public Sub DisposeForms()
        For Each f As Form In New ArrayList(Application.OpenForms)
            f.Dispose()
        Next
        Dim forms As Object = Financial_Accounting.My.MyProject.Forms
        For Each field As FieldInfo In forms.GetType().GetFields(BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance)
            Dim f As Form = TryCast(field.GetValue(forms), Form)
            If f IsNot Nothing Then
                f.Dispose()
                field.SetValue(forms, Nothing)
            End If
        Next
    End Sub

    Public Function Scalar(ByVal sql As String) As Object
        Dim t As DataTable = Rows(sql)
        Return If(t.Rows.Count = 0, Nothing, t.Rows(0)(0))
    End Function
End Module

''' <summary>
''' A user at the keyboard. While it lives, each modal window that opens is answered by the next
''' reply in line: a String presses the message-box button of that caption ("OK", "Yes", "No"), a
''' Sub(f As Form) works a dialog form; a dialog shown again is answered again. The texts of the
''' message boxes are kept in Messages. A message box with no reply left is pressed OK (or its
''' first button), so a test never hangs.
''' </summary>
Public Class User
    Implements IDisposable
    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly Replies As New Queue(Of Object)
    Private ReadOnly Seen As New HashSet(Of Form)
    Private WithEvents Clock As New Timer With {.Interval = 40}

    Public Sub New(ByVal ParamArray replies() As Object)
        For Each r As Object In replies
            Me.Replies.Enqueue(r)
        Next
        Clock.Start()
    End Sub

    Public Sub Reply(ByVal r As Object)
        Replies.Enqueue(r)
    End Sub

    ' A reply runs from the message loop, not inside the tick, so that the clock goes on ticking
    ' for the dialogs the reply itself opens.
    Private Sub Clock_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Clock.Tick
        Seen.RemoveWhere(Function(f) f.IsDisposed OrElse Not f.Visible)
        For Each f As Form In New ArrayList(Application.OpenForms)
            If f.Modal AndAlso f.Visible AndAlso Not Seen.Contains(f) Then
                Seen.Add(f)
                f.BeginInvoke(New MethodInvoker(Sub() Answer(f)))
            End If
        Next
    End Sub

    Private Sub Answer(ByVal f As Form)
        Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If text IsNot Nothing Then
            Messages.Add(CStr(text.GetValue(f)))
            Dim caption As String = If(Replies.Count > 0 AndAlso TypeOf Replies.Peek() Is String, CStr(Replies.Dequeue()), "OK")
            Dim buttons = f.Controls.OfType(Of Button)().ToList()
            Dim b As Button = buttons.FirstOrDefault(Function(x) x.Text.Replace("&", "") = caption)
            If b Is Nothing Then b = buttons.First()
            b.PerformClick()
        ElseIf Replies.Count > 0 AndAlso TypeOf Replies.Peek() Is [Delegate] Then
            CType(Replies.Dequeue(), [Delegate]).DynamicInvoke(f)
        Else
            f.Close()
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Clock.Stop()
        Clock.Dispose()
    End Sub
End Class
