Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Globalization
Imports System.Reflection
Imports System.Resources
Imports System.Runtime.CompilerServices
Imports System.Threading

Namespace TestiNs.TestiLoc
    ''' <summary>
    '''   A strongly-typed resource class, for looking up localized strings, etc.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.4.0.0")> _
    Public Class Http
        Private Shared _resourceManager As ResourceManager
        Private Shared _internalSyncObject As Object
        Private Shared _resourceCulture As CultureInfo

        Public Shared ReadOnly Property InternalSyncObject() As Object
            Get
                If Object.ReferenceEquals(_internalSyncObject, Nothing) Then
                    Interlocked.CompareExchange(_internalSyncObject, New Object(), Nothing)
                End If
                Return _internalSyncObject
            End Get
        End Property

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Shared ReadOnly Property ResourceManager() As ResourceManager
            Get
                If Object.ReferenceEquals(_resourceManager, Nothing) Then
                    SyncLock InternalSyncObject
                        If Object.ReferenceEquals(_resourceManager, Nothing) Then
                            Interlocked.Exchange(_resourceManager, New ResourceManager("ZNET.Http", GetType(Http).Assembly))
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
        <EditorBrowsable(System.ComponentModel.EditorBrowsableState.Advanced)> _
        Public Shared Property Culture() As CultureInfo
            Get
                Return _resourceCulture
            End Get
            Set(ByVal value As CultureInfo)
                _resourceCulture = value
            End Set
        End Property

        Public Shared ReadOnly Property AccessoNegatoPassword() As String
            Get
                Return ResourceManager.GetString("AccessoNegatoPassword", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property AccessoNegatoUser() As String
            Get
                Return ResourceManager.GetString("AccessoNegatoUser", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ErrDataOra() As String
            Get
                Return ResourceManager.GetString("ErrDataOra", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ErrRiposta() As String
            Get
                Return ResourceManager.GetString("ErrRiposta", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ErrSconosciuto() As String
            Get
                Return ResourceManager.GetString("ErrSconosciuto", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ErrSetIP() As String
            Get
                Return ResourceManager.GetString("ErrSetIP", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ErrWriteVariable() As String
            Get
                Return ResourceManager.GetString("ErrWriteVariable", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property RispostaErrata() As String
            Get
                Return ResourceManager.GetString("RispostaErrata", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Timeout() As String
            Get
                Return ResourceManager.GetString("Timeout", _resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Access to resource names
        ''' </summary>
        Public Class ResourceNames

            Public Const AccessoNegatoPassword As String = "AccessoNegatoPassword"

            Public Const AccessoNegatoUser As String = "AccessoNegatoUser"

            Public Const ErrDataOra As String = "ErrDataOra"

            Public Const ErrRiposta As String = "ErrRiposta"

            Public Const ErrSconosciuto As String = "ErrSconosciuto"

            Public Const ErrSetIP As String = "ErrSetIP"

            Public Const ErrWriteVariable As String = "ErrWriteVariable"

            Public Const RispostaErrata As String = "RispostaErrata"

            Public Const Timeout As String = "Timeout"

            <System.Diagnostics.DebuggerNonUserCode()> _
            Public Sub New()
                MyBase.New()
            End Sub

        End Class

    End Class

End Namespace
