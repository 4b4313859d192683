' Stand-in for the ActiveX MSFlexGrid control (AxMSFlexGridLib), written for this project because COM is not available under Mono.

Namespace AxMSFlexGridLib

    Public Class DMSFlexGridEvents_KeyDownEvent
        Inherits EventArgs
        Public keyCode As Short
        Public shift As Short
        Public Sub New(ByVal keyCode As Short, ByVal shift As Short)
            Me.keyCode = keyCode
            Me.shift = shift
        End Sub
    End Class

    Public Class DMSFlexGridEvents_KeyPressEvent
        Inherits EventArgs
        Public keyAscii As Short
        Public Sub New(ByVal keyAscii As Short)
            Me.keyAscii = keyAscii
        End Sub
    End Class

    Public Class DMSFlexGridEvents_MouseMoveEvent
        Inherits EventArgs
        Public button As Short
        Public shift As Short
        Public x As Single   ' twips from the grid's left edge
        Public y As Single   ' twips from the grid's top edge
        Public Sub New(ByVal button As Short, ByVal shift As Short, ByVal x As Single, ByVal y As Single)
            Me.button = button
            Me.shift = shift
            Me.x = x
            Me.y = y
        End Sub
    End Class

    Public Delegate Sub DMSFlexGridEvents_KeyDownEventHandler(ByVal sender As Object, ByVal e As DMSFlexGridEvents_KeyDownEvent)
    Public Delegate Sub DMSFlexGridEvents_KeyPressEventHandler(ByVal sender As Object, ByVal e As DMSFlexGridEvents_KeyPressEvent)
    Public Delegate Sub DMSFlexGridEvents_MouseMoveEventHandler(ByVal sender As Object, ByVal e As DMSFlexGridEvents_MouseMoveEvent)

    ' Grid.ColWidth(i) = v and v = Grid.ColWidth(i): one index, handed to the grid's get/set methods.
    Public Class GridIndexer(Of T)
        Private ReadOnly getter As Func(Of Integer, T)
        Private ReadOnly setter As Action(Of Integer, T)
        Public Sub New(ByVal getter As Func(Of Integer, T), ByVal setter As Action(Of Integer, T))
            Me.getter = getter
            Me.setter = setter
        End Sub
        Default Public Property Item(ByVal index As Integer) As T
            Get
                Return getter(index)
            End Get
            Set(ByVal value As T)
                setter(index, value)
            End Set
        End Property
    End Class

    ' Grid.TextMatrix(r, c) = v and v = Grid.TextMatrix(r, c).
    Public Class GridTextMatrix
        Private ReadOnly grid As AxMSFlexGrid
        Public Sub New(ByVal grid As AxMSFlexGrid)
            Me.grid = grid
        End Sub
        Default Public Property Item(ByVal row As Integer, ByVal col As Integer) As String
            Get
                Return grid.get_TextMatrix(row, col)
            End Get
            Set(ByVal value As String)
                grid.set_TextMatrix(row, col, value)
            End Set
        End Property
    End Class

    Public Class AxMSFlexGrid
        Inherits Control
        Implements ComponentModel.ISupportInitialize

        ''' <summary>
        ''' The ratio is fixed at 15 twips per pixel, which matches a 96 DPI screen. MSFlexGrid
        ''' converts twips by the screen's actual resolution. On other DPI settings, ColWidth,
        ''' RowHeight, CellLeft and the mouse event coordinates will therefore differ from what the
        ''' ActiveX grid reports.
        ''' </summary>
        Private Const TwipsPerPixel As Integer = 15
        ''' <summary>
        ''' FixedRows and FixedCols are constants of 1 in this stub. MSFlexGrid exposes both as
        ''' settable properties, but here callers cannot change how many header rows and columns the
        ''' grid keeps, and all the layout, navigation and painting code assumes exactly one of
        ''' each.
        ''' </summary>
        Private Const FixedRows As Integer = 1
        Private Const FixedCols As Integer = 1
        Private Const AlignGeneral As Integer = 9

        Private Class Cell
            Public Text As String = ""
            Public BackColor As Color = Color.Empty
            Public ForeColor As Color = Color.Empty
            Public Bold As Boolean
        End Class

        Private ReadOnly cells As New List(Of List(Of Cell))
        Private ReadOnly rowHeights As New List(Of Integer)   ' twips
        ''' <summary>
        ''' Merge flags are only stored and read back, and painting never joins cells. MSFlexGrid
        ''' merges adjacent cells with equal text when its MergeCells property is set, and this stub
        ''' has no MergeCells property at all.
        ''' </summary>
        Private ReadOnly rowMerge As New List(Of Boolean)
        Private ReadOnly colWidths As New List(Of Integer)    ' twips
        Private ReadOnly colAligns As New List(Of Integer)
        Private ReadOnly colMerge As New List(Of Boolean)
        Private curRow As Integer = 1
        Private curCol As Integer = 1
        Private topRow As Integer = FixedRows   ' first scrollable row shown
        Private leftCol As Integer = FixedCols  ' first scrollable column shown
        Private ReadOnly vScroll As New VScrollBar
        Private ReadOnly hScroll As New HScrollBar
        Private inLayout As Boolean             ' the scroll bars are being set, not moved by the user

        Public ReadOnly TextMatrix As GridTextMatrix
        Public ReadOnly ColWidth As GridIndexer(Of Integer)
        Public ReadOnly RowHeight As GridIndexer(Of Integer)
        Public ReadOnly MergeCol As GridIndexer(Of Boolean)
        Public ReadOnly MergeRow As GridIndexer(Of Boolean)
        Public ReadOnly ColAlignment As GridIndexer(Of Integer)
        Public ReadOnly ColPosition As GridIndexer(Of Integer)

        Public Event KeyDownEvent As DMSFlexGridEvents_KeyDownEventHandler
        Public Event KeyPressEvent As DMSFlexGridEvents_KeyPressEventHandler
        Public Event MouseMoveEvent As DMSFlexGridEvents_MouseMoveEventHandler
        Public Event DblClick As EventHandler

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.UserPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            TextMatrix = New GridTextMatrix(Me)
            ColWidth = New GridIndexer(Of Integer)(Function(c) colWidths(CheckCol(c)), AddressOf set_ColWidth)
            RowHeight = New GridIndexer(Of Integer)(Function(r) rowHeights(CheckRow(r)), Sub(r, v) SetRowValue(rowHeights, r, v))
            MergeCol = New GridIndexer(Of Boolean)(Function(c) colMerge(CheckCol(c)), AddressOf set_MergeCol)
            MergeRow = New GridIndexer(Of Boolean)(Function(r) rowMerge(CheckRow(r)), Sub(r, v) SetRowValue(rowMerge, r, v))
            ColAlignment = New GridIndexer(Of Integer)(Function(c) colAligns(CheckCol(c)), Sub(c, v) SetColValue(colAligns, c, v))
            ColPosition = New GridIndexer(Of Integer)(Function(c) CheckCol(c), AddressOf set_ColPosition)
            AddHandler vScroll.ValueChanged, Sub() ScrollTo(vScroll.Value, leftCol)
            AddHandler hScroll.ValueChanged, Sub() ScrollTo(topRow, hScroll.Value)
            Controls.Add(vScroll)
            Controls.Add(hScroll)
            Rows = 2
            Cols = 2
        End Sub

#Region "Cell store"
        Public Property Rows() As Integer
            Get
                Return cells.Count
            End Get
            Set(ByVal value As Integer)
                If value < 1 Then Throw New ArgumentOutOfRangeException("Rows", "Invalid Rows value")
                Do While cells.Count > value
                    cells.RemoveAt(cells.Count - 1) : rowHeights.RemoveAt(cells.Count) : rowMerge.RemoveAt(cells.Count)
                Loop
                Do While cells.Count < value
                    cells.Add(NewRow(colWidths.Count)) : rowHeights.Add(DefaultRowHeight()) : rowMerge.Add(False)
                Loop
                curRow = FitIndex(curRow, value, FixedRows)
                UpdateLayout()
            End Set
        End Property

        Public Property Cols() As Integer
            Get
                Return colWidths.Count
            End Get
            Set(ByVal value As Integer)
                If value < 1 Then Throw New ArgumentOutOfRangeException("Cols", "Invalid Cols value")
                Do While colWidths.Count > value
                    colWidths.RemoveAt(value) : colAligns.RemoveAt(value) : colMerge.RemoveAt(value)
                Loop
                Do While colWidths.Count < value
                    colWidths.Add(64 * TwipsPerPixel) : colAligns.Add(AlignGeneral) : colMerge.Add(False)
                Loop
                For Each cellRow As List(Of Cell) In cells
                    If cellRow.Count > value Then cellRow.RemoveRange(value, cellRow.Count - value)
                    Do While cellRow.Count < value
                        cellRow.Add(New Cell)
                    Loop
                Next
                curCol = FitIndex(curCol, value, FixedCols)
                UpdateLayout()
            End Set
        End Property

        Public Property Row() As Integer
            Get
                Return curRow
            End Get
            Set(ByVal value As Integer)
                curRow = CheckRow(value)
                Invalidate()
            End Set
        End Property

        Public Property Col() As Integer
            Get
                Return curCol
            End Get
            Set(ByVal value As Integer)
                curCol = CheckCol(value)
                Invalidate()
            End Set
        End Property

        Public Function get_TextMatrix(ByVal row As Integer, ByVal col As Integer) As String
            Return CellAt(row, col).Text
        End Function

        Public Sub set_TextMatrix(ByVal row As Integer, ByVal col As Integer, ByVal value As String)
            CellAt(row, col).Text = If(value, "")
            Invalidate()
        End Sub

        Public Sub set_ColWidth(ByVal col As Integer, ByVal value As Integer)
            SetColValue(colWidths, col, Math.Max(value, 0))
        End Sub

        Public Sub set_MergeCol(ByVal col As Integer, ByVal value As Boolean)
            SetColValue(colMerge, col, value)
        End Sub

        ' Moves column col, with its texts, width and settings, to position newPosition.
        Public Sub set_ColPosition(ByVal col As Integer, ByVal newPosition As Integer)
            CheckCol(col) : CheckCol(newPosition)
            For Each cellRow As List(Of Cell) In cells
                MoveItem(cellRow, col, newPosition)
            Next
            MoveItem(colWidths, col, newPosition)
            MoveItem(colAligns, col, newPosition)
            MoveItem(colMerge, col, newPosition)
            UpdateLayout()
        End Sub

        Public Sub RemoveItem(ByVal row As Integer)
            If row < FixedRows OrElse row >= Rows Then Throw New ArgumentOutOfRangeException("row", "Subscript out of range")
            If Rows = FixedRows + 1 Then Throw New InvalidOperationException("Cannot remove last non-fixed row")
            cells.RemoveAt(row) : rowHeights.RemoveAt(row) : rowMerge.RemoveAt(row)
            curRow = FitIndex(curRow, Rows, FixedRows)
            UpdateLayout()
        End Sub

        Public Property CellBackColor() As Color
            Get
                Return CellAt(curRow, curCol).BackColor
            End Get
            Set(ByVal value As Color)
                CellAt(curRow, curCol).BackColor = value
                Invalidate()
            End Set
        End Property

        Public Property CellForeColor() As Color
            Get
                Return CellAt(curRow, curCol).ForeColor
            End Get
            Set(ByVal value As Color)
                CellAt(curRow, curCol).ForeColor = value
                Invalidate()
            End Set
        End Property

        Public Property CellFontBold() As Boolean
            Get
                Return CellAt(curRow, curCol).Bold
            End Get
            Set(ByVal value As Boolean)
                CellAt(curRow, curCol).Bold = value
                Invalidate()
            End Set
        End Property

        ' Accepted from the designer; there is no ActiveX state to hold.
        Public Property OcxState() As AxHost.State
            Get
                ' This property always returns Nothing and discards whatever is assigned. The
                ' AxHost-based wrapper instead keeps the control's persisted ActiveX state, which
                ' the designer-generated code saves and restores.
                Return Nothing
            End Get
            Set(ByVal value As AxHost.State)
            End Set
        End Property

        ''' <summary>
        ''' BeginInit and EndInit do nothing here. In an AxHost wrapper, EndInit is the point where
        ''' the underlying ActiveX control gets created and takes its stored state. The stub has no
        ''' such step, so the grid is usable as soon as the constructor returns.
        ''' </summary>
        Public Sub BeginInit() Implements ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ComponentModel.ISupportInitialize.EndInit
        End Sub

        Private Function NewRow(ByVal count As Integer) As List(Of Cell)
            Dim cellRow As New List(Of Cell)
            For i As Integer = 1 To count
                cellRow.Add(New Cell)
            Next
            Return cellRow
        End Function

        Private Function DefaultRowHeight() As Integer
            Return (Font.Height + 4) * TwipsPerPixel
        End Function

        ' Keeps the current row or column inside the store, and out of the fixed ones when it can.
        Private Shared Function FitIndex(ByVal index As Integer, ByVal count As Integer, ByVal fixedCount As Integer) As Integer
            If index >= count Then index = count - 1
            If index < fixedCount AndAlso count > fixedCount Then index = fixedCount
            Return index
        End Function

        Private Function CheckRow(ByVal row As Integer) As Integer
            ' An out-of-range index throws a .NET ArgumentOutOfRangeException here. The ActiveX
            ' grid reports the same mistake as a COM error through interop, so code that catches
            ' errors by type sees a different exception than it would with the real control.
            If row < 0 OrElse row >= Rows Then Throw New ArgumentOutOfRangeException("row", "Invalid Row value")
            Return row
        End Function

        Private Function CheckCol(ByVal col As Integer) As Integer
            If col < 0 OrElse col >= Cols Then Throw New ArgumentOutOfRangeException("col", "Invalid Col value")
            Return col
        End Function

        Private Function CellAt(ByVal row As Integer, ByVal col As Integer) As Cell
            Return cells(CheckRow(row))(CheckCol(col))
        End Function

        Private Sub SetRowValue(Of T)(ByVal list As List(Of T), ByVal row As Integer, ByVal value As T)
            list(CheckRow(row)) = value
            UpdateLayout()
        End Sub

        Private Sub SetColValue(Of T)(ByVal list As List(Of T), ByVal col As Integer, ByVal value As T)
            list(CheckCol(col)) = value
            UpdateLayout()
        End Sub

        Private Shared Sub MoveItem(Of T)(ByVal list As List(Of T), ByVal fromIndex As Integer, ByVal toIndex As Integer)
            Dim item As T = list(fromIndex)
            list.RemoveAt(fromIndex)
            list.Insert(toIndex, item)
        End Sub
