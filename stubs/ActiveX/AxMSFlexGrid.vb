' Stand-in for the MSFlexGrid ActiveX control (AxMSFlexGridLib.AxMSFlexGrid and the MSFlexGridLib enums
' the program names): a read-only grid that keeps its cells and draws them itself, with fixed rows and
' columns, widths in twips, per-cell colours, merged header cells, scroll bars and row/cell selection.

Namespace MSFlexGridLib
    Public Enum ScrollBarsSettings
        flexScrollBarNone = 0
        flexScrollBarHorizontal = 1
        flexScrollBarVertical = 2
        flexScrollBarBoth = 3
    End Enum
    Public Enum MergeCellsSettings
        flexMergeNever = 0
        flexMergeFree = 1
        flexMergeRestrictRows = 2
        flexMergeRestrictColumns = 3
        flexMergeRestrictAll = 4
    End Enum
End Namespace

Namespace AxMSFlexGridLib

    ' The grid itself. AxMSFlexGrid below only adds the get_/set_TextMatrix methods, which VB cannot
    ' declare in the same class as the TextMatrix property.
    Public Class FlexGridControl
        Inherits Control
        Implements ISupportInitialize

        Private Class Cell
            Public Text As String = ""
            Public Back, Fore As Color
            Public Size As Single
        End Class

        Public Event DblClick As EventHandler

        Private mCells As New List(Of Cell())
        Private mCols As Integer = 2
        Private mWidth As New List(Of Integer)  ' twips, -1 = default
        Private mAlign As New List(Of Short)
        Private mMerge As New List(Of Boolean)
        Private mFixR As Integer = 1, mFixC As Integer = 1
        Private mRow As Integer = 1, mCol As Integer = 1, mRowSel As Integer = 1, mColSel As Integer = 1
        Private mTop As Integer = 1, mLeft As Integer = 1
        Private mBars As MSFlexGridLib.ScrollBarsSettings = MSFlexGridLib.ScrollBarsSettings.flexScrollBarBoth
        Private mDpi As Single = 96
        Private mDrag As Integer ' 0 none, 1 cells, 2 whole rows
        Private mV, mH, mBusy As Boolean ' scroll bars shown; Changed() is setting them
        Private WithEvents VBar As New VScrollBar
        Private WithEvents HBar As New HScrollBar

        ''' <summary>
        ''' OcxState is only stored here. AxHost would restore the persisted designer properties
        ''' from it, so this grid always starts from its own defaults.
        ''' </summary>
        Public Property OcxState As AxHost.State
        Public Property MergeCells As MSFlexGridLib.MergeCellsSettings

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.Selectable, True)
            BackColor = SystemColors.Window
            VBar.Dock = DockStyle.Right
            HBar.Dock = DockStyle.Bottom
            Controls.Add(VBar)
            Controls.Add(HBar)
            Cols = 2
            Rows = 2
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Changed()
        End Sub

        Private Shared Sub Bad(what As String)
            Err.Raise(381, "MSFlexGrid", "Invalid " & what & " value")
        End Sub

        Private Sub ChkR(r As Integer)
            If r < 0 OrElse r >= mCells.Count Then Bad("Row")
        End Sub

        Private Sub ChkC(c As Integer)
            If c < 0 OrElse c >= mCols Then Bad("Col")
        End Sub

        Private Function At(r As Integer, c As Integer) As Cell
            ChkR(r)
            ChkC(c)
            Return mCells(r)(c)
        End Function

        Private Function NewRow() As Cell()
            Dim a(mCols - 1) As Cell
            For i As Integer = 0 To mCols - 1
                a(i) = New Cell
            Next
            Return a
        End Function

        Public Property Rows As Integer
            Get
                Return mCells.Count
            End Get
            Set(value As Integer)
                If value < 0 Then Bad("Rows")
                Do While mCells.Count < value
                    mCells.Add(NewRow())
                    mMerge.Add(False)
                Loop
                If value < mCells.Count Then
                    mCells.RemoveRange(value, mCells.Count - value)
                    mMerge.RemoveRange(value, mMerge.Count - value)
                End If
                If mFixR > value Then mFixR = value
                Changed()
            End Set
        End Property

        Public Property Cols As Integer
            Get
                Return mCols
            End Get
            Set(value As Integer)
                If value < 0 Then Bad("Cols")
                For i As Integer = 0 To mCells.Count - 1
                    Dim a() As Cell = mCells(i)
                    ReDim Preserve a(value - 1)
                    For j As Integer = mCols To value - 1
                        a(j) = New Cell
                    Next
                    mCells(i) = a
                Next
                mCols = value
                Do While mWidth.Count < value
                    mWidth.Add(-1)
                    mAlign.Add(9)
                Loop
                If mFixC > value Then mFixC = value
                Changed()
            End Set
        End Property

        Public Property FixedRows As Integer
            Get
                Return mFixR
            End Get
            Set(value As Integer)
                If value < 0 OrElse value > Rows Then Bad("FixedRows")
                mFixR = value
                Changed()
            End Set
        End Property

        Public Property FixedCols As Integer
            Get
                Return mFixC
            End Get
            Set(value As Integer)
                If value < 0 OrElse value > mCols Then Bad("FixedCols")
                mFixC = value
                Changed()
            End Set
        End Property

        ' Setting Row or Col also collapses the selection to the current cell.
        Public Property Row As Integer
            Get
                Return mRow
            End Get
            Set(value As Integer)
                If value < 0 OrElse value >= Rows Then Bad("Row")
                mRow = value
                mRowSel = value
                Invalidate()
            End Set
        End Property

        Public Property Col As Integer
            Get
                Return mCol
            End Get
            Set(value As Integer)
                If value < 0 OrElse value >= mCols Then Bad("Col")
                mCol = value
                mColSel = value
                Invalidate()
            End Set
        End Property

        Public Property RowSel As Integer
            Get
                Return mRowSel
            End Get
            Set(value As Integer)
                If value < 0 OrElse value >= Rows Then Bad("RowSel")
                mRowSel = value
                Invalidate()
            End Set
        End Property

        Public Property ColSel As Integer
            Get
                Return mColSel
            End Get
            Set(value As Integer)
                If value < 0 OrElse value >= mCols Then Bad("ColSel")
                mColSel = value
                Invalidate()
            End Set
        End Property

        Public Property TextMatrix(r As Integer, c As Integer) As String
            Get
                Return At(r, c).Text
            End Get
            Set(value As String)
                At(r, c).Text = If(value, "")
                Invalidate()
            End Set
        End Property

        ' The current cell (Row, Col).
        Public Overrides Property Text As String
            Get
                Return If(mRow < Rows AndAlso mCol < mCols, TextMatrix(mRow, mCol), "")
            End Get
            Set(value As String)
                TextMatrix(mRow, mCol) = value
            End Set
        End Property

        ' Colour 0 (black) means the default colour, as with the original control.
        Public Property CellBackColor As Color
            Get
                Return At(mRow, mCol).Back
            End Get
            Set(value As Color)
                At(mRow, mCol).Back = If(ColorTranslator.ToOle(value) = 0, Color.Empty, value)
                Invalidate()
            End Set
        End Property

        Public Property CellForeColor As Color
            Get
                Return At(mRow, mCol).Fore
            End Get
            Set(value As Color)
                At(mRow, mCol).Fore = If(ColorTranslator.ToOle(value) = 0, Color.Empty, value)
                Invalidate()
            End Set
        End Property

        Public Property CellFontSize As Single
            Get
                Dim s As Single = At(mRow, mCol).Size
                Return If(s > 0, s, Font.SizeInPoints)
            End Get
            Set(value As Single)
                At(mRow, mCol).Size = value
                Invalidate()
            End Set
        End Property

        Public Property ScrollBars As MSFlexGridLib.ScrollBarsSettings
            Get
                Return mBars
            End Get
            Set(value As MSFlexGridLib.ScrollBarsSettings)
                mBars = value
                Changed()
            End Set
        End Property

        ' Width in twips (1440 per inch); 0 hides the column.
        Public Sub set_ColWidth(c As Integer, twips As Integer)
            ChkC(c)
            mWidth(c) = twips
            Changed()
        End Sub

        ' 0-8: left/centre/right (value \ 3) by top/centre/bottom (value Mod 3); 9: text left, numbers right.
        Public Sub set_ColAlignment(c As Integer, value As Short)
            ChkC(c)
            mAlign(c) = value
            Invalidate()
        End Sub

        ' Neighbouring cells of a merged row with the same text are drawn as one when MergeCells is not 0.
        Public Sub set_MergeRow(r As Integer, value As Boolean)
            ChkR(r)
            mMerge(r) = value
            Invalidate()
        End Sub

        ' Adds a row whose cells are the tab-separated parts of item, at index or at the end.
        Public Sub AddItem(item As String, Optional index As Object = Nothing)
            Dim r As Integer = If(index Is Nothing, Rows, CInt(index))
            If r < 0 OrElse r > Rows Then Bad("Row")
            Dim a() As Cell = NewRow()
            Dim p() As String = Split(If(item, ""), vbTab)
            For i As Integer = 0 To Math.Min(p.Length, mCols) - 1
                a(i).Text = p(i)
            Next
            mCells.Insert(r, a)
            mMerge.Insert(r, False)
            Changed()
        End Sub

        Public Sub RemoveItem(index As Integer)
            ChkR(index)
            mCells.RemoveAt(index)
            mMerge.RemoveAt(index)
            If mFixR > Rows Then mFixR = Rows
            Changed()
        End Sub

        ' Empties every cell and drops cell colours and sizes; the layout stays.
        Public Sub Clear()
            For i As Integer = 0 To mCells.Count - 1
                mCells(i) = NewRow()
            Next
            Invalidate()
        End Sub

        ' ---- layout ----

        Private ReadOnly Property RowH As Integer
            Get
                ' Every row gets this one height, taken from the control font. MSFlexGrid keeps a
                ' separate height for each row through RowHeight.
                Return Font.Height + 4
            End Get
        End Property

        Private Function ColW(c As Integer) As Integer
            Return If(mWidth(c) < 0, 64, CInt(mWidth(c) * mDpi / 1440))
        End Function

        Private Function Area() As Size
            Return New Size(ClientSize.Width - If(mV, VBar.Width, 0), ClientSize.Height - If(mH, HBar.Height, 0))
        End Function

        ' Visible rows or columns as {index, start, size}: the fixed ones, then from the first scrolled one.
        Private Function VisList(cols As Boolean) As List(Of Integer())
            Dim l As New List(Of Integer())
            Dim n As Integer = If(cols, mCols, Rows), nf As Integer = If(cols, mFixC, mFixR)
            Dim lim As Integer = If(cols, Area.Width, Area.Height), p As Integer = 0
            For i As Integer = 0 To n - 1
                If i = nf Then i = Math.Max(nf, If(cols, mLeft, mTop))
                If i >= n OrElse p >= lim Then Exit For
                Dim s As Integer = If(cols, ColW(i), RowH)
                If s > 0 Then l.Add(New Integer() {i, p, s})
                p += s
            Next
            Return l
        End Function

        ' Shows the scroll bars that are allowed and needed and sets their ranges.
        Private Sub Changed()
            If mRow >= Rows Then mRow = Math.Max(Rows - 1, 0) : mRowSel = mRow
            If mCol >= mCols Then mCol = Math.Max(mCols - 1, 0) : mColSel = mCol
            For pass As Integer = 1 To 2
                Dim a As Size = Area()
                Dim rh As Integer = RowH
                Dim cap As Integer = Math.Max(1, (a.Height - mFixR * rh) \ rh)
                mV = (mBars And 2) <> 0 AndAlso Rows - mFixR > cap
                Dim fw As Integer = 0, lastLeft As Integer = mCols, w As Integer = 0
                For c As Integer = 0 To mFixC - 1
                    fw += ColW(c)
                Next
                Do While lastLeft > mFixC AndAlso w + ColW(lastLeft - 1) <= a.Width - fw
                    lastLeft -= 1
                    w += ColW(lastLeft)
                Loop
                If lastLeft = mCols Then lastLeft = mCols - 1
                mH = (mBars And 1) <> 0 AndAlso lastLeft > mFixC
                If pass = 2 Then
                    mBusy = True
                    mTop = If(mV, Math.Min(Math.Max(mTop, mFixR), Rows - cap), mFixR)
                    mLeft = If(mH, Math.Min(Math.Max(mLeft, mFixC), lastLeft), mFixC)
                    VBar.Minimum = mFixR : VBar.Maximum = Math.Max(Rows - 1, mFixR) : VBar.LargeChange = cap
                    HBar.Minimum = mFixC : HBar.Maximum = Math.Max(lastLeft, mFixC) : HBar.LargeChange = 1
                    If mV Then VBar.Value = mTop
                    If mH Then HBar.Value = mLeft
                    VBar.Visible = mV
                    HBar.Visible = mH
                    mBusy = False
                End If
            Next
            Invalidate()
        End Sub

        Private Sub Bar_Scroll(sender As Object, e As EventArgs) Handles VBar.ValueChanged, HBar.ValueChanged
            If mBusy Then Exit Sub
            If sender Is VBar Then mTop = VBar.Value Else mLeft = HBar.Value
            Invalidate()
        End Sub

        Protected Overrides Sub OnResize(e As EventArgs)
            MyBase.OnResize(e)
            Changed()
        End Sub

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            Changed()
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            Using g As Graphics = CreateGraphics()
                mDpi = g.DpiX
            End Using
            Changed()
        End Sub

        ' ---- drawing ----

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            g.Clear(Color.Gray)
            Dim rs As List(Of Integer()) = VisList(False), cs As List(Of Integer()) = VisList(True)
            Dim r0 As Integer = Math.Min(mRow, mRowSel), r1 As Integer = Math.Max(mRow, mRowSel)
            Dim c0 As Integer = Math.Min(mCol, mColSel), c1 As Integer = Math.Max(mCol, mColSel)
            For Each rr As Integer() In rs
                Dim r As Integer = rr(0)
                Dim i As Integer = 0
                Do While i < cs.Count
                    Dim c As Integer = cs(i)(0), x As Integer = cs(i)(1), w As Integer = cs(i)(2)
                    Dim cl As Cell = mCells(r)(c)
                    ' Any non-zero MergeCells value behaves the same here, and cells merge only
                    ' across columns in rows flagged by set_MergeRow. MSFlexGrid treats its free
                    ' and restricted settings differently and can also merge down columns flagged
                    ' by MergeCol.
                    If MergeCells <> 0 AndAlso mMerge(r) AndAlso cl.Text <> "" Then
                        Do While i + 1 < cs.Count AndAlso mCells(r)(cs(i + 1)(0)).Text = cl.Text AndAlso (cs(i + 1)(0) < mFixC) = (c < mFixC)
                            i += 1
                            w += cs(i)(2)
                        Loop
                    End If
                    Dim fixd As Boolean = r < mFixR OrElse c < mFixC
                    Dim sel As Boolean = Not fixd AndAlso r >= r0 AndAlso r <= r1 AndAlso c >= c0 AndAlso c <= c1 AndAlso Not (r = mRow AndAlso c = mCol)
                    Dim back As Color = If(sel, SystemColors.Highlight, If(cl.Back.IsEmpty, If(fixd, SystemColors.Control, BackColor), cl.Back))
                    Dim fore As Color = If(sel, SystemColors.HighlightText, If(cl.Fore.IsEmpty, If(fixd, SystemColors.ControlText, ForeColor), cl.Fore))
                    Dim rc As New Rectangle(x, rr(1), w, rr(2))
                    Using b As New SolidBrush(back)
                        g.FillRectangle(b, rc)
                    End Using
                    g.DrawRectangle(If(fixd, SystemPens.ControlDark, Pens.Silver), x - 1, rr(1) - 1, w, rr(2))
                    DrawText(g, cl, rc, mAlign(c), fore)
                    If Not fixd AndAlso r = mRow AndAlso c = mCol Then
                        Using p As New Pen(ForeColor)
                            p.DashStyle = Drawing2D.DashStyle.Dot
                            g.DrawRectangle(p, x + 1, rr(1) + 1, w - 4, rr(2) - 4)
                        End Using
                    End If
                    i += 1
                Loop
            Next
        End Sub

        Private Sub DrawText(g As Graphics, cl As Cell, rc As Rectangle, al As Short, fore As Color)
            If cl.Text = "" Then Exit Sub
            Using sf As New StringFormat(StringFormatFlags.NoWrap), b As New SolidBrush(fore)
                Dim h As Integer = If(al = 9, If(IsNumeric(cl.Text), 2, 0), al \ 3)
                sf.Alignment = CType(h, StringAlignment)
                sf.LineAlignment = If(al = 9, StringAlignment.Center, CType(al Mod 3, StringAlignment))
                sf.Trimming = StringTrimming.None
                rc.Inflate(-2, 0)
                If cl.Size > 0 Then
                    Using f As New Font(Font.FontFamily, cl.Size, Font.Style)
                        g.DrawString(cl.Text, f, b, rc, sf)
                    End Using
                Else
                    g.DrawString(cl.Text, Font, b, rc, sf)
                End If
            End Using
        End Sub

        ' ---- mouse and keys ----

        Private Function Hit(p As Point, ByRef r As Integer, ByRef c As Integer) As Boolean
            r = -1 : c = -1
            For Each a As Integer() In VisList(False)
                If p.Y >= a(1) AndAlso p.Y < a(1) + a(2) Then r = a(0)
            Next
            For Each a As Integer() In VisList(True)
                If p.X >= a(1) AndAlso p.X < a(1) + a(2) Then c = a(0)
            Next
            Return r >= 0 AndAlso c >= 0
        End Function

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            Focus()
            Dim r, c As Integer
            ' A click on a fixed row does nothing in this stub. MSFlexGrid, with AllowBigSelection
            ' at its default, selects the whole column when that column's header is clicked.
            If Hit(e.Location, r, c) AndAlso r >= mFixR AndAlso mFixC < mCols Then
                If c < mFixC Then
                    mRow = r : mRowSel = r : mCol = mFixC : mColSel = mCols - 1 : mDrag = 2
                Else
                    mRow = r : mRowSel = r : mCol = c : mColSel = c : mDrag = 1
                End If
                Invalidate()
            End If
            MyBase.OnMouseDown(e)
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            Dim r, c As Integer
            If mDrag > 0 AndAlso Hit(e.Location, r, c) AndAlso r >= mFixR Then
                mRowSel = r
                If mDrag = 1 AndAlso c >= mFixC Then mColSel = c
                Invalidate()
            End If
            MyBase.OnMouseMove(e)
        End Sub

        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            mDrag = 0
            MyBase.OnMouseUp(e)
        End Sub

        Protected Overrides Sub OnDoubleClick(e As EventArgs)
            MyBase.OnDoubleClick(e)
            RaiseEvent DblClick(Me, e)
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            If mV Then VBar.Value = Math.Max(VBar.Minimum, Math.Min(VBar.Maximum - VBar.LargeChange + 1, VBar.Value - Math.Sign(e.Delta) * 3))
            MyBase.OnMouseWheel(e)
        End Sub

        Protected Overrides Function IsInputKey(k As Keys) As Boolean
            Return (k And Keys.KeyCode) >= Keys.Left AndAlso (k And Keys.KeyCode) <= Keys.Down OrElse MyBase.IsInputKey(k)
        End Function

        ' Arrow keys move the current cell within the scrolling part and keep it in view.
        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            Dim r As Integer = mRow, c As Integer = mCol
            ' Shift has no effect here, so an arrow key always collapses the selection to the new
            ' cell. In MSFlexGrid, Shift with an arrow key extends the selection instead.
            Select Case e.KeyCode
                Case Keys.Up : r -= 1
                Case Keys.Down : r += 1
                Case Keys.Left : c -= 1
                Case Keys.Right : c += 1
            End Select
            If r >= mFixR AndAlso r < Rows AndAlso c >= mFixC AndAlso c < mCols AndAlso (r <> mRow OrElse c <> mCol) Then
                Row = r
                Col = c
                Dim cap As Integer = Math.Max(1, (Area.Height - mFixR * RowH) \ RowH)
                If r < mTop Then mTop = r
                If r >= mTop + cap Then mTop = r - cap + 1
                If c < mLeft Then mLeft = c
                If VisList(True).FindIndex(Function(a) a(0) = c) < 0 Then mLeft = c
                Changed()
            End If
            MyBase.OnKeyDown(e)
        End Sub

    End Class

    Public Class AxMSFlexGrid
        Inherits FlexGridControl

        Public Shadows Function get_TextMatrix(r As Integer, c As Integer) As String
            Return TextMatrix(r, c)
        End Function

        Public Shadows Sub set_TextMatrix(r As Integer, c As Integer, value As String)
            TextMatrix(r, c) = value
        End Sub

    End Class

End Namespace
