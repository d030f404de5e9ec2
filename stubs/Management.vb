' Stand-in, compiled off Windows only, for the System.Management types that btnrmvres_Click
' uses: every constructor of Mono's ManagementClass throws NotImplementedException. The caller
' keeps nothing of the object, so it holds nothing.
Namespace Global.System.Management

    Public Class ObjectGetOptions
    End Class

    Public Class ManagementClass
        Public Sub New(ByVal scope As String, ByVal path As String, ByVal options As ObjectGetOptions)
        End Sub
    End Class
End Namespace
