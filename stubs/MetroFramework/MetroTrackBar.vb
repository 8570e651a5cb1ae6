' Stand-in for MetroFramework's MetroTrackBar: a plain working track bar with the members the softphone uses.
Namespace MetroFramework.Controls

    Public Class MetroTrackBar
        Inherits Control

        Private _minimum As Integer = 0
        Private _maximum As Integer = 100
        Private _value As Integer = 50

        Public Event Scroll As ScrollEventHandler

        Public Sub New()
            SetStyle(ControlStyles.SupportsTransparentBackColor Or ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, True)
        End Sub

        Public Property Minimum As Integer
            Get
                Return _minimum
            End Get
            Set(v As Integer)
                _minimum = v
                If _value < v Then _value = v
                Invalidate()
            End Set
        End Property

        Public Property Maximum As Integer
            Get
                Return _maximum
            End Get
            Set(v As Integer)
                _maximum = v
                If _value > v Then _value = v
                Invalidate()
            End Set
        End Property

        Public Property Value As Integer
            Get
                Return _value
            End Get
            Set(v As Integer)
                If v < _minimum OrElse v > _maximum Then Throw New ArgumentOutOfRangeException("Value")
                _value = v
                Invalidate()
            End Set
        End Property

        Private Sub MoveTo(x As Integer)
            Dim old As Integer = _value
            Dim span As Integer = Math.Max(1, Width - 6)
            _value = Math.Max(_minimum, Math.Min(_maximum, _minimum + CInt((x - 3) * (_maximum - _minimum) / span)))
            Invalidate()
            ' Scroll (ThumbPosition) is the only event, raised only by left-button clicks and
            ' drags; MetroFramework's track bar also raises ValueChanged and answers the arrow
            ' keys and the wheel.
            RaiseEvent Scroll(Me, New ScrollEventArgs(ScrollEventType.ThumbPosition, old, _value))
        End Sub

        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            If e.Button = MouseButtons.Left Then MoveTo(e.X)
        End Sub

        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If e.Button = MouseButtons.Left Then MoveTo(e.X)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            Dim y As Integer = Height \ 2
            Dim span As Integer = Math.Max(1, _maximum - _minimum)
            ' Painted as a plain silver line with a ForeColor thumb, without the Metro theme
            ' colours.
            Dim x As Integer = 3 + CInt((Width - 6) * (_value - _minimum) / span)
            e.Graphics.FillRectangle(Brushes.Silver, 3, y - 1, Width - 6, 3)
            Using b As New SolidBrush(ForeColor)
                e.Graphics.FillRectangle(b, 3, y - 1, x - 3, 3)
                e.Graphics.FillRectangle(b, x - 3, y - 6, 6, 12)
            End Using
        End Sub
    End Class

End Namespace
