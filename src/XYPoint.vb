''' <summary>
''' The two ends of a gradient line.
''' </summary>
Public Class XYPoint
    ''' <summary>
    ''' Point is a structure, so each field holds its own copy, and a caller that changes its
    ''' variable afterwards leaves these ends as they were.
    ''' </summary>
    Private _StartPoint As Point
    Private _EndPoint As Point

    ''' <summary>
    ''' Both ends are stored as given, with no check that they differ.
    ''' </summary>
    Public Sub New(ByVal startPoint As Point, ByVal endPoint As Point)
        _StartPoint = startPoint
        _EndPoint = endPoint
    End Sub

    Public Property StartPoint() As Point
        Get
            Return _StartPoint
        End Get
        Set(ByVal Value As Point)
            _StartPoint = Value
        End Set
    End Property
    Public Property EndPoint() As Point
        Get
            Return _EndPoint
        End Get
        Set(ByVal Value As Point)
            _EndPoint = Value
        End Set
    End Property
End Class
