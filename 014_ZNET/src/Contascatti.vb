' Holds a list of counter entries, each made of six text fields. It saves them to an INI section
' named after the collection type and renders them as LSF program text and DFB declaration lines.
' ContascattiCollection owns the list and calls each entry's WriteToIni/ReadFromIni with the
' entry's position as the key suffix. That position therefore ties the stored keys, the CNT_ORE<i>
' instance names and the DFB lines together. Both persistence methods switch the INI object's
' current section and restore the caller's section afterwards.
Imports Landador.Configurazione
Imports System
Imports System.Collections

''' <summary>
''' One counter entry. ToLsf pastes every field verbatim into generated code, so the values serve as
''' names or expressions there.
''' </summary>
Public Class Contascatti

    ''' <summary>
    ''' These are key prefixes with the entry index appended, so entry 2 uses the keys Ore2, Min2,
    ''' Sec2, Avviamenti2, Reset2 and Input2.
    ''' </summary>
    Const chOre As String = "Ore"
    Const chMin As String = "Min"
    Const chSec As String = "Sec"
    Const chAvviamenti As String = "Avviamenti"
    Const chReset As String = "Reset"
    Const chInput As String = "Input"


    Private mOre As String
    Private mMin As String
    Private mSec As String
    Private mAvviamenti As String
    Private mReset As String
    Private mInput As String

    Public Property Input() As String
        Get
            Return mInput
        End Get
        Set(ByVal Value As String)
            mInput = Value
        End Set
    End Property

    Public Property Avviamenti() As String
        Get
            Return mAvviamenti
        End Get
        Set(ByVal Value As String)
            mAvviamenti = Value
        End Set
    End Property

    Public Property Sec() As String
        Get
            Return mSec
        End Get
        Set(ByVal Value As String)
            mSec = Value
        End Set
    End Property

    Public Property Min() As String
        Get
            Return mMin
        End Get
        Set(ByVal Value As String)
            mMin = Value
        End Set
    End Property

    Public Property Ore() As String
        Get
            Return mOre
        End Get
        Set(ByVal Value As String)
            mOre = Value
        End Set
    End Property

    Public Property Reset() As String
        Get
            Return mReset
        End Get
        Set(ByVal Value As String)
            mReset = Value
        End Set
    End Property

    ''' <summary>
    ''' Writes under whatever section the caller has already selected on ini; this method does not
    ''' change it.
    ''' </summary>
    Friend Sub WriteToIni(ByVal ini As INI, ByVal index As Integer)
        ini.ScriviChiave(chOre & index, mOre)
        ini.ScriviChiave(chMin & index, mMin)
        ini.ScriviChiave(chSec & index, mSec)
        ini.ScriviChiave(chAvviamenti & index, mAvviamenti)
        ini.ScriviChiave(chReset & index, mReset)
        ini.ScriviChiave(chInput & index, mInput)
    End Sub

    ''' <summary>
    ''' Each key is read with an empty string as the fallback argument. ToLsf later turns an empty
    ''' Reset into FALSE; the other fields are emitted as they are.
    ''' </summary>
    Friend Sub ReadFromIni(ByVal ini As INI, ByVal index As Integer)
        mOre = ini.LeggiChiave(chOre & index, "")
        mMin = ini.LeggiChiave(chMin & index, "")
        mSec = ini.LeggiChiave(chSec & index, "")
        mAvviamenti = ini.LeggiChiave(chAvviamenti & index, "")
        mReset = ini.LeggiChiave(chReset & index, "")
        mInput = ini.LeggiChiave(chInput & index, "")
    End Sub
End Class

