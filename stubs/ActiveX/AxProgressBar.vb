' Stand-in for the Common Controls ProgressBar ActiveX control (AxComctlLib.AxProgressBar): Min, Max and
' Value as Single, drawn as a sunken bar filled with blocks in proportion to Value.

Namespace AxComctlLib

    Public Class AxProgressBar
        Inherits Control
        Implements ISupportInitialize

        Private mMin As Single, mMax As Single = 100, mValue As Single

        ''' <summary>
        ''' OcxState is only stored and never applied in this stub, whereas the AxHost wrapper of
        ''' the real control uses it to restore the control's saved properties.
        ''' </summary>
        Public Property OcxState As AxHost.State

        Public Sub New()
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw, True)
            SetStyle(ControlStyles.Selectable, False)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Private Shared Sub Bad()
            Err.Raise(380, "ProgressBar", "Invalid property value")
        End Sub

        Public Property Min As Single
            Get
                Return mMin
            End Get
            Set(value As Single)
                If value >= mMax Then Bad()
                mMin = value
                If mValue < mMin Then mValue = mMin
                Invalidate()
            End Set
        End Property

        Public Property Max As Single
            Get
                Return mMax
            End Get
            Set(value As Single)
                If value <= mMin Then Bad()
                mMax = value
                If mValue > mMax Then mValue = mMax
                Invalidate()
            End Set
        End Property

        ' Must lie between Min and Max.
        Public Property Value As Single
            Get
                Return mValue
            End Get
            Set(value As Single)
                If value < mMin OrElse value > mMax Then Bad()
                If value <> mValue Then
                    mValue = value
                    Invalidate()
                    Update()
                End If
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            Dim rc As Rectangle = ClientRectangle
            g.Clear(SystemColors.Control)
            ControlPaint.DrawBorder3D(g, rc, Border3DStyle.SunkenOuter)
            rc.Inflate(-2, -2)
            Dim fill As Integer = CInt(rc.Width * (mValue - mMin) / (mMax - mMin))
            Dim bw As Integer = Math.Max(4, rc.Height * 2 \ 3)
            Using b As New SolidBrush(SystemColors.Highlight)
                For x As Integer = 0 To fill - 1 Step bw + 2
                    g.FillRectangle(b, rc.X + x, rc.Y, Math.Min(bw, fill - x), rc.Height)
                Next
            End Using
        End Sub

    End Class

End Namespace
