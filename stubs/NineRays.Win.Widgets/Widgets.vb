' Stand-in for the NineRays.Win.Widgets control library, which no package registry serves:
' a slider built on the Windows Forms TrackBar and a round dial drawn with GDI+, with only the
' members that the program sets or calls.
Imports System.Drawing
Imports System.Windows.Forms

Public Enum BevelStyle
    None
    Up
End Enum

Public Enum SliderElementsPosition
    None
End Enum

Public Enum Orientation
    Horizontal
    Vertical
End Enum

Public Class Bevel
    Private _Style As BevelStyle
    Public Property Style() As BevelStyle
        Get
            Return _Style
        End Get
        Set(ByVal Value As BevelStyle)
            _Style = Value
        End Set
    End Property
End Class

''' <summary>
''' A slider the user drags. Vertical puts Minimum at the bottom. A Value outside
''' Minimum..Maximum is clamped, and so is the Value when Maximum shrinks below it.
''' </summary>
Public Class AdvancedSlider
    Inherits TrackBar

    Private _Bevel As New Bevel
    Private _Labels() As String
    Private _LabelsPosition As SliderElementsPosition
    Private _TicksPosition As SliderElementsPosition
    Private _SliderSize As Size

    Public Sub New()
        MyBase.New()
        AutoSize = False
        TickStyle = TickStyle.None
        Maximum = 100
    End Sub

    Public ReadOnly Property Bevel() As Bevel
        Get
            Return _Bevel
        End Get
    End Property
    ''' <summary>
    ''' This stub only keeps the labels. The TrackBar beneath draws none of them and ignores
    ''' LabelsPosition and TicksPosition, whereas the library's slider shows its labels.
    ''' </summary>
    Public Property Labels() As String()
        Get
            Return _Labels
        End Get
        Set(ByVal Value As String())
            _Labels = Value
        End Set
    End Property
    Public Property LabelsPosition() As SliderElementsPosition
        Get
            Return _LabelsPosition
        End Get
        Set(ByVal Value As SliderElementsPosition)
            _LabelsPosition = Value
        End Set
    End Property
    Public Property TicksPosition() As SliderElementsPosition
        Get
            Return _TicksPosition
        End Get
        Set(ByVal Value As SliderElementsPosition)
            _TicksPosition = Value
        End Set
    End Property
    Public Property SliderSize() As Size
        Get
            Return _SliderSize
        End Get
        Set(ByVal Value As Size)
            _SliderSize = Value
        End Set
    End Property
    Public Shadows Property Orientation() As Orientation
        Get
            Return IIf(MyBase.Orientation = Windows.Forms.Orientation.Vertical, Widgets.Orientation.Vertical, Widgets.Orientation.Horizontal)
        End Get
        Set(ByVal Value As Orientation)
            MyBase.Orientation = IIf(Value = Widgets.Orientation.Vertical, Windows.Forms.Orientation.Vertical, Windows.Forms.Orientation.Horizontal)
        End Set
    End Property
    Public Shadows Property Maximum() As Integer
        Get
            Return MyBase.Maximum
        End Get
        Set(ByVal Value As Integer)
            MyBase.Maximum = Value
            If MyBase.Value > Value Then MyBase.Value = Value
        End Set
    End Property
    Public Shadows Property Value() As Integer
        Get
            Return MyBase.Value
        End Get
        Set(ByVal Value As Integer)
            MyBase.Value = Math.Min(Math.Max(Value, Minimum), Maximum)
        End Set
    End Property
End Class

