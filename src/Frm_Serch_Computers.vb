' Fills ListBox1 with the names of computer objects found by a directory search. A second button
' creates an empty file in the current working directory. The search results, searcher and
' directory entry are disposed when the listing finishes.
Imports System.IO
Imports System.DirectoryServices
Public Class Frm_Serch_Computers

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim intindex As Integer
        Dim decry_de As DirectoryEntry = New DirectoryEntry("LDAP://corp.example", "administrator", "<password>")
        Dim decry_des As DirectorySearcher = New DirectorySearcher(decry_de)
        ' The filter limits the search to computer objects.
        decry_des.Filter = "(objectClass=computer)"
        Dim Srch_RSLT As DirectoryServices.SearchResult
        Using Srch_RSLTS As SearchResultCollection = decry_des.FindAll()
            For Each Srch_RSLT In Srch_RSLTS
                Dim Compname As String
                ' An entry name looks like "CN=NAME", so the text after the first "=" is the
                ' computer name. If the name has no "=", IndexOf gives -1 and the whole name is
                ' kept.
                intindex = Srch_RSLT.GetDirectoryEntry.Name.IndexOf("=")
                Compname = Srch_RSLT.GetDirectoryEntry.Name.Substring(intindex + 1)
                ListBox1.Items.Add(Compname)
            Next
        End Using
        decry_des.Dispose()
        decry_de.Dispose()
        decry_de = Nothing
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim myFile As FileStream
        ' File.Create replaces any existing file of that name with an empty one. The stream is
        ' closed at once so the file is not held open.
        myFile = File.Create("AB.UDL")
        myFile.Close()
    End Sub

    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

    End Sub


    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress

    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub
End Class
