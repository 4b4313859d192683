' Restores a chosen Access data file, either over the current company database or as a new company
' folder under the startup path. The restore handler first snapshots users, permissions, company
' details and the contact person through OpenConnection. It then opens the chosen file directly
' and checks the typed user code and password against it. On Yes it copies the file over the
' target and writes the snapshot back into it. On No it copies the file into a new numbered folder
' and adds a Companys row for it. The shared str_path is switched around OpenConnection calls and
' set back to its saved value before the final reconnect.
Imports System.Data.Odbc
Public Class Frm_Restorer
    ''' <summary>
    ''' Holds one User_creation row with the same fields the restore handler reads from that table.
    ''' </summary>
    Public Structure User_Create
        Dim s_no As Integer
        Dim User_name As String
        Dim User_id As String
        Dim User_Type As String
        Dim User_Password As String
        Dim Description As String
    End Structure
    ''' <summary>
    ''' Holds one User_permission row with the same fields the restore handler reads and reinserts.
    ''' </summary>
    Public Structure User_Permit
        Dim s_no As Integer
        Dim User_id As String
        Dim User_Name As String
        Dim Operation As String
        Dim Permission As String
    End Structure


    ''' <summary>
    ''' Picks the backup to restore, limited to .pdd files. FileName is cleared first, so cancelling
    ''' leaves txt_from empty, and the restore handler rejects an empty source.
    ''' </summary>
    Private Sub cmd_browse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_browse.Click
        OpenFileDialog1.Filter = "Data Doctor Files (*.pdd)|*.pdd"
        OpenFileDialog1.Title = "Select your data file"
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.ShowDialog()
        txt_from.Text = OpenFileDialog1.FileName
    End Sub

    ''' <summary>
    ''' Picks the restore target. Cancel leaves txt_to as it was.
    ''' </summary>
    Private Sub cmd_brouse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_brouse.Click
        SaveFileDialog1.FileName = "Fineaccounts"
        SaveFileDialog1.Filter = "Microsoft Office Access (*.mdb)|*.mdb"
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then
        Else
            ' A name without the extension gets it appended, so "Backup" becomes "Backup.mdb"
            ' before it is shown in txt_to.
            If Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 4) <> ".mdb" Then
                SaveFileDialog1.FileName = SaveFileDialog1.FileName & ".mdb"
            Else
                txt_to.Text = SaveFileDialog1.FileName
            End If
            txt_to.Text = SaveFileDialog1.FileName
            SaveFileDialog1.InitialDirectory = Application.StartupPath
        End If

    End Sub

    ''' <summary>
    ''' Snapshots the current database, validates the input, then restores by overwrite (Yes) or
    ''' into a new company folder (No). Cancel stops after validation with nothing changed.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Company_det uses slots 0 to 18 and Company_cont uses slots 0 to 11, matching the
        ' parameter counts of the two Update statements below.
        Dim Company_det(20) As String
        Dim Company_cont(15) As String
        Dim Data_Dir(5) As String
        Dim msg As Integer
        Dim Str_Company_id As String = Nothing
        Dim path As String = Nothing

        Dim stFile_Name As String
        Dim stFile_Name1 As String
        Dim i As Integer
        ' Holds up to 501 snapshot rows. Column 0 keeps S_No as text so that the copy-back loops
        ' can test it with Val.
        Dim User_details(500, 5) As String
        Dim User_permission(500, 4) As String
        Dim Str_Str_path As String
        ' Any runtime error jumps to ErrHand, which restores str_path and reconnects.
        On Error GoTo ErrHand
        ' The original str_path is saved here so that every failure branch can put it back before
        ' reconnecting.
        Str_Str_path = str_path
        If Trim(txt_from.Text) = "" Then
            MsgBox("Please select Data file.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            Exit Sub
        End If

        OpenConnection()

        SQL = "Select * from User_creation"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader

        i = 0
        While Reader.Read()
            ' Val turns a blank or null S_No into 0. During copy-back that 0 ends the list, so any
            ' rows after one with S_No 0 are not reinserted.
            User_details(i, 0) = Val(Reader.Item("S_No") & "")
            User_details(i, 1) = Reader.Item("User_ID") & ""
            User_details(i, 2) = Reader.Item("User_Name") & ""
            User_details(i, 3) = Reader.Item("User_Password") & ""
            User_details(i, 4) = Reader.Item("User_Type") & ""
            User_details(i, 5) = Reader.Item("Description") & ""
            i = i + 1
        End While

        OpenConnection()

        SQL = "Select * from User_permission"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader

        i = 0
        While Reader.Read()
            User_permission(i, 0) = Val(Reader.Item("S_No") & "")
            User_permission(i, 1) = Reader.Item("User_ID") & ""
            User_permission(i, 2) = Reader.Item("User_Name") & ""
            User_permission(i, 3) = Reader.Item("Permission") & ""
            User_permission(i, 4) = Reader.Item("Operation") & ""
            i = i + 1
        End While

        'Get Company Details
        OpenConnection()
        SQL = "Select * from Company_Creation"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader

        ' Only the first Company_Creation row is captured. Unread slots stay Nothing and become
        ' empty strings when bound later.
        If Reader.Read() Then
            Company_det(0) = Reader.Item("S_No") & ""
            Company_det(1) = Reader.Item("Company_Name") & ""
            Company_det(2) = Reader.Item("Company_id") & ""
            Company_det(3) = Reader.Item("Street") & ""
            Company_det(4) = Reader.Item("Street2") & ""
            Company_det(5) = Reader.Item("City") & ""
            Company_det(6) = Reader.Item("State") & ""
            Company_det(7) = Reader.Item("Zip_code") & ""
            Company_det(8) = Reader.Item("Country") & ""
            Company_det(9) = Reader.Item("Phone") & ""
            Company_det(10) = Reader.Item("Fax") & ""
            Company_det(11) = Reader.Item("E_mail") & ""
            Company_det(12) = Reader.Item("Web_site") & ""
            Company_det(13) = Reader.Item("Fine_Year") & ""
            Company_det(14) = Reader.Item("Fine_To") & ""
            Company_det(15) = Reader.Item("Book_from") & ""
            Company_det(16) = Reader.Item("Book_To") & ""
            Company_det(17) = Reader.Item("Business_type") & ""
            Company_det(18) = Reader.Item("Annual_Revenue") & ""
        End If

        OpenConnection()
        SQL = "Select * from Company_Contact_Person"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader

        If Reader.Read() Then
            Company_cont(0) = Reader.Item("S_no") & ""
            Company_cont(1) = Reader.Item("Person_name") & ""
            Company_cont(2) = Reader.Item("Street") & ""
            Company_cont(3) = Reader.Item("City") & ""
            Company_cont(4) = Reader.Item("State") & ""
            Company_cont(5) = Reader.Item("Country") & ""
            Company_cont(6) = Reader.Item("Phone") & ""
            Company_cont(7) = Reader.Item("Zip_Code") & ""
            Company_cont(8) = Reader.Item("E_mail") & ""
            Company_cont(9) = Reader.Item("Fax") & ""
            Company_cont(10) = Reader.Item("Web_Site") & ""
            Company_cont(11) = Reader.Item("Role") & ""
        End If

        OpenConnection()
        SQL = "Select * from Company_Creation"
        Cmd = New OdbcCommand(SQL, Conn)
        Reader = Cmd.ExecuteReader
        If Reader.Read Then
            Str_Company_id = Reader.Item("Company_ID") & ""
        End If

        'add for check the user
        If Trim(TextBox1.Text) = "" Then
            ' These checks run after the snapshot reads, so the current database has already been
            ' read when the form stops here.
            MsgBox("Please enter User Code.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            TextBox1.Focus()
            Exit Sub

        End If
        If Trim(TextBox2.Text) = "" Then
            MsgBox("Please enter Password.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            TextBox2.Focus()
            Exit Sub

        End If

        If Trim(txt_to.Text) = "" Then
            MsgBox("Please select Data file.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            Exit Sub
        End If

        Conn.Close()

        stFile_Name = txt_from.Text

        Conn = New OdbcConnection

        Conn.ConnectionTimeout = 200
        Dim cnstring As String
        ' Opens the chosen backup itself through the Access ODBC driver. The credential query
        ' below therefore checks the users stored in the backup, not those in the current
        ' database.
        cnstring = "Driver={Microsoft Access Driver (*.mdb)};Dbq=" & stFile_Name & ";uid=admin;pwd=<DB_PASSWORD>"
        Conn = New OdbcConnection(cnstring)

        Conn.Open()
        If Conn.State = ConnectionState.Closed Then

            MsgBox("Invalid Database.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
            txt_from.Focus()
            str_path = Str_Str_path
            OpenConnection()
            Exit Sub

        Else

            ' The user ID is trimmed and upper-cased. The password is trimmed and passed through
            ' Encrypt before both values are bound to the two positional markers.
            SQL = "Select * from user_Creation where User_ID = ? and User_Password = ?"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("@User_ID", UCase(Trim(TextBox1.Text)))
            Cmd.Parameters.AddWithValue("@User_Password", Encrypt(Trim(TextBox2.Text)))
            Reader = Cmd.ExecuteReader

            ' On a mismatch the saved path is restored and the normal connection reopened, so the
            ' form can be retried.
            If Not Reader.Read Then
                MsgBox("Invalid User code or Password.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
                TextBox1.Focus()
                str_path = Str_Str_path
                Conn.Close()

                OpenConnection()
                Exit Sub
            End If
        End If
        ' OkCancel (1) plus AbortRetryIgnore (2) gives button set 3, Yes/No/Cancel. MsgBox returns
        ' 6 for Yes, 7 for No and 2 for Cancel.
        msg = MsgBox("Do you want to overwrite the company details ?", MsgBoxStyle.Information + MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore, "Financial Accounting (Enterprise Edition)")
        If msg = 2 Then
            Exit Sub
        End If
        ' No (7) falls through to the Else branch, which adds the backup as a new company instead
        ' of overwriting.
        If msg = 6 Then

            ' Conn is closed before FileCopy replaces the file named in txt_to.
            Conn.Close()

            FileCopy(txt_from.Text, txt_to.Text)

            str_path = Str_Str_path

            ' The deletes, inserts and updates that follow run against whatever database
            ' OpenConnection opens with the saved path.
            OpenConnection()

            ' Both user tables are emptied so that the snapshot taken at the start replaces the
            ' users and permissions brought in by the copy.
            SQL = "Delete * from User_Creation"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()

            OpenConnection()

            SQL = "Delete * from User_Permission"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.ExecuteReader()

            ' Example: three users read fill slots 0 to 2. Slot 3 is blank, Val gives 0, and the
            ' loop ends after three inserts.
            For i = 0 To User_details.GetUpperBound(0)
                If Val(User_details(i, 0)) = 0 Then Exit For
                ' A fresh OpenConnection is made for every row, as with every other statement in
                ' this handler.
                OpenConnection()
                SQL = "insert into User_creation(S_no,User_id,User_Name,User_Password,User_Type,Description) values (?,?,?,?,?,?)"
                Cmd = New OdbcCommand(SQL, Conn)
                Cmd.Parameters.AddWithValue("@S_no", Val(User_details(i, 0)))
                Cmd.Parameters.AddWithValue("@User_id", User_details(i, 1) & "")
                Cmd.Parameters.AddWithValue("@User_Name", User_details(i, 2) & "")
                Cmd.Parameters.AddWithValue("@User_Password", User_details(i, 3) & "")
                Cmd.Parameters.AddWithValue("@User_Type", User_details(i, 4) & "")
                Cmd.Parameters.AddWithValue("@Description", User_details(i, 5) & "")
                Cmd.ExecuteReader()
            Next

            For i = 0 To User_permission.GetUpperBound(0)
                If Val(User_permission(i, 0)) = 0 Then Exit For
                OpenConnection()
                SQL = "insert into User_Permission(S_no,User_ID,User_name,Permission,Operation) values (?,?,?,?,?)"
                Cmd = New OdbcCommand(SQL, Conn)
                Cmd.Parameters.AddWithValue("@S_no", Val(User_permission(i, 0)))
                Cmd.Parameters.AddWithValue("@User_ID", User_permission(i, 1) & "")
                Cmd.Parameters.AddWithValue("@User_name", User_permission(i, 2) & "")
                Cmd.Parameters.AddWithValue("@Permission", User_permission(i, 3) & "")
                Cmd.Parameters.AddWithValue("@Operation", User_permission(i, 4) & "")
                Cmd.ExecuteReader()
            Next

            OpenConnection()
            ' There is no WHERE clause, so every Company_Creation row receives the snapshot
            ' values.
            SQL = "Update Company_Creation Set S_no = ?,Company_Name = ?,Company_Id = ?,Street = ?,Street2 = ?,City = ?,State=?,Zip_Code = ?,Country = ?,Phone= ?,Fax= ?,E_Mail = ?,Web_Site = ?,Fine_Year = ?,Fine_To = ?,Book_From=?,Book_To= ?,Business_type= ?,Annual_Revenue = ?"
            Cmd = New OdbcCommand(SQL, Conn)
            ' ODBC binds the ? markers by position, so index fld must follow the SET column order.
            ' Any change to one needs the same change to the other.
            For fld As Integer = 0 To 18
                Cmd.Parameters.AddWithValue("@p" & fld, Company_det(fld) & "")
            Next
            Cmd.ExecuteReader()

            OpenConnection()
            SQL = "Update Company_Contact_Person Set S_no =?,Person_name = ?,Street=?,City = ?,State = ?,Country = ?,Phone = ?,Zip_Code = ?,E_mail = ?,Fax = ?,Web_Site = ?,Role=  ?"
            Cmd = New OdbcCommand(SQL, Conn)
            ' Company_cont indexes 0 to 11 follow the SET order of the contact Update, from S_no
            ' through Role.
            For fld As Integer = 0 To 11
                Cmd.Parameters.AddWithValue("@p" & fld, Company_cont(fld) & "")
            Next
            Cmd.ExecuteReader()

            ' After these steps str_path ends at the value it had before them, so the final
            ' OpenConnection uses the original path.
            Str_Str_path = str_path
            str_path = Application.StartupPath
            Conn.Close()
            str_path = Str_Str_path
            Conn.Close()

            OpenConnection()

        Else

            ' str_path points at the startup folder here, which is where the Companys table is
            ' queried and the new entry is inserted.
            Str_Str_path = str_path
            str_path = Application.StartupPath
            Conn.Close()


            stFile_Name1 = "COMP"
            Dim Company_det1(3) As String
            Dim snod As Integer
            OpenConnection()

            ' The next serial is the highest S_no plus one. An empty table yields null, Val gives
            ' 0, so the serial starts at 1.
            SQL = "select Max(S_no) as ver1 from Companys"
            Cmd = New OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader

            ' If no row comes back, snod stays 0 and the folder name stays "COMP".
            If Reader.Read Then
                snod = CInt(Val(Reader.Item("Ver1") & "") + 1)

                ' The serial is formatted with the mask 0### and appended to "COMP" to name the
                ' new company folder.
                stFile_Name1 = stFile_Name1 + Format(snod, "0###")

            End If

            ' CreateDirectory does nothing if the folder already exists, so a reused name does not
            ' raise an error here.
            System.IO.Directory.CreateDirectory(Application.StartupPath + "\" + stFile_Name1)


            ' The backup is always stored as Fineaccounts.mdb inside the new folder.
            FileCopy(txt_from.Text, Application.StartupPath + "\" + stFile_Name1 + "\" + "Fineaccounts.mdb")

            ' str_path is pointed at the new folder so that the next OpenConnection reads the
            ' copied database's company details.
            str_path = Application.StartupPath & "\" & stFile_Name1

            Conn.Close()
            OpenConnection()

            SQL = "select * from Company_Creation"
            Cmd = New OdbcCommand(SQL, Conn)
            Reader = Cmd.ExecuteReader

            If Reader.Read Then
                Company_det1(0) = Reader.Item("Company_Name") & ""
                Company_det1(1) = Reader.Item("Company_id") & ""
                Company_det1(2) = Reader.Item("Fine_Year") & ""
            End If
            Conn.Close()
            ' str_path is switched back to the startup folder to insert the Companys row there.
            str_path = Application.StartupPath

            OpenConnection()
            SQL = "Insert into Companys(S_no,Company_id,Company_Name,Folder_Name) values (?,?,?,?)"
            Cmd = New OdbcCommand(SQL, Conn)
            Cmd.Parameters.AddWithValue("@S_no", snod)
            Cmd.Parameters.AddWithValue("@Company_id", Company_det1(1) & "")
            ' The stored display name is the company name, five spaces, then Fine_Year.
            Cmd.Parameters.AddWithValue("@Company_Name", Company_det1(0) & "" & Space(5) & "" & Company_det1(2))
            Cmd.Parameters.AddWithValue("@Folder_Name", stFile_Name1)
            Cmd.ExecuteReader()

            If Microsoft.VisualBasic.Right(Str_Str_path, 17) = "Fineaccounts.mdb" Then
                str_path = Mid(Str_Str_path, 1, Len(Str_Str_path) - Len("\Fineaccounts.mdb"))
            Else
                str_path = Str_Str_path
            End If

            Conn.Close()

            OpenConnection()
        End If

        MsgBox("Successfully restore.", MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
        Exit Sub
' The error message is shown, the saved path is restored and the connection reopened. Any copies,
' deletes or inserts done before the error remain in place.
ErrHand:

        MsgBox(Err.Description, MsgBoxStyle.Information, "Financial Accounting (Enterprise Edition)")
        str_path = Str_Str_path
        OpenConnection()
        Exit Sub

    End Sub

    ''' <summary>
    ''' The cancel button closes the form without restoring anything.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmd_cancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Escape closes the form, the same as the cancel button.
    ''' </summary>
    Private Sub Frm_Restore_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub


    ''' <summary>
    ''' The default target is Fineaccounts.mdb inside the current str_path folder.
    ''' </summary>
    Private Sub Frm_Restore_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        txt_to.Text = str_path & "\Fineaccounts.mdb"
    End Sub
    ''' <summary>
    ''' Drops characters from the end through the last backslash and returns the folder part, for
    ''' example "C:\a\b.mdb" becomes "C:\a". The argument is ByRef, so the caller's variable is
    ''' shortened too. A path without a backslash becomes "".
    ''' </summary>
    Private Function Get_Restore_Path(ByRef Restore_Path As String) As String
        While (Restore_Path <> "")
            If Microsoft.VisualBasic.Right(Restore_Path, 1) = "\" Then
                Restore_Path = Mid(Restore_Path, 1, Len(Restore_Path) - 1)
                Exit While
            Else
                Restore_Path = Mid(Restore_Path, 1, Len(Restore_Path) - 1)
            End If

        End While
        Return Restore_Path

    End Function


    ''' <summary>
    ''' Key handling for this box is passed to sendKeyss, as with the other input boxes.
    ''' </summary>
    Private Sub txt_from_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_from.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_from_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_from.TextChanged

    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub

    ''' <summary>
    ''' Selecting all on focus makes typing replace the whole password rather than insert into it.
    ''' </summary>
    Private Sub TextBox2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.GotFocus
        TextBox2.SelectAll()
    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub

    ''' <summary>
    ''' txt_to key presses go to the same sendKeyss call as the other text boxes.
    ''' </summary>
    Private Sub txt_to_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txt_to.KeyDown
        sendKeyss(e)
    End Sub

    Private Sub txt_to_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txt_to.TextChanged

    End Sub
End Class
