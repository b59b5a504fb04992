Namespace ZNET.Risorse
   
    '''<summary>
    '''  Risorse di testi interni.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Reflection.Obfuscation(Exclude:=true, ApplyToMembers:=true),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.7.0.0")>  _
    Friend Class Testi

        Private Shared _resourceManager As Global.System.Resources.ResourceManager

        Private Shared _internalSyncObject As Object

        Private Shared _resourceCulture As Global.System.Globalization.CultureInfo

        Friend Sub New()
        End Sub
        
#Region "Proprietà"
        '''<summary>
        '''  Oggetto identificazione per sincronizzazione thread. Usato internamente.
        '''</summary>
        Friend Shared ReadOnly Property InternalSyncObject() As Object
            Get
                If Object.ReferenceEquals(_internalSyncObject, Nothing) Then
                    System.Threading.Interlocked.CompareExchange(_internalSyncObject, New Object(), Nothing)
                End If
                Return _internalSyncObject
            End Get
        End Property
        
        '''<summary>
        '''  Restituisce l'istanza di ResourceManager nella cache utilizzata da questa classe.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(_resourceManager, Nothing) Then
                    SyncLock InternalSyncObject
                        If Object.ReferenceEquals(_resourceManager, Nothing) Then
                            System.Threading.Interlocked.Exchange(_resourceManager, New Global.System.Resources.ResourceManager("ZNET.Testi", GetType(Testi).Assembly))
                        End If
                    End SyncLock
                End If
                Return _resourceManager
            End Get
        End Property
        
        '''<summary>
        '''   Esegue l'override della proprietà CurrentUICulture del thread corrente per tutte le
        '''   ricerche di risorse eseguite utilizzando questa classe di risorse fortemente tipizzata.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return _resourceCulture
            End Get
            Set
                _resourceCulture = value
            End Set
        End Property
#End Region

