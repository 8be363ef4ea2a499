Option Strict On
Option Explicit On

Namespace My.Resources

    'The images that the main window reads (blank placeholders).
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("K95.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property K9LogoGryWhiSm() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("K9LogoGryWhiSm"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property server_error() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("server_error"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property server_database() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("server_database"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lightbulb() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("lightbulb"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property lightbulb_off() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("lightbulb_off"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Refresh1() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("Refresh1"), Global.System.Drawing.Bitmap)
            End Get
        End Property

    End Module
End Namespace
