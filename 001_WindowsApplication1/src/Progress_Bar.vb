''' <summary>
''' Flat progress bar of Form_Send2GZ: the filled part is Value out of Maximum. Value may be set
''' before Maximum, so nothing here throws; the bar is clamped when drawn.
''' </summary>
Public Class Progress_Bar
    Inherits Control

    Private _Value As Integer
    Private _Maximum As Integer
    Private _BackgroundColor As Color = SystemColors.ControlLight
    Private _BorderColor As Color = SystemColors.ControlDark

    Public Sub New()
        ' Double buffering avoids flicker when Value changes often.
        Me.DoubleBuffered = True
        ' ResizeRedraw makes a resize repaint the whole bar, so the fill width follows the new
        ' Width.
        Me.ResizeRedraw = True
    End Sub

    Public Property Value() As Integer
        Get
            Return _Value
        End Get
        Set(ByVal v As Integer)
            _Value = v
            Invalidate()
        End Set
    End Property

    Public Property Maximum() As Integer
        Get
            Return _Maximum
        End Get
        Set(ByVal v As Integer)
            _Maximum = v
            Invalidate()
        End Set
    End Property

    Public Property BackgroundColor() As Color
        Get
            Return _BackgroundColor
        End Get
        Set(ByVal v As Color)
            _BackgroundColor = v
            Invalidate()
        End Set
    End Property

    Public Property BorderColor() As Color
        Get
            Return _BorderColor
        End Get
        Set(ByVal v As Color)
            _BorderColor = v
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        Using b As New SolidBrush(_BackgroundColor)
            e.Graphics.FillRectangle(b, ClientRectangle)
        End Using
        ' When Maximum is 0 or less, no fill is drawn, so the division below never meets a zero.
        If _Maximum > 0 Then
            Using b As New SolidBrush(Color.FromArgb(169, 212, 45))
                ' Value is clamped to 0..Maximum. For example, Width 200, Value 30 and Maximum 120
                ' give 50 px, and Value 150 fills all 200 px.
                e.Graphics.FillRectangle(b, 0, 0, CInt(Width * Math.Min(Math.Max(_Value, 0), _Maximum) / _Maximum), Height)
            End Using
        End If
        Using p As New Pen(_BorderColor)
            ' Width - 1 and Height - 1 keep the right and bottom edges inside the control, since
            ' DrawRectangle covers one extra pixel.
            e.Graphics.DrawRectangle(p, 0, 0, Width - 1, Height - 1)
        End Using
    End Sub
End Class
