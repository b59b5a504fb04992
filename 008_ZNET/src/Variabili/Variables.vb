' Holds the Variable list of a module or of another area. Add, Insert and AddRange set each item's
' mParent back-reference, and both Remove overloads clear it. Persistence writes an INI section
' named "<base>_Variables" with a "Number" count and index-keyed items, and ReadFromIni rebuilds
' the list through Add so parents are set. The comparers supply a full ordering, an ordering by
' address type used before writing, and a user-switchable sort key and direction.
Namespace Variabili
<Serializable()> _
Public Class Variables
    Inherits System.Collections.Generic.List(Of Variable)

    Private mTWS As TWS
    Private mType As VariableType
    Private mDataArea As ZNET.S7.S7_DataArea

    Public Property TWS() As TWS
        Get
            Return mTWS
        End Get
        Set(ByVal value As TWS)
            mTWS = value
        End Set
    End Property

    Public ReadOnly Property Type() As VariableType
        Get
            Return mType
        End Get
    End Property

    <System.Xml.Serialization.XmlIgnore()> _
    Public Property DataArea() As ZNET.S7.S7_DataArea
        Get
            Return mDataArea
        End Get
        Set(ByVal value As ZNET.S7.S7_DataArea)
            mDataArea = value
        End Set
    End Property

    Public Sub New()
        ' The parameterless constructor is what XmlSerializer uses, so deserialized lists start as
        ' Modules type with no TWS.
        Me.New(VariableType.Modules, Nothing)
    End Sub
    Public Sub New(ByVal tipo As VariableType)
        Me.New(tipo, Nothing)
    End Sub

    Public Sub New(ByVal tipo As VariableType, ByVal t As TWS)
        mType = tipo
        mTWS = t
    End Sub

#Region "Gestione Variables"

    ''' <summary>
    ''' Sorts the list in place by address type before writing, so saving also reorders the
    ''' in-memory list. The caller's current INI section is restored afterwards.
    ''' </summary>
    Public Sub WriteToIni(ByVal ini As Landador.Configurazione.INI, ByVal baseSez As String)

        If ini Is Nothing Then
            Exit Sub
        End If
        Dim vecchia As String = ini.Sezione
        Dim f As Integer
        ini.Sezione = baseSez & "_Variables"
        SortStd()
        ini.ScriviChiave("Number", Count)
        For f = 0 To Count - 1
            Me(f).WriteToIni(ini, f)
        Next f

        ini.Sezione = vecchia
    End Sub
    ''' <summary>
    ''' Clears the list first. A missing "Number" key reads as 0 and leaves the list empty, and the
    ''' previous section is restored.
    ''' </summary>
    Public Sub ReadFromIni(ByVal ini As Landador.Configurazione.INI, ByVal baseSez As String)
        If ini Is Nothing Then
            Exit Sub
        End If
        Dim vecchia As String = ini.Sezione
        Me.Clear()
        ' azzero
        ini.Sezione = baseSez & "_Variables"

        Dim f As Integer
        Dim v As Variable
        For f = 0 To ini.LeggiChiave("Number", 0) - 1
            v = New Variable
            v.IniToVar(ini, f)
            Me.Add(v)
        Next f

        ini.Sezione = vecchia
    End Sub

    '''' <summary>
    '''' Clone PROFONDO
    '''' </summary>
    '''' <returns></returns>
    Public Function DeepClone() As Variables
        ' Round-trips through XML in memory. Because the class derives from List, XmlSerializer
        ' writes only the items, so TWS, Type and DataArea are not carried over and the copy gets
        ' the parameterless constructor's defaults.
        Dim ms As System.IO.MemoryStream = New System.IO.MemoryStream()
        Dim xmlSerializer As System.Xml.Serialization.XmlSerializer = New System.Xml.Serialization.XmlSerializer(Me.GetType)

        xmlSerializer.Serialize(ms, Me)
        ' Without rewinding, Deserialize would start reading at the end of the stream.
        ms.Position = 0 'dopo aver serializzato in MEMORIA, torno all'inizio dello Stream per la successiva deserializzazione
        Return xmlSerializer.Deserialize(ms)
    End Function

#End Region 'Gestione Variables

