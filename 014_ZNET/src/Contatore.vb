' Holds the settings for a list of counters, saves them to and loads them from an INI file, and
' turns them into generated controller code. Each Contatore keeps texts that are copied unchanged
' into the generated code, plus one flag that picks between two forms of the call.
' ContatoreCollection saves every counter's keys in one INI section, with each key ending in the
' counter's position. ToLsf and ToDfb both use that position to name the instance CNT_IO0, CNT_IO1
' and so on, so the two outputs match only when they come from the same list in the same order.
Imports Landador.Configurazione

Public Class Contatore
    Private Const chContatoreRitentivo As String = "Rit"
    Private Const chContatoreFisico As String = "Fis"
    Private Const chIngressoFisico As String = "IngFis"
    Private Const chIsContatoreFisico As String = "IsFis"
    Private Const chReset As String = "Reset"

    Private mContatoreRitentivo As String
    Private mContatoreFisico As String
    Private mIngressoFisico As String
    Private mIsContatoreFisico As Boolean
    Private mReset As String

    Public Property Reset() As String
        Get
            Return mReset
        End Get
        Set(ByVal value As String)
            mReset = value
        End Set
    End Property
    Public Property ContatoreRitentivo() As String
        Get
            Return mContatoreRitentivo
        End Get
        Set(ByVal value As String)
            mContatoreRitentivo = value
        End Set
    End Property
    Public Property ContatoreFisico() As String
        Get
            Return mContatoreFisico
        End Get
        Set(ByVal value As String)
            mContatoreFisico = value
        End Set
    End Property
    Public Property IngressoFisico() As String
        Get
            Return mIngressoFisico
        End Get
        Set(ByVal value As String)
            mIngressoFisico = value
        End Set
    End Property
    Public Property IsContatoreFisico() As Boolean
        Get
            Return mIsContatoreFisico
        End Get
        Set(ByVal value As Boolean)
            mIsContatoreFisico = value
        End Set
    End Property

    ''' <summary>
    ''' Each key is a fixed prefix followed by the index, so index 2 writes Rit2, Fis2, IngFis2,
    ''' IsFis2 and Reset2; this lets every counter share one section without clashing. The caller
    ''' picks the section.
    ''' </summary>
    Friend Sub WriteToIni(ByVal ini As INI, ByVal index As Integer)
        ini.ScriviChiave(chContatoreRitentivo & index, mContatoreRitentivo)
        ini.ScriviChiave(chContatoreFisico & index, mContatoreFisico)
        ini.ScriviChiave(chIngressoFisico & index, mIngressoFisico)
        ini.ScriviChiave(chIsContatoreFisico & index, mIsContatoreFisico)
        ini.ScriviChiave(chReset & index, mReset)
    End Sub

    ''' <summary>
    ''' A key that is missing reads as an empty string, or as False for the flag.
    ''' </summary>
    Friend Sub ReadFromIni(ByVal ini As INI, ByVal index As Integer)
        mContatoreRitentivo = ini.LeggiChiave(chContatoreRitentivo & index, "")
        mContatoreFisico = ini.LeggiChiave(chContatoreFisico & index, "")
        mIngressoFisico = ini.LeggiChiave(chIngressoFisico & index, "")
        mIsContatoreFisico = ini.LeggiChiave(chIsContatoreFisico & index, False)
        mReset = ini.LeggiChiave(chReset & index, "")
    End Sub
End Class

