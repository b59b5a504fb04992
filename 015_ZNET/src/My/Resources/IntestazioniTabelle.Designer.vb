Option Strict On
Option Explicit On

Namespace My.Resources

'''<summary>
'''  Intestazioni delle colonne delle griglie (variabili, errori).
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
 Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
Friend Class IntestazioniTabelle

    Private Shared resourceMan As Global.System.Resources.ResourceManager

    Private Shared resourceCulture As Global.System.Globalization.CultureInfo

    '''<summary>
    '''  Restituisce l'istanza di ResourceManager nella cache utilizzata da questa classe.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ZNET.HTML.IntestazioniTabelle", GetType(IntestazioniTabelle).Assembly)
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

    Friend Shared ReadOnly Property Nome() As String
        Get
            Return ResourceManager.GetString("Nome", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Indirizzo() As String
        Get
            Return ResourceManager.GetString("Indirizzo", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Descrizione() As String
        Get
            Return ResourceManager.GetString("Descrizione", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Type() As String
        Get
            Return ResourceManager.GetString("Type", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Errore() As String
        Get
            Return ResourceManager.GetString("Errore", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Oggetto() As String
        Get
            Return ResourceManager.GetString("Oggetto", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Pagina() As String
        Get
            Return ResourceManager.GetString("Pagina", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Posizione() As String
        Get
            Return ResourceManager.GetString("Posizione", resourceCulture)
        End Get
    End Property
End Class

End Namespace
