' Stand-in for Microsoft.Reporting.WinForms (the ReportViewer report renderer): on RefreshReport it shows the rows of each bound data source in a read-only grid under the source's name.
Imports System.Collections
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Data

Namespace Microsoft.Reporting.WinForms

    Public Class ReportDataSource
        Public Property Name As String = ""
        Public Property Value As Object
    End Class

    Public Class ReportDataSourceCollection
        Inherits Collection(Of ReportDataSource)
    End Class

    Public Class LocalReport
        Public ReadOnly Property DataSources As New ReportDataSourceCollection
        Public Property ReportEmbeddedResource As String = ""
    End Class

    Public Class ReportViewer
        Inherits UserControl

        Public ReadOnly Property LocalReport As New LocalReport
        Private ReadOnly mPage As New Panel With {.Dock = DockStyle.Fill, .AutoScroll = True, .BackColor = Color.White}

        Public Sub New()
            Controls.Add(mPage)
        End Sub

        ' Lays out one caption and one read-only grid per data source, in the order they were added.
        Public Sub RefreshReport()
            mPage.SuspendLayout()
            While mPage.Controls.Count > 0
                mPage.Controls(0).Dispose()
            End While
            Dim y As Integer = 4
            For Each ds As ReportDataSource In LocalReport.DataSources
                Dim rows As IList = RowsOf(ds)
                Dim caption As New Label With {.Text = ds.Name, .AutoSize = True, .Font = New Font(Font, FontStyle.Bold), .Location = New Point(4, y)}
                mPage.Controls.Add(caption)
                y += caption.PreferredHeight + 4
                Dim grid As New DataGridView With {.ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False,
                    .RowHeadersVisible = False, .BackgroundColor = Color.White, .ScrollBars = ScrollBars.Horizontal, .Location = New Point(4, y),
                    .Width = Math.Max(100, mPage.ClientSize.Width - 8), .Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right}
                Dim count As Integer = If(rows Is Nothing, 0, rows.Count)
                grid.Height = grid.ColumnHeadersHeight + count * grid.RowTemplate.Height + SystemInformation.HorizontalScrollBarHeight + 4
                grid.DataSource = rows
                AddHandler grid.CellPainting, AddressOf PaintAsItIs
                mPage.Controls.Add(grid)
                y += grid.Height + 8
            Next
            mPage.ResumeLayout()
        End Sub

        ' Mono's grid paints "&" as a mnemonic prefix and drops it: a cell holding one is painted with its text as it is.
        Private Shared Sub PaintAsItIs(ByVal sender As Object, ByVal e As DataGridViewCellPaintingEventArgs)
            Dim cellText As String = TryCast(e.FormattedValue, String)
            If e.RowIndex < 0 OrElse cellText Is Nothing OrElse Not cellText.Contains("&") Then Return
            e.Paint(e.CellBounds, DataGridViewPaintParts.All And Not DataGridViewPaintParts.ContentForeground)
            Dim selected As Boolean = (e.State And DataGridViewElementStates.Selected) <> 0
            TextRenderer.DrawText(e.Graphics, cellText, e.CellStyle.Font, e.CellBounds, If(selected, e.CellStyle.SelectionForeColor, e.CellStyle.ForeColor),
                TextFormatFlags.NoPrefix Or TextFormatFlags.VerticalCenter Or TextFormatFlags.EndEllipsis)
            e.Handled = True
        End Sub

        ' A BindingSource (over a DataSet table or anything else), a DataTable, a DataSet (its table named after
        ' the part of the source's name after "_", else its first table) or any list: the rows it holds.
        Private Shared Function RowsOf(ByVal ds As ReportDataSource) As IList
            Dim v As Object = ds.Value
            If TypeOf v Is DataSet Then
                Dim set1 As DataSet = DirectCast(v, DataSet)
                Dim member As String = ds.Name.Substring(ds.Name.IndexOf("_"c) + 1)
                If set1.Tables.Contains(member) Then Return set1.Tables(member).DefaultView
                Return If(set1.Tables.Count > 0, set1.Tables(0).DefaultView, Nothing)
            End If
            If v Is Nothing Then Return Nothing
            Return ListBindingHelper.GetList(v)
        End Function

    End Class

End Namespace
