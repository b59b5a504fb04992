#If CONFIG = "Debug" Then
Option Strict Off
#Else
Option Strict On
#End If
Option Explicit On

Namespace TestiNs.TestiLoc
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.4.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Class ZSG
        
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
                            Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ZNET.ZSG", GetType(ZSG).Assembly)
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
        
        Public Shared ReadOnly Property ErrDIP() As String
            Get
                Return ResourceManager.GetString("ErrDIP", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ErrorePesoNoto() As String
            Get
                Return ResourceManager.GetString("ErrorePesoNoto", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property RichiestaMemorizzazioneTara() As String
            Get
                Return ResourceManager.GetString("RichiestaMemorizzazioneTara", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property RichiestaMemorizzazioneTaraFatta() As String
            Get
                Return ResourceManager.GetString("RichiestaMemorizzazioneTaraFatta", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ScritturaPesoNoto() As String
            Get
                Return ResourceManager.GetString("ScritturaPesoNoto", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property ScritturaPesoNotoFatta() As String
            Get
                Return ResourceManager.GetString("ScritturaPesoNotoFatta", _resourceCulture)
            End Get
        End Property
        
        Public Class ResourceNames
            
            Public Const ErrDIP As String = "ErrDIP"
            
            Public Const ErrorePesoNoto As String = "ErrorePesoNoto"
            
            Public Const RichiestaMemorizzazioneTara As String = "RichiestaMemorizzazioneTara"
            
            Public Const RichiestaMemorizzazioneTaraFatta As String = "RichiestaMemorizzazioneTaraFatta"
            
            Public Const ScritturaPesoNoto As String = "ScritturaPesoNoto"
            
            Public Const ScritturaPesoNotoFatta As String = "ScritturaPesoNotoFatta"
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
            Public Sub New()
                MyBase.New
            End Sub
        End Class
    End Class
End Namespace
