''' <summary>
''' Returns the assembly that defines this class, whoever the caller is.
''' </summary>
Public Class AssemblyHelper
    Public Shared Function GetAssembly() As Reflection.Assembly
        Return GetType(AssemblyHelper).Assembly
    End Function
End Class