''' <summary>
''' A round knob turned by pressing and dragging the mouse. Value grows clockwise from the
''' bottom: 0 at the bottom, 90 at the left, 180 at the top and 270 at the right, and Maximum
''' spreads over TotalAngle degrees.
''' </summary>
Public Class Dial
    Inherits Control

    Public Event ValueChanged As EventHandler

    Private _Bevel As New Bevel
    Private _Maximum As Integer = 360
    Private _TotalAngle As Integer = 360
    Private _Value As Integer
    Private _DialRadius As Integer
    Private _PointerRadius As Integer
    Private _ShowNumbers As Boolean
    Private _ShowTicks As Boolean
    Private _LargeTickFrequency As Integer

    Public Sub New()
        MyBase.New()
        SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
    End Sub

    ''' <summary>
    ''' The bevel's Style is kept but never read, since OnPaint draws a flat circle with no bevel
    ''' for any style.
    ''' </summary>
    Public ReadOnly Property Bevel() As Bevel
        Get
            Return _Bevel
        End Get
    End Property
    Public Property Maximum() As Integer
        Get
            Return _Maximum
        End Get
        Set(ByVal Value As Integer)
            _Maximum = Value
            Invalidate()
        End Set
    End Property
    Public Property TotalAngle() As Integer
        Get
            Return _TotalAngle
        End Get
        Set(ByVal Value As Integer)
            _TotalAngle = Value
            Invalidate()
        End Set
    End Property
    Public Property Value() As Integer
        Get
            Return _Value
        End Get
        Set(ByVal Value As Integer)
            If _Value = Value Then Return
            _Value = Value
            Invalidate()
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Set
    End Property
    Public Property DialRadius() As Integer
        Get
            Return _DialRadius
        End Get
        Set(ByVal Value As Integer)
            _DialRadius = Value
            Invalidate()
        End Set
    End Property
    Public Property PointerRadius() As Integer
        Get
            Return _PointerRadius
        End Get
        Set(ByVal Value As Integer)
            _PointerRadius = Value
            Invalidate()
        End Set
    End Property
    ''' <summary>
    ''' This stub only stores ShowNumbers, ShowTicks and LargeTickFrequency. OnPaint draws neither
    ''' numbers nor ticks, whereas the library's dial draws them when they are set.
    ''' </summary>
    Public Property ShowNumbers() As Boolean
        Get
            Return _ShowNumbers
        End Get
        Set(ByVal Value As Boolean)
            _ShowNumbers = Value
        End Set
    End Property
    Public Property ShowTicks() As Boolean
        Get
            Return _ShowTicks
        End Get
        Set(ByVal Value As Boolean)
            _ShowTicks = Value
        End Set
    End Property
    Public Property LargeTickFrequency() As Integer
        Get
            Return _LargeTickFrequency
        End Get
        Set(ByVal Value As Integer)
            _LargeTickFrequency = Value
        End Set
    End Property

    ' The circle's radius: DialRadius where it is set, else what the control's size allows.
    Private Function Radius() As Integer
        If _DialRadius > 0 Then Return _DialRadius
        Return Math.Max(Math.Min(Width, Height) \ 2 - 3, 1)
    End Function

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim g As Graphics = e.Graphics
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        Dim r As Integer = Radius()
        Dim cx As Single = Width / 2.0F
        Dim cy As Single = Height / 2.0F
        g.FillEllipse(SystemBrushes.ControlLight, cx - r, cy - r, 2 * r, 2 * r)
        g.DrawEllipse(SystemPens.ControlDarkDark, cx - r, cy - r, 2 * r, 2 * r)
        Dim pr As Integer = IIf(_PointerRadius > 0, _PointerRadius, r - 4)
        Dim theta As Double = Math.PI * _Value * _TotalAngle / _Maximum / 180
        Dim px As Single = cx - pr * Math.Sin(theta)
        Dim py As Single = cy + pr * Math.Cos(theta)
        Using pen As New Pen(ForeColor, 2)
            g.DrawLine(pen, cx, cy, px, py)
        End Using
        g.FillEllipse(Brushes.Red, px - 3, py - 3, 6, 6)
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        If e.Button = MouseButtons.Left Then TurnTo(e.X, e.Y)
    End Sub

    Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
        MyBase.OnMouseMove(e)
        If e.Button = MouseButtons.Left Then TurnTo(e.X, e.Y)
    End Sub

    ' Points the dial at (x, y): the angle runs clockwise from straight down.
    Private Sub TurnTo(ByVal x As Integer, ByVal y As Integer)
        Dim angle As Double = Math.Atan2(Width / 2.0 - x, y - Height / 2.0) * 180 / Math.PI
        If angle < 0 Then angle += 360
        Value = Math.Min(CInt(Math.Round(angle * _Maximum / _TotalAngle)), _Maximum)
    End Sub
End Class
