''' <summary>
''' Encodes bytes as a checked text over a 32-character alphabet and decodes it back. BytesToBase32
''' adds a random lead byte, stores the data as running sums mod 256, pads to whole 5-byte units,
''' appends a checksum, and writes each 20 bits as four characters. Base32ToBytes reverses these
''' steps and returns Nothing on a bad length, character or checksum. The string wrappers map one
''' character to one byte, and the separator helpers add or strip a dash every four characters.
''' </summary>
Module Base32
    ''' <summary>
    ''' A character's position in this string is its 5-bit value, so both the encoder and indice
    ''' depend on this exact order.
    ''' </summary>
    Const VALID_CHARS As String = "0AB1CD2EF3GH4JK5LM6NP7QR8TUV9WXY"

#Region " String "

    Public Function StrToBase32(ByVal str As String) As String
        ' VB treats Nothing as equal to String.Empty, so a Nothing argument also returns an empty
        ' string.
        If str = String.Empty Then Return String.Empty Else Return BytesToBase32(StringToBytes(str))
    End Function

    Public Function Base32ToStr(ByVal Base32Str As String) As String
        ' A rejected code makes Base32ToBytes return Nothing, which BytesToString turns into an
        ' empty string.
        Return BytesToString(Base32ToBytes(Base32Str))
    End Function

#End Region

    Public Function BytesToBase32(ByVal bytes() As Byte) As String
        Dim resultBlock() As Byte
        Dim result As String = String.Empty
        Dim str As String = String.Empty
        Dim valor As Integer
        Dim i As Integer
        Dim j As Integer

        ' The block holds the data plus the lead byte and the checksum, rounded up to a multiple
        ' of 5; 4 data bytes need 6, giving 10, while 3 data bytes need exactly 5.
        If (bytes.Length + 2) Mod 5 <> 0 Then
            ReDim resultBlock(((bytes.Length + 2) \ 5 + 1) * 5 - 1)     ' crear array destino
        Else
            ReDim resultBlock(bytes.Length + 2 - 1)
        End If

        Randomize()                                             ' modificacion de datos originales
        ' The random lead byte makes each encoding of the same data differ, but decoding uses only
        ' differences, so the data comes back unchanged.
        resultBlock(0) = 255 * Rnd()
        For i = 1 To bytes.Length
            ' A lead byte of 16 and a data byte of 65 store 81; decoding subtracts the
            ' neighbouring bytes to recover 65.
            resultBlock(i) = (CInt(bytes(i - 1)) + resultBlock(i - 1)) Mod 256
        Next

        ' Padding repeats the last value, so each padding byte decodes as zero.
        For i = bytes.Length + 1 To resultBlock.Length - 2
            resultBlock(i) = resultBlock(i - 1)
        Next

        For i = 0 To resultBlock.Length - 2                     ' calculo del último byte
            valor += resultBlock(i)
        Next
        ' For the block 16, 81, 81, 81 the sum is 259, so the checksum byte is 3.
        resultBlock(resultBlock.Length - 1) = valor Mod 256

        For i = 0 To resultBlock.Length - 1                     ' cadena base16
            result = result & Hex(resultBlock(i)).PadLeft(2, "0")
        Next

        ' Five hex digits are 20 bits, emitted lowest 5 bits first; "10515" is 66837, and 66837
        ' mod 32 = 21 picks the character at index 21.
        For i = 0 To result.Length \ 5 - 1                      ' paso a base32
            valor = CInt("&H" & Mid(result, 1 + i * 5, 5))
            For j = 1 To 4                                     ' obtener el grupo de 5 bits
                str = str & VALID_CHARS.Chars(valor Mod 32)
                valor = valor \ 32
            Next
        Next

        Return str
    End Function

    Public Function Base32ToBytes(ByVal Base32Str As String) As Byte()
        Dim resultBlock() As Byte
        Dim destBlock() As Byte
        Dim result As String = String.Empty
        Dim valor As Integer
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim m As Integer
        Dim chr As Integer

        Try
            ' Eight characters make one 5-byte unit, and any other length is rejected.
            If Base32Str.Length Mod 8 = 0 Then                  ' paso a base16
                For i = 0 To Base32Str.Length \ 4 - 1
                    valor = 0
                    For j = 0 To 3
                        chr = indice(Base32Str.Chars(i * 4 + j))
                        If chr <> 0 Then
                            ' indice is one-based, hence the minus 1; the weights 32^j match the
                            ' encoder's low-first order.
                            valor += (chr - 1) * 32 ^ j
                        Else
                            Return Nothing
                        End If
                    Next
                    result = result & Hex(valor).PadLeft(5, "0")
                Next

                ReDim resultBlock(result.Length \ 2 - 1)        ' crear bloque de datos
                For i = 0 To result.Length / 2 - 1
                    resultBlock(i) = CByte("&H" & Mid(result, i * 2 + 1, 2))
                Next

                valor = 0
                For i = 0 To resultBlock.Length - 2             ' calcular último byte
                    valor = valor + resultBlock(i)
                Next

                ' The last byte must equal the sum of all the other bytes mod 256, as
                ' BytesToBase32 built it.
                If resultBlock(resultBlock.Length - 1) = valor Mod 256 Then
                    ReDim destBlock(resultBlock.Length - 3)     ' crear bloque destino
                    For i = 0 To resultBlock.Length - 3
                        ' Neighbour differences undo the running sums, and the lead byte and
                        ' checksum drop out, so the result is two bytes shorter than the block.
                        destBlock(i) = (CInt(resultBlock(i + 1)) - resultBlock(i) + 256) Mod 256
                    Next
                Else
                    Return Nothing                              ' código incorrecto
                End If

                Return destBlock
            Else
                Return Nothing
            End If
        Catch
            Return Nothing
        End Try
    End Function

#Region " Separador "

    Public Function TogliSeparatore(ByVal str As String) As String
        Dim cant As Integer
        Dim result As String

        If str Is Nothing Then Return Nothing
        If str = String.Empty Then Return String.Empty
        ' n dash-joined groups of four characters are 5n-1 long; 9 characters mean 2 groups, so 8
        ' must remain once the dashes are gone, and anything else gives an empty string.
        If (str.Length + 1) Mod 5 = 0 Then
            cant = ((str.Length + 1) \ 5) * 4
            result = String.Join(String.Empty, str.Split("-"))
            If result.Length = cant Then Return result
        End If
        Return String.Empty
    End Function

    Public Function InserisciSeparatore(ByVal str As String) As String
        Dim result As String = String.Empty
        Dim i As Integer

        If str Is Nothing Then Return Nothing
        If str = String.Empty Then Return String.Empty
        ' A length that is not a multiple of 4 gives an empty string.
        If str.Length Mod 4 = 0 Then
            For i = 0 To str.Length \ 4 - 1
                If i <> 0 Then result = result & "-"
                result = result & Mid(str, i * 4 + 1, 4)
            Next
            Return result
        End If
        Return String.Empty
    End Function

#End Region

#Region " privato "

    Private Function indice(ByVal c As Char) As Integer
        For i As Integer = 0 To VALID_CHARS.Length - 1
            ' Returns the position plus one so that 0 can mean a character outside the alphabet.
            If VALID_CHARS.Chars(i) = c Then Return i + 1
        Next
        Return 0
    End Function

    Public Function BytesToString(ByVal bytes() As Byte) As String
        Dim result As String = String.Empty
        Dim i As Integer

        If bytes Is Nothing Then Return String.Empty
        For i = 0 To bytes.Length - 1
            result = result & Chr(bytes(i))
        Next
        Return result
    End Function

    Public Function StringToBytes(ByVal str As String) As Byte()
        Dim i As Integer
        Dim bytes() As Byte

        ' Empty or Nothing gives Nothing, and an Asc code above 255 overflows the Byte and throws.
        If str = String.Empty Then Return Nothing
        ReDim bytes(str.Length - 1)
        For i = 0 To str.Length - 1
            bytes(i) = Asc(str.Chars(i))
        Next
        Return bytes
    End Function
#End Region

End Module
