Option Strict On
Option Explicit On


Namespace My.Resources

    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("MultiThreading_Test.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property Ico() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("Ico"), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property logov2() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("logov2"), Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property PngIco() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("PngIco"), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
