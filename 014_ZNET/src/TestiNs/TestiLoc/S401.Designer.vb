Option Strict On
Option Explicit On


Namespace TestiNs.TestiLoc
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Reflection.Obfuscation(Exclude:=True, ApplyToMembers:=True)> _
    Public Class S401
        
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
        '''  Ritorna l'istanza di ResourceManager nella cache utilizzata da questa classe.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(_resourceManager, Nothing) Then
                    SyncLock (InternalSyncObject)
                        If Object.ReferenceEquals(_resourceManager, Nothing) Then
                            Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ZNET.S401", GetType(S401).Assembly)
                            Global.System.Threading.Interlocked.Exchange(_resourceManager, temp)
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
        
        Public Shared ReadOnly Property AddFunzione() As String
            Get
                Return ResourceManager.GetString("AddFunzione", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property AddLettura() As String
            Get
                Return ResourceManager.GetString("AddLettura", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property AddScrittura() As String
            Get
                Return ResourceManager.GetString("AddScrittura", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property DeleteFunzione() As String
            Get
                Return ResourceManager.GetString("DeleteFunzione", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property DeleteLettura() As String
            Get
                Return ResourceManager.GetString("DeleteLettura", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property DeleteScrittura() As String
            Get
                Return ResourceManager.GetString("DeleteScrittura", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property LogicaBooleana() As String
            Get
                Return ResourceManager.GetString("LogicaBooleana", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property LogicaNegativa() As String
            Get
                Return ResourceManager.GetString("LogicaNegativa", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property LogicaPositiva() As String
            Get
                Return ResourceManager.GetString("LogicaPositiva", _resourceCulture)
            End Get
        End Property
        
        Public Shared ReadOnly Property Scalamento() As String
            Get
                Return ResourceManager.GetString("Scalamento", _resourceCulture)
            End Get
        End Property
        
        Public Class ResourceNames
            
            Public Const AddFunzione As String = "AddFunzione"
            
            Public Const AddLettura As String = "AddLettura"
            
            Public Const AddScrittura As String = "AddScrittura"
            
            Public Const DeleteFunzione As String = "DeleteFunzione"
            
            Public Const DeleteLettura As String = "DeleteLettura"
            
            Public Const DeleteScrittura As String = "DeleteScrittura"
            
            Public Const LogicaBooleana As String = "LogicaBooleana"
            
            Public Const LogicaNegativa As String = "LogicaNegativa"
            
            Public Const LogicaPositiva As String = "LogicaPositiva"
            
            Public Const Scalamento As String = "Scalamento"
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
            Public Sub New()
                MyBase.New
            End Sub
        End Class
    End Class
End Namespace
