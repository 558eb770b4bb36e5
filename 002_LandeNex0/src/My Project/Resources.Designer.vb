Option Strict On
Option Explicit On

Namespace My.Resources

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("LandeNex._0.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Friend ReadOnly Property Windows_Logon_Sound() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("Windows_Logon_Sound", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Windows_XP_Shutdown() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("Windows_XP_Shutdown", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Windows_XP_Startup() As System.IO.UnmanagedMemoryStream
            Get
                Return ResourceManager.GetStream("Windows_XP_Startup", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