#End Region

#Region "Geometry"
        ' Cells are laid out in pixels from (1, 1) inside a one pixel border: the fixed row and
        ' column first, then the scrollable ones from topRow / leftCol.
        Private Function ColPx(ByVal col As Integer) As Integer
            Return CInt(colWidths(col) / TwipsPerPixel)
        End Function

        Private Function RowPx(ByVal row As Integer) As Integer
            Return CInt(rowHeights(row) / TwipsPerPixel)
        End Function

        Private Function ColX(ByVal col As Integer) As Integer
            Dim x As Integer = 1
            For c As Integer = 0 To col - 1
                If c < FixedCols OrElse c >= leftCol Then x += ColPx(c)
            Next
            Return x
        End Function

        Private Function RowY(ByVal row As Integer) As Integer
            Dim y As Integer = 1
            For r As Integer = 0 To row - 1
                If r < FixedRows OrElse r >= topRow Then y += RowPx(r)
            Next
            Return y
        End Function

        ' Right and bottom edges (exclusive) of the area the cells are drawn in.
        Private Function ViewRight() As Integer
            Return ClientSize.Width - 1 - If(vScroll.Visible, vScroll.Width, 0)
        End Function

        Private Function ViewBottom() As Integer
            Return ClientSize.Height - 1 - If(hScroll.Visible, hScroll.Height, 0)
        End Function

        ' The first scrollable row (column) to show so that the ones up to last still fit in room.
        Private Shared Function MinStart(ByVal sizes As Func(Of Integer, Integer), ByVal last As Integer, ByVal fixedCount As Integer, ByVal room As Integer) As Integer
            room -= 1
            For i As Integer = 0 To fixedCount - 1
                room -= sizes(i)
            Next
            Dim start As Integer = last
            room -= sizes(last)
            Do While start > fixedCount AndAlso room - sizes(start - 1) >= 0
                start -= 1
                room -= sizes(start)
            Loop
            Return start
        End Function

        Private Sub UpdateLayout()
            Dim totalW As Integer = 2, totalH As Integer = 2
            For c As Integer = 0 To Cols - 1 : totalW += ColPx(c) : Next
            For r As Integer = 0 To Rows - 1 : totalH += RowPx(r) : Next
            Dim needV As Boolean = totalH > ClientSize.Height
            Dim needH As Boolean = totalW > ClientSize.Width - If(needV, vScroll.Width, 0)
            needV = totalH > ClientSize.Height - If(needH, hScroll.Height, 0)
            vScroll.Visible = needV AndAlso Rows > FixedRows
            hScroll.Visible = needH AndAlso Cols > FixedCols
            vScroll.SetBounds(ClientSize.Width - vScroll.Width, 0, vScroll.Width, ClientSize.Height - If(hScroll.Visible, hScroll.Height, 0))
            hScroll.SetBounds(0, ClientSize.Height - hScroll.Height, ClientSize.Width - If(vScroll.Visible, vScroll.Width, 0), hScroll.Height)
            Dim maxTop As Integer = If(vScroll.Visible, MinStart(AddressOf RowPx, Rows - 1, FixedRows, ViewBottom()), FixedRows)
            Dim maxLeft As Integer = If(hScroll.Visible, MinStart(AddressOf ColPx, Cols - 1, FixedCols, ViewRight()), FixedCols)
            topRow = Math.Max(FixedRows, Math.Min(topRow, maxTop))
            leftCol = Math.Max(FixedCols, Math.Min(leftCol, maxLeft))
            inLayout = True
            SetScrollBar(vScroll, FixedRows, maxTop, topRow)
            SetScrollBar(hScroll, FixedCols, maxLeft, leftCol)
            inLayout = False
            Invalidate()
        End Sub

        Private Shared Sub SetScrollBar(ByVal bar As ScrollBar, ByVal min As Integer, ByVal max As Integer, ByVal value As Integer)
            bar.Minimum = min
            bar.Maximum = Math.Max(min, max)
            bar.LargeChange = 1
            bar.Value = value
        End Sub

        Private Sub ScrollTo(ByVal firstRow As Integer, ByVal firstCol As Integer)
            If inLayout OrElse (firstRow = topRow AndAlso firstCol = leftCol) Then Exit Sub
            topRow = firstRow
            leftCol = firstCol
            UpdateLayout()
        End Sub

        ' Scrolls so that the current cell is in view.
        Private Sub ShowCurrentCell()
            Dim firstRow As Integer = topRow, firstCol As Integer = leftCol
            If curRow >= FixedRows Then topRow = Math.Max(Math.Min(topRow, curRow), MinStart(AddressOf RowPx, curRow, FixedRows, ViewBottom()))
            If curCol >= FixedCols Then leftCol = Math.Max(Math.Min(leftCol, curCol), MinStart(AddressOf ColPx, curCol, FixedCols, ViewRight()))
            If topRow <> firstRow OrElse leftCol <> firstCol Then UpdateLayout()
        End Sub

        ' Position and size of the current cell in twips, relative to the grid; reading them
        ' brings the cell into view, as the forms place an editor over it.
        Public ReadOnly Property CellLeft() As Integer
            Get
                ShowCurrentCell()
                Return ColX(curCol) * TwipsPerPixel
            End Get
        End Property

        Public ReadOnly Property CellTop() As Integer
            Get
                ShowCurrentCell()
                Return RowY(curRow) * TwipsPerPixel
            End Get
        End Property

        Public ReadOnly Property CellWidth() As Integer
            Get
                ShowCurrentCell()
                Return Math.Max(ColPx(curCol) - 1, 0) * TwipsPerPixel
            End Get
        End Property

        Public ReadOnly Property CellHeight() As Integer
            Get
                ShowCurrentCell()
                Return Math.Max(RowPx(curRow) - 1, 0) * TwipsPerPixel
            End Get
        End Property

        Private Function HitTest(ByVal p As Point, ByRef row As Integer, ByRef col As Integer) As Boolean
            row = -1 : col = -1
            Dim y As Integer = 1, x As Integer = 1
            For r As Integer = 0 To Rows - 1
                If r >= FixedRows AndAlso r < topRow Then Continue For
                If p.Y >= y AndAlso p.Y < y + RowPx(r) Then row = r : Exit For
                y += RowPx(r)
            Next
            For c As Integer = 0 To Cols - 1
                If c >= FixedCols AndAlso c < leftCol Then Continue For
                If p.X >= x AndAlso p.X < x + ColPx(c) Then col = c : Exit For
                x += ColPx(c)
            Next
            Return row >= 0 AndAlso col >= 0
        End Function
