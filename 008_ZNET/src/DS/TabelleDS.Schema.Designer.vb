Option Strict Off
Option Explicit On

Namespace DS
Partial Public Class TabelleDS
    Inherits Global.System.Data.DataSet
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As TabelleDS = CType(MyBase.Clone,TabelleDS)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("BaudratePPP")) Is Nothing) Then
                MyBase.Tables.Add(New BaudratePPPDataTable(ds.Tables("BaudratePPP")))
            End If
            If (Not (ds.Tables("FiltroIngressoAnalogico")) Is Nothing) Then
                MyBase.Tables.Add(New FiltroIngressoAnalogicoDataTable(ds.Tables("FiltroIngressoAnalogico")))
            End If
            If (Not (ds.Tables("DescTipoIngresso")) Is Nothing) Then
                MyBase.Tables.Add(New DescTipoIngressoDataTable(ds.Tables("DescTipoIngresso")))
            End If
            If (Not (ds.Tables("Baudrate")) Is Nothing) Then
                MyBase.Tables.Add(New BaudrateDataTable(ds.Tables("Baudrate")))
            End If
            If (Not (ds.Tables("IEC_TypeID")) Is Nothing) Then
                MyBase.Tables.Add(New IEC_TypeIDDataTable(ds.Tables("IEC_TypeID")))
            End If
            If (Not (ds.Tables("Z4RTD2_Range")) Is Nothing) Then
                MyBase.Tables.Add(New Z4RTD2_RangeDataTable(ds.Tables("Z4RTD2_Range")))
            End If
            If (Not (ds.Tables("Modem")) Is Nothing) Then
                MyBase.Tables.Add(New ModemDataTable(ds.Tables("Modem")))
            End If
            If (Not (ds.Tables("ZSG_TipoUscita")) Is Nothing) Then
                MyBase.Tables.Add(New ZSG_TipoUscitaDataTable(ds.Tables("ZSG_TipoUscita")))
            End If
            If (Not (ds.Tables("ZSG_Sensibility")) Is Nothing) Then
                MyBase.Tables.Add(New ZSG_SensibilityDataTable(ds.Tables("ZSG_Sensibility")))
            End If
            If (Not (ds.Tables("Z8TC_Range")) Is Nothing) Then
                MyBase.Tables.Add(New Z8TC_RangeDataTable(ds.Tables("Z8TC_Range")))
            End If
            If (Not (ds.Tables("TipoGradi")) Is Nothing) Then
                MyBase.Tables.Add(New TipoGradiDataTable(ds.Tables("TipoGradi")))
            End If
            If (Not (ds.Tables("Baudrate2")) Is Nothing) Then
                MyBase.Tables.Add(New Baudrate2DataTable(ds.Tables("Baudrate2")))
            End If
            If (Not (ds.Tables("ModbusType")) Is Nothing) Then
                MyBase.Tables.Add(New ModbusTypeDataTable(ds.Tables("ModbusType")))
            End If
            If (Not (ds.Tables("S401DataType")) Is Nothing) Then
                MyBase.Tables.Add(New S401DataTypeDataTable(ds.Tables("S401DataType")))
            End If
            If (Not (ds.Tables("S401_OP")) Is Nothing) Then
                MyBase.Tables.Add(New S401_OPDataTable(ds.Tables("S401_OP")))
            End If
            If (Not (ds.Tables("S401OutDataType")) Is Nothing) Then
                MyBase.Tables.Add(New S401OutDataTypeDataTable(ds.Tables("S401OutDataType")))
            End If
            If (Not (ds.Tables("TargetTypeTWS4")) Is Nothing) Then
                MyBase.Tables.Add(New TargetTypeTWS4DataTable(ds.Tables("TargetTypeTWS4")))
            End If
            If (Not (ds.Tables("Z4AI_Tipo")) Is Nothing) Then
                MyBase.Tables.Add(New Z4AI_TipoDataTable(ds.Tables("Z4AI_Tipo")))
            End If
            If (Not (ds.Tables("Baudrate3")) Is Nothing) Then
                MyBase.Tables.Add(New Baudrate3DataTable(ds.Tables("Baudrate3")))
            End If
            If (Not (ds.Tables("Baudrate4")) Is Nothing) Then
                MyBase.Tables.Add(New Baudrate4DataTable(ds.Tables("Baudrate4")))
            End If
            If (Not (ds.Tables("SampleSpeed")) Is Nothing) Then
                MyBase.Tables.Add(New SampleSpeedDataTable(ds.Tables("SampleSpeed")))
            End If
            If (Not (ds.Tables("Baudrate5")) Is Nothing) Then
                MyBase.Tables.Add(New Baudrate5DataTable(ds.Tables("Baudrate5")))
            End If
            If (Not (ds.Tables("S203TAD_Type")) Is Nothing) Then
                MyBase.Tables.Add(New S203TAD_TypeDataTable(ds.Tables("S203TAD_Type")))
            End If
            If (Not (ds.Tables("S203TAD_Udm")) Is Nothing) Then
                MyBase.Tables.Add(New S203TAD_UdmDataTable(ds.Tables("S203TAD_Udm")))
            End If
            If (Not (ds.Tables("Baudrate6")) Is Nothing) Then
                MyBase.Tables.Add(New Baudrate6DataTable(ds.Tables("Baudrate6")))
            End If
            If (Not (ds.Tables("BaudrateCAN")) Is Nothing) Then
                MyBase.Tables.Add(New BaudrateCANDataTable(ds.Tables("BaudrateCAN")))
            End If
            If (Not (ds.Tables("TimeZone")) Is Nothing) Then
                MyBase.Tables.Add(New TimeZoneDataTable(ds.Tables("TimeZone")))
            End If
            If (Not (ds.Tables("TargetTypeTWS5")) Is Nothing) Then
                MyBase.Tables.Add(New TargetTypeTWS5DataTable(ds.Tables("TargetTypeTWS5")))
            End If
            If (Not (ds.Tables("TimeZone2")) Is Nothing) Then
                MyBase.Tables.Add(New TimeZone2DataTable(ds.Tables("TimeZone2")))
            End If
            If (Not (ds.Tables("SharedMemorySize")) Is Nothing) Then
                MyBase.Tables.Add(New SharedMemorySizeDataTable(ds.Tables("SharedMemorySize")))
            End If
            If (Not (ds.Tables("ID_Nome")) Is Nothing) Then
                MyBase.Tables.Add(New ID_NomeDataTable(ds.Tables("ID_Nome")))
            End If
            If (Not (ds.Tables("S203TAD_Rogowski")) Is Nothing) Then
                MyBase.Tables.Add(New S203TAD_RogowskiDataTable(ds.Tables("S203TAD_Rogowski")))
            End If
            If (Not (ds.Tables("Baudrate7")) Is Nothing) Then
                MyBase.Tables.Add(New Baudrate7DataTable(ds.Tables("Baudrate7")))
            End If
            If (Not (ds.Tables("BaudrateZSG2")) Is Nothing) Then
                MyBase.Tables.Add(New BaudrateZSG2DataTable(ds.Tables("BaudrateZSG2")))
            End If
            If (Not (ds.Tables("T201_Modello")) Is Nothing) Then
                MyBase.Tables.Add(New T201_ModelloDataTable(ds.Tables("T201_Modello")))
            End If
            If (Not (ds.Tables("Z4RTD2SI_Range")) Is Nothing) Then
                MyBase.Tables.Add(New Z4RTD2SI_RangeDataTable(ds.Tables("Z4RTD2SI_Range")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableBaudratePPP = CType(MyBase.Tables("BaudratePPP"),BaudratePPPDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBaudratePPP) Is Nothing) Then
                Me.tableBaudratePPP.InitVars
            End If
        End If
        Me.tableFiltroIngressoAnalogico = CType(MyBase.Tables("FiltroIngressoAnalogico"),FiltroIngressoAnalogicoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableFiltroIngressoAnalogico) Is Nothing) Then
                Me.tableFiltroIngressoAnalogico.InitVars
            End If
        End If
        Me.tableDescTipoIngresso = CType(MyBase.Tables("DescTipoIngresso"),DescTipoIngressoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDescTipoIngresso) Is Nothing) Then
                Me.tableDescTipoIngresso.InitVars
            End If
        End If
        Me.tableBaudrate = CType(MyBase.Tables("Baudrate"),BaudrateDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBaudrate) Is Nothing) Then
                Me.tableBaudrate.InitVars
            End If
        End If
        Me.tableIEC_TypeID = CType(MyBase.Tables("IEC_TypeID"),IEC_TypeIDDataTable)
        If (initTable = true) Then
            If (Not (Me.tableIEC_TypeID) Is Nothing) Then
                Me.tableIEC_TypeID.InitVars
            End If
        End If
        Me.tableZ4RTD2_Range = CType(MyBase.Tables("Z4RTD2_Range"),Z4RTD2_RangeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZ4RTD2_Range) Is Nothing) Then
                Me.tableZ4RTD2_Range.InitVars
            End If
        End If
        Me.tableModem = CType(MyBase.Tables("Modem"),ModemDataTable)
        If (initTable = true) Then
            If (Not (Me.tableModem) Is Nothing) Then
                Me.tableModem.InitVars
            End If
        End If
        Me.tableZSG_TipoUscita = CType(MyBase.Tables("ZSG_TipoUscita"),ZSG_TipoUscitaDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZSG_TipoUscita) Is Nothing) Then
                Me.tableZSG_TipoUscita.InitVars
            End If
        End If
        Me.tableZSG_Sensibility = CType(MyBase.Tables("ZSG_Sensibility"),ZSG_SensibilityDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZSG_Sensibility) Is Nothing) Then
                Me.tableZSG_Sensibility.InitVars
            End If
        End If
        Me.tableZ8TC_Range = CType(MyBase.Tables("Z8TC_Range"),Z8TC_RangeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZ8TC_Range) Is Nothing) Then
                Me.tableZ8TC_Range.InitVars
            End If
        End If
        Me.tableTipoGradi = CType(MyBase.Tables("TipoGradi"),TipoGradiDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTipoGradi) Is Nothing) Then
                Me.tableTipoGradi.InitVars
            End If
        End If
        Me.tableBaudrate2 = CType(MyBase.Tables("Baudrate2"),Baudrate2DataTable)
        If (initTable = true) Then
            If (Not (Me.tableBaudrate2) Is Nothing) Then
                Me.tableBaudrate2.InitVars
            End If
        End If
        Me.tableModbusType = CType(MyBase.Tables("ModbusType"),ModbusTypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableModbusType) Is Nothing) Then
                Me.tableModbusType.InitVars
            End If
        End If
        Me.tableS401DataType = CType(MyBase.Tables("S401DataType"),S401DataTypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableS401DataType) Is Nothing) Then
                Me.tableS401DataType.InitVars
            End If
        End If
        Me.tableS401_OP = CType(MyBase.Tables("S401_OP"),S401_OPDataTable)
        If (initTable = true) Then
            If (Not (Me.tableS401_OP) Is Nothing) Then
                Me.tableS401_OP.InitVars
            End If
        End If
        Me.tableS401OutDataType = CType(MyBase.Tables("S401OutDataType"),S401OutDataTypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableS401OutDataType) Is Nothing) Then
                Me.tableS401OutDataType.InitVars
            End If
        End If
        Me.tableTargetTypeTWS4 = CType(MyBase.Tables("TargetTypeTWS4"),TargetTypeTWS4DataTable)
        If (initTable = true) Then
            If (Not (Me.tableTargetTypeTWS4) Is Nothing) Then
                Me.tableTargetTypeTWS4.InitVars
            End If
        End If
        Me.tableZ4AI_Tipo = CType(MyBase.Tables("Z4AI_Tipo"),Z4AI_TipoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZ4AI_Tipo) Is Nothing) Then
                Me.tableZ4AI_Tipo.InitVars
            End If
        End If
        Me.tableBaudrate3 = CType(MyBase.Tables("Baudrate3"),Baudrate3DataTable)
        If (initTable = true) Then
            If (Not (Me.tableBaudrate3) Is Nothing) Then
                Me.tableBaudrate3.InitVars
            End If
        End If
        Me.tableBaudrate4 = CType(MyBase.Tables("Baudrate4"),Baudrate4DataTable)
        If (initTable = true) Then
            If (Not (Me.tableBaudrate4) Is Nothing) Then
                Me.tableBaudrate4.InitVars
            End If
        End If
        Me.tableSampleSpeed = CType(MyBase.Tables("SampleSpeed"),SampleSpeedDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSampleSpeed) Is Nothing) Then
                Me.tableSampleSpeed.InitVars
            End If
        End If
        Me.tableBaudrate5 = CType(MyBase.Tables("Baudrate5"),Baudrate5DataTable)
        If (initTable = true) Then
            If (Not (Me.tableBaudrate5) Is Nothing) Then
                Me.tableBaudrate5.InitVars
            End If
        End If
        Me.tableS203TAD_Type = CType(MyBase.Tables("S203TAD_Type"),S203TAD_TypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableS203TAD_Type) Is Nothing) Then
                Me.tableS203TAD_Type.InitVars
            End If
        End If
        Me.tableS203TAD_Udm = CType(MyBase.Tables("S203TAD_Udm"),S203TAD_UdmDataTable)
        If (initTable = true) Then
            If (Not (Me.tableS203TAD_Udm) Is Nothing) Then
                Me.tableS203TAD_Udm.InitVars
            End If
        End If
        Me.tableBaudrate6 = CType(MyBase.Tables("Baudrate6"),Baudrate6DataTable)
        If (initTable = true) Then
            If (Not (Me.tableBaudrate6) Is Nothing) Then
                Me.tableBaudrate6.InitVars
            End If
        End If
        Me.tableBaudrateCAN = CType(MyBase.Tables("BaudrateCAN"),BaudrateCANDataTable)
        If (initTable = true) Then
            If (Not (Me.tableBaudrateCAN) Is Nothing) Then
                Me.tableBaudrateCAN.InitVars
            End If
        End If
        Me.tableTimeZone = CType(MyBase.Tables("TimeZone"),TimeZoneDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTimeZone) Is Nothing) Then
                Me.tableTimeZone.InitVars
            End If
        End If
        Me.tableTargetTypeTWS5 = CType(MyBase.Tables("TargetTypeTWS5"),TargetTypeTWS5DataTable)
        If (initTable = true) Then
            If (Not (Me.tableTargetTypeTWS5) Is Nothing) Then
                Me.tableTargetTypeTWS5.InitVars
            End If
        End If
        Me.tableTimeZone2 = CType(MyBase.Tables("TimeZone2"),TimeZone2DataTable)
        If (initTable = true) Then
            If (Not (Me.tableTimeZone2) Is Nothing) Then
                Me.tableTimeZone2.InitVars
            End If
        End If
        Me.tableSharedMemorySize = CType(MyBase.Tables("SharedMemorySize"),SharedMemorySizeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSharedMemorySize) Is Nothing) Then
                Me.tableSharedMemorySize.InitVars
            End If
        End If
        Me.tableID_Nome = CType(MyBase.Tables("ID_Nome"),ID_NomeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableID_Nome) Is Nothing) Then
                Me.tableID_Nome.InitVars
            End If
        End If
        Me.tableS203TAD_Rogowski = CType(MyBase.Tables("S203TAD_Rogowski"),S203TAD_RogowskiDataTable)
        If (initTable = true) Then
            If (Not (Me.tableS203TAD_Rogowski) Is Nothing) Then
                Me.tableS203TAD_Rogowski.InitVars
            End If
        End If
        Me.tableBaudrate7 = CType(MyBase.Tables("Baudrate7"),Baudrate7DataTable)
        If (initTable = true) Then
            If (Not (Me.tableBaudrate7) Is Nothing) Then
                Me.tableBaudrate7.InitVars
            End If
        End If
        Me.tableBaudrateZSG2 = CType(MyBase.Tables("BaudrateZSG2"),BaudrateZSG2DataTable)
        If (initTable = true) Then
            If (Not (Me.tableBaudrateZSG2) Is Nothing) Then
                Me.tableBaudrateZSG2.InitVars
            End If
        End If
        Me.tableT201_Modello = CType(MyBase.Tables("T201_Modello"),T201_ModelloDataTable)
        If (initTable = true) Then
            If (Not (Me.tableT201_Modello) Is Nothing) Then
                Me.tableT201_Modello.InitVars
            End If
        End If
        Me.tableZ4RTD2SI_Range = CType(MyBase.Tables("Z4RTD2SI_Range"),Z4RTD2SI_RangeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZ4RTD2SI_Range) Is Nothing) Then
                Me.tableZ4RTD2SI_Range.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "TabelleDS"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/TabelleDS.xsd"
        Me.Locale = New Global.System.Globalization.CultureInfo("en-US")
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableBaudratePPP = New BaudratePPPDataTable()
        MyBase.Tables.Add(Me.tableBaudratePPP)
        Me.tableFiltroIngressoAnalogico = New FiltroIngressoAnalogicoDataTable()
        MyBase.Tables.Add(Me.tableFiltroIngressoAnalogico)
        Me.tableDescTipoIngresso = New DescTipoIngressoDataTable()
        MyBase.Tables.Add(Me.tableDescTipoIngresso)
        Me.tableBaudrate = New BaudrateDataTable()
        MyBase.Tables.Add(Me.tableBaudrate)
        Me.tableIEC_TypeID = New IEC_TypeIDDataTable()
        MyBase.Tables.Add(Me.tableIEC_TypeID)
        Me.tableZ4RTD2_Range = New Z4RTD2_RangeDataTable()
        MyBase.Tables.Add(Me.tableZ4RTD2_Range)
        Me.tableModem = New ModemDataTable()
        MyBase.Tables.Add(Me.tableModem)
        Me.tableZSG_TipoUscita = New ZSG_TipoUscitaDataTable()
        MyBase.Tables.Add(Me.tableZSG_TipoUscita)
        Me.tableZSG_Sensibility = New ZSG_SensibilityDataTable()
        MyBase.Tables.Add(Me.tableZSG_Sensibility)
        Me.tableZ8TC_Range = New Z8TC_RangeDataTable()
        MyBase.Tables.Add(Me.tableZ8TC_Range)
        Me.tableTipoGradi = New TipoGradiDataTable()
        MyBase.Tables.Add(Me.tableTipoGradi)
        Me.tableBaudrate2 = New Baudrate2DataTable()
        MyBase.Tables.Add(Me.tableBaudrate2)
        Me.tableModbusType = New ModbusTypeDataTable()
        MyBase.Tables.Add(Me.tableModbusType)
        Me.tableS401DataType = New S401DataTypeDataTable()
        MyBase.Tables.Add(Me.tableS401DataType)
        Me.tableS401_OP = New S401_OPDataTable()
        MyBase.Tables.Add(Me.tableS401_OP)
        Me.tableS401OutDataType = New S401OutDataTypeDataTable()
        MyBase.Tables.Add(Me.tableS401OutDataType)
        Me.tableTargetTypeTWS4 = New TargetTypeTWS4DataTable()
        MyBase.Tables.Add(Me.tableTargetTypeTWS4)
        Me.tableZ4AI_Tipo = New Z4AI_TipoDataTable()
        MyBase.Tables.Add(Me.tableZ4AI_Tipo)
        Me.tableBaudrate3 = New Baudrate3DataTable()
        MyBase.Tables.Add(Me.tableBaudrate3)
        Me.tableBaudrate4 = New Baudrate4DataTable()
        MyBase.Tables.Add(Me.tableBaudrate4)
        Me.tableSampleSpeed = New SampleSpeedDataTable()
        MyBase.Tables.Add(Me.tableSampleSpeed)
        Me.tableBaudrate5 = New Baudrate5DataTable()
        MyBase.Tables.Add(Me.tableBaudrate5)
        Me.tableS203TAD_Type = New S203TAD_TypeDataTable()
        MyBase.Tables.Add(Me.tableS203TAD_Type)
        Me.tableS203TAD_Udm = New S203TAD_UdmDataTable()
        MyBase.Tables.Add(Me.tableS203TAD_Udm)
        Me.tableBaudrate6 = New Baudrate6DataTable()
        MyBase.Tables.Add(Me.tableBaudrate6)
        Me.tableBaudrateCAN = New BaudrateCANDataTable()
        MyBase.Tables.Add(Me.tableBaudrateCAN)
        Me.tableTimeZone = New TimeZoneDataTable()
        MyBase.Tables.Add(Me.tableTimeZone)
        Me.tableTargetTypeTWS5 = New TargetTypeTWS5DataTable()
        MyBase.Tables.Add(Me.tableTargetTypeTWS5)
        Me.tableTimeZone2 = New TimeZone2DataTable()
        MyBase.Tables.Add(Me.tableTimeZone2)
        Me.tableSharedMemorySize = New SharedMemorySizeDataTable()
        MyBase.Tables.Add(Me.tableSharedMemorySize)
        Me.tableID_Nome = New ID_NomeDataTable()
        MyBase.Tables.Add(Me.tableID_Nome)
        Me.tableS203TAD_Rogowski = New S203TAD_RogowskiDataTable()
        MyBase.Tables.Add(Me.tableS203TAD_Rogowski)
        Me.tableBaudrate7 = New Baudrate7DataTable()
        MyBase.Tables.Add(Me.tableBaudrate7)
        Me.tableBaudrateZSG2 = New BaudrateZSG2DataTable()
        MyBase.Tables.Add(Me.tableBaudrateZSG2)
        Me.tableT201_Modello = New T201_ModelloDataTable()
        MyBase.Tables.Add(Me.tableT201_Modello)
        Me.tableZ4RTD2SI_Range = New Z4RTD2SI_RangeDataTable()
        MyBase.Tables.Add(Me.tableZ4RTD2SI_Range)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeBaudratePPP() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeFiltroIngressoAnalogico() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeDescTipoIngresso() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeBaudrate() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeIEC_TypeID() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeZ4RTD2_Range() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeModem() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeZSG_TipoUscita() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeZSG_Sensibility() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeZ8TC_Range() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeTipoGradi() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeBaudrate2() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeModbusType() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeS401DataType() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeS401_OP() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeS401OutDataType() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeTargetTypeTWS4() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeZ4AI_Tipo() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeBaudrate3() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeBaudrate4() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Private Function ShouldSerializeSampleSpeed() As Boolean
        Return false
    End Function
    
End Class
End Namespace
