#If CONFIG = "Debug" Then
Option Strict Off
#Else
Option Strict On
#End If
Option Explicit On

Namespace TestiNs.TestiLoc
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.4.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Class TWS
        
        Private Shared _resourceManager As Global.System.Resources.ResourceManager
        
        Private Shared _internalSyncObject As Object
        
        Private Shared _resourceCulture As Global.System.Globalization.CultureInfo
        
        Public Shared ReadOnly Property InternalSyncObject() As Object
            Get
                If Object.ReferenceEquals(_internalSyncObject, Nothing) Then
                    Global.System.Threading.Interlocked.CompareExchange(_internalSyncObject, New Object(), Nothing)
                End If
                Return _internalSyncObject
            End Get
        End Property
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(_resourceManager, Nothing) Then
                    SyncLock (InternalSyncObject)
                        If Object.ReferenceEquals(_resourceManager, Nothing) Then
                            Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ZNET.TWS", GetType(TWS).Assembly)
                            Global.System.Threading.Interlocked.Exchange(_resourceManager, temp)
                        End If
                    End SyncLock
                End If
                Return _resourceManager
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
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
        
        Public Shared ReadOnly Property AutenticazioneUtente() As String
            Get
                Return ResourceManager.GetString("AutenticazioneUtente", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property BuffersReteImpiegati() As String
            Get
                Return ResourceManager.GetString("BuffersReteImpiegati", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Campionamento() As String
            Get
                Return ResourceManager.GetString("Campionamento", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property CheckTipoModulo() As String
            Get
                Return ResourceManager.GetString("CheckTipoModulo", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property DimensioneBuffer() As String
            Get
                Return ResourceManager.GetString("DimensioneBuffer", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property DimensioneFile() As String
            Get
                Return ResourceManager.GetString("DimensioneFile", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property DimensioniFileLog() As String
            Get
                Return ResourceManager.GetString("DimensioniFileLog", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ErroriSochetsWebServer() As String
            Get
                Return ResourceManager.GetString("ErroriSochetsWebServer", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property FileLog() As String
            Get
                Return ResourceManager.GetString("FileLog", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property FileLogFTP() As String
            Get
                Return ResourceManager.GetString("FileLogFTP", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property FileLogWEB() As String
            Get
                Return ResourceManager.GetString("FileLogWEB", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property FrequenzaScansione() As String
            Get
                Return ResourceManager.GetString("FrequenzaScansione", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property IntervalloCamp() As String
            Get
                Return ResourceManager.GetString("IntervalloCamp", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property IntervalloSalvataggio() As String
            Get
                Return ResourceManager.GetString("IntervalloSalvataggio", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property OpzioniLogFTP() As String
            Get
                Return ResourceManager.GetString("OpzioniLogFTP", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property OpzioniLogWEB() As String
            Get
                Return ResourceManager.GetString("OpzioniLogWEB", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ParametriComunicazione() As String
            Get
                Return ResourceManager.GetString("ParametriComunicazione", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property PasswordFTP() As String
            Get
                Return ResourceManager.GetString("PasswordFTP", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property PasswordRead() As String
            Get
                Return ResourceManager.GetString("PasswordRead", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property PasswordReadFile() As String
            Get
                Return ResourceManager.GetString("PasswordReadFile", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property PasswordSystem() As String
            Get
                Return ResourceManager.GetString("PasswordSystem", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property PasswordWrite() As String
            Get
                Return ResourceManager.GetString("PasswordWrite", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property PasswordWriteFile() As String
            Get
                Return ResourceManager.GetString("PasswordWriteFile", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Richieste() As String
            Get
                Return ResourceManager.GetString("Richieste", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Risposte() As String
            Get
                Return ResourceManager.GetString("Risposte", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ScambioVariabiliFilesRemoti() As String
            Get
                Return ResourceManager.GetString("ScambioVariabiliFilesRemoti", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property StatoPPP() As String
            Get
                Return ResourceManager.GetString("StatoPPP", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property TempiCampGrafici() As String
            Get
                Return ResourceManager.GetString("TempiCampGrafici", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property TempiSalvataggioGrafici() As String
            Get
                Return ResourceManager.GetString("TempiSalvataggioGrafici", _resourceCulture)
            End Get
        End Property
        
        Public Shared Function CheckTipoModuloFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
            Return String.Format(Culture, CheckTipoModulo, arg0, arg1)
        End Function
        
        Public Class ResourceNames
            
            Public Const AutenticazioneUtente As String = "AutenticazioneUtente"
            
            Public Const BuffersReteImpiegati As String = "BuffersReteImpiegati"
            
            Public Const Campionamento As String = "Campionamento"
            
            Public Const CheckTipoModulo As String = "CheckTipoModulo"
            
            Public Const DimensioneBuffer As String = "DimensioneBuffer"
            
            Public Const DimensioneFile As String = "DimensioneFile"
            
            Public Const DimensioniFileLog As String = "DimensioniFileLog"
            
            Public Const ErroriSochetsWebServer As String = "ErroriSochetsWebServer"
            
            Public Const FileLog As String = "FileLog"
            
            Public Const FileLogFTP As String = "FileLogFTP"
            
            Public Const FileLogWEB As String = "FileLogWEB"
            
            Public Const FrequenzaScansione As String = "FrequenzaScansione"
            
            Public Const IntervalloCamp As String = "IntervalloCamp"
            
            Public Const IntervalloSalvataggio As String = "IntervalloSalvataggio"
            
            Public Const OpzioniLogFTP As String = "OpzioniLogFTP"
            
            Public Const OpzioniLogWEB As String = "OpzioniLogWEB"
            
            Public Const ParametriComunicazione As String = "ParametriComunicazione"
            
            Public Const PasswordFTP As String = "PasswordFTP"
            
            Public Const PasswordRead As String = "PasswordRead"
            
            Public Const PasswordReadFile As String = "PasswordReadFile"
            
            Public Const PasswordSystem As String = "PasswordSystem"
            
            Public Const PasswordWrite As String = "PasswordWrite"
            
            Public Const PasswordWriteFile As String = "PasswordWriteFile"
            
            Public Const Richieste As String = "Richieste"
            
            Public Const Risposte As String = "Risposte"
            
            Public Const ScambioVariabiliFilesRemoti As String = "ScambioVariabiliFilesRemoti"
            
            Public Const StatoPPP As String = "StatoPPP"
            
            Public Const TempiCampGrafici As String = "TempiCampGrafici"
            
            Public Const TempiSalvataggioGrafici As String = "TempiSalvataggioGrafici"
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
            Public Sub New()
                MyBase.New
            End Sub
        End Class
    End Class
End Namespace
