' Stands in for the Visual Basic Power Packs line and shape controls
' (Microsoft.VisualBasic.PowerPacks ShapeContainer, Shape, LineShape, RectangleShape).
' The container is a control docked Fill at the back of its form; it paints its shapes.

Namespace Microsoft.VisualBasic.PowerPacks

    Public Enum BackStyle
        Transparent = 0
        Opaque = 1
    End Enum

    ''' <summary>
    ''' Only Solid and Transparent are defined here, while the Power Packs FillStyle also has hatch
    ''' patterns such as Cross and DiagonalCross, so a rectangle in this stub is either filled solid
    ''' with FillColor or not filled at all.
    ''' </summary>
    Public Enum FillStyle
        Solid = 0
        Transparent = 1
    End Enum

    Public Class ShapeContainer
        Inherits Control
        Private _shapes As ShapeCollection

        Public Sub New()
            _shapes = New ShapeCollection(Me)
            Dock = DockStyle.Fill
            SetStyle(ControlStyles.OptimizedDoubleBuffer Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        Public ReadOnly Property Shapes As ShapeCollection
            Get
                Return _shapes
            End Get
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            For Each s As Shape In _shapes
                If s.Visible Then s.Draw(e.Graphics)
            Next
        End Sub
    End Class

    Public Class ShapeCollection
        Inherits Collection(Of Shape)
        Private _owner As ShapeContainer

        Friend Sub New(owner As ShapeContainer)
            _owner = owner
        End Sub

        Public Sub AddRange(shapes() As Shape)
            For Each s As Shape In shapes
                Add(s)
            Next
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As Shape)
            If item.Parent IsNot Nothing AndAlso item.Parent IsNot _owner Then item.Parent.Shapes.Remove(item)
            MyBase.InsertItem(index, item)
            item.Owner = _owner
            _owner.Invalidate()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Me(index).Owner = Nothing
            MyBase.RemoveItem(index)
            _owner.Invalidate()
        End Sub
    End Class

    Public MustInherit Class Shape
        Friend Owner As ShapeContainer
        Private _visible As Boolean = True
        Private _borderColor As Color = SystemColors.WindowText
        Private _borderWidth As Integer = 1

        Public Property Name As String

        Public Property Parent As ShapeContainer
            Get
                Return Owner
            End Get
            Set(value As ShapeContainer)
                If value Is Owner Then Return
                If Owner IsNot Nothing Then Owner.Shapes.Remove(Me)
                If value IsNot Nothing Then value.Shapes.Add(Me)
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value : Changed()
            End Set
        End Property

        Public Property BorderColor As Color
            Get
                Return _borderColor
            End Get
            Set(value As Color)
                _borderColor = value : Changed()
            End Set
        End Property

        Public Property BorderWidth As Integer
            Get
                Return _borderWidth
            End Get
            Set(value As Integer)
                _borderWidth = Math.Max(1, value) : Changed()
            End Set
        End Property

        Protected Sub Changed()
            If Owner IsNot Nothing Then Owner.Invalidate()
        End Sub

        Protected Function BorderPen() As Pen
            Return New Pen(_borderColor, _borderWidth)
        End Function

        Friend MustOverride Sub Draw(g As Graphics)
    End Class

    Public Class LineShape
        Inherits Shape
        Private _p1, _p2 As Point

        Public Property X1 As Integer
            Get
                Return _p1.X
            End Get
            Set(value As Integer)
                _p1.X = value : Changed()
            End Set
        End Property

        Public Property Y1 As Integer
            Get
                Return _p1.Y
            End Get
            Set(value As Integer)
                _p1.Y = value : Changed()
            End Set
        End Property

        Public Property X2 As Integer
            Get
                Return _p2.X
            End Get
            Set(value As Integer)
                _p2.X = value : Changed()
            End Set
        End Property

        Public Property Y2 As Integer
            Get
                Return _p2.Y
            End Get
            Set(value As Integer)
                _p2.Y = value : Changed()
            End Set
        End Property

        Friend Overrides Sub Draw(g As Graphics)
            Using p As Pen = BorderPen()
                g.DrawLine(p, _p1, _p2)
            End Using
        End Sub
    End Class

    Public Class RectangleShape
        Inherits Shape
        Private _bounds As New Rectangle(0, 0, 75, 23)
        Private _backColor As Color = SystemColors.Control
        Private _fillColor As Color = Color.Black
        Private _backStyle As BackStyle = BackStyle.Transparent
        Private _fillStyle As FillStyle = FillStyle.Transparent

        Public Property Location As Point
            Get
                Return _bounds.Location
            End Get
            Set(value As Point)
                _bounds.Location = value : Changed()
            End Set
        End Property

        Public Property Size As Size
            Get
                Return _bounds.Size
            End Get
            Set(value As Size)
                _bounds.Size = value : Changed()
            End Set
        End Property

        Public Property BackColor As Color
            Get
                Return _backColor
            End Get
            Set(value As Color)
                _backColor = value : Changed()
            End Set
        End Property

        Public Property FillColor As Color
            Get
                Return _fillColor
            End Get
            Set(value As Color)
                _fillColor = value : Changed()
            End Set
        End Property

        Public Property BackStyle As BackStyle
            Get
                Return _backStyle
            End Get
            Set(value As BackStyle)
                _backStyle = value : Changed()
            End Set
        End Property

        Public Property FillStyle As FillStyle
            Get
                Return _fillStyle
            End Get
            Set(value As FillStyle)
                _fillStyle = value : Changed()
            End Set
        End Property

        Friend Overrides Sub Draw(g As Graphics)
            If _backStyle = BackStyle.Opaque Then
                Using b As New SolidBrush(_backColor)
                    g.FillRectangle(b, _bounds)
                End Using
            End If
            If _fillStyle = FillStyle.Solid Then
                Using b As New SolidBrush(_fillColor)
                    g.FillRectangle(b, _bounds)
                End Using
            End If
            Using p As Pen = BorderPen()
                g.DrawRectangle(p, _bounds.X, _bounds.Y, _bounds.Width - 1, _bounds.Height - 1)
            End Using
        End Sub
    End Class

End Namespace
