Namespace Utils

    ''' <summary>
    ''' Conversioni tra i registri Modbus a 16 bit e i valori che occupano più registri.
    ''' Un valore a 32 bit (Integer o Single IEEE 754) occupa due registri: la parola bassa
    ''' (bit 0-15) e la parola alta (bit 16-31). Le funzioni Shorts_To_* ricevono sempre prima
    ''' la parola bassa e poi la alta; LoShort e HiShort fanno la separazione inversa, così che
    ''' Shorts_To_Single(LoShort(x), HiShort(x)) = x. Allo stesso modo un registro è formato dal
    ''' byte basso (bit 0-7) e dal byte alto (bit 8-15). I bit sono numerati da 0 (il meno
    ''' significativo).
    ''' </summary>
    Public Module Converter

#Region "Registri -> valori"
        ''' <summary>Single IEEE 754 dalla parola bassa e dalla parola alta.</summary>
        Public Function Shorts_To_Single(ByVal lo As Short, ByVal hi As Short) As Single
            Return BitConverter.ToSingle(BitConverter.GetBytes(Shorts_To_Integer(lo, hi)), 0)
        End Function

        ''' <summary>Intero con segno a 32 bit dalla parola bassa e dalla parola alta.</summary>
        Public Function Shorts_To_Integer(ByVal lo As Short, ByVal hi As Short) As Integer
            Return (CInt(hi) << 16) Or (CInt(lo) And &HFFFF)
        End Function

        ''' <summary>Intero senza segno a 32 bit dalla parola bassa e dalla parola alta.</summary>
        Public Function Shorts_To_UInteger(ByVal lo As Short, ByVal hi As Short) As UInteger
            Return CUInt(CLng(Shorts_To_Integer(lo, hi)) And &HFFFFFFFFL)
        End Function

        ''' <summary>Intero senza segno a 32 bit da due registri letti senza segno.</summary>
        Public Function UShorts_To_UInteger(ByVal lo As UShort, ByVal hi As UShort) As UInteger
            Return (CUInt(hi) << 16) Or CUInt(lo)
        End Function

        ''' <summary>Registro a 16 bit dal byte basso e dal byte alto.</summary>
        Public Function Bytes_To_Short(ByVal lo As Byte, ByVal hi As Byte) As Short
            Return BitConverter.ToInt16(New Byte() {lo, hi}, 0)
        End Function
#End Region

#Region "Valori -> registri"
        ''' <summary>I 32 bit IEEE 754 del valore, letti come Integer.</summary>
        Private Function bits(ByVal v As Single) As Integer
            Return BitConverter.ToInt32(BitConverter.GetBytes(v), 0)
        End Function

        ''' <summary>Parola alta (bit 16-31) di un intero.</summary>
        Public Function HiShort(ByVal v As Integer) As Short
            Return CShort(v >> 16)
        End Function

        ''' <summary>Parola bassa (bit 0-15) di un intero.</summary>
        Public Function LoShort(ByVal v As Integer) As Short
            Return BitConverter.ToInt16(BitConverter.GetBytes(v), 0)
        End Function

        Public Function HiShort(ByVal v As UInteger) As Short
            Return BitConverter.ToInt16(BitConverter.GetBytes(v), 2)
        End Function

        Public Function LoShort(ByVal v As UInteger) As Short
            Return BitConverter.ToInt16(BitConverter.GetBytes(v), 0)
        End Function

        ''' <summary>Parola alta della rappresentazione IEEE 754 di un Single.</summary>
        Public Function HiShort(ByVal v As Single) As Short
            Return HiShort(bits(v))
        End Function

        ''' <summary>Parola bassa della rappresentazione IEEE 754 di un Single.</summary>
        Public Function LoShort(ByVal v As Single) As Short
            Return LoShort(bits(v))
        End Function

        ''' <summary>Parola alta, senza segno.</summary>
        Public Function HiUShort(ByVal v As UInteger) As UShort
            Return CUShort(v >> 16)
        End Function

        ''' <summary>Parola bassa, senza segno.</summary>
        Public Function LoUShort(ByVal v As UInteger) As UShort
            Return CUShort(v And &HFFFFUI)
        End Function

        Public Function HiUShort(ByVal v As Integer) As UShort
            Return CUShort((v >> 16) And &HFFFF)
        End Function

        Public Function LoUShort(ByVal v As Integer) As UShort
            Return CUShort(v And &HFFFF)
        End Function

        ''' <summary>Byte alto (bit 8-15) di un registro.</summary>
        Public Function HiByte(ByVal v As UShort) As Byte
            Return CByte(v >> 8)
        End Function

        ''' <summary>Byte basso (bit 0-7) di un registro.</summary>
        Public Function LoByte(ByVal v As UShort) As Byte
            Return CByte(v And &HFFUS)
        End Function

        Public Function HiByte(ByVal v As Short) As Byte
            Return BitConverter.GetBytes(v)(1)
        End Function

        Public Function LoByte(ByVal v As Short) As Byte
            Return BitConverter.GetBytes(v)(0)
        End Function

        Public Function HiByte(ByVal v As Integer) As Byte
            Return CByte((v >> 8) And &HFF)
        End Function

        Public Function LoByte(ByVal v As Integer) As Byte
            Return CByte(v And &HFF)
        End Function

        ''' <summary>Sostituisce il byte alto del registro.</summary>
        Public Sub SetHiByte(ByRef v As UShort, ByVal b As Byte)
            v = (v And &HFFUS) Or (CUShort(b) << 8)
        End Sub

        ''' <summary>Sostituisce il byte basso del registro.</summary>
        Public Sub SetLoByte(ByRef v As UShort, ByVal b As Byte)
            v = (v And &HFF00US) Or CUShort(b)
        End Sub
#End Region

#Region "Bit"
        ''' <summary>Stato del bit n (0 = meno significativo).</summary>
        Public Function GetBit(ByVal value As Integer, ByVal n As Integer) As Boolean
            Return ((value >> n) And 1) = 1
        End Function

        Public Function GetBit(ByVal value As Long, ByVal n As Integer) As Boolean
            Return ((value >> n) And 1L) = 1L
        End Function

        ''' <summary>Imposta o azzera il bit n.</summary>
        Public Sub SetBit(ByRef value As Integer, ByVal n As Integer, ByVal valore As Boolean)
            If valore Then
                value = value Or (1 << n)
            Else
                value = value And Not (1 << n)
            End If
        End Sub
#End Region

    End Module

End Namespace
