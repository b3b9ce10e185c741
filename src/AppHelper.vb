''' <summary>
''' Holds one shared flag, testconn, visible only within this assembly and starting False.
''' </summary>
Public Class AppHelper
    Friend Shared testconn As Boolean = False
End Class