Public Class ContatoreCollection
    Implements System.Collections.ICollection
    Private list As ArrayList = New ArrayList()

    ''' <summary>
    ''' Saves the caller's current section and restores it at the end. The section used here is the
    ''' runtime type name, and Number holds the count. Items are then written under indexes 0 to
    ''' Count-1.
    ''' </summary>
    Public Sub WriteToIni(ByVal ini As INI)
        If ini Is Nothing Then Return
        Dim sez As String = ini.Sezione
        ini.Sezione = Me.GetType().Name
        ini.ScriviChiave("Number", Me.Count)
        For idx As Integer = 0 To Me.Count - 1
            Me.Item(idx).WriteToIni(ini, idx)
        Next
        ini.Sezione = sez
    End Sub
    ''' <summary>
    ''' New counters are appended to any items already in the collection, which is not cleared
    ''' first. A missing or zero Number adds nothing.
    ''' </summary>
    Public Sub ReadFromIni(ByVal ini As INI)
        If ini Is Nothing Then Return
        Dim sez As String = ini.Sezione
        ini.Sezione = Me.GetType().Name
        Dim nr As Integer = ini.LeggiChiave("Number", 0)
        For idx As Integer = 0 To nr - 1
            Dim cont As Contatore = New Contatore
            cont.ReadFromIni(ini, idx)
            Add(cont)
        Next
        ini.Sezione = sez
    End Sub

    ''' <summary>
    ''' Wraps every call in IF NOT LeggiFlash ... END_IF; an empty collection gives an empty string.
    ''' For example, a physical counter at index 0 with Rit "A", Fis "B" and no reset gives "
    ''' CNT_IO0(A,B,FALSE,TRUE,FALSE);" followed by "  A:=CNT_IO0.VAL_CONT;".
    ''' </summary>
    Public Function ToLsf() As String
        Dim s As String = ""
        If Me.Count > 0 Then
            s &= "IF NOT LeggiFlash THEN" & vbCrLf
            For i As Integer = 0 To Me.Count - 1
                Dim reset As String
                ' An empty Reset becomes the literal FALSE, so the call never gets an empty
                ' argument.
                If Item(i).Reset = String.Empty Then
                    reset = "FALSE"
                Else
                    reset = Item(i).Reset
                End If
                If Item(i).IsContatoreFisico Then
                    s &= "  CNT_IO" & i & "(" & Item(i).ContatoreRitentivo & "," & Item(i).ContatoreFisico & "," & reset & ",TRUE,FALSE);" & vbCrLf
                Else
                    ' A counter that is not physical passes 0 in place of the physical counter,
                    ' FALSE for the flag, and IngressoFisico as the last argument.
                    s &= "  CNT_IO" & i & "(" & Item(i).ContatoreRitentivo & ",0," & reset & ",FALSE," & Item(i).IngressoFisico & ");" & vbCrLf
                End If
                s &= "  " & Item(i).ContatoreRitentivo & ":=CNT_IO" & i & ".VAL_CONT;" & vbCrLf & vbCrLf
            Next
            s &= "END_IF;" & vbCrLf
        End If
        Return s
    End Function

    ''' <summary>
    ''' Writes one declaration line per counter, using the same CNT_IO index as ToLsf.
    ''' </summary>
    Public Function ToDfb() As String
        Dim s As String = String.Empty
        If Me.Count > 0 Then
            For i As Integer = 0 To Me.Count - 1
                s &= "#F[1]" & "%+X0000" & "%CNT_IO" & i & "%CNT_IO%Generato tramite ZNET" & vbCrLf
            Next
        End If
        Return s
    End Function

    Public Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
        Return Me.list.GetEnumerator
    End Function

    Public ReadOnly Property Count() As Integer Implements System.Collections.ICollection.Count
        Get
            Return list.Count
        End Get
    End Property

    Public ReadOnly Property IsSynchronized() As Boolean Implements System.Collections.ICollection.IsSynchronized
        Get
            Return False
        End Get
    End Property

    Public ReadOnly Property SyncRoot() As Object Implements System.Collections.ICollection.SyncRoot
        Get
            Return Nothing
        End Get
    End Property

    Public Sub CopyTo(ByVal array As System.Array, ByVal index As Integer) Implements System.Collections.ICollection.CopyTo
        list.CopyTo(array, index)
    End Sub
    Public Sub CopyTo(ByVal array() As Contatore, ByVal index As Integer)
        list.CopyTo(array, index)
    End Sub

    ''' <summary>
    ''' Returns -1 when this same instance is already in the list. Contatore has no Equals override,
    ''' so two separate objects with equal fields are both added.
    ''' </summary>
    Public Function Add(ByVal cont As Contatore) As Integer
        If Not Me.Contains(cont) Then
            Return list.Add(cont)
        Else
            Return -1
        End If
    End Function

    ''' <summary>
    ''' Removes items from the front one at a time until Count reaches 0.
    ''' </summary>
    Public Sub Clear()
        Do While Me.Count > 0
            Me.RemoveAt(0)
        Loop
    End Sub

    Public Function Contains(ByVal cont As Contatore) As Boolean
        Return list.Contains(cont)
    End Function

    Public Function IndexOf(ByVal cont As Contatore) As Integer
        Return list.IndexOf(cont)
    End Function

    Public Sub Remove(ByVal cont As Contatore)
        list.Remove(cont)
    End Sub

    Public Sub RemoveAt(ByVal index As Integer)
        list.RemoveAt(index)
    End Sub

    ''' <summary>
    ''' An index outside 0 to Count-1 throws from the ArrayList.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal index As Integer) As Contatore
        Get
            Return CType(list(index), Contatore)
        End Get
    End Property
End Class
