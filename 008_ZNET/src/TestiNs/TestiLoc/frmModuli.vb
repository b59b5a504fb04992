' Exposes named text entries from an embedded resource as shared read-only string properties, so
' callers read them by member name instead of by key string. Every property goes through the
' lazily built ResourceManager and passes the shared resourceCulture, so one Culture assignment
' changes the language of all later reads. No call order is required: the first read of any
' property builds the manager, and Culture may be set or left Nothing at any time. Entries fall
' into groups by key prefix (unprefixed, R_PASS_S_, ZPASS2S2_ and ZSG_), and each property returns
' the entry whose key equals its own name.
Option Strict Off
Option Explicit On

Namespace TestiNs.TestiLoc
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Class frmModuli
        
        ''' <summary>
        ''' Stays Nothing until the first read of ResourceManager. After that, the same instance
        ''' serves every lookup for the rest of the process.
        ''' </summary>
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        ''' <summary>
        ''' Culture passed to every lookup. While it is Nothing, ResourceManager uses the calling
        ''' thread's CurrentUICulture, so different threads can get different languages.
        ''' </summary>
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        ''' <summary>
        ''' The suppression covers the analyzer rule on uncalled private code. The constructor is
        ''' Friend and nothing here creates an instance, since every member is Shared.
        ''' </summary>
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
                ' ReferenceEquals checks against Nothing without going through any equality
                ' overload, so the manager is built only on the first read and reused afterwards.
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    ' "ZNET.frmModuli" names the embedded resource, not this class's
                    ' TestiNs.TestiLoc namespace. Moving the class to another namespace leaves
                    ' lookups working, but renaming the embedded resource breaks them. Searching
                    ' frmModuli's assembly also lets the manager find satellite assemblies for
                    ' other cultures. If no resource has this base name, construction still
                    ' succeeds, and the failure only appears on the first GetString as a
                    ' MissingManifestResourceException.
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ZNET.frmModuli", GetType(frmModuli).Assembly)
                    ' Going through temp means the shared field only ever receives a fully
                    ' constructed manager.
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
                ' Returns Nothing until a caller sets a value. Nothing means "use the thread's UI
                ' culture", not the invariant culture.
                Return resourceCulture
            End Get
            Set
                ' The backing field is Shared, so the new value applies to all threads and every
                ' property below from their next read. Strings that callers already hold are not
                ' refreshed.
                resourceCulture = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each getter does a fresh lookup instead of caching the text, so a Culture change takes
        ''' effect on the next read. The key literal, not the property name, decides what is
        ''' fetched: renaming the property is harmless, but an edited literal must still match an
        ''' entry in the resource. A key missing from the resource returns Nothing, not an
        ''' exception.
        ''' </summary>
        Public Shared ReadOnly Property AddressAlreadyPresent() As String
            Get
                ' With Culture set to it-IT, the manager tries it-IT, then it, then the neutral
                ' resources, and returns the first entry it finds for the key.
                Return ResourceManager.GetString("AddressAlreadyPresent", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property AggDatiInCorso() As String
            Get
                Return ResourceManager.GetString("AggDatiInCorso", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property CaricamentoConf() As String
            Get
                Return ResourceManager.GetString("CaricamentoConf", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ChiusuraConDatiNonValidi() As String
            Get
                Return ResourceManager.GetString("ChiusuraConDatiNonValidi", resourceCulture)
            End Get
        End Property
        
        ''' <summary>
        ''' ErrLetturaDi and ErrScritturaDi take no arguments, so any substitution into their text
        ''' has to happen in the caller.
        ''' </summary>
        Public Shared ReadOnly Property ErrLetturaDi() As String
            Get
                Return ResourceManager.GetString("ErrLetturaDi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ErrScritturaDi() As String
            Get
                Return ResourceManager.GetString("ErrScritturaDi", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property FineTest() As String
            Get
                Return ResourceManager.GetString("FineTest", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property InizioTest() As String
            Get
                Return ResourceManager.GetString("InizioTest", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property InviaConfig() As String
            Get
                Return ResourceManager.GetString("InviaConfig", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property LeggiConfig() As String
            Get
                Return ResourceManager.GetString("LeggiConfig", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property LettNegativa() As String
            Get
                Return ResourceManager.GetString("LettNegativa", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property LettPositiva() As String
            Get
                Return ResourceManager.GetString("LettPositiva", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property LetturaUscite() As String
            Get
                Return ResourceManager.GetString("LetturaUscite", resourceCulture)
            End Get
        End Property
        
        ''' <summary>
        ''' Nessuno, R_PASS_S_Nessuno and ZPASS2S2_Nessuno are three separate keys, so changing the
        ''' translation of one leaves the other two unchanged.
        ''' </summary>
        Public Shared ReadOnly Property Nessuno() As String
            Get
                Return ResourceManager.GetString("Nessuno", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property PresenzaModem() As String
            Get
                Return ResourceManager.GetString("PresenzaModem", resourceCulture)
            End Get
        End Property
        
        ''' <summary>
        ''' The R_PASS_S_ group starts here and has sixteen entries. Eleven of them share a suffix
        ''' with a ZPASS2S2_ entry, such as AllarmeLocale or ConnessioneInternet, but each pair is
        ''' still two separate resource entries that must be edited one by one.
        ''' </summary>
        Public Shared ReadOnly Property R_PASS_S_AllarmeLocale() As String
            Get
                Return ResourceManager.GetString("R_PASS_S_AllarmeLocale", resourceCulture)
            End Get
        End Property
        
        ''' <summary>
        ''' CartellaLogCondivisa, Corrente_uA, ModemAbilitato, RComm and Tensione_mV appear only
        ''' with the R_PASS_S_ prefix and have no ZPASS2S2_ counterpart.
        ''' </summary>
        Public Shared ReadOnly Property R_PASS_S_CartellaLogCondivisa() As String
            Get
                Return ResourceManager.GetString("R_PASS_S_CartellaLogCondivisa", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property R_PASS_S_ConnessioneInternet() As String
            Get
                Return ResourceManager.GetString("R_PASS_S_ConnessioneInternet", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property R_PASS_S_ConnessioneRemotaAttiva() As String
            Get
                Return ResourceManager.GetString("R_PASS_S_ConnessioneRemotaAttiva", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property R_PASS_S_ConnessioneVPN() As String
            Get
                Return ResourceManager.GetString("R_PASS_S_ConnessioneVPN", resourceCulture)
            End Get
        End Property
        
        ''' <summary>
        ''' The suffix is part of the key text itself. A lookup for R_PASS_S_Corrente would find
        ''' nothing and return Nothing.
        ''' </summary>
        Public Shared ReadOnly Property R_PASS_S_Corrente_uA() As String
            Get
                Return ResourceManager.GetString("R_PASS_S_Corrente_uA", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property R_PASS_S_DisabilitazioneConnessioneRemota() As String
            Get
                Return ResourceManager.GetString("R_PASS_S_DisabilitazioneConnessioneRemota", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property R_PASS_S_IngressoGenerico() As String
            Get
                Return ResourceManager.GetString("R_PASS_S_IngressoGenerico", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property R_PASS_S_ModemAbilitato() As String
            Get
                Return ResourceManager.GetString("R_PASS_S_ModemAbilitato", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property R_PASS_S_Nessuno() As String
            Get
                Return ResourceManager.GetString("R_PASS_S_Nessuno", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property R_PASS_S_RComm() As String
            Get
                Return ResourceManager.GetString("R_PASS_S_RComm", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property R_PASS_S_ServizioSMS() As String
            Get
                Return ResourceManager.GetString("R_PASS_S_ServizioSMS", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property R_PASS_S_ServizioVPN() As String
            Get
                Return ResourceManager.GetString("R_PASS_S_ServizioVPN", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property R_PASS_S_Tensione_mV() As String
            Get
                Return ResourceManager.GetString("R_PASS_S_Tensione_mV", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property R_PASS_S_ToggleRemoto() As String
            Get
                Return ResourceManager.GetString("R_PASS_S_ToggleRemoto", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property R_PASS_S_UscitaGenerica() As String
            Get
                Return ResourceManager.GetString("R_PASS_S_UscitaGenerica", resourceCulture)
            End Get
        End Property
        
        ''' <summary>
        ''' Properties are ordered by ordinal key comparison. ResetModulo comes after all the
        ''' R_PASS_S_ keys because, at the second character, "_" (95) sorts before "e" (101).
        ''' </summary>
        Public Shared ReadOnly Property ResetModulo() As String
            Get
                Return ResourceManager.GetString("ResetModulo", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ResetStato() As String
            Get
                Return ResourceManager.GetString("ResetStato", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ScaricamentoConf() As String
            Get
                Return ResourceManager.GetString("ScaricamentoConf", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ScritturaUscite() As String
            Get
                Return ResourceManager.GetString("ScritturaUscite", resourceCulture)
            End Get
        End Property
        
        ''' <summary>
        ''' GetString matches the whole key, case-sensitively by default. A lookup for
        ''' "ScritturaUscite" never returns the ScritturaUsciteOK entry, and "scritturauscite" finds
        ''' neither.
        ''' </summary>
        Public Shared ReadOnly Property ScritturaUsciteOK() As String
            Get
                Return ResourceManager.GetString("ScritturaUsciteOK", resourceCulture)
            End Get
        End Property
        
        ''' <summary>
        ''' The ZPASS2S2_ group starts here with its eleven entries. It sorts before the ZSG_ group
        ''' because "P" is less than "S" at the second character.
        ''' </summary>
        Public Shared ReadOnly Property ZPASS2S2_AllarmeLocale() As String
            Get
                Return ResourceManager.GetString("ZPASS2S2_AllarmeLocale", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ZPASS2S2_ConnessioneInternet() As String
            Get
                Return ResourceManager.GetString("ZPASS2S2_ConnessioneInternet", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ZPASS2S2_ConnessioneRemotaAttiva() As String
            Get
                Return ResourceManager.GetString("ZPASS2S2_ConnessioneRemotaAttiva", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ZPASS2S2_ConnessioneVPN() As String
            Get
                Return ResourceManager.GetString("ZPASS2S2_ConnessioneVPN", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ZPASS2S2_DisabilitazioneConnessioneRemota() As String
            Get
                Return ResourceManager.GetString("ZPASS2S2_DisabilitazioneConnessioneRemota", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ZPASS2S2_IngressoGenerico() As String
            Get
                Return ResourceManager.GetString("ZPASS2S2_IngressoGenerico", resourceCulture)
            End Get
        End Property
        
        ''' <summary>
        ''' Has the same resource behaviour as the other Nessuno keys but is stored separately. A
        ''' culture lacking this entry falls back to the neutral text for this key alone.
        ''' </summary>
        Public Shared ReadOnly Property ZPASS2S2_Nessuno() As String
            Get
                Return ResourceManager.GetString("ZPASS2S2_Nessuno", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ZPASS2S2_ServizioSMS() As String
            Get
                Return ResourceManager.GetString("ZPASS2S2_ServizioSMS", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ZPASS2S2_ServizioVPN() As String
            Get
                Return ResourceManager.GetString("ZPASS2S2_ServizioVPN", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ZPASS2S2_ToggleRemoto() As String
            Get
                Return ResourceManager.GetString("ZPASS2S2_ToggleRemoto", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ZPASS2S2_UscitaGenerica() As String
            Get
                Return ResourceManager.GetString("ZPASS2S2_UscitaGenerica", resourceCulture)
            End Get
        End Property
        
        ''' <summary>
        ''' The ZSG_ group starts here. Its keys share no suffix with the other groups, so they can
        ''' be edited without affecting any other property.
        ''' </summary>
        Public Shared ReadOnly Property ZSG_ErrDIP() As String
            Get
                Return ResourceManager.GetString("ZSG_ErrDIP", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ZSG_ErrorePesoNoto() As String
            Get
                Return ResourceManager.GetString("ZSG_ErrorePesoNoto", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ZSG_PesataNettaPer() As String
            Get
                Return ResourceManager.GetString("ZSG_PesataNettaPer", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ZSG_RichiestaMemorizzazioneTara() As String
            Get
                Return ResourceManager.GetString("ZSG_RichiestaMemorizzazioneTara", resourceCulture)
            End Get
        End Property
        
        ''' <summary>
        ''' ZSG_RichiestaMemorizzazioneTara and this entry, like ZSG_ScritturaPesoNoto and
        ''' ZSG_ScritturaPesoNotoFatta below, are separate keys. The longer key is not derived from
        ''' the shorter one at run time.
        ''' </summary>
        Public Shared ReadOnly Property ZSG_RichiestaMemorizzazioneTaraFatta() As String
            Get
                Return ResourceManager.GetString("ZSG_RichiestaMemorizzazioneTaraFatta", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ZSG_ScritturaPesoNoto() As String
            Get
                Return ResourceManager.GetString("ZSG_ScritturaPesoNoto", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ZSG_ScritturaPesoNotoFatta() As String
            Get
                Return ResourceManager.GetString("ZSG_ScritturaPesoNotoFatta", resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ZSG_SelezioneDI() As String
            Get
                Return ResourceManager.GetString("ZSG_SelezioneDI", resourceCulture)
            End Get
        End Property
        
        ''' <summary>
        ''' To add a text, put the entry in the resource and add a property like these whose literal
        ''' matches the key exactly. A property with no matching entry compiles without error but
        ''' returns Nothing at run time.
        ''' </summary>
        Public Shared ReadOnly Property ZSG_SelezioneDO() As String
            Get
                Return ResourceManager.GetString("ZSG_SelezioneDO", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
