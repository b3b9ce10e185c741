' Stand-in for the MyXPButton button library, which no package registry serves: a plain
' Windows Forms Button that stores the library's look settings. Click, Text, Visible and
' DialogResult are the Button's own.
Imports System.Drawing
Imports System.Windows.Forms

Public Class emunType
    Public Enum BtnShape
        Normal
        Rectangle
    End Enum
    Public Enum XPStyle
        [Default]
    End Enum
End Class

Public Class MyXPButton
    Inherits Button

    Private _AdjustImageLocation As Point
    Private _BtnShape As emunType.BtnShape
    Private _BtnStyle As emunType.XPStyle

    ' Tall enough that the caption still draws when a form scales the button down.
    Protected Overrides ReadOnly Property DefaultSize() As Size
        Get
            Return New Size(75, 26)
        End Get
    End Property

    Public Property AdjustImageLocation() As Point
        Get
            Return _AdjustImageLocation
        End Get
        Set(ByVal Value As Point)
            _AdjustImageLocation = Value
        End Set
    End Property
    Public Property BtnShape() As emunType.BtnShape
        Get
            Return _BtnShape
        End Get
        Set(ByVal Value As emunType.BtnShape)
            _BtnShape = Value
        End Set
    End Property
    Public Property BtnStyle() As emunType.XPStyle
        Get
            Return _BtnStyle
        End Get
        Set(ByVal Value As emunType.XPStyle)
            _BtnStyle = Value
        End Set
    End Property
End Class