#End Region

#Region "Painting"
        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            g.Clear(SystemColors.AppWorkspace)
            Using boldFont As New Font(Font, FontStyle.Bold), linePen As New Pen(Color.Silver), fixedPen As New Pen(SystemColors.ControlDark)
                Dim y As Integer = 1
                For r As Integer = 0 To Rows - 1
                    If r >= FixedRows AndAlso r < topRow Then Continue For
                    If y >= ViewBottom() Then Exit For
                    Dim x As Integer = 1
                    For c As Integer = 0 To Cols - 1
                        If c >= FixedCols AndAlso c < leftCol Then Continue For
                        If x >= ViewRight() Then Exit For
                        If ColPx(c) > 0 Then PaintCell(g, r, c, New Rectangle(x, y, ColPx(c), RowPx(r)), boldFont, If(r < FixedRows OrElse c < FixedCols, fixedPen, linePen))
                        x += ColPx(c)
                    Next
                    y += RowPx(r)
                Next
            End Using
            ControlPaint.DrawBorder(g, ClientRectangle, SystemColors.ControlDarkDark, ButtonBorderStyle.Solid)
            MyBase.OnPaint(e)
        End Sub

        Private Sub PaintCell(ByVal g As Graphics, ByVal r As Integer, ByVal c As Integer, ByVal rect As Rectangle, ByVal boldFont As Font, ByVal linePen As Pen)
            Dim cell As Cell = cells(r)(c)
            Dim isFixed As Boolean = r < FixedRows OrElse c < FixedCols
            Dim back As Color = If(cell.BackColor.IsEmpty, If(isFixed, SystemColors.Control, SystemColors.Window), cell.BackColor)
            Dim fore As Color = If(cell.ForeColor.IsEmpty, If(isFixed, SystemColors.ControlText, SystemColors.WindowText), cell.ForeColor)
            Using brush As New SolidBrush(back)
                g.FillRectangle(brush, rect)
            End Using
            g.DrawLine(linePen, rect.Right - 1, rect.Top, rect.Right - 1, rect.Bottom - 1)
            g.DrawLine(linePen, rect.Left, rect.Bottom - 1, rect.Right - 1, rect.Bottom - 1)
            Dim align As Integer = colAligns(c)
            If align = AlignGeneral Then align = If(IsNumeric(cell.Text) AndAlso Not isFixed, 7, 1)
            Dim flags As TextFormatFlags = TextFormatFlags.SingleLine Or TextFormatFlags.NoPrefix Or TextFormatFlags.EndEllipsis
            flags = flags Or CType(Choose(align \ 3 + 1, TextFormatFlags.Left, TextFormatFlags.HorizontalCenter, TextFormatFlags.Right), TextFormatFlags)
            flags = flags Or CType(Choose(align Mod 3 + 1, TextFormatFlags.Top, TextFormatFlags.VerticalCenter, TextFormatFlags.Bottom), TextFormatFlags)
            Dim textRect As New Rectangle(rect.X + 2, rect.Y + 1, rect.Width - 5, rect.Height - 3)
            TextRenderer.DrawText(g, cell.Text, If(cell.Bold, boldFont, Font), textRect, fore, flags)
            If r = curRow AndAlso c = curCol AndAlso Not isFixed Then
                ControlPaint.DrawFocusRectangle(g, New Rectangle(rect.X + 1, rect.Y + 1, rect.Width - 3, rect.Height - 3), fore, back)
            End If
        End Sub

        Protected Overrides Sub OnResize(ByVal e As EventArgs)
            MyBase.OnResize(e)
            UpdateLayout()
        End Sub
