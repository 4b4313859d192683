Imports System.IO

''' <summary>
''' The Access databases: the program's own SQL through OpenConnection and the driver
''' stand-in, on SQLite files made from the shipped schema.
''' </summary>
Public Class DataTests
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        DisposeForms()
    End Sub

    ''' <summary>
    ''' The sale register's date search, a #MM/dd/yyyy# BETWEEN, finds the vouchers dated on the
    ''' first and the last day of the range, which the save wrote as quoted dates, and no others.
    ''' </summary>
    <Fact>
    Public Sub DateRangeSearch_FindsTheFirstAndLastDayOfTheRange()
        OpenNewCompany()
        Dim dated As String() = {"11/30/2026", "12/01/2026", "12/31/2026", "01/01/2027"}
        For i As Integer = 0 To dated.Length - 1
            Rows("Insert into Sales_Master(S_no,Customer_Code,Voucher_no,Delivery_Date) values (" & i + 1 & ",'C1'," & 100 + i & ",'" & CDate(dated(i)) & "')")
            Rows("Insert into Sales_Details(S_no,Item_COde,Item_Name,Qty,Rate,Amount) values (" & i + 1 & ",'P1','Pen',1,10,10)")
        Next
        Dim f As Frm_Sales_Register = Financial_Accounting.My.MyProject.Forms.Frm_Sales_Register
        f.Show()
        f.Cmd_Cancel.PerformClick()
        f.Cmd_update.PerformClick()
        f.cmd_datewise.PerformClick()
        f.dtp1.Value = #12/1/2026#
        f.DTP2.Value = #12/31/2026#
        Using u As New User()
            f.Button5.PerformClick()
            Assert.Empty(u.Messages)
        End Using
        Dim found As New List(Of String)
        For r As Integer = 1 To f.Grid3.Rows - 1
            found.Add(f.Grid3.get_TextMatrix(r, 1))
        Next
        Assert.Equal({"101", "102"}, found.OrderBy(Function(x) x))
    End Sub

    <Fact>
    Public Sub OpeningAMissingDatabase_IsAnErrorAndMakesNoFile()
        Dim folder As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Conn.Close()
        str_path = folder
        Assert.Throws(Of Odbc.OdbcException)(Sub() OpenConnection())
        Assert.False(File.Exists(Path.Combine(folder, "Fineaccounts.mdb")))
    End Sub
End Class
