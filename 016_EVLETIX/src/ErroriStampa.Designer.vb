'''<summary>
'''  Classe di risorse fortemente tipizzata per la ricerca di stringhe localizzate e così via.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.4.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
Public Class ErroriStampa

    Private Shared _resourceManager As Global.System.Resources.ResourceManager

    Private Shared _internalSyncObject As Object

    Private Shared _resourceCulture As Global.System.Globalization.CultureInfo

    Public Sub New()
        MyBase.New()
    End Sub

    '''<summary>
    '''  Restituisce l'oggetto usato per sincronizzare l'accesso al ResourceManager.
    '''</summary>
    Public Shared ReadOnly Property InternalSyncObject() As Object
        Get
            If (Object.ReferenceEquals(_internalSyncObject, Nothing)) Then
                Global.System.Threading.Interlocked.CompareExchange(_internalSyncObject, New Object(), Nothing)
            End If
            Return _internalSyncObject
        End Get
    End Property

    '''<summary>
    '''  Restituisce l'oggetto ResourceManager nella cache utilizzata da questa classe.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(_resourceManager, Nothing) Then
                SyncLock InternalSyncObject
                    If Object.ReferenceEquals(_resourceManager, Nothing) Then
                        Global.System.Threading.Interlocked.Exchange(_resourceManager, New Global.System.Resources.ResourceManager("EVLETIX.ErroriStampa", GetType(ErroriStampa).Assembly))
                    End If
                End SyncLock
            End If
            Return _resourceManager
        End Get
    End Property

    '''<summary>
    '''  Esegue l'override della proprietà CurrentUICulture del thread corrente per tutte le
    '''  ricerche di risorse eseguite utilizzando questa classe di risorse fortemente tipizzata.
    '''</summary>
    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Public Shared Property Culture() As Global.System.Globalization.CultureInfo
        Get
            Return _resourceCulture
        End Get
        Set(ByVal value As Global.System.Globalization.CultureInfo)
            _resourceCulture = value
        End Set
    End Property

    Public Shared ReadOnly Property CanaliDupplicati() As String
        Get
            Return ResourceManager.GetString("CanaliDupplicati", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ErroreData() As String
        Get
            Return ResourceManager.GetString("ErroreData", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ErroreElementi() As String
        Get
            Return ResourceManager.GetString("ErroreElementi", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ErrorePenne() As String
        Get
            Return ResourceManager.GetString("ErrorePenne", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ErroreSelezionePenna() As String
        Get
            Return ResourceManager.GetString("ErroreSelezionePenna", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ErroreSettingsStampante() As String
        Get
            Return ResourceManager.GetString("ErroreSettingsStampante", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ErroreStampante() As String
        Get
            Return ResourceManager.GetString("ErroreStampante", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property ErroreStringaQuery() As String
        Get
            Return ResourceManager.GetString("ErroreStringaQuery", _resourceCulture)
        End Get
    End Property

    Public Shared Function CanaliDupplicatiFormat(ByVal arg0 As Object) As String
        Return String.Format(_resourceCulture, CanaliDupplicati, arg0)
    End Function

    Public Shared Function ErroreSelezionePennaFormat(ByVal arg0 As Object) As String
        Return String.Format(_resourceCulture, ErroreSelezionePenna, arg0)
    End Function

    Public Class ResourceNames

        Public Const CanaliDupplicati As String = "CanaliDupplicati"

        Public Const ErroreData As String = "ErroreData"

        Public Const ErroreElementi As String = "ErroreElementi"

        Public Const ErrorePenne As String = "ErrorePenne"

        Public Const ErroreSelezionePenna As String = "ErroreSelezionePenna"

        Public Const ErroreSettingsStampante As String = "ErroreSettingsStampante"

        Public Const ErroreStampante As String = "ErroreStampante"

        Public Const ErroreStringaQuery As String = "ErroreStringaQuery"

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
        End Sub

    End Class

End Class
