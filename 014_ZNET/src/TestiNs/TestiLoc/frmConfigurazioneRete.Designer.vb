Option Strict On
Option Explicit On
Imports System


Namespace TestiNs.TestiLoc
'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.4.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
Public Class frmConfigurazioneRete

    Private Shared _resourceManager As Global.System.Resources.ResourceManager

    Private Shared _internalSyncObject As Object

    Private Shared _resourceCulture As Global.System.Globalization.CultureInfo

    <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")> _
    Public Sub New()
        MyBase.New()
    End Sub

    Public Shared ReadOnly Property InternalSyncObject() As Object
        Get
            If object.ReferenceEquals(_internalSyncObject, Nothing) Then
                Dim tmpObj As New Object
                Global.System.Threading.Interlocked.CompareExchange(_internalSyncObject, tmpObj, Nothing)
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
            If object.ReferenceEquals(_resourceManager, Nothing) Then
                SyncLock InternalSyncObject
                    If object.ReferenceEquals(_resourceManager, Nothing) Then
                        Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ZNET.frmConfigurazioneRete", GetType(frmConfigurazioneRete).Assembly)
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

    Public Shared ReadOnly Property Filter() As String
        Get
            Return ResourceManager.GetString("Filter", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property IndirizzoAutomatico() As String
        Get
            Return ResourceManager.GetString("IndirizzoAutomatico", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property IndirizzoStatico() As String
        Get
            Return ResourceManager.GetString("IndirizzoStatico", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property NoSchede() As String
        Get
            Return ResourceManager.GetString("NoSchede", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property RipristinaConfig() As String
        Get
            Return ResourceManager.GetString("RipristinaConfig", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SalvaConfig() As String
        Get
            Return ResourceManager.GetString("SalvaConfig", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property SchedaDiRete() As String
        Get
            Return ResourceManager.GetString("SchedaDiRete", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property VerificaIndirizzoStatico() As String
        Get
            Return ResourceManager.GetString("VerificaIndirizzoStatico", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property VerificaProxy() As String
        Get
            Return ResourceManager.GetString("VerificaProxy", _resourceCulture)
        End Get
    End Property

    Public Shared ReadOnly Property VerificaScheda() As String
        Get
            Return ResourceManager.GetString("VerificaScheda", _resourceCulture)
        End Get
    End Property

    Public Class ResourceNames

        Public Const Filter As String = "Filter"

        Public Const IndirizzoAutomatico As String = "IndirizzoAutomatico"

        Public Const IndirizzoStatico As String = "IndirizzoStatico"

        Public Const NoSchede As String = "NoSchede"

        Public Const RipristinaConfig As String = "RipristinaConfig"

        Public Const SalvaConfig As String = "SalvaConfig"

        Public Const SchedaDiRete As String = "SchedaDiRete"

        Public Const VerificaIndirizzoStatico As String = "VerificaIndirizzoStatico"

        Public Const VerificaProxy As String = "VerificaProxy"

        Public Const VerificaScheda As String = "VerificaScheda"

        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode"), _
         Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub New()
            MyBase.New()
        End Sub

    End Class

    Public Shared Function VerificaIndirizzoStaticoFormat(ByVal arg0 As Object) As String
        Return String.Format(_resourceCulture, VerificaIndirizzoStatico, arg0)
    End Function

End Class
End Namespace