#End Region

#Region "Keyboard and mouse"
        Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
            Select Case keyData And Keys.KeyCode
                Case Keys.Up, Keys.Down, Keys.Left, Keys.Right, Keys.Home, Keys.End, Keys.PageUp, Keys.PageDown, Keys.Enter, Keys.Escape
                    Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function

        ' Typed characters are the grid's own (KeyPressEvent), not mnemonics of the form's buttons.
        Protected Overrides Function IsInputChar(ByVal charCode As Char) As Boolean
            Return True
        End Function

        Private Shared Function ShiftState() As Short
            Dim m As Keys = Control.ModifierKeys
            Return CShort(If((m And Keys.Shift) = Keys.Shift, 1, 0) + If((m And Keys.Control) = Keys.Control, 2, 0) + If((m And Keys.Alt) = Keys.Alt, 4, 0))
        End Function

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            Dim args As New DMSFlexGridEvents_KeyDownEvent(CShort(e.KeyCode), ShiftState())
            RaiseEvent KeyDownEvent(Me, args)
            If Rows <= FixedRows OrElse Cols <= FixedCols Then Exit Sub
            Dim newRow As Integer = curRow, newCol As Integer = curCol
            Dim page As Integer = Math.Max(1, (ViewBottom() - RowY(FixedRows)) \ Math.Max(1, RowPx(Math.Min(curRow, Rows - 1))))
            Select Case CType(args.keyCode, Keys)
                Case Keys.Up : newRow -= 1
                Case Keys.Down : newRow += 1
                Case Keys.Left : newCol -= 1
                Case Keys.Right : newCol += 1
                Case Keys.PageUp : newRow -= page
                Case Keys.PageDown : newRow += page
                Case Keys.Home : newCol = FixedCols
                Case Keys.End : newCol = Cols - 1
                Case Else : Exit Sub
            End Select
            curRow = Math.Max(FixedRows, Math.Min(newRow, Rows - 1))
            curCol = Math.Max(FixedCols, Math.Min(newCol, Cols - 1))
            e.Handled = True
            ShowCurrentCell()
            Invalidate()
        End Sub

        Protected Overrides Sub OnKeyPress(ByVal e As KeyPressEventArgs)
            MyBase.OnKeyPress(e)
            RaiseEvent KeyPressEvent(Me, New DMSFlexGridEvents_KeyPressEvent(CShort(Asc(e.KeyChar))))
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            If CanFocus Then Focus()
            Dim r, c As Integer
            If e.Button = MouseButtons.Left AndAlso HitTest(e.Location, r, c) AndAlso r >= FixedRows AndAlso c >= FixedCols Then
                curRow = r
                curCol = c
                ShowCurrentCell()
                Invalidate()
            End If
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            Dim button As Integer = If((e.Button And MouseButtons.Left) <> 0, 1, 0) + If((e.Button And MouseButtons.Right) <> 0, 2, 0) + If((e.Button And MouseButtons.Middle) <> 0, 4, 0)
            RaiseEvent MouseMoveEvent(Me, New DMSFlexGridEvents_MouseMoveEvent(CShort(button), ShiftState(), e.X * TwipsPerPixel, e.Y * TwipsPerPixel))
        End Sub

        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            If vScroll.Visible Then vScroll.Value = Math.Max(vScroll.Minimum, Math.Min(vScroll.Maximum, vScroll.Value - Math.Sign(e.Delta) * 3))
        End Sub

        Protected Overrides Sub OnDoubleClick(ByVal e As EventArgs)
            MyBase.OnDoubleClick(e)
            RaiseEvent DblClick(Me, e)
        End Sub

#End Region

    End Class

End Namespace
