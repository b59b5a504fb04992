Option Strict On
Option Explicit On

'''<summary>
'''  Testi dell'editor web (Testi.resx). Sta nello spazio dei nomi globale: i file che importano
'''  Landador lo trovano prima di Landador.Testi.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
 Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute()> _
Friend Class Testi

    Private Shared resourceMan As Global.System.Resources.ResourceManager

    Private Shared resourceCulture As Global.System.Globalization.CultureInfo

    '''<summary>
    '''  Restituisce l'istanza di ResourceManager nella cache utilizzata da questa classe.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("Testi", GetType(Testi).Assembly)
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

    Friend Shared ReadOnly Property Anteprima() As String
        Get
            Return ResourceManager.GetString("Anteprima", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property CancellaFile() As String
        Get
            Return ResourceManager.GetString("CancellaFile", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Cancellato() As String
        Get
            Return ResourceManager.GetString("Cancellato", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property Copiato() As String
        Get
            Return ResourceManager.GetString("Copiato", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property EditorVariabile() As String
        Get
            Return ResourceManager.GetString("EditorVariabile", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ErrorePassword() As String
        Get
            Return ResourceManager.GetString("ErrorePassword", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ErroreUpload() As String
        Get
            Return ResourceManager.GetString("ErroreUpload", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ImpossibileDeserializzare() As String
        Get
            Return ResourceManager.GetString("ImpossibileDeserializzare", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property NOHomePage() As String
        Get
            Return ResourceManager.GetString("NOHomePage", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property NonTrovato() As String
        Get
            Return ResourceManager.GetString("NonTrovato", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property NuovoProgetto() As String
        Get
            Return ResourceManager.GetString("NuovoProgetto", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property PaginaEsistente() As String
        Get
            Return ResourceManager.GetString("PaginaEsistente", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property PaginaModificata() As String
        Get
            Return ResourceManager.GetString("PaginaModificata", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ProgettoAperto() As String
        Get
            Return ResourceManager.GetString("ProgettoAperto", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property ProgettoEsistente() As String
        Get
            Return ResourceManager.GetString("ProgettoEsistente", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property TrasferimentoOK() As String
        Get
            Return ResourceManager.GetString("TrasferimentoOK", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property UploadZip() As String
        Get
            Return ResourceManager.GetString("UploadZip", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FileInUso() As String
        Get
            Return ResourceManager.GetString("FileInUso", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property FileNonEsiste() As String
        Get
            Return ResourceManager.GetString("FileNonEsiste", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property NoVariabile() As String
        Get
            Return ResourceManager.GetString("NoVariabile", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property NoVariabili() As String
        Get
            Return ResourceManager.GetString("NoVariabili", resourceCulture)
        End Get
    End Property

    Friend Shared ReadOnly Property VarNonTrovata() As String
        Get
            Return ResourceManager.GetString("VarNonTrovata", resourceCulture)
        End Get
    End Property

    Friend Shared Function FileInUsoFormat(ByVal arg0 As Object) As String
        Return String.Format(resourceCulture, FileInUso, arg0)
    End Function

    Friend Shared Function FileNonEsisteFormat(ByVal arg0 As Object) As String
        Return String.Format(resourceCulture, FileNonEsiste, arg0)
    End Function

    Friend Shared Function NoVariabileFormat(ByVal arg0 As Object, ByVal arg1 As Object, ByVal arg2 As Object, ByVal arg3 As Object) As String
        Return String.Format(resourceCulture, NoVariabile, arg0, arg1, arg2, arg3)
    End Function

    Friend Shared Function NoVariabiliFormat(ByVal arg0 As Object, ByVal arg1 As Object, ByVal arg2 As Object, ByVal arg3 As Object) As String
        Return String.Format(resourceCulture, NoVariabili, arg0, arg1, arg2, arg3)
    End Function

    Friend Shared Function VarNonTrovataFormat(ByVal arg0 As Object, ByVal arg1 As Object, ByVal arg2 As Object, ByVal arg3 As Object, ByVal arg4 As Object) As String
        Return String.Format(resourceCulture, VarNonTrovata, arg0, arg1, arg2, arg3, arg4)
    End Function
End Class
