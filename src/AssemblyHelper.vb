Public Class AssemblyHelper
    ''' <summary>
    ''' Returns the assembly that defines AssemblyHelper, not the caller's or the entry assembly.
    ''' </summary>
    Public Shared Function GetAssembly() As Reflection.Assembly
        Dim aType As Type = GetType(AssemblyHelper)
        Return aType.Assembly
    End Function
End Class
