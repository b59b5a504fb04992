' Converts objects to and from XML text with XmlSerializer, keyed on the generic type T, so a
' string produced by CreateXMLSerialize(Of T) can be read back by CreateObjectByXMLDeserialize(Of
' T) with the same T. Both methods work through an in-memory stream: serializing writes into it
' and decodes the bytes as UTF-8, while deserializing encodes the string as UTF-8 and reads it
' back. No state is kept between calls.
Imports System.IO
Imports System.Xml.Serialization

Namespace ObnoRen
Public Class SerializerZ

    ''' <summary>
    ''' Crea XML string con cui effettua la serialize
    ''' </summary>
    ''' <typeparam name="T">Tipo di data da salvare</typeparam>
    ''' <param name="data">Data object to be serialized</param>
    ''' <returns>XML string</returns>
    Public Shared Function CreateXMLSerialize(Of T)(ByVal data As T) As String
        Dim serializer As XmlSerializer = Nothing
        Dim memoryStream As MemoryStream = Nothing
        Dim textWriter As StreamWriter = Nothing
        Try
            serializer = New XmlSerializer(GetType(T))
            memoryStream = New MemoryStream()
            textWriter = New StreamWriter(memoryStream)
            Call serializer.Serialize(textWriter, data)
            ' Flush pushes the writer's buffered characters into the stream; without it ToArray
            ' could return truncated XML.
            Call textWriter.Flush()
            Return System.Text.Encoding.UTF8.GetString(memoryStream.ToArray())
        Finally
            If serializer IsNot Nothing Then serializer = Nothing
            If memoryStream IsNot Nothing Then
                Call memoryStream.Close()
                memoryStream = Nothing
            End If
            If textWriter IsNot Nothing Then
                Call textWriter.Close()
                textWriter = Nothing
            End If
        End Try
    End Function

    ''' <summary>
    ''' The string must be XML for type T; a Nothing xmlString makes GetBytes throw
    ''' ArgumentNullException.
    ''' </summary>
    Public Shared Function CreateObjectByXMLDeserialize(Of T)(ByVal xmlString As String) As T
        Dim obj As T = Nothing
        Dim serializer As XmlSerializer = Nothing
        Dim memoryStream As MemoryStream = Nothing
        Dim textWriter As StreamWriter = Nothing
        Try
            serializer = New XmlSerializer(GetType(T))
            memoryStream = New MemoryStream(System.Text.Encoding.UTF8.GetBytes(xmlString))
            Dim sr As New StreamReader(memoryStream)
            memoryStream.Position = 0
            ' Malformed XML makes Deserialize throw InvalidOperationException, which propagates
            ' after the Finally cleanup.
            obj = DirectCast(serializer.Deserialize(sr), T)
            sr.Close()
        Finally
            If serializer IsNot Nothing Then serializer = Nothing
            If memoryStream IsNot Nothing Then
                Call memoryStream.Close()
                memoryStream = Nothing
            End If
            If textWriter IsNot Nothing Then
                Call textWriter.Close()
                textWriter = Nothing
            End If
        End Try
        Return obj
    End Function

End Class
End Namespace