#Region "Properties"
        Friend Shared ReadOnly Property Abilitato() As String
            Get
                Return ResourceManager.GetString("Abilitato", _resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Allarmi() As String
            Get
                Return ResourceManager.GetString("Allarmi", _resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property AttesaOperazione() As String
            Get
                Return ResourceManager.GetString("AttesaOperazione", _resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property AvvioManuale() As String
            Get
                Return ResourceManager.GetString("AvvioManuale", _resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property AvvioSchedulatore() As String
            Get
                Return ResourceManager.GetString("AvvioSchedulatore", _resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ComErrorPochiByte() As String
            Get
                Return ResourceManager.GetString("ComErrorPochiByte", _resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ControlloLunghezza() As String
            Get
                Return ResourceManager.GetString("ControlloLunghezza", _resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property CreatoDatabase() As String
            Get
                Return ResourceManager.GetString("CreatoDatabase", _resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ctlReportImageTooBig() As String
            Get
                Return ResourceManager.GetString("ctlReportImageTooBig", _resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Disabilitato() As String
            Get
                Return ResourceManager.GetString("Disabilitato", _resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property EliminaProgetto() As String
            Get
                Return ResourceManager.GetString("EliminaProgetto", _resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property FileNonEsistente() As String
            Get
                Return ResourceManager.GetString("FileNonEsistente", _resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LicenzaCanali() As String
            Get
                Return ResourceManager.GetString("LicenzaCanali", _resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LicenzaDemo() As String
            Get
                Return ResourceManager.GetString("LicenzaDemo", _resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LicenzaNonTrovata() As String
            Get
                Return ResourceManager.GetString("LicenzaNonTrovata", _resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LicenzaSingleInstance() As String
            Get
                Return ResourceManager.GetString("LicenzaSingleInstance", _resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Msg1() As String
            Get
                Return ResourceManager.GetString("Msg1", _resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Msg2() As String
            Get
                Return ResourceManager.GetString("Msg2", _resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MsgCartellaDownload() As String
            Get
                Return ResourceManager.GetString("MsgCartellaDownload", _resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NomeProgetto() As String
            Get
                Return ResourceManager.GetString("NomeProgetto", _resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NoOperazione() As String
            Get
                Return ResourceManager.GetString("NoOperazione", _resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property NoVariabile() As String
            Get
                Return ResourceManager.GetString("NoVariabile", _resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property OperazioneInCorso() As String
            Get
                Return ResourceManager.GetString("OperazioneInCorso", _resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Pagina() As String
            Get
                Return ResourceManager.GetString("Pagina", _resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ProgettiZNET() As String
            Get
                Return ResourceManager.GetString("ProgettiZNET", _resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Progetto() As String
            Get
                Return ResourceManager.GetString("Progetto", _resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ProgettoAperto() As String
            Get
                Return ResourceManager.GetString("ProgettoAperto", _resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property PuntiIllimitati() As String
            Get
                Return ResourceManager.GetString("PuntiIllimitati", _resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property RicaricaProgetto() As String
            Get
                Return ResourceManager.GetString("RicaricaProgetto", _resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property rptAlarmTitolo() As String
            Get
                Return ResourceManager.GetString("rptAlarmTitolo", _resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property rptCanale() As String
            Get
                Return ResourceManager.GetString("rptCanale", _resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property rptDateTime() As String
            Get
                Return ResourceManager.GetString("rptDateTime", _resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property rptEvento() As String
            Get
                Return ResourceManager.GetString("rptEvento", _resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property rptPage() As String
            Get
                Return ResourceManager.GetString("rptPage", _resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StampanteSconosciuta() As String
            Get
                Return ResourceManager.GetString("StampanteSconosciuta", _resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StartScheduler() As String
            Get
                Return ResourceManager.GetString("StartScheduler", _resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property StopScheduler() As String
            Get
                Return ResourceManager.GetString("StopScheduler", _resourceCulture)
            End Get
        End Property
#End Region

#Region "Funzioni"
        Friend Shared Function ControlloLunghezzaFormat(arg0 As Object) As String
            Return string.Format(_resourceCulture, ControlloLunghezza, arg0)
        End Function
        
        Friend Shared Function EliminaProgettoFormat(arg0 As Object) As String
            Return string.Format(_resourceCulture, EliminaProgetto, arg0)
        End Function
        
        Friend Shared Function FileNonEsistenteFormat(arg0 As Object) As String
            Return string.Format(_resourceCulture, FileNonEsistente, arg0)
        End Function
        
        Friend Shared Function Msg1Format(arg0 As Object) As String
            Return string.Format(_resourceCulture, Msg1, arg0)
        End Function
        
        Friend Shared Function MsgCartellaDownloadFormat(arg0 As Object) As String
            Return string.Format(_resourceCulture, MsgCartellaDownload, arg0)
        End Function
#End Region

#Region "Nomi Risorse"
        Friend Class ResourceNames
            
            Friend Const Abilitato As String = "Abilitato"
            
            Friend Const Allarmi As String = "Allarmi"
            
            Friend Const AttesaOperazione As String = "AttesaOperazione"
            
            Friend Const AvvioManuale As String = "AvvioManuale"
            
            Friend Const AvvioSchedulatore As String = "AvvioSchedulatore"
            
            Friend Const ComErrorPochiByte As String = "ComErrorPochiByte"
            
            Friend Const ControlloLunghezza As String = "ControlloLunghezza"
            
            Friend Const CreatoDatabase As String = "CreatoDatabase"
            
            Friend Const ctlReportImageTooBig As String = "ctlReportImageTooBig"
            
            Friend Const Disabilitato As String = "Disabilitato"
            
            Friend Const EliminaProgetto As String = "EliminaProgetto"
            
            Friend Const FileNonEsistente As String = "FileNonEsistente"
            
            Friend Const LicenzaCanali As String = "LicenzaCanali"
            
            Friend Const LicenzaDemo As String = "LicenzaDemo"
            
            Friend Const LicenzaNonTrovata As String = "LicenzaNonTrovata"
            
            Friend Const LicenzaSingleInstance As String = "LicenzaSingleInstance"
            
            Friend Const Msg1 As String = "Msg1"
            
            Friend Const Msg2 As String = "Msg2"
            
            Friend Const MsgCartellaDownload As String = "MsgCartellaDownload"
            
            Friend Const NomeProgetto As String = "NomeProgetto"
            
            Friend Const NoOperazione As String = "NoOperazione"
            
            Friend Const NoVariabile As String = "NoVariabile"
            
            Friend Const OperazioneInCorso As String = "OperazioneInCorso"
            
            Friend Const Pagina As String = "Pagina"
            
            Friend Const ProgettiZNET As String = "ProgettiZNET"
            
            Friend Const Progetto As String = "Progetto"
            
            Friend Const ProgettoAperto As String = "ProgettoAperto"
            
            Friend Const PuntiIllimitati As String = "PuntiIllimitati"
            
            Friend Const RicaricaProgetto As String = "RicaricaProgetto"
            
            Friend Const rptAlarmTitolo As String = "rptAlarmTitolo"
            
            Friend Const rptCanale As String = "rptCanale"
            
            Friend Const rptDateTime As String = "rptDateTime"
            
            Friend Const rptEvento As String = "rptEvento"
            
            Friend Const rptPage As String = "rptPage"
            
            Friend Const StampanteSconosciuta As String = "StampanteSconosciuta"
            
            Friend Const StartScheduler As String = "StartScheduler"
            
            Friend Const StopScheduler As String = "StopScheduler"
        End Class
#End Region

    End Class
End Namespace
