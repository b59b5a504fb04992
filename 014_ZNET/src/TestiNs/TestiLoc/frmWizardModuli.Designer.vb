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
    Public Class frmWizardModuli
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
                            Interlocked.Exchange(_resourceManager, New ResourceManager("ZNET.frmWizardModuli", GetType(frmWizardModuli).Assembly))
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

        Public Shared ReadOnly Property Baudrate() As String
            Get
                Return ResourceManager.GetString("Baudrate", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property CambioBaudrate() As String
            Get
                Return ResourceManager.GetString("CambioBaudrate", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ConfiguratoOK() As String
            Get
                Return ResourceManager.GetString("ConfiguratoOK", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Configurazione() As String
            Get
                Return ResourceManager.GetString("Configurazione", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ErrConfigurazione() As String
            Get
                Return ResourceManager.GetString("ErrConfigurazione", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ErrRiconfigurazione() As String
            Get
                Return ResourceManager.GetString("ErrRiconfigurazione", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ErrScritturaVar() As String
            Get
                Return ResourceManager.GetString("ErrScritturaVar", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Fine() As String
            Get
                Return ResourceManager.GetString("Fine", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property FineSeriale() As String
            Get
                Return ResourceManager.GetString("FineSeriale", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Identificazione() As String
            Get
                Return ResourceManager.GetString("Identificazione", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property InserimentoModuli() As String
            Get
                Return ResourceManager.GetString("InserimentoModuli", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property InseritoOK() As String
            Get
                Return ResourceManager.GetString("InseritoOK", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property NuovoBaudrate() As String
            Get
                Return ResourceManager.GetString("NuovoBaudrate", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property WarningModuloDiverso() As String
            Get
                Return ResourceManager.GetString("WarningModuloDiverso", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property WarningModuloUguale() As String
            Get
                Return ResourceManager.GetString("WarningModuloUguale", _resourceCulture)
            End Get
        End Property

        Public Shared Function BaudrateFormat(ByVal arg0 As Object) As String
            Return String.Format(_resourceCulture, Baudrate, arg0)
        End Function

        Public Shared Function ConfiguratoOKFormat(ByVal arg0 As Object) As String
            Return String.Format(_resourceCulture, ConfiguratoOK, arg0)
        End Function

        Public Shared Function ErrRiconfigurazioneFormat(ByVal arg0 As Object) As String
            Return String.Format(_resourceCulture, ErrRiconfigurazione, arg0)
        End Function

        Public Shared Function ErrScritturaVarFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
            Return String.Format(_resourceCulture, ErrScritturaVar, arg0, arg1)
        End Function

        Public Shared Function FineFormat(ByVal arg0 As Object) As String
            Return String.Format(_resourceCulture, Fine, arg0)
        End Function

        Public Shared Function InseritoOKFormat(ByVal arg0 As Object) As String
            Return String.Format(_resourceCulture, InseritoOK, arg0)
        End Function

        Public Shared Function NuovoBaudrateFormat(ByVal arg0 As Object) As String
            Return String.Format(_resourceCulture, NuovoBaudrate, arg0)
        End Function

        Public Shared Function WarningModuloDiversoFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
            Return String.Format(_resourceCulture, WarningModuloDiverso, arg0, arg1)
        End Function

        Public Shared Function WarningModuloUgualeFormat(ByVal arg0 As Object, ByVal arg1 As Object) As String
            Return String.Format(_resourceCulture, WarningModuloUguale, arg0, arg1)
        End Function

        ''' <summary>
        '''   Access to resource names
        ''' </summary>
        Public Class ResourceNames

            Public Const Baudrate As String = "Baudrate"

            Public Const CambioBaudrate As String = "CambioBaudrate"

            Public Const ConfiguratoOK As String = "ConfiguratoOK"

            Public Const Configurazione As String = "Configurazione"

            Public Const ErrConfigurazione As String = "ErrConfigurazione"

            Public Const ErrRiconfigurazione As String = "ErrRiconfigurazione"

            Public Const ErrScritturaVar As String = "ErrScritturaVar"

            Public Const Fine As String = "Fine"

            Public Const FineSeriale As String = "FineSeriale"

            Public Const Identificazione As String = "Identificazione"

            Public Const InserimentoModuli As String = "InserimentoModuli"

            Public Const InseritoOK As String = "InseritoOK"

            Public Const NuovoBaudrate As String = "NuovoBaudrate"

            Public Const WarningModuloDiverso As String = "WarningModuloDiverso"

            Public Const WarningModuloUguale As String = "WarningModuloUguale"

            <System.Diagnostics.DebuggerNonUserCode()> _
            Public Sub New()
                MyBase.New()
            End Sub

        End Class

    End Class

End Namespace
