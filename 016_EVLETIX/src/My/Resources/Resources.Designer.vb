Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  Classe di risorse fortemente tipizzata per la ricerca di stringhe localizzate e così via.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("DMKSoftware.CodeGenerators.Tools.StronglyTypedResourceBuilderEx", "2.7.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Reflection.Obfuscation(Exclude:=true, ApplyToMembers:=true)>  _
    Public Module Resources
        
        Private _resourceManager As Global.System.Resources.ResourceManager
        
        Private _internalSyncObject As Object
        
        Private _resourceCulture As Global.System.Globalization.CultureInfo
        
        Public ReadOnly Property InternalSyncObject() As Object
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
        Public ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(_resourceManager, Nothing) Then
                    SyncLock InternalSyncObject
                        If Object.ReferenceEquals(_resourceManager, Nothing) Then
                            Global.System.Threading.Interlocked.Exchange(_resourceManager, New Global.System.Resources.ResourceManager("EVLETIX.Resources", GetType(Resources).Assembly))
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
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return _resourceCulture
            End Get
            Set
                _resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Canale.
        '''</summary>
        Public ReadOnly Property Canale() As String
            Get
                Return ResourceManager.GetString("Canale", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Errore nella generazione del file.
        '''</summary>
        Public ReadOnly Property CSVErrore() As String
            Get
                Return ResourceManager.GetString("CSVErrore", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a CSV Generato: {0}.
        '''</summary>
        Public ReadOnly Property CSVGenerato() As String
            Get
                Return ResourceManager.GetString("CSVGenerato", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Data e Ora.
        '''</summary>
        Public ReadOnly Property DataOra() As String
            Get
                Return ResourceManager.GetString("DataOra", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Connesso con il database.
        '''</summary>
        Public ReadOnly Property DBApertoCorrettamente() As String
            Get
                Return ResourceManager.GetString("DBApertoCorrettamente", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Attenzione Errore nell&apos;apertura del database.
        '''</summary>
        Public ReadOnly Property ErroreAperturaDB() As String
            Get
                Return ResourceManager.GetString("ErroreAperturaDB", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Evento.
        '''</summary>
        Public ReadOnly Property Evento() As String
            Get
                Return ResourceManager.GetString("Evento", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Tempo.
        '''</summary>
        Public ReadOnly Property Tempo() As String
            Get
                Return ResourceManager.GetString("Tempo", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Valore.
        '''</summary>
        Public ReadOnly Property Valore() As String
            Get
                Return ResourceManager.GetString("Valore", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a Valori Analogici.
        '''</summary>
        Public ReadOnly Property Valori() As String
            Get
                Return ResourceManager.GetString("Valori", _resourceCulture)
            End Get
        End Property
        
        '''<summary>
        '''  Cerca una stringa localizzata simile a CSV Generato: {0}.
        '''</summary>
        Public Function CSVGeneratoFormat(ByVal arg0 As Object) As String
            Return String.Format(_resourceCulture, CSVGenerato, arg0)
        End Function
        
        Public Class ResourceNames
            
            Public Const Canale As String = "Canale"
            
            Public Const CSVErrore As String = "CSVErrore"
            
            Public Const CSVGenerato As String = "CSVGenerato"
            
            Public Const DataOra As String = "DataOra"
            
            Public Const DBApertoCorrettamente As String = "DBApertoCorrettamente"
            
            Public Const ErroreAperturaDB As String = "ErroreAperturaDB"
            
            Public Const Evento As String = "Evento"
            
            Public Const Tempo As String = "Tempo"
            
            Public Const Valore As String = "Valore"
            
            Public Const Valori As String = "Valori"
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
            Public Sub New()
                MyBase.New
            End Sub
        End Class
    End Module
End Namespace
