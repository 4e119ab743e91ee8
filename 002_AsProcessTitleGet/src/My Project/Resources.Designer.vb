Option Strict On
Option Explicit On

Namespace My.Resources

    'The tray and form icons that ModuleInitialize loads.
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("AsProcessTitleGet.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend ReadOnly Property BarGraph_H_White() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("BarGraph_H_White"), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property BarGraph_H_Yellow() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("BarGraph_H_Yellow"), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property BarGraph_H_Green() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("BarGraph_H_Green"), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property BarGraph_H_Cyan() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("BarGraph_H_Cyan"), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property BarGraph_H_Magenta() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("BarGraph_H_Magenta"), Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property BarGraph_H_Red() As Global.System.Drawing.Icon
            Get
                Return CType(ResourceManager.GetObject("BarGraph_H_Red"), Global.System.Drawing.Icon)
            End Get
        End Property
    End Module
End Namespace