Public Class ContascattiCollection
    Implements ICollection

    Private list As ArrayList

    Public Sub New()
        list = New ArrayList()
    End Sub

    ''' <summary>
    ''' A Nothing ini is ignored. Number stores the count so that ReadFromIni knows how many indexed
    ''' key groups to read back.
    ''' </summary>
    Public Sub WriteToIni(ByVal ini As INI)
        If ini Is Nothing Then Return
        Dim t As String = ini.Sezione
        ' The section is the runtime type name, so renaming the class moves the stored data to
        ' another section.
        ini.Sezione = Me.GetType().Name
        ini.ScriviChiave("Number", Me.Count)
        Dim i As Integer
        For i = 0 To Me.Count - 1
            Me.Item(i).WriteToIni(ini, i)
        Next
        ini.Sezione = t
    End Sub

    Public Sub ReadFromIni(ByVal ini As INI)
        Dim cc As Contascatti
        If ini Is Nothing Then Return
        Dim t As String = ini.Sezione
        ini.Sezione = Me.GetType().Name
        Dim i As Integer
        ' The upper bound is evaluated once, so with the fallback 0 the loop runs from 0 to -1 and
        ' reads nothing. Entries are appended to any already present, so call Clear first to
        ' replace the contents.
        For i = 0 To ini.LeggiChiave("Number", 0) - 1
            cc = New Contascatti
            cc.ReadFromIni(ini, i)
            ' Each entry is a new object, so the duplicate check in Add does not reject it here.
            Me.Add(cc)
        Next
        ini.Sezione = t
    End Sub

    ''' <summary>
    ''' Scrive righe LSF
    ''' </summary>
    ''' <returns></returns>
    Public Function ToLsf() As String
        Dim ret As String = ""
        ' With no counters the result is an empty string and no IF block is emitted.
        If Me.Count > 0 Then
            ret = ret & "IF NOT LeggiFlash THEN" & vbCrLf
            For i As Integer = 0 To Count - 1
                Dim reset As String
                ' Only an empty Reset is replaced by the literal FALSE; any other text is passed
                ' on unchanged as the reset argument.
                If Me.Item(i).Reset = String.Empty Then
                    reset = "FALSE"
                Else
                    reset = Me.Item(i).Reset
                End If
                ret = ret & "  CNT_ORE" & i & "(" & Item(i).Ore & "," & Item(i).Min & "," & Item(i).Sec & "," & reset & ",ANA(SS1)," & Item(i).Input & "," & Item(i).Avviamenti & ");" & vbCrLf
                ret = ret & "  " & Item(i).Ore & ":=CNT_ORE" & i & ".O_;" & vbCrLf
                ret = ret & "  " & Item(i).Min & ":=CNT_ORE" & i & ".M_;" & vbCrLf
                ret = ret & "  " & Item(i).Sec & ":=CNT_ORE" & i & ".S_;" & vbCrLf
                ret = ret & "  " & Item(i).Avviamenti & ":=CNT_ORE" & i & ".N_AVV;" & vbCrLf & vbCrLf
            Next
            ret = ret & "END_IF;" & vbCrLf
        End If

        Return ret
    End Function

    ''' <summary>
    ''' Aggiunge righe dfb per ogni contascatto con funzioni
    ''' </summary>
    ''' <returns></returns>
    Public Function ToDfb() As String
        Dim ret As String = ""
        If Me.Count > 0 Then
            For i As Integer = 0 To Me.Count - 1
                ' Writes one line per counter, numbered like the CNT_ORE<i> instances in ToLsf;
                ' removing an item renumbers both outputs.
                ret = ret & "#F[1]%+X0000%CNT_ORE" & i & "%CNT_ORE%Generato tramite ZNET" & vbCrLf
            Next
        End If
        Return ret
    End Function

#Region "ICollection Membri di"

    Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.ICollection.GetEnumerator
        Return list.GetEnumerator
    End Function

    ReadOnly Property Count() As Integer Implements System.Collections.ICollection.Count
        Get
            Return list.Count
        End Get
    End Property

    ReadOnly Property IsSynchronized() As Boolean Implements System.Collections.ICollection.IsSynchronized
        Get
            Return False
        End Get
    End Property

    ReadOnly Property SyncRoot() As Object Implements System.Collections.ICollection.SyncRoot
        Get
            Throw New System.NotImplementedException
        End Get
    End Property

    Public Sub CopyTo(ByVal array As System.Array, ByVal index As Integer) Implements System.Collections.ICollection.CopyTo
        list.CopyTo(array, index)
    End Sub
    Public Sub CopyTo(ByVal array() As Contascatti, ByVal index As Integer)
        list.CopyTo(array, index)
    End Sub
#End Region
    ''' <summary>
    ''' Returns the new position, or returns -1 and adds nothing when list.Contains already reports
    ''' the object.
    ''' </summary>
    Public Function Add(ByVal cont As Contascatti) As Integer
        If Not Me.Contains(cont) Then
            Return list.Add(cont)
        Else
            Return -1
        End If
    End Function
    Public Sub Clear()
        ' Removes items from the front one at a time until Count reaches zero.
        Do While (Me.Count > 0)
            Me.RemoveAt(0)
        Loop
    End Sub
    Public Function Contains(ByVal cont As Contascatti) As Boolean
        Return list.Contains(cont)
    End Function
    Public Function IndexOf(ByVal cont As Contascatti) As Integer
        Return list.IndexOf(cont)
    End Function
    Public Sub Remove(ByVal cont As Contascatti)
        list.Remove(cont)
    End Sub
    Public Sub RemoveAt(ByVal index As Integer)
        list.RemoveAt(index)
    End Sub
    Public Default ReadOnly Property Item(ByVal index As Integer) As Contascatti
        Get
            Return list(index)
        End Get
    End Property
End Class
