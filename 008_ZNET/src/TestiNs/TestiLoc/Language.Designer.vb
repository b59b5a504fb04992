Option Strict On
Option Explicit On

Imports System

Namespace TestiNs.TestiLoc
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Class frmWizardModuli
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ZNET.frmWizardModuli", GetType(frmWizardModuli).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Public Shared ReadOnly Property Baudrate() As String
            Get
                Return ResourceManager.GetString("Baudrate", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property CambioBaudrate() As String
            Get
                Return ResourceManager.GetString("CambioBaudrate", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ConfiguratoOK() As String
            Get
                Return ResourceManager.GetString("ConfiguratoOK", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Configurazione() As String
            Get
                Return ResourceManager.GetString("Configurazione", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ErrConfigurazione() As String
            Get
                Return ResourceManager.GetString("ErrConfigurazione", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ErrRiconfigurazione() As String
            Get
                Return ResourceManager.GetString("ErrRiconfigurazione", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ErrScritturaVar() As String
            Get
                Return ResourceManager.GetString("ErrScritturaVar", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Fine() As String
            Get
                Return ResourceManager.GetString("Fine", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property FineSeriale() As String
            Get
                Return ResourceManager.GetString("FineSeriale", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Identificazione() As String
            Get
                Return ResourceManager.GetString("Identificazione", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property InserimentoModuli() As String
            Get
                Return ResourceManager.GetString("InserimentoModuli", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property InseritoOK() As String
            Get
                Return ResourceManager.GetString("InseritoOK", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property NuovoBaudrate() As String
            Get
                Return ResourceManager.GetString("NuovoBaudrate", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property WarningModuloDiverso() As String
            Get
                Return ResourceManager.GetString("WarningModuloDiverso", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property WarningModuloUguale() As String
            Get
                Return ResourceManager.GetString("WarningModuloUguale", resourceCulture)
            End Get
        End Property
    End Class
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class Http
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ZNET.Http", GetType(Http).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend Shared ReadOnly Property AccessoNegatoPassword() As String
            Get
                Return ResourceManager.GetString("AccessoNegatoPassword", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property AccessoNegatoUser() As String
            Get
                Return ResourceManager.GetString("AccessoNegatoUser", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ClientFtpLogin() As String
            Get
                Return ResourceManager.GetString("ClientFtpLogin", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property E_BORDERS_EXCEEDED() As String
            Get
                Return ResourceManager.GetString("E_BORDERS_EXCEEDED", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property E_CHANGE_PASSWORD() As String
            Get
                Return ResourceManager.GetString("E_CHANGE_PASSWORD", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property E_CONFIGMODEREQUIRED() As String
            Get
                Return ResourceManager.GetString("E_CONFIGMODEREQUIRED", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property E_FAIL() As String
            Get
                Return ResourceManager.GetString("E_FAIL", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property E_INACTIVETAG() As String
            Get
                Return ResourceManager.GetString("E_INACTIVETAG", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property E_INVALIDARG() As String
            Get
                Return ResourceManager.GetString("E_INVALIDARG", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property E_NEED_LOGIN() As String
            Get
                Return ResourceManager.GetString("E_NEED_LOGIN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property E_NO_SESSION_EXIST() As String
            Get
                Return ResourceManager.GetString("E_NO_SESSION_EXIST", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property E_NOT_BINDED_TO_PROTOCOL() As String
            Get
                Return ResourceManager.GetString("E_NOT_BINDED_TO_PROTOCOL", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property E_PASS_DONT_MATCH() As String
            Get
                Return ResourceManager.GetString("E_PASS_DONT_MATCH", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property E_RE_LOGIN_ATTEMPT() As String
            Get
                Return ResourceManager.GetString("E_RE_LOGIN_ATTEMPT", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property E_READ_FORBIDDEN() As String
            Get
                Return ResourceManager.GetString("E_READ_FORBIDDEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property E_TOO_MANY_USERS() As String
            Get
                Return ResourceManager.GetString("E_TOO_MANY_USERS", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property E_UNAUTHORIZED_USER() As String
            Get
                Return ResourceManager.GetString("E_UNAUTHORIZED_USER", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property E_UNKNOWNTAG() As String
            Get
                Return ResourceManager.GetString("E_UNKNOWNTAG", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property E_USER_DONT_EXIST() As String
            Get
                Return ResourceManager.GetString("E_USER_DONT_EXIST", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property E_WRITE_FORBIDDEN() As String
            Get
                Return ResourceManager.GetString("E_WRITE_FORBIDDEN", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ErrDataOra() As String
            Get
                Return ResourceManager.GetString("ErrDataOra", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ErroreConnessione() As String
            Get
                Return ResourceManager.GetString("ErroreConnessione", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ErrRiposta() As String
            Get
                Return ResourceManager.GetString("ErrRiposta", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ErrSconosciuto() As String
            Get
                Return ResourceManager.GetString("ErrSconosciuto", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ErrSetIP() As String
            Get
                Return ResourceManager.GetString("ErrSetIP", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ErrWriteVariable() As String
            Get
                Return ResourceManager.GetString("ErrWriteVariable", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LOGOUT_E_INVALIDARG() As String
            Get
                Return ResourceManager.GetString("LOGOUT_E_INVALIDARG", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property OperationFailed() As String
            Get
                Return ResourceManager.GetString("OperationFailed", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RispostaErrata() As String
            Get
                Return ResourceManager.GetString("RispostaErrata", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StatoPLC() As String
            Get
                Return ResourceManager.GetString("StatoPLC", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StatoTWS() As String
            Get
                Return ResourceManager.GetString("StatoTWS", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Timeout() As String
            Get
                Return ResourceManager.GetString("Timeout", resourceCulture)
            End Get
        End Property
    End Class
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Partial Public Class IntestazioniTabelle
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ZNET.IntestazioniTabelle", GetType(IntestazioniTabelle).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Public Shared ReadOnly Property AlarmType() As String
            Get
                Return ResourceManager.GetString("AlarmType", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Avviamenti() As String
            Get
                Return ResourceManager.GetString("Avviamenti", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Calcolo() As String
            Get
                Return ResourceManager.GetString("Calcolo", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Canale() As String
            Get
                Return ResourceManager.GetString("Canale", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ContatoreFisico() As String
            Get
                Return ResourceManager.GetString("ContatoreFisico", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ContatoreRitentivo() As String
            Get
                Return ResourceManager.GetString("ContatoreRitentivo", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Contenuto() As String
            Get
                Return ResourceManager.GetString("Contenuto", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Descrizione() As String
            Get
                Return ResourceManager.GetString("Descrizione", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property DescrizioneUtente() As String
            Get
                Return ResourceManager.GetString("DescrizioneUtente", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property DurataFiltro() As String
            Get
                Return ResourceManager.GetString("DurataFiltro", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Enabled() As String
            Get
                Return ResourceManager.GetString("Enabled", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Formula() As String
            Get
                Return ResourceManager.GetString("Formula", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property FSIng() As String
            Get
                Return ResourceManager.GetString("FSIng", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property FSTec() As String
            Get
                Return ResourceManager.GetString("FSTec", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Gruppo() As String
            Get
                Return ResourceManager.GetString("Gruppo", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property High() As String
            Get
                Return ResourceManager.GetString("High", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property HighHigh() As String
            Get
                Return ResourceManager.GetString("HighHigh", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Indirizzo() As String
            Get
                Return ResourceManager.GetString("Indirizzo", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property IngressoFisico() As String
            Get
                Return ResourceManager.GetString("IngressoFisico", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property InitialValue() As String
            Get
                Return ResourceManager.GetString("InitialValue", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Input() As String
            Get
                Return ResourceManager.GetString("Input", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Inverted() As String
            Get
                Return ResourceManager.GetString("Inverted", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property InvioEmail() As String
            Get
                Return ResourceManager.GetString("InvioEmail", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property InvioSMS() As String
            Get
                Return ResourceManager.GetString("InvioSMS", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property InvioSuRientro() As String
            Get
                Return ResourceManager.GetString("InvioSuRientro", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property IsContatoreFisico() As String
            Get
                Return ResourceManager.GetString("IsContatoreFisico", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ISIng() As String
            Get
                Return ResourceManager.GetString("ISIng", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property IsPublic() As String
            Get
                Return ResourceManager.GetString("IsPublic", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ISTec() As String
            Get
                Return ResourceManager.GetString("ISTec", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property IsValueOnError() As String
            Get
                Return ResourceManager.GetString("IsValueOnError", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property LetturaFunzione() As String
            Get
                Return ResourceManager.GetString("LetturaFunzione", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Low() As String
            Get
                Return ResourceManager.GetString("Low", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property LowLow() As String
            Get
                Return ResourceManager.GetString("LowLow", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Lunghezza() As String
            Get
                Return ResourceManager.GetString("Lunghezza", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property MeasureUnit() As String
            Get
                Return ResourceManager.GetString("MeasureUnit", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Min() As String
            Get
                Return ResourceManager.GetString("Min", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Modulo() As String
            Get
                Return ResourceManager.GetString("Modulo", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Negato() As String
            Get
                Return ResourceManager.GetString("Negato", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Nome() As String
            Get
                Return ResourceManager.GetString("Nome", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Npuntato() As String
            Get
                Return ResourceManager.GetString("Npuntato", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Offset() As String
            Get
                Return ResourceManager.GetString("Offset", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Operando() As String
            Get
                Return ResourceManager.GetString("Operando", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property OperationCode() As String
            Get
                Return ResourceManager.GetString("OperationCode", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Ore() As String
            Get
                Return ResourceManager.GetString("Ore", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Output() As String
            Get
                Return ResourceManager.GetString("Output", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property OutputChannel() As String
            Get
                Return ResourceManager.GetString("OutputChannel", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property OutputDelay() As String
            Get
                Return ResourceManager.GetString("OutputDelay", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Reset() As String
            Get
                Return ResourceManager.GetString("Reset", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Retain() As String
            Get
                Return ResourceManager.GetString("Retain", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Scaled() As String
            Get
                Return ResourceManager.GetString("Scaled", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Sec() As String
            Get
                Return ResourceManager.GetString("Sec", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SlaveAddress() As String
            Get
                Return ResourceManager.GetString("SlaveAddress", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SogliaInf() As String
            Get
                Return ResourceManager.GetString("SogliaInf", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property SogliaSup() As String
            Get
                Return ResourceManager.GetString("SogliaSup", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property TipoDato() As String
            Get
                Return ResourceManager.GetString("TipoDato", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property TipoIO() As String
            Get
                Return ResourceManager.GetString("TipoIO", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Type() As String
            Get
                Return ResourceManager.GetString("Type", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property UdM() As String
            Get
                Return ResourceManager.GetString("UdM", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property UdM2() As String
            Get
                Return ResourceManager.GetString("UdM2", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ValueOnError() As String
            Get
                Return ResourceManager.GetString("ValueOnError", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Variabile() As String
            Get
                Return ResourceManager.GetString("Variabile", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
