Option Strict On
Option Explicit On

'''<summary>
'''  Messaggi dell'editor web (LocRes.resx).
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
 Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
Friend Class LocRes

    Private Shared resourceMan As Global.System.Resources.ResourceManager

    Private Shared resourceCulture As Global.System.Globalization.CultureInfo

    '''<summary>
    '''  Restituisce l'istanza di ResourceManager nella cache utilizzata da questa classe.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("LocRes", GetType(LocRes).Assembly)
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

    Friend Shared ReadOnly Property ATTENZIONE() As String
        Get
            Return ResourceManager.GetString("ATTENZIONE", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Continuare() As String
        Get
            Return ResourceManager.GetString("Continuare", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ErroreVariabileDoppia() As String
        Get
            Return ResourceManager.GetString("ErroreVariabileDoppia", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property NessunaHomePagedefinita() As String
        Get
            Return ResourceManager.GetString("NessunaHomePagedefinita", resourceCulture)
        End Get
    End Property
End Class
