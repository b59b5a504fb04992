' A list of VariableBit items that can save itself to an ini section and copy itself through an
' XML round trip.
Imports System.Xml.Serialization
Imports System.IO

Namespace Variabili

<Serializable()> _
Public Class VariablesBit
    Inherits System.Collections.Generic.List(Of VariableBit)

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Writes Number first and then each item with its index as key, all in section baseSez &amp;
    ''' "_VariablesBit".
    ''' </summary>
    Public Overloads Sub WriteToIni(ByVal ini As Landador.Configurazione.INI, ByVal baseSez As String)
        If ini Is Nothing Then Return
        Dim oldsez As String = ini.Sezione
        ini.Sezione = baseSez & "_VariablesBit"

        ini.ScriviChiave("Number", MyBase.Count)
        For index As Integer = 0 To MyBase.Count - 1
            MyBase.Item(index).WriteToIni(ini, index)
        Next

        ini.Sezione = oldsez
    End Sub

    ''' <summary>
    ''' Makes an independent copy by serializing to memory and reading it back, so every member of
    ''' VariableBit must be XML-serializable.
    ''' </summary>
    Public Function DeepClone() As VariablesBit
        Dim stream As New MemoryStream()
        Dim ser As New XmlSerializer(Me.GetType())

        ser.Serialize(stream, Me)
        stream.Position = 0

        Return DirectCast(ser.Deserialize(stream), VariablesBit)
    End Function

    ''' <summary>
    ''' Finds the element equal to v through IndexOf; if v is absent the index is -1 and the indexer
    ''' throws.
    ''' </summary>
    Default Public Overloads ReadOnly Property Item(ByVal v As VariableBit) As VariableBit
        Get
            Dim index As Integer = MyBase.IndexOf(v)
            Return MyBase.Item(index)
        End Get
    End Property

    ''' <summary>
    ''' Shadows hides every base Remove overload, so through this type Remove takes a position, not
    ''' an item.
    ''' </summary>
    Public Shadows Sub Remove(ByVal Index As Integer)
        MyBase.RemoveAt(Index)
    End Sub
End Class

End Namespace
