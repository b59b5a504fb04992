Namespace ZNET.DataRec

''' <summary>
''' Read-only views of the data recorder's channels, built by DataRecorder.GetChannelsView and
''' GetAlarmsView for the channel and alarm grids. The rest of the typed members is in ViewDS.Gen.vb.
''' </summary>
Partial Public Class ViewDS
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' One row per channel: the first 26 columns are the Channels columns in the same order
    ''' (GetChannelsView copies them by position), then the unit and data type names.
    ''' </summary>
    Partial Public Class ChannelsViewDataTable
        Inherits Global.System.Data.TypedTableBase(Of ChannelsViewRow)

        ''' <summary>
        ''' Each field is set before its column is added, so the typed accessors reach the column
        ''' through the field. The order of the Add calls fixes the column ordinals, 0 to 27. Moving
        ''' any of the first 26 would misplace values that are copied in by position. No
        ''' AllowDBNull, key or uniqueness is set here, so every column keeps the DataColumn default
        ''' of accepting DBNull. The Nothing argument means no expression, so every value is stored
        ''' rather than computed.
        ''' </summary>
        Private Sub InitClass()
            ' IDChannel is at ordinal 0. With no key declared, two rows with the same IDChannel
            ' are both accepted.
            Me.columnIDChannel = New Global.System.Data.DataColumn("IDChannel", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDChannel)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            ' SlaveNumber, Address and Bit are Short, so a value set into them must fit from
            ' -32768 to 32767. For example, 40000 fails the conversion when it is assigned.
            Me.columnSlaveNumber = New Global.System.Data.DataColumn("SlaveNumber", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSlaveNumber)
            Me.columnAddress = New Global.System.Data.DataColumn("Address", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAddress)
            Me.columnBit = New Global.System.Data.DataColumn("Bit", GetType(Short), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBit)
            Me.columnEnabled = New Global.System.Data.DataColumn("Enabled", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnabled)
            ' IDDataType and IDUdM hold only numeric IDs. Their readable names go in the last two
            ' columns, UdMName and DataTypeName.
            Me.columnIDDataType = New Global.System.Data.DataColumn("IDDataType", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDDataType)
            Me.columnIDUdM = New Global.System.Data.DataColumn("IDUdM", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDUdM)
            Me.columnISIng = New Global.System.Data.DataColumn("ISIng", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnISIng)
            Me.columnISTec = New Global.System.Data.DataColumn("ISTec", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnISTec)
            Me.columnFSIng = New Global.System.Data.DataColumn("FSIng", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFSIng)
            Me.columnFSTec = New Global.System.Data.DataColumn("FSTec", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFSTec)
            ' ISFormula is a Boolean kept apart from the Formula text. Nothing here ties the two
            ' together, so a row may have Formula text while ISFormula is False.
            Me.columnISFormula = New Global.System.Data.DataColumn("ISFormula", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnISFormula)
            Me.columnFormula = New Global.System.Data.DataColumn("Formula", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFormula)
            Me.columnIDRegisterType = New Global.System.Data.DataColumn("IDRegisterType", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDRegisterType)
            Me.columnModuleNumber = New Global.System.Data.DataColumn("ModuleNumber", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnModuleNumber)
            Me.columnVariableNumber = New Global.System.Data.DataColumn("VariableNumber", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVariableNumber)
            Me.columnDecimals = New Global.System.Data.DataColumn("Decimals", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDecimals)
            ' Color is stored as a plain Integer, not as a color type.
            Me.columnColor = New Global.System.Data.DataColumn("Color", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnColor)
            Me.columnAlarmEnabled = New Global.System.Data.DataColumn("AlarmEnabled", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAlarmEnabled)
            Me.columnInverted = New Global.System.Data.DataColumn("Inverted", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInverted)
            ' The four thresholds are Double in this table but String in AlarmsViewDataTable, so
            ' moving a value between the two tables needs a conversion or formatting step.
            Me.columnHighHigh = New Global.System.Data.DataColumn("HighHigh", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHighHigh)
            Me.columnHigh = New Global.System.Data.DataColumn("High", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHigh)
            Me.columnLow = New Global.System.Data.DataColumn("Low", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLow)
            Me.columnLowLow = New Global.System.Data.DataColumn("LowLow", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLowLow)
            ' These two extra columns sit at ordinals 26 and 27, after the 26 position-copied
            ' columns, so any column added to the copied block must go before them.
            Me.columnUdMName = New Global.System.Data.DataColumn("UdMName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUdMName)
            Me.columnDataTypeName = New Global.System.Data.DataColumn("DataTypeName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDataTypeName)
        End Sub
    End Class

    ''' <summary>
    ''' One row per channel with alarms enabled: thresholds, delay and alarm type as display text.
    ''' </summary>
    Partial Public Class AlarmsViewDataTable
        Inherits Global.System.Data.TypedTableBase(Of AlarmsViewRow)

        ''' <summary>
        ''' This builds 12 columns in the order given. Here the thresholds run from LowLow up to
        ''' HighHigh, the reverse of the channels table. Copying by position between the two tables
        ''' would therefore swap the thresholds, for example putting HighHigh into LowLow.
        ''' </summary>
        Private Sub InitClass()
            Me.columnIDChannel = New Global.System.Data.DataColumn("IDChannel", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIDChannel)
            Me.columnChannelName = New Global.System.Data.DataColumn("ChannelName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnChannelName)
            Me.columnInverted = New Global.System.Data.DataColumn("Inverted", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInverted)
            ' The thresholds are String here, so each can hold formatted display text. Sorting on
            ' them compares text, so "10" comes before "9".
            Me.columnLowLow = New Global.System.Data.DataColumn("LowLow", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLowLow)
            Me.columnLow = New Global.System.Data.DataColumn("Low", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLow)
            Me.columnHigh = New Global.System.Data.DataColumn("High", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHigh)
            Me.columnHighHigh = New Global.System.Data.DataColumn("HighHigh", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHighHigh)
            ' OutputEnable and OutputRetain are the only Boolean columns after Inverted. The
            ' output channel and the alarm type are stored as text, not as IDs.
            Me.columnOutputEnable = New Global.System.Data.DataColumn("OutputEnable", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOutputEnable)
            Me.columnOutputChannel = New Global.System.Data.DataColumn("OutputChannel", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOutputChannel)
            Me.columnOutputAlarmType = New Global.System.Data.DataColumn("OutputAlarmType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOutputAlarmType)
            Me.columnOutputRetain = New Global.System.Data.DataColumn("OutputRetain", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOutputRetain)
            ' OutputDelay is text as well, so a sort on it is textual too: "100" sorts before
            ' "20".
            Me.columnOutputDelay = New Global.System.Data.DataColumn("OutputDelay", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOutputDelay)
        End Sub
    End Class

End Class

End Namespace
