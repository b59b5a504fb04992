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
     System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.6.0.0"), _
     Obfuscation(Exclude:=True, ApplyToMembers:=True)> _
    Public Class IntestazioniTabelle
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
                            Interlocked.Exchange(_resourceManager, New ResourceManager("ZNET.IntestazioniTabelle", GetType(IntestazioniTabelle).Assembly))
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

        Public Shared ReadOnly Property AlarmType() As String
            Get
                Return ResourceManager.GetString("AlarmType", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Avviamenti() As String
            Get
                Return ResourceManager.GetString("Avviamenti", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Canale() As String
            Get
                Return ResourceManager.GetString("Canale", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ContatoreFisico() As String
            Get
                Return ResourceManager.GetString("ContatoreFisico", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ContatoreRitentivo() As String
            Get
                Return ResourceManager.GetString("ContatoreRitentivo", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Contenuto() As String
            Get
                Return ResourceManager.GetString("Contenuto", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Descrizione() As String
            Get
                Return ResourceManager.GetString("Descrizione", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property DescrizioneUtente() As String
            Get
                Return ResourceManager.GetString("DescrizioneUtente", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Enabled() As String
            Get
                Return ResourceManager.GetString("Enabled", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Flash() As String
            Get
                Return ResourceManager.GetString("Flash", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Formula() As String
            Get
                Return ResourceManager.GetString("Formula", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property FSIng() As String
            Get
                Return ResourceManager.GetString("FSIng", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property FSTec() As String
            Get
                Return ResourceManager.GetString("FSTec", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property GruppoLetturaOPC() As String
            Get
                Return ResourceManager.GetString("GruppoLetturaOPC", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property High() As String
            Get
                Return ResourceManager.GetString("High", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property HighHigh() As String
            Get
                Return ResourceManager.GetString("HighHigh", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Indirizzo() As String
            Get
                Return ResourceManager.GetString("Indirizzo", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property IngressoFisico() As String
            Get
                Return ResourceManager.GetString("IngressoFisico", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Input() As String
            Get
                Return ResourceManager.GetString("Input", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Inverted() As String
            Get
                Return ResourceManager.GetString("Inverted", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property IsContatoreFisico() As String
            Get
                Return ResourceManager.GetString("IsContatoreFisico", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ISIng() As String
            Get
                Return ResourceManager.GetString("ISIng", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property IsPublic() As String
            Get
                Return ResourceManager.GetString("IsPublic", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property ISTec() As String
            Get
                Return ResourceManager.GetString("ISTec", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property LetturaFunzione() As String
            Get
                Return ResourceManager.GetString("LetturaFunzione", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Low() As String
            Get
                Return ResourceManager.GetString("Low", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property LowLow() As String
            Get
                Return ResourceManager.GetString("LowLow", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property MeasureUnit() As String
            Get
                Return ResourceManager.GetString("MeasureUnit", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Min() As String
            Get
                Return ResourceManager.GetString("Min", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Modulo() As String
            Get
                Return ResourceManager.GetString("Modulo", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property NetworkAddress() As String
            Get
                Return ResourceManager.GetString("NetworkAddress", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Nome() As String
            Get
                Return ResourceManager.GetString("Nome", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Npuntato() As String
            Get
                Return ResourceManager.GetString("Npuntato", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Operando() As String
            Get
                Return ResourceManager.GetString("Operando", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property OperationCode() As String
            Get
                Return ResourceManager.GetString("OperationCode", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Ore() As String
            Get
                Return ResourceManager.GetString("Ore", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Output() As String
            Get
                Return ResourceManager.GetString("Output", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property OutputChannel() As String
            Get
                Return ResourceManager.GetString("OutputChannel", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property OutputDelay() As String
            Get
                Return ResourceManager.GetString("OutputDelay", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Reset() As String
            Get
                Return ResourceManager.GetString("Reset", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Retain() As String
            Get
                Return ResourceManager.GetString("Retain", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Scaled() As String
            Get
                Return ResourceManager.GetString("Scaled", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Sec() As String
            Get
                Return ResourceManager.GetString("Sec", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property SlaveAddress() As String
            Get
                Return ResourceManager.GetString("SlaveAddress", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property TipoDato() As String
            Get
                Return ResourceManager.GetString("TipoDato", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Type() As String
            Get
                Return ResourceManager.GetString("Type", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property UdM() As String
            Get
                Return ResourceManager.GetString("UdM", _resourceCulture)
            End Get
        End Property

        Public Shared ReadOnly Property Variabile() As String
            Get
                Return ResourceManager.GetString("Variabile", _resourceCulture)
            End Get
        End Property

        ''' <summary>
        '''   Access to resource names
        ''' </summary>
        Public Class ResourceNames

            Public Const AlarmType As String = "AlarmType"

            Public Const Avviamenti As String = "Avviamenti"

            Public Const Canale As String = "Canale"

            Public Const ContatoreFisico As String = "ContatoreFisico"

            Public Const ContatoreRitentivo As String = "ContatoreRitentivo"

            Public Const Contenuto As String = "Contenuto"

            Public Const Descrizione As String = "Descrizione"

            Public Const DescrizioneUtente As String = "DescrizioneUtente"

            Public Const Enabled As String = "Enabled"

            Public Const Flash As String = "Flash"

            Public Const Formula As String = "Formula"

            Public Const FSIng As String = "FSIng"

            Public Const FSTec As String = "FSTec"

            Public Const GruppoLetturaOPC As String = "GruppoLetturaOPC"

            Public Const High As String = "High"

            Public Const HighHigh As String = "HighHigh"

            Public Const Indirizzo As String = "Indirizzo"

            Public Const IngressoFisico As String = "IngressoFisico"

            Public Const Input As String = "Input"

            Public Const Inverted As String = "Inverted"

            Public Const IsContatoreFisico As String = "IsContatoreFisico"

            Public Const ISIng As String = "ISIng"

            Public Const IsPublic As String = "IsPublic"

            Public Const ISTec As String = "ISTec"

            Public Const LetturaFunzione As String = "LetturaFunzione"

            Public Const Low As String = "Low"

            Public Const LowLow As String = "LowLow"

            Public Const MeasureUnit As String = "MeasureUnit"

            Public Const Min As String = "Min"

            Public Const Modulo As String = "Modulo"

            Public Const NetworkAddress As String = "NetworkAddress"

            Public Const Nome As String = "Nome"

            Public Const Npuntato As String = "Npuntato"

            Public Const Operando As String = "Operando"

            Public Const OperationCode As String = "OperationCode"

            Public Const Ore As String = "Ore"

            Public Const Output As String = "Output"

            Public Const OutputChannel As String = "OutputChannel"

            Public Const OutputDelay As String = "OutputDelay"

            Public Const Reset As String = "Reset"

            Public Const Retain As String = "Retain"

            Public Const Scaled As String = "Scaled"

            Public Const Sec As String = "Sec"

            Public Const SlaveAddress As String = "SlaveAddress"

            Public Const TipoDato As String = "TipoDato"

            Public Const Type As String = "Type"

            Public Const UdM As String = "UdM"

            Public Const Variabile As String = "Variabile"

            <System.Diagnostics.DebuggerNonUserCode()> _
            Public Sub New()
                MyBase.New()
            End Sub

        End Class

    End Class

End Namespace
