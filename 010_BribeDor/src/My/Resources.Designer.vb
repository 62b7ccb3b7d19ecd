Option Strict On
Option Explicit On

Namespace My.Resources

    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager
        Private resourceCulture As Global.System.Globalization.CultureInfo

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    resourceMan = New Global.System.Resources.ResourceManager("BribeDor.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        ''' <summary>Toolbar glyph of the Show Overlay (sloper) button.</summary>
        Friend ReadOnly Property ShowSloper() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("ShowSloper", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property

        ''' <summary>Toolbar glyph of the Hide Overlay (sloper) button.</summary>
        Friend ReadOnly Property HideSloper() As Global.System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("HideSloper", resourceCulture), Global.System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
