' Stands in for the MSFlexGrid ActiveX control's Windows Forms wrapper (AxMSFlexGridLib.AxMSFlexGrid):
' a grid drawn on a plain Control that keeps, shows and returns its cells. Sizes are in twips, as in VB6.
Namespace AxMSFlexGridLib

    ''' <summary>Arguments of the MouseUp event: button 1 left, 2 right, 4 middle; shift 1 Shift, 2 Ctrl, 4 Alt.</summary>
    Public Class DMSFlexGridEvents_MouseUpEvent
        Inherits EventArgs
        ''' <summary>
        ''' The real event arguments also carry the pointer's x and y; this stub passes only button
        ''' and shift, so a handler cannot learn where the release happened.
        ''' </summary>
        Public button As Short
        Public shift As Short
        Public Sub New(ByVal button As Short, ByVal shift As Short)
            Me.button = button
            Me.shift = shift
        End Sub
    End Class

    ''' <summary>
    ''' The grid with the indexed properties (ColWidth(i) = w). AxMSFlexGrid adds the accessor methods
    ''' (set_ColWidth(i, w)) that other callers use; VB can't declare both in one class.
    ''' Row 0 is the fixed (header) row; there are no fixed columns. Rows are selected whole.
    ''' </summary>
    Public Class FlexGridControl
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Private Const TwipsPerPixel As Integer = 15 ' VB6 twips at 96 DPI
        Private Const FixedRows As Integer = 1
        Private Const DefaultColWidth As Integer = 960

        Private mRows As Integer = 2
        Private mCols As Integer = 2
        Private Cells(1, 1) As String
        Private Widths As New List(Of Integer)
        Private Aligns As New List(Of Short)
        Private FixedAligns As New List(Of Short)
        Private mRow As Integer = 1
        Private mCol As Integer = 0
        Private mRowSel As Integer = 1
        Private mColSel As Integer = 0
        Private mRedraw As Boolean = True
        Private TopRow As Integer = FixedRows
        Private WithEvents VBar As New VScrollBar

        Public Event DblClick As EventHandler
        Public Event MouseUpEvent(ByVal sender As Object, ByVal e As DMSFlexGridEvents_MouseUpEvent)

        ''' <summary>
        ''' In AxHost, setting OcxState restores the properties saved in the designer; here the
        ''' value is only stored and nothing reads it, so rows, widths and colours come from code
        ''' alone.
        ''' </summary>
        Public Property OcxState As AxHost.State
        Public Property BackColorSel As Color = SystemColors.Highlight
        Public Property ForeColorSel As Color = SystemColors.HighlightText
        Public Property BackColorFixed As Color = SystemColors.Control
        Public Property ForeColorFixed As Color = SystemColors.ControlText

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            BackColor = SystemColors.Window
            ForeColor = SystemColors.WindowText
            TabStop = True
            VBar.Dock = DockStyle.Right
            VBar.Visible = False
            Controls.Add(VBar)
            SetSize(2, 2)
        End Sub

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Private Sub SetSize(ByVal rows As Integer, ByVal cols As Integer)
            Dim NewCells(rows - 1, cols - 1) As String
            For r = 0 To rows - 1
                For c = 0 To cols - 1
                    If r < mRows And c < mCols Then NewCells(r, c) = Cells(r, c) Else NewCells(r, c) = ""
                Next
            Next
            Cells = NewCells
            mRows = rows
            mCols = cols
            Do While Widths.Count < cols
                Widths.Add(DefaultColWidth) : Aligns.Add(0) : FixedAligns.Add(0)
            Loop
            mRow = Math.Min(mRow, rows - 1) : mRowSel = Math.Min(mRowSel, rows - 1)
            mCol = Math.Min(mCol, cols - 1) : mColSel = Math.Min(mColSel, cols - 1)
            Changed()
        End Sub

        Private Sub Check(ByVal value As Integer, ByVal count As Integer, ByVal what As String)
            If value < 0 Or value >= count Then Throw New ArgumentOutOfRangeException(what, "Invalid " & what & " value")
        End Sub

        Public Property Rows As Integer
            Get
                Return mRows
            End Get
            Set(ByVal value As Integer)
                SetSize(Math.Max(value, FixedRows), mCols)
            End Set
        End Property

        Public Property Cols As Integer
            Get
                Return mCols
            End Get
            Set(ByVal value As Integer)
                SetSize(mRows, Math.Max(value, 1))
            End Set
        End Property

        ''' <summary>Setting Row or Col makes the selection the current cell, as in VB6.</summary>
        Public Property Row As Integer
            Get
                Return mRow
            End Get
            Set(ByVal value As Integer)
                Check(value, mRows, "Row")
                mRow = value : mRowSel = value
                ShowRow(value)
                Changed()
            End Set
        End Property

        Public Property Col As Integer
            Get
                Return mCol
            End Get
            Set(ByVal value As Integer)
                Check(value, mCols, "Col")
                mCol = value : mColSel = value
                Changed()
            End Set
        End Property

        Public Property RowSel As Integer
            Get
                Return mRowSel
            End Get
            Set(ByVal value As Integer)
                Check(value, mRows, "RowSel")
                mRowSel = value
                Changed()
            End Set
        End Property

        Public Property ColSel As Integer
            Get
                Return mColSel
            End Get
            Set(ByVal value As Integer)
                Check(value, mCols, "ColSel")
                mColSel = value
                Changed()
            End Set
        End Property

        ''' <summary>The current cell's text.</summary>
        Public Shadows Property Text As String
            Get
                Return Cells(mRow, mCol)
            End Get
            Set(ByVal value As String)
                Cells(mRow, mCol) = If(value, "")
                Changed()
            End Set
        End Property

        ''' <summary>Fills the selected range from text: rows split by CR, cells by Tab.</summary>
        Public WriteOnly Property Clip As String
            Set(ByVal value As String)
                ' MSFlexGrid also lets Clip be read, giving the selected range as text; in this
                ' stub it can only be written.
                Dim Lines() As String = If(value, "").Split(ChrW(13))
                Dim r0 As Integer = Math.Min(mRow, mRowSel), c0 As Integer = Math.Min(mCol, mColSel)
                For r = r0 To Math.Min(Math.Max(mRow, mRowSel), r0 + Lines.Length - 1)
                    Dim Vals() As String = Lines(r - r0).Split(ChrW(9))
                    For c = c0 To Math.Min(Math.Max(mCol, mColSel), c0 + Vals.Length - 1)
                        Cells(r, c) = Vals(c - c0)
                    Next
                Next
                Changed()
            End Set
        End Property

        Public Property ColWidth(ByVal index As Integer) As Integer
            Get
                Check(index, mCols, "Col")
                Return Widths(index)
            End Get
            Set(ByVal value As Integer)
                Check(index, mCols, "Col")
                Widths(index) = Math.Max(value, 0)
                Changed()
            End Set
        End Property

        ''' <summary>Every row has the height the font needs, in twips.</summary>
        Public ReadOnly Property RowHeight(ByVal index As Integer) As Integer
            Get
                ' MSFlexGrid lets RowHeight be set for each row; here it is read-only and every
                ' row is Font.Height + 3 pixels high, so a 16-pixel font gives 19 pixels, or 285
                ' twips.
                Check(index, mRows, "Row")
                Return RowPixels() * TwipsPerPixel
            End Get
        End Property

        ''' <summary>Alignment of a column's cells: value \ 3 gives left, centre, right.</summary>
        Public WriteOnly Property ColAlignment(ByVal index As Integer) As Short
            Set(ByVal value As Short)
                Check(index, mCols, "Col")
                Aligns(index) = value
                Changed()
            End Set
        End Property

        Public WriteOnly Property FixedAlignment(ByVal index As Integer) As Short
            Set(ByVal value As Short)
                Check(index, mCols, "Col")
                FixedAligns(index) = value
                Changed()
            End Set
        End Property

        Public ReadOnly Property GridLineWidth As Integer
            Get
                ' MSFlexGrid lets GridLineWidth be set; this stub fixes it at 1, and lines are
                ' always drawn one pixel wide.
                Return 1
            End Get
        End Property

        Public WriteOnly Property Redraw As Boolean
            Set(ByVal value As Boolean)
                mRedraw = value
                Changed()
            End Set
        End Property

        ''' <summary>Empties every cell; rows, columns and widths stay.</summary>
        Public Sub Clear()
            For r = 0 To mRows - 1
                For c = 0 To mCols - 1
                    Cells(r, c) = ""
                Next
            Next
            Changed()
        End Sub

        ' The grid line is drawn inside each cell, so a row takes RowHeight and a column ColWidth.
        Private Function RowPixels() As Integer
            Return Font.Height + 3
        End Function

        Private Function ColPixels(ByVal c As Integer) As Integer
            Return CInt(Widths(c) / TwipsPerPixel)
        End Function

        Private Function VisibleRows() As Integer
            Return Math.Max(ClientSize.Height \ RowPixels() - FixedRows, 1)
        End Function

        Private Sub ShowRow(ByVal r As Integer)
            If r < FixedRows Then Exit Sub
            If r < TopRow Then TopRow = r
            If r >= TopRow + VisibleRows() Then TopRow = r - VisibleRows() + 1
        End Sub

        Private Sub Changed()
            Dim Extra As Integer = mRows - FixedRows - VisibleRows()
            VBar.Visible = Extra > 0
            TopRow = Math.Max(FixedRows, Math.Min(TopRow, FixedRows + Math.Max(Extra, 0)))
            If Extra > 0 Then
                VBar.Minimum = FixedRows
                VBar.LargeChange = VisibleRows()
                VBar.Maximum = mRows - 1
                VBar.Value = TopRow
            End If
            If mRedraw Then Invalidate()
        End Sub

        Private Sub VBar_Scroll(ByVal sender As Object, ByVal e As ScrollEventArgs) Handles VBar.Scroll
            TopRow = e.NewValue
            Invalidate()
        End Sub

        Protected Overrides Sub OnLayout(ByVal e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Changed()
        End Sub

        Protected Overrides Sub OnFontChanged(ByVal e As EventArgs)
            MyBase.OnFontChanged(e)
            Changed()
        End Sub

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            If Not mRedraw Then Exit Sub
            Dim g As Graphics = e.Graphics
            Dim rh As Integer = RowPixels()
            g.Clear(SystemColors.AppWorkspace)
            Using Fmt As New StringFormat(StringFormatFlags.NoWrap), LinePen As New Pen(SystemColors.ControlDark)
                Fmt.LineAlignment = StringAlignment.Center
                Fmt.Trimming = StringTrimming.None
                Dim y As Integer = 0
                For r = 0 To mRows - 1
                    If r >= FixedRows And r < TopRow Then Continue For
                    If y >= ClientSize.Height Then Exit For
                    Dim x As Integer = 0
                    For c = 0 To mCols - 1
                        Dim Cell As New Rectangle(x, y, ColPixels(c), rh)
                        Dim Fixed As Boolean = r < FixedRows
                        Dim Sel As Boolean = Not Fixed And r >= Math.Min(mRow, mRowSel) And r <= Math.Max(mRow, mRowSel) _
                            And c >= Math.Min(mCol, mColSel) And c <= Math.Max(mCol, mColSel)
                        Dim Back As Color = If(Fixed, BackColorFixed, If(Sel, BackColorSel, BackColor))
                        Dim Fore As Color = If(Fixed, ForeColorFixed, If(Sel, ForeColorSel, ForeColor))
                        Using B As New SolidBrush(Back)
                            g.FillRectangle(B, Cell)
                        End Using
                        Dim Align As Short = If(Fixed, FixedAligns(c), Aligns(c))
                        ' Only the horizontal part of the alignment is used, and text is always
                        ' centred vertically. MSFlexGrid's flexAlignGeneral (9) puts text on the
                        ' left and numbers on the right; here 9 \ 3 = 3 falls through to Near, so
                        ' every value is drawn on the left.
                        Fmt.Alignment = If(Align \ 3 = 1, StringAlignment.Center, If(Align \ 3 = 2, StringAlignment.Far, StringAlignment.Near))
                        Using B As New SolidBrush(Fore)
                            g.DrawString(Cells(r, c), Font, B, New RectangleF(Cell.X + 1, Cell.Y, Cell.Width - 2, Cell.Height - 1), Fmt)
                        End Using
                        g.DrawLine(LinePen, Cell.Right - 1, Cell.Top, Cell.Right - 1, Cell.Bottom - 1)
                        g.DrawLine(LinePen, Cell.Left, Cell.Bottom - 1, Cell.Right - 1, Cell.Bottom - 1)
                        x += Cell.Width
                    Next
                    y += rh
                Next
            End Using
        End Sub

        ''' <summary>The row under a point, or -1.</summary>
        Private Function RowAt(ByVal y As Integer) As Integer
            Dim n As Integer = y \ RowPixels()
            If n < FixedRows Then Return n
            n = n - FixedRows + TopRow
            Return If(n < mRows, n, -1)
        End Function

        Private Sub SelectRow(ByVal r As Integer)
            mRow = r : mRowSel = r
            mCol = 0 : mColSel = mCols - 1
            ShowRow(r)
            Changed()
        End Sub

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            Focus()
            If e.Button = MouseButtons.Left Then
                Dim r As Integer = RowAt(e.Y)
                If r >= FixedRows Then SelectRow(r)
            End If
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            Dim Button As Short = If(e.Button = MouseButtons.Left, 1, If(e.Button = MouseButtons.Right, 2, If(e.Button = MouseButtons.Middle, 4, 0)))
            Dim Shift As Short = If((ModifierKeys And Keys.Shift) <> 0, 1, 0) Or If((ModifierKeys And Keys.Control) <> 0, 2, 0) Or If((ModifierKeys And Keys.Alt) <> 0, 4, 0)
            RaiseEvent MouseUpEvent(Me, New DMSFlexGridEvents_MouseUpEvent(Button, Shift))
        End Sub

        Protected Overrides Sub OnDoubleClick(ByVal e As EventArgs)
            MyBase.OnDoubleClick(e)
            RaiseEvent DblClick(Me, e)
        End Sub

        Protected Overrides Sub OnMouseWheel(ByVal e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            TopRow -= Math.Sign(e.Delta) * 3
            Changed()
        End Sub

        ' The arrow keys reach the form's KeyDown (the forms move the selection themselves) and,
        ' when the form leaves them, move the selected row here.
        Protected Overrides Function IsInputKey(ByVal keyData As Keys) As Boolean
            Select Case keyData And Keys.KeyCode
                Case Keys.Up, Keys.Down, Keys.Left, Keys.Right, Keys.PageUp, Keys.PageDown, Keys.Home, Keys.End
                    Return True
            End Select
            Return MyBase.IsInputKey(keyData)
        End Function

        Protected Overrides Sub OnKeyDown(ByVal e As KeyEventArgs)
            MyBase.OnKeyDown(e)
            If e.Handled Or mRows <= FixedRows Then Exit Sub
            Dim r As Integer = Math.Max(mRow, FixedRows)
            Select Case e.KeyCode
                Case Keys.Up : r -= 1
                Case Keys.Down : r += 1
                Case Keys.PageUp : r -= VisibleRows()
                Case Keys.PageDown : r += VisibleRows()
                Case Keys.Home : r = FixedRows
                Case Keys.End : r = mRows - 1
                Case Else : Exit Sub
            End Select
            SelectRow(Math.Max(FixedRows, Math.Min(r, mRows - 1)))
            e.Handled = True
        End Sub
    End Class

    Public Class AxMSFlexGrid
        Inherits FlexGridControl

        Public Shadows Function get_ColWidth(ByVal index As Integer) As Integer
            Return ColWidth(index)
        End Function

        Public Shadows Sub set_ColWidth(ByVal index As Integer, ByVal value As Integer)
            ColWidth(index) = value
        End Sub

        ''' <summary>
        ''' The real wrapper also offers set_RowHeight; this stub has none, because row heights
        ''' follow the font.
        ''' </summary>
        Public Shadows Function get_RowHeight(ByVal index As Integer) As Integer
            Return RowHeight(index)
        End Function

        Public Shadows Sub set_ColAlignment(ByVal index As Integer, ByVal value As Short)
            ColAlignment(index) = value
        End Sub

        Public Shadows Sub set_FixedAlignment(ByVal index As Integer, ByVal value As Short)
            FixedAlignment(index) = value
        End Sub
    End Class

End Namespace
