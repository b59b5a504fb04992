Option Strict On
Option Explicit On

Imports System

Namespace ZNET
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "16.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class TestiLoc
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        <Global.System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("ZNET.TestiLoc", GetType(TestiLoc).Assembly)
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
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        Friend Shared ReadOnly Property AggiornamentoDatabaseConcluso() As String
            Get
                Return ResourceManager.GetString("AggiornamentoDatabaseConcluso", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property AggiornamentoDatabaseInCorso() As String
            Get
                Return ResourceManager.GetString("AggiornamentoDatabaseInCorso", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Canale() As String
            Get
                Return ResourceManager.GetString("Canale", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property CanaliDupplicati() As String
            Get
                Return ResourceManager.GetString("CanaliDupplicati", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Code() As String
            Get
                Return ResourceManager.GetString("Code", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property CSVErrore() As String
            Get
                Return ResourceManager.GetString("CSVErrore", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property CSVGenerato() As String
            Get
                Return ResourceManager.GetString("CSVGenerato", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property DataOra() As String
            Get
                Return ResourceManager.GetString("DataOra", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property DBApertoCorrettamente() As String
            Get
                Return ResourceManager.GetString("DBApertoCorrettamente", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ErorreCaricamentoImmagine() As String
            Get
                Return ResourceManager.GetString("ErorreCaricamentoImmagine", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ErroreAperturaDB() As String
            Get
                Return ResourceManager.GetString("ErroreAperturaDB", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ErroreData() As String
            Get
                Return ResourceManager.GetString("ErroreData", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ErroreElementi() As String
            Get
                Return ResourceManager.GetString("ErroreElementi", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ErrorePenne() As String
            Get
                Return ResourceManager.GetString("ErrorePenne", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ErroreSelezionePenna() As String
            Get
                Return ResourceManager.GetString("ErroreSelezionePenna", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ErroreSettingsStampante() As String
            Get
                Return ResourceManager.GetString("ErroreSettingsStampante", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ErroreStampante() As String
            Get
                Return ResourceManager.GetString("ErroreStampante", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ErroreStringaQuery() As String
            Get
                Return ResourceManager.GetString("ErroreStringaQuery", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Evento() As String
            Get
                Return ResourceManager.GetString("Evento", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property GridPenneColumnsAverage() As String
            Get
                Return ResourceManager.GetString("GridPenneColumnsAverage", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property GridPenneColumnsColore() As String
            Get
                Return ResourceManager.GetString("GridPenneColumnsColore", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property GridPenneColumnsCursorValue() As String
            Get
                Return ResourceManager.GetString("GridPenneColumnsCursorValue", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property GridPenneColumnsMax() As String
            Get
                Return ResourceManager.GetString("GridPenneColumnsMax", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property GridPenneColumnsMin() As String
            Get
                Return ResourceManager.GetString("GridPenneColumnsMin", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property GridPenneColumnsUdM() As String
            Get
                Return ResourceManager.GetString("GridPenneColumnsUdM", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property GridPenneColumnsUltimoTimestamp() As String
            Get
                Return ResourceManager.GetString("GridPenneColumnsUltimoTimestamp", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property GridPenneColumnsUltimoValore() As String
            Get
                Return ResourceManager.GetString("GridPenneColumnsUltimoValore", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property GridPenneColumnsValoreZero() As String
            Get
                Return ResourceManager.GetString("GridPenneColumnsValoreZero", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImpossibileDeserializzare() As String
            Get
                Return ResourceManager.GetString("ImpossibileDeserializzare", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ImpossibileSerializzare() As String
            Get
                Return ResourceManager.GetString("ImpossibileSerializzare", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LinkInfo() As String
            Get
                Return ResourceManager.GetString("LinkInfo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property LogoTroppoGrande() As String
            Get
                Return ResourceManager.GetString("LogoTroppoGrande", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MDBaperto() As String
            Get
                Return ResourceManager.GetString("MDBaperto", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property MDBErrore() As String
            Get
                Return ResourceManager.GetString("MDBErrore", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Penna() As String
            Get
                Return ResourceManager.GetString("Penna", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property SecondoAsse() As String
            Get
                Return ResourceManager.GetString("SecondoAsse", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Tempo() As String
            Get
                Return ResourceManager.GetString("Tempo", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Timeout() As String
            Get
                Return ResourceManager.GetString("Timeout", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property UpdateCheck() As String
            Get
                Return ResourceManager.GetString("UpdateCheck", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property UpdateError() As String
            Get
                Return ResourceManager.GetString("UpdateError", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property UpdateNewVersion() As String
            Get
                Return ResourceManager.GetString("UpdateNewVersion", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property UpdateNoNewVersion() As String
            Get
                Return ResourceManager.GetString("UpdateNoNewVersion", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Valore() As String
            Get
                Return ResourceManager.GetString("Valore", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ValoreFinale() As String
            Get
                Return ResourceManager.GetString("ValoreFinale", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property ValoreIniziale() As String
            Get
                Return ResourceManager.GetString("ValoreIniziale", resourceCulture)
            End Get
        End Property
        
        Friend Shared ReadOnly Property Valori() As String
            Get
                Return ResourceManager.GetString("Valori", resourceCulture)
            End Get
        End Property
    End Class
End Namespace
