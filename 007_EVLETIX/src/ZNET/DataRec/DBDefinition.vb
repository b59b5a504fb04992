' Enumerations name the three tables, the two relations linking DataType and UdM to Channels, and
' the fields of each table; each field enum counts from zero in declaration order.
Namespace ZNET.DataRec

    Public Enum Tables
        Channels
        DataType
        UdM
    End Enum

    Public Enum Relations
        DataType_Channels
        UdM_Channels
    End Enum

    ''' <summary>
    ''' Members run from IDChannel at 0 to DataTypeName at 27, so 28 fields; inserting one shifts
    ''' every later value, and LAST stays correct only while DataTypeName remains final.
    ''' </summary>
    Public Enum ChannelsFields
        'DAL 4.98
        IDChannel
        Name
        Description
        SlaveNumber
        Address
        Bit
        Enabled
        IDDataType
        IDUdM
        ISIng
        ISTec
        FSIng
        FSTec
        ISFormula
        Formula
        IDRegisterType
        ModuleNumber
        VariableNumber
        Decimals
        Color
        AlarmEnabled
        Inverted
        HighHigh
        High
        Low
        LowLow
        UdMName
        DataTypeName
        ''' <summary>
        ''' The same value as DataTypeName, the final field.
        ''' </summary>
        LAST = DataTypeName
    End Enum

    Public Enum RegisterTypeFields
        IDRegisterType
        Name
    End Enum

    Public Enum UdMFields
        IDUdM
        Name
        Description
    End Enum

    Public Enum DataTypeFields
        IDDataType
        Name
        Description
        NumReg
    End Enum

End Namespace
