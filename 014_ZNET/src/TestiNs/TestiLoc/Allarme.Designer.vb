Option Strict On
Option Explicit On

Imports System

Namespace TestiNs.TestiLoc
    
    '''<summary>
    '''  Classe di risorse fortemente tipizzata, per la ricerca di stringhe localizzate e così via.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Reflection.Obfuscation(Exclude:=true, ApplyToMembers:=true)>  _
    Public Class Allarme
        
        Private Shared _resourceManager As Global.System.Resources.ResourceManager
        
        Private Shared _internalSyncObject As Object
        
        Private Shared _resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Public Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Restituisce l'oggetto di sincronizzazione utilizzato da questa classe.
        '''</summary>
        Public Shared ReadOnly Property InternalSyncObject() As Object
            Get
                If Object.ReferenceEquals(_internalSyncObject, Nothing) Then
                    Global.System.Threading.Interlocked.CompareExchange(_internalSyncObject, New Object(), Nothing)
                End If
                Return _internalSyncObject
            End Get
        End Property
        
        '''<summary>
        '''  Restituisce l'istanza di ResourceManager nella cache utilizzata da questa classe.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(_resourceManager, Nothing) Then
                    SyncLock InternalSyncObject
                            If Object.ReferenceEquals(_resourceManager, Nothing) Then
                                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ZNET.Allarme", GetType(Allarme).Assembly)
                                Global.System.Threading.Interlocked.Exchange(_resourceManager, temp)
                            End If
                    End SyncLock
                End If
                Return _resourceManager
            End Get
        End Property
        
        '''<summary>
        '''  Esegue l'override della proprietà CurrentUICulture del thread corrente con quella
        '''  della risorsa corrente eseguita ricercando utilizzando questa classe di risorse fortemente tipizzata.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return _resourceCulture
            End Get
            Set
                _resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a &quot;Ana_FSIng&quot;.
        '''</summary>
        Public Shared ReadOnly Property Ana_FSIng() As String
            Get
                Return Allarme.ResourceManager.GetString("Ana_FSIng", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a &quot;Ana_FSTec&quot;.
        '''</summary>
        Public Shared ReadOnly Property Ana_FSTec() As String
            Get
                Return Allarme.ResourceManager.GetString("Ana_FSTec", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a &quot;Ana_ISIng&quot;.
        '''</summary>
        Public Shared ReadOnly Property Ana_ISIng() As String
            Get
                Return Allarme.ResourceManager.GetString("Ana_ISIng", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a &quot;Ana_ISTec&quot;.
        '''</summary>
        Public Shared ReadOnly Property Ana_ISTec() As String
            Get
                Return Allarme.ResourceManager.GetString("Ana_ISTec", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a &quot;Ana_SogliaInf&quot;.
        '''</summary>
        Public Shared ReadOnly Property Ana_SogliaInf() As String
            Get
                Return Allarme.ResourceManager.GetString("Ana_SogliaInf", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a &quot;Ana_SogliaSup&quot;.
        '''</summary>
        Public Shared ReadOnly Property Ana_SogliaSup() As String
            Get
                Return Allarme.ResourceManager.GetString("Ana_SogliaSup", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a &quot;CancellareAllarmeSelezionato&quot;.
        '''</summary>
        Public Shared ReadOnly Property CancellareAllarmeSelezionato() As String
            Get
                Return Allarme.ResourceManager.GetString("CancellareAllarmeSelezionato", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a &quot;Centro Servizi SMS&quot;.
        '''</summary>
        Public Shared ReadOnly Property CentroServiziSMS() As String
            Get
                Return Allarme.ResourceManager.GetString("CentroServiziSMS", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a &quot;Filtro SMS&quot;.
        '''</summary>
        Public Shared ReadOnly Property FiltroSMS() As String
            Get
                Return Allarme.ResourceManager.GetString("FiltroSMS", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a &quot;Impostazioni Allarmi&quot;.
        '''</summary>
        Public Shared ReadOnly Property ImpostazioniAllarmi() As String
            Get
                Return Allarme.ResourceManager.GetString("ImpostazioniAllarmi", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a &quot;Impostazioni Variabili Logging&quot;.
        '''</summary>
        Public Shared ReadOnly Property ImpostazioniVarLog() As String
            Get
                Return Allarme.ResourceManager.GetString("ImpostazioniVarLog", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a &quot;Invio SMS&quot;.
        '''</summary>
        Public Shared ReadOnly Property InvioSMS() As String
            Get
                Return Allarme.ResourceManager.GetString("InvioSMS", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a &quot;Negato&quot;.
        '''</summary>
        Public Shared ReadOnly Property Negato() As String
            Get
                Return Allarme.ResourceManager.GetString("Negato", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a &quot;Nome Impianto *&quot;.
        '''</summary>
        Public Shared ReadOnly Property NomeImpianto() As String
            Get
                Return Allarme.ResourceManager.GetString("NomeImpianto", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a &quot;Numeri SMS&quot;.
        '''</summary>
        Public Shared ReadOnly Property NumeriSMS() As String
            Get
                Return Allarme.ResourceManager.GetString("NumeriSMS", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a &quot;Timeout SMS&quot;.
        '''</summary>
        Public Shared ReadOnly Property TimeoutSMS() As String
            Get
                Return Allarme.ResourceManager.GetString("TimeoutSMS", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a &quot;Time tra due Separazioni&quot;.
        '''</summary>
        Public Shared ReadOnly Property TimeSeparazione() As String
            Get
                Return Allarme.ResourceManager.GetString("TimeSeparazione", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a &quot;VarLog_CentroServiziPPP&quot;.
        '''</summary>
        Public Shared ReadOnly Property VarLog_CentroServiziPPP() As String
            Get
                Return Allarme.ResourceManager.GetString("VarLog_CentroServiziPPP", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a &quot;VarLog_CSV&quot;.
        '''</summary>
        Public Shared ReadOnly Property VarLog_CSV() As String
            Get
                Return Allarme.ResourceManager.GetString("VarLog_CSV", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a &quot;VarLog_EmailFrom&quot;.
        '''</summary>
        Public Shared ReadOnly Property VarLog_EmailFrom() As String
            Get
                Return Allarme.ResourceManager.GetString("VarLog_EmailFrom", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a &quot;VarLog_EmailTo&quot;.
        '''</summary>
        Public Shared ReadOnly Property VarLog_EmailTo() As String
            Get
                Return Allarme.ResourceManager.GetString("VarLog_EmailTo", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a &quot;VarLog_Enabled&quot;.
        '''</summary>
        Public Shared ReadOnly Property VarLog_Enabled() As String
            Get
                Return Allarme.ResourceManager.GetString("VarLog_Enabled", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a &quot;VarLog_IsEmail&quot;.
        '''</summary>
        Public Shared ReadOnly Property VarLog_IsEmail() As String
            Get
                Return Allarme.ResourceManager.GetString("VarLog_IsEmail", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a &quot;VarLog_Media&quot;.
        '''</summary>
        Public Shared ReadOnly Property VarLog_Media() As String
            Get
                Return Allarme.ResourceManager.GetString("VarLog_Media", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a &quot;VarLog_NumCampioni&quot;.
        '''</summary>
        Public Shared ReadOnly Property VarLog_NumCampioni() As String
            Get
                Return Allarme.ResourceManager.GetString("VarLog_NumCampioni", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a &quot;VarLog_Oggetto&quot;.
        '''</summary>
        Public Shared ReadOnly Property VarLog_Oggetto() As String
            Get
                Return Allarme.ResourceManager.GetString("VarLog_Oggetto", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a &quot;VarLog_OraInvio&quot;.
        '''</summary>
        Public Shared ReadOnly Property VarLog_OraInvio() As String
            Get
                Return Allarme.ResourceManager.GetString("VarLog_OraInvio", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a &quot;VarLog_Password&quot;.
        '''</summary>
        Public Shared ReadOnly Property VarLog_Password() As String
            Get
                Return Allarme.ResourceManager.GetString("VarLog_Password", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a &quot;VarLog_PeriodoCamp&quot;.
        '''</summary>
        Public Shared ReadOnly Property VarLog_PeriodoCamp() As String
            Get
                Return Allarme.ResourceManager.GetString("VarLog_PeriodoCamp", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a &quot;VarLog_ServerPosta&quot;.
        '''</summary>
        Public Shared ReadOnly Property VarLog_ServerPosta() As String
            Get
                Return Allarme.ResourceManager.GetString("VarLog_ServerPosta", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a &quot;VarLog_StringaModem&quot;.
        '''</summary>
        Public Shared ReadOnly Property VarLog_StringaModem() As String
            Get
                Return Allarme.ResourceManager.GetString("VarLog_StringaModem", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a &quot;VarLog_TimeoutEmail&quot;.
        '''</summary>
        Public Shared ReadOnly Property VarLog_TimeoutEmail() As String
            Get
                Return Allarme.ResourceManager.GetString("VarLog_TimeoutEmail", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a &quot;VarLog_TimeoutPPP&quot;.
        '''</summary>
        Public Shared ReadOnly Property VarLog_TimeoutPPP() As String
            Get
                Return Allarme.ResourceManager.GetString("VarLog_TimeoutPPP", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a &quot;VarLog_UdM&quot;.
        '''</summary>
        Public Shared ReadOnly Property VarLog_UdM() As String
            Get
                Return Allarme.ResourceManager.GetString("VarLog_UdM", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a &quot;VarLog_Utente&quot;.
        '''</summary>
        Public Shared ReadOnly Property VarLog_Utente() As String
            Get
                Return Allarme.ResourceManager.GetString("VarLog_Utente", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Classe interna per definire costanti che rappresentano i nomi abbreviati delle risorse stringa
        '''  e oggetto.
        '''</summary>
        Public Class ResourceNames
            
            '''<summary>
            '''  Nome abbreviato della risorsa che rappresenta la chiave ana_FSIng stringa.
            '''</summary>
            Public Const Ana_FSIng As String = "Ana_FSIng"
            
            '''<summary>
            '''  Nome abbreviato della risorsa che rappresenta la chiave ana_FSTec stringa.
            '''</summary>
            Public Const Ana_FSTec As String = "Ana_FSTec"
            
            '''<summary>
            '''  Nome abbreviato della risorsa che rappresenta la chiave ana_ISIng stringa.
            '''</summary>
            Public Const Ana_ISIng As String = "Ana_ISIng"
            
            '''<summary>
            '''  Nome abbreviato della risorsa che rappresenta la chiave ana_ISTec stringa.
            '''</summary>
            Public Const Ana_ISTec As String = "Ana_ISTec"
            
            '''<summary>
            '''  Nome abbreviato della risorsa che rappresenta la chiave ana_SogliaInf stringa.
            '''</summary>
            Public Const Ana_SogliaInf As String = "Ana_SogliaInf"
            
            '''<summary>
            '''  Nome abbreviato della risorsa che rappresenta la chiave ana_SogliaSup stringa.
            '''</summary>
            Public Const Ana_SogliaSup As String = "Ana_SogliaSup"
            
            '''<summary>
            '''  Nome abbreviato della risorsa che rappresenta la chiave cancellareAllarmeSelezionato stringa.
            '''</summary>
            Public Const CancellareAllarmeSelezionato As String = "CancellareAllarmeSelezionato"
            
            '''<summary>
            '''  Nome abbreviato della risorsa che rappresenta la chiave centroServiziSMS stringa.
            '''</summary>
            Public Const CentroServiziSMS As String = "CentroServiziSMS"
            
            '''<summary>
            '''  Nome abbreviato della risorsa che rappresenta la chiave filtroSMS stringa.
            '''</summary>
            Public Const FiltroSMS As String = "FiltroSMS"
            
            '''<summary>
            '''  Nome abbreviato della risorsa che rappresenta la chiave impostazioniAllarmi stringa.
            '''</summary>
            Public Const ImpostazioniAllarmi As String = "ImpostazioniAllarmi"
            
            '''<summary>
            '''  Nome abbreviato della risorsa che rappresenta la chiave impostazioniVarLog stringa.
            '''</summary>
            Public Const ImpostazioniVarLog As String = "ImpostazioniVarLog"
            
            '''<summary>
            '''  Nome abbreviato della risorsa che rappresenta la chiave invioSMS stringa.
            '''</summary>
            Public Const InvioSMS As String = "InvioSMS"
            
            '''<summary>
            '''  Nome abbreviato della risorsa che rappresenta la chiave negato stringa.
            '''</summary>
            Public Const Negato As String = "Negato"
            
            '''<summary>
            '''  Nome abbreviato della risorsa che rappresenta la chiave nomeImpianto stringa.
            '''</summary>
            Public Const NomeImpianto As String = "NomeImpianto"
            
            '''<summary>
            '''  Nome abbreviato della risorsa che rappresenta la chiave numeriSMS stringa.
            '''</summary>
            Public Const NumeriSMS As String = "NumeriSMS"
            
            '''<summary>
            '''  Nome abbreviato della risorsa che rappresenta la chiave timeoutSMS stringa.
            '''</summary>
            Public Const TimeoutSMS As String = "TimeoutSMS"
            
            '''<summary>
            '''  Nome abbreviato della risorsa che rappresenta la chiave timeSeparazione stringa.
            '''</summary>
            Public Const TimeSeparazione As String = "TimeSeparazione"
            
            '''<summary>
            '''  Nome abbreviato della risorsa che rappresenta la chiave VarLog_CentroServiziPPP stringa.
            '''</summary>
            Public Const VarLog_CentroServiziPPP As String = "VarLog_CentroServiziPPP"
            
            '''<summary>
            '''  Nome abbreviato della risorsa che rappresenta la chiave VarLog_CSV stringa.
            '''</summary>
            Public Const VarLog_CSV As String = "VarLog_CSV"
            
            '''<summary>
            '''  Nome abbreviato della risorsa che rappresenta la chiave VarLog_EmailFrom stringa.
            '''</summary>
            Public Const VarLog_EmailFrom As String = "VarLog_EmailFrom"
            
            '''<summary>
            '''  Nome abbreviato della risorsa che rappresenta la chiave VarLog_EmailTo stringa.
            '''</summary>
            Public Const VarLog_EmailTo As String = "VarLog_EmailTo"
            
            '''<summary>
            '''  Nome abbreviato della risorsa che rappresenta la chiave VarLog_Enabled stringa.
            '''</summary>
            Public Const VarLog_Enabled As String = "VarLog_Enabled"
            
            '''<summary>
            '''  Nome abbreviato della risorsa che rappresenta la chiave VarLog_IsEmail stringa.
            '''</summary>
            Public Const VarLog_IsEmail As String = "VarLog_IsEmail"
            
            '''<summary>
            '''  Nome abbreviato della risorsa che rappresenta la chiave VarLog_Media stringa.
            '''</summary>
            Public Const VarLog_Media As String = "VarLog_Media"
            
            '''<summary>
            '''  Nome abbreviato della risorsa che rappresenta la chiave VarLog_NumCampioni stringa.
            '''</summary>
            Public Const VarLog_NumCampioni As String = "VarLog_NumCampioni"
            
            '''<summary>
            '''  Nome abbreviato della risorsa che rappresenta la chiave VarLog_Oggetto stringa.
            '''</summary>
            Public Const VarLog_Oggetto As String = "VarLog_Oggetto"
            
            '''<summary>
            '''  Nome abbreviato della risorsa che rappresenta la chiave VarLog_OraInvio stringa.
            '''</summary>
            Public Const VarLog_OraInvio As String = "VarLog_OraInvio"
            
            '''<summary>
            '''  Nome abbreviato della risorsa che rappresenta la chiave VarLog_Password stringa.
            '''</summary>
            Public Const VarLog_Password As String = "VarLog_Password"
            
            '''<summary>
            '''  Nome abbreviato della risorsa che rappresenta la chiave VarLog_PeriodoCamp stringa.
            '''</summary>
            Public Const VarLog_PeriodoCamp As String = "VarLog_PeriodoCamp"
            
            '''<summary>
            '''  Nome abbreviato della risorsa che rappresenta la chiave VarLog_ServerPosta stringa.
            '''</summary>
            Public Const VarLog_ServerPosta As String = "VarLog_ServerPosta"
            
            '''<summary>
            '''  Nome abbreviato della risorsa che rappresenta la chiave VarLog_StringaModem stringa.
            '''</summary>
            Public Const VarLog_StringaModem As String = "VarLog_StringaModem"
            
            '''<summary>
            '''  Nome abbreviato della risorsa che rappresenta la chiave VarLog_TimeoutEmail stringa.
            '''</summary>
            Public Const VarLog_TimeoutEmail As String = "VarLog_TimeoutEmail"
            
            '''<summary>
            '''  Nome abbreviato della risorsa che rappresenta la chiave VarLog_TimeoutPPP stringa.
            '''</summary>
            Public Const VarLog_TimeoutPPP As String = "VarLog_TimeoutPPP"
            
            '''<summary>
            '''  Nome abbreviato della risorsa che rappresenta la chiave VarLog_UdM stringa.
            '''</summary>
            Public Const VarLog_UdM As String = "VarLog_UdM"
            
            '''<summary>
            '''  Nome abbreviato della risorsa che rappresenta la chiave VarLog_Utente stringa.
            '''</summary>
            Public Const VarLog_Utente As String = "VarLog_Utente"
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
            Public Sub New()
                MyBase.New
            End Sub
        End Class
        '''<summary>
        '''  Cerca una stringa localizzata simile a &quot;NomeVariabileErrato&quot;.
        '''</summary>
        Public Shared ReadOnly Property NomeVariabileErrato() As String
            Get
                Return Allarme.ResourceManager.GetString("NomeVariabileErrato", _resourceCulture)
            End Get
        End Property

    End Class
End Namespace
