Namespace Dratefen.Controlli
Partial Public Class ZnetImageList

    ''' <summary>
    ''' The application icons ZnetImageList adds (arrows, device, Movicon, Codesys, Straton, import,
    ''' export). ZNET's own Risorse.IconeApp cannot be reached from this library, which ZNET references;
    ''' the icons are read from IconeApp.resx here, where they are blank placeholders.
    ''' </summary>
    Private NotInheritable Class IconeApp

        ''' <summary>
        ''' Shared by every icon property and created on the first icon request, then reused for all
        ''' later lookups.
        ''' </summary>
        Private Shared mResourceManager As Global.System.Resources.ResourceManager

        ''' <summary>
        ''' Each property passes a fixed key here. GetObject returns Nothing for a key with no
        ''' entry, so a mistyped name yields Nothing rather than an error. An entry that exists but
        ''' is not an Icon makes the CType throw InvalidCastException.
        ''' </summary>
        Private Shared Function GetIcona(ByVal nome As String) As System.Drawing.Icon
            If mResourceManager Is Nothing Then
                ' The base name must match the manifest name of the embedded resource in this
                ' assembly. If it does not, the first GetObject call throws
                ' MissingManifestResourceException.
                mResourceManager = New Global.System.Resources.ResourceManager("Dratefen.Controlli.IconeApp", GetType(IconeApp).Assembly)
            End If
            ' GetObject looks up the current UI culture and falls back to the neutral resources.
            Return CType(mResourceManager.GetObject(nome), System.Drawing.Icon)
        End Function

        ''' <summary>
        ''' No icon is stored in a field here, so every read of a property goes back through
        ''' GetIcona.
        ''' </summary>
        Public Shared ReadOnly Property Alto() As System.Drawing.Icon
            Get
                Return GetIcona("Alto")
            End Get
        End Property

        Public Shared ReadOnly Property Basso() As System.Drawing.Icon
            Get
                Return GetIcona("Basso")
            End Get
        End Property

        Public Shared ReadOnly Property Sinistra() As System.Drawing.Icon
            Get
                Return GetIcona("Sinistra")
            End Get
        End Property

        Public Shared ReadOnly Property Dispositivo() As System.Drawing.Icon
            Get
                Return GetIcona("Dispositivo")
            End Get
        End Property

        Public Shared ReadOnly Property Movicon() As System.Drawing.Icon
            Get
                Return GetIcona("Movicon")
            End Get
        End Property

        Public Shared ReadOnly Property Codesys() As System.Drawing.Icon
            Get
                Return GetIcona("Codesys")
            End Get
        End Property

        Public Shared ReadOnly Property Straton() As System.Drawing.Icon
            Get
                Return GetIcona("Straton")
            End Get
        End Property

        Public Shared ReadOnly Property Import() As System.Drawing.Icon
            Get
                Return GetIcona("Import")
            End Get
        End Property

        Public Shared ReadOnly Property Export() As System.Drawing.Icon
            Get
                Return GetIcona("Export")
            End Get
        End Property

    End Class

End Class
End Namespace
