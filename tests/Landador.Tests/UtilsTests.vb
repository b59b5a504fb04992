Imports Landador.Utils
Imports Xunit

''' <summary>
''' Modbus register packing: a 32-bit value is the low word then the high word. Expected values
''' are worked out by hand from the IEEE 754 bits.
''' </summary>
Public Class ConverterTests

    <Fact>
    Public Sub Single_IsPackedLowWordFirst()
        ' 3.1415927 = &H40490FDB: low word &H0FDB = 4059, high word &H4049 = 16457.
        Assert.Equal(3.1415927F, Converter.Shorts_To_Single(4059S, 16457S))
        Assert.Equal(4059S, Converter.LoShort(3.1415927F))
        Assert.Equal(16457S, Converter.HiShort(3.1415927F))
        ' -2.5 = &HC0200000: high word &HC020 = -16352 as a signed register.
        Assert.Equal(-2.5F, Converter.Shorts_To_Single(0S, -16352S))
    End Sub

    <Fact>
    Public Sub Integers_AreSplitAndJoinedLowWordFirst()
        Assert.Equal(65535, Converter.Shorts_To_Integer(-1S, 0S))
        Assert.Equal(65536, Converter.Shorts_To_Integer(0S, 1S))
        Assert.Equal(-2, Converter.Shorts_To_Integer(-2S, -1S))
        Assert.Equal(4294967295UI, Converter.Shorts_To_UInteger(-1S, -1S))
        Assert.Equal(&H12345678UI, Converter.UShorts_To_UInteger(&H5678US, &H1234US))
        ' 100000 = &H000186A0
        Assert.Equal(1S, Converter.HiShort(100000))
        Assert.Equal(CShort(&H86A0 - &H10000), Converter.LoShort(100000))
        Assert.Equal(&HFFFFUS, Converter.HiUShort(&HFFFF0001UI))
        Assert.Equal(1US, Converter.LoUShort(&HFFFF0001UI))
    End Sub

    <Fact>
    Public Sub Bytes_AndBits_AreNumberedFromTheLeastSignificant()
        Assert.Equal(CShort(&H1234), Converter.Bytes_To_Short(&H34, &H12))
        Assert.Equal(CByte(&H9C), Converter.HiByte(&H9CA4US))
        Assert.Equal(CByte(&HA4), Converter.LoByte(&H9CA4US))
        Dim v As UShort = 0
        Converter.SetHiByte(v, &H9C)
        Converter.SetLoByte(v, &HA4)
        Assert.Equal(&H9CA4US, v)
        Assert.True(Converter.GetBit(&H8000, 15))
        Assert.False(Converter.GetBit(5, 1))
        Assert.True(Converter.GetBit(5, 2))
        Dim r As Integer = 0
        Converter.SetBit(r, 3, True)
        Converter.SetBit(r, 0, True)
        Converter.SetBit(r, 3, False)
        Assert.Equal(1, r)
    End Sub

    <Fact>
    Public Sub LinearTransformation_MapsTheScale()
        ' 4..20 mA onto 0..100 %: 12 mA is 50 %.
        Dim lt As New LinearTransformation(4, 20, 0, 100)
        Assert.Equal(50.0, lt.F(12), 6)
        Assert.Equal(7.0, New LinearTransformation(2, 1).F(5), 6)
    End Sub

End Class
