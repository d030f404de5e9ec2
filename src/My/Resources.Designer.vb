Option Strict On
Option Explicit On

Namespace My.Resources

    'The project's images, read from My\Resources.resx.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("System_Restore_Manager.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property donatebutton() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("donatebutton"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property srm() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("srm"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property srmlogo() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("srmlogo"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