#Region "IComparer"
    ''' <summary>
    ''' Orders by register type, then data type, I/O direction, register number and finally name.
    ''' </summary>
    Public Sub SortDefault()
        Me.Sort(ComparatoreVariabile.Default)
    End Sub

    ''' <summary>
    ''' List.Sort is not stable, so variables with equal TipoIndirizzo may swap relative order on
    ''' each save.
    ''' </summary>
    Public Sub SortStd()
        Me.Sort(ComparatoreVariabileStd.Default)
    End Sub

    ''' <summary>
    ''' Clamps the index instead of throwing: -3 becomes 0, and anything past Count appends at the
    ''' end.
    ''' </summary>
    Public Overloads Function Insert(ByVal Index As Integer, ByVal v As Variable) As Variable
        If Index < 0 Then Index = 0
        If Index > Me.Count Then Index = Me.Count
        MyBase.Insert(Index, v)
        v.mParent = Me ' as in Add
        Return v
    End Function

    Public Overloads Function Add(ByVal v As Variable) As Variable
        MyBase.Add(v)
        v.mParent = Me
        Return v
    End Function

    Public Overloads Sub AddRange(ByVal collection As IEnumerable(Of Variable))
        MyBase.AddRange(collection)
        For Each v As Variable In collection
            v.mParent = Me
        Next
    End Sub

    ''' <summary>
    ''' Returns Nothing for an out-of-range index instead of throwing. The other overloads and
    ''' VariableBit depend on this.
    ''' </summary>
    Default Public Overloads ReadOnly Property Item(ByVal Index As Integer) As Variable
        Get
            Try
                Return MyBase.Item(Index)
            Catch ex As Exception
                Return Nothing
            End Try
        End Get
    End Property

    ''' <summary>
    ''' A variable not in the list gives IndexOf -1, which the integer indexer turns into Nothing.
    ''' </summary>
    Default Public Overloads ReadOnly Property Item(ByVal v As Variable) As Variable
        Get
            Dim i As Integer
            i = Me.IndexOf(v)
            Return Me.Item(i)
        End Get
    End Property

    ''' <summary>
    ''' Linear search that returns the first variable with a matching ID, or Nothing.
    ''' </summary>
    Default Public Overloads ReadOnly Property Item(ByVal ID As String) As Variable
        Get
            Dim v As Variable
            For Each v In Me
                If v.ID = ID Then
                    Return v
                End If
            Next

            Return Nothing
        End Get
    End Property
    Public Overloads Sub Remove(ByVal v As Variable)
        v.mParent = Nothing
        MyBase.Remove(v)
    End Sub
    ''' <summary>
    ''' Unlike the indexer, MyBase.Item throws for an out-of-range index. The removal goes through
    ''' Remove(v) so the parent is cleared.
    ''' </summary>
    Public Overloads Sub Remove(ByVal Index As Integer)
        Dim v As Variable = MyBase.Item(Index)
        If v IsNot Nothing Then
            Me.Remove(v)
        End If
    End Sub

    ''' <summary>
    ''' Linear search by exact name that returns the first match or Nothing.
    ''' </summary>
    Function GetVariabileFromName(ByVal nome As String) As Variable
        For Each var As Variabili.Variable In Me
            If var.Nome = nome Then
                Return var
            End If
        Next
        Return Nothing
    End Function
#End Region 'IComparer

End Class

Public Class ComparatoreVariabile
    Implements IComparer(Of Variable)
    Private mAscendente As Boolean = True

    Public Shared ReadOnly [Default] As New ComparatoreVariabile

    ''' <summary>
    ''' Each later key is compared only when all earlier keys are equal.
    ''' </summary>
    Public Function Compare(ByVal x As Variable, ByVal y As Variable) As Integer Implements IComparer(Of Variable).Compare
        Dim ris As Integer
        ris = x.TipoRegistro.CompareTo(y.TipoRegistro)
        If ris = 0 Then
            ris = x.TipoDato.CompareTo(y.TipoDato)
            If ris = 0 Then
                ris = x.TipoIO.CompareTo(y.TipoIO)
                If ris = 0 Then
                    ris = x.NumRegistro.CompareTo(y.NumRegistro)
                    If ris = 0 Then
                        ris = x.Nome.CompareTo(y.Nome)
                    End If
                End If
            End If
        End If
        Return ris
    End Function

End Class
Public Class ComparatoreVariabileStd
    Implements IComparer(Of Variable)
    Private mAscendente As Boolean = True

    Public Shared ReadOnly [Default] As New ComparatoreVariabileStd

    Public Function Compare(ByVal x As Variable, ByVal y As Variable) As Integer Implements IComparer(Of Variable).Compare
        Return x.TipoIndirizzo.CompareTo(y.TipoIndirizzo)
    End Function

End Class
''' <summary>
''' A single shared instance keeps the current sort key and direction between calls.
''' </summary>
Class ComparaVariable
    Implements IComparer(Of Variable)
    Private mAscendente As Boolean = True
    Private mTipoOrdinamento As TipoComparazione = TipoComparazione.Nome

    'ottiene una sola istanza della classe corrente
    Public Shared ReadOnly [Default] As New ComparaVariable

    Public Enum TipoComparazione
        Nome
        Descrizione
        TipoDato
        NomeVar
        Calcolo
        OffsetS7
    End Enum

    ''' <summary>
    ''' Picking the current key again reverses the direction, while a new key keeps the current
    ''' direction. For example, Nome ascending, then OrdinaPer(Nome), gives Nome descending; a later
    ''' OrdinaPer(Descrizione) gives Descrizione descending.
    ''' </summary>
    Public Sub OrdinaPer(ByVal tipoOrd As TipoComparazione)
        If mTipoOrdinamento = tipoOrd Then
            mAscendente = Not mAscendente 'inverto
        Else
            mTipoOrdinamento = tipoOrd
        End If
    End Sub
    Public Property Ascendente() As Boolean
        Get
            Return mAscendente
        End Get
        Set(ByVal value As Boolean)
            mAscendente = value
        End Set
    End Property
    ''' <summary>
    ''' Data type is compared by its text, not its numeric value. For descending order, ris - 2*ris
    ''' negates the result, so 1 becomes -1.
    ''' </summary>
    Public Function Compare(ByVal first As Variable, ByVal second As Variable) As Integer Implements IComparer(Of Variable).Compare
        Dim ris As Integer
        Select Case mTipoOrdinamento
            Case TipoComparazione.Nome
                ris = first.Nome.CompareTo(second.Nome)
            Case TipoComparazione.NomeVar
                ris = first.NomeVar.CompareTo(second.NomeVar)
            Case TipoComparazione.Descrizione
                ris = first.Descrizione.CompareTo(second.Descrizione)
            Case TipoComparazione.TipoDato
                ris = first.TipoDato.ToString.CompareTo(second.TipoDato.ToString)
            Case TipoComparazione.Calcolo
                ris = first.Calcolo.CompareTo(second.Calcolo)
            Case TipoComparazione.OffsetS7
                ris = first.OffsetS7.CompareTo(second.OffsetS7)
        End Select
        If mAscendente Then
            Return ris
        Else
            Return ris - (2 * ris)
        End If
    End Function
End Class
End Namespace
