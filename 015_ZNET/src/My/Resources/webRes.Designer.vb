Option Strict On
Option Explicit On

Namespace My.Resources

'''<summary>
'''  Modelli, script e immagini che GeneraHTML scrive nella cartella HTML del progetto (webRes.resx,
'''  file in My/Resources/web).
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
 Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
Friend Class webRes

    Private Shared resourceMan As Global.System.Resources.ResourceManager

    Private Shared resourceCulture As Global.System.Globalization.CultureInfo

    '''<summary>
    '''  Restituisce l'istanza di ResourceManager nella cache utilizzata da questa classe.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ZNET.HTML.webRes", GetType(webRes).Assembly)
                resourceMan = temp
            End If
            Return resourceMan
        End Get
    End Property

    '''<summary>
    '''  Esegue l'override della proprietà CurrentUICulture del thread corrente per tutte le
    '''  ricerche di risorse eseguite utilizzando questa classe di risorse fortemente tipizzata.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
        Get
            Return resourceCulture
        End Get
        Set(ByVal value As Global.System.Globalization.CultureInfo)
            resourceCulture = value
        End Set
    End Property

    Friend Shared ReadOnly Property Stile() As String
        Get
            Return ResourceManager.GetString("Stile", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property pag_default() As String
        Get
            Return ResourceManager.GetString("pag_default", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property _defaulthtml() As String
        Get
            Return ResourceManager.GetString("_defaulthtml", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property webcam_default() As String
        Get
            Return ResourceManager.GetString("webcam_default", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property webcam_funct() As String
        Get
            Return ResourceManager.GetString("webcam_funct", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property webcam_winZoom() As String
        Get
            Return ResourceManager.GetString("webcam_winZoom", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property excanvas_min() As String
        Get
            Return ResourceManager.GetString("excanvas_min", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property jquery_min() As String
        Get
            Return ResourceManager.GetString("jquery_min", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property jquery_flot_min() As String
        Get
            Return ResourceManager.GetString("jquery_flot_min", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property jquery_flot_selection_min() As String
        Get
            Return ResourceManager.GetString("jquery_flot_selection_min", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property graficotot_funct_min() As String
        Get
            Return ResourceManager.GetString("graficotot_funct_min", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property graficotot_default() As String
        Get
            Return ResourceManager.GetString("graficotot_default", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property applet() As Byte()
        Get
            Dim obj As Object = ResourceManager.GetObject("applet", resourceCulture)
            Return CType(obj, Byte())
        End Get
    End Property

    Friend Shared ReadOnly Property Plot() As Byte()
        Get
            Dim obj As Object = ResourceManager.GetObject("Plot", resourceCulture)
            Return CType(obj, Byte())
        End Get
    End Property

    Friend Shared ReadOnly Property webcam_pauseON() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("webcam_pauseON", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    Friend Shared ReadOnly Property webcam_pauseOFF() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("webcam_pauseOFF", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    Friend Shared ReadOnly Property webcam_playON() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("webcam_playON", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    Friend Shared ReadOnly Property webcam_playOFF() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("webcam_playOFF", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property

    Friend Shared ReadOnly Property webcam_defaultjpg() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("webcam_defaultjpg", resourceCulture)
            Return CType(obj, System.Drawing.Bitmap)
        End Get
    End Property
End Class

End Namespace
