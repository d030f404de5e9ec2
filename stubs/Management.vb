' Stand-in, compiled off Windows only, for the System.Management types that btnrmvres_Click
' uses: every constructor of Mono's ManagementClass throws NotImplementedException.
Namespace Global.System.Management

    Public Class ObjectGetOptions
    End Class

    Public Class ManagementClass
        Public ReadOnly Scope As String
        Public ReadOnly ClassName As String
        Public ReadOnly Options As ObjectGetOptions

        Public Sub New(ByVal scope As String, ByVal path As String, ByVal options As ObjectGetOptions)
            Me.Scope = scope
            Me.ClassName = path
            Me.Options = options
        End Sub
    End Class
End Namespace
