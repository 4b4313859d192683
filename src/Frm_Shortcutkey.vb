''' <summary>
''' Shows a fixed reference list of keyboard shortcuts in Grid1 as name and key pairs, filled once
''' by the Load handler, and closes when Button1 is clicked. The shown code does not listen for
''' these keys or open the listed forms. The grid text is for display only.
''' </summary>
Public Class Frm_Shortcutkey

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Nothing is written back on close, because the grid text comes only from the literals set
        ' in Load.
        Me.Close()
    End Sub

 
    ''' <summary>
    ''' The grid text is set only here, so the list shows nothing until the form's Load event has
    ''' run.
    ''' </summary>
    Private Sub Frm_Shortcutkey_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With Grid1
            ' Valid indices are 0 to 33; any TextMatrix row past 33 needs a larger Rows value.
            ' Rows 4, 28 and 32 stay blank to separate the groups.
            .Rows = 34
            ' Row 0 holds the column captions, so the shortcut entries start at row 1.
            .TextMatrix(0, 0) = "Form Name"
            ' Widths are in twips: 5000 + 2500 = 7500 twips, which is 500 pixels at 96 DPI and
            ' fits the 610-pixel grid.
            .ColWidth(0) = 5000
            .TextMatrix(0, 1) = "Key Value"
            .ColWidth(1) = 2500
            ' Cells are addressed by index, so the order of assignment does not matter. Row 2 is
            ' set before row 1 here, and the grid still lists New Company first.
            .TextMatrix(2, 0) = "Open Company"
            .TextMatrix(2, 1) = "Ctrl + O"
            .TextMatrix(1, 0) = "New Company"
            .TextMatrix(1, 1) = "Ctrl + N"
            .TextMatrix(3, 0) = "Edit Company"
            .TextMatrix(3, 1) = "Ctrl + E"
            .TextMatrix(5, 0) = "Account Creation"
            .TextMatrix(5, 1) = "Ctrl+1"
            .TextMatrix(6, 0) = "Account Group"
            .TextMatrix(6, 1) = "Ctrl+2"
            .TextMatrix(7, 0) = "Customer"
            .TextMatrix(7, 1) = "Ctrl+3"
            .TextMatrix(8, 0) = "Vendor"
            .TextMatrix(8, 1) = "Ctrl+4"
            .TextMatrix(9, 0) = "Item Creation"
            .TextMatrix(9, 1) = "Ctrl+5"
            .TextMatrix(10, 0) = "Item Group Creation"
            .TextMatrix(10, 1) = "Ctrl+6"
            .TextMatrix(11, 0) = "Store Creation"
            .TextMatrix(11, 1) = "Ctrl+7"
            .TextMatrix(12, 0) = "Store Group"
            .TextMatrix(12, 1) = "Ctrl+8"
            .TextMatrix(13, 0) = "Unit Creation"
            .TextMatrix(13, 1) = "Ctrl+9"

            ' Rows 14 to 27 use Ctrl+Alt with the letters A to N in row order.
            .TextMatrix(14, 0) = "Sale Order"
            .TextMatrix(14, 1) = "Ctrl+Alt+A"
            .TextMatrix(15, 0) = "Purchase Order"
            .TextMatrix(15, 1) = "Ctrl+Alt+B"
            .TextMatrix(16, 0) = "Sale Register"
            .TextMatrix(16, 1) = "Ctrl+Alt+C"
            .TextMatrix(17, 0) = "Sale Return"
            .TextMatrix(17, 1) = "Ctrl+Alt+D"
            .TextMatrix(18, 0) = "Purchase Register"
            .TextMatrix(18, 1) = "Ctrl+Alt+E"
            .TextMatrix(19, 0) = "Purchase Return"
            ' This key belongs to row 27, Production, not to Purchase Return. From here to row 27,
            ' each key line targets the row named on the line just before it. For example, row 19
            ' gets Ctrl+Alt+F below.
            .TextMatrix(27, 1) = "Ctrl+Alt+N"

            .TextMatrix(20, 0) = "Stock Transfer"
            .TextMatrix(19, 1) = "Ctrl+Alt+F"
            .TextMatrix(21, 0) = "Material In"
            .TextMatrix(20, 1) = "Ctrl+Alt+G"
            .TextMatrix(22, 0) = "Payment Voucher"
            .TextMatrix(21, 1) = "Ctrl+Alt+H"
            .TextMatrix(23, 0) = "Receipt Voucher"
            .TextMatrix(22, 1) = "Ctrl+Alt+I"
            .TextMatrix(24, 0) = "Journal Voucher"
            .TextMatrix(23, 1) = "Ctrl+Alt+J"
            .TextMatrix(25, 0) = "Debit Note"
            .TextMatrix(24, 1) = "Ctrl+Alt+K"
            .TextMatrix(26, 0) = "Credit Note"
            .TextMatrix(25, 1) = "Ctrl+Alt+L"
            .TextMatrix(27, 0) = "Production"
            .TextMatrix(26, 1) = "Ctrl+Alt+M"

            ' These three report rows use plain Ctrl with letters, none of which repeats a key
            ' listed above.
            .TextMatrix(29, 0) = "Balance Sheet Report"
            .TextMatrix(29, 1) = "Ctrl+B"
            .TextMatrix(30, 0) = "Trial Balance"
            .TextMatrix(30, 1) = "Ctrl+T"
            .TextMatrix(31, 0) = "Profit and Loss Report"
            .TextMatrix(31, 1) = "Ctrl+F"


            ' The help entry sits in the final row, after the blank separator at row 32.
            .TextMatrix(33, 0) = "Contents"
            .TextMatrix(33, 1) = "F1"
        End With
    End Sub
End Class
