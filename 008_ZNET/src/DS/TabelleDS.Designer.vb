Namespace DS
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("TabelleDS"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class TabelleDS
    Inherits Global.System.Data.DataSet
    
    Private tableBaudratePPP As BaudratePPPDataTable
    
    Private tableFiltroIngressoAnalogico As FiltroIngressoAnalogicoDataTable
    
    Private tableDescTipoIngresso As DescTipoIngressoDataTable
    
    Private tableBaudrate As BaudrateDataTable
    
    Private tableIEC_TypeID As IEC_TypeIDDataTable
    
    Private tableZ4RTD2_Range As Z4RTD2_RangeDataTable
    
    Private tableModem As ModemDataTable
    
    Private tableZSG_TipoUscita As ZSG_TipoUscitaDataTable
    
    Private tableZSG_Sensibility As ZSG_SensibilityDataTable
    
    Private tableZ8TC_Range As Z8TC_RangeDataTable
    
    Private tableTipoGradi As TipoGradiDataTable
    
    Private tableBaudrate2 As Baudrate2DataTable
    
    Private tableModbusType As ModbusTypeDataTable
    
    Private tableS401DataType As S401DataTypeDataTable
    
    Private tableS401_OP As S401_OPDataTable
    
    Private tableS401OutDataType As S401OutDataTypeDataTable
    
    Private tableTargetTypeTWS4 As TargetTypeTWS4DataTable
    
    Private tableZ4AI_Tipo As Z4AI_TipoDataTable
    
    Private tableBaudrate3 As Baudrate3DataTable
    
    Private tableBaudrate4 As Baudrate4DataTable
    
    Private tableSampleSpeed As SampleSpeedDataTable
    
    Private tableBaudrate5 As Baudrate5DataTable
    
    Private tableS203TAD_Type As S203TAD_TypeDataTable
    
    Private tableS203TAD_Udm As S203TAD_UdmDataTable
    
    Private tableBaudrate6 As Baudrate6DataTable
    
    Private tableBaudrateCAN As BaudrateCANDataTable
    
    Private tableTimeZone As TimeZoneDataTable
    
    Private tableTargetTypeTWS5 As TargetTypeTWS5DataTable
    
    Private tableTimeZone2 As TimeZone2DataTable
    
    Private tableSharedMemorySize As SharedMemorySizeDataTable
    
    Private tableID_Nome As ID_NomeDataTable
    
    Private tableS203TAD_Rogowski As S203TAD_RogowskiDataTable
    
    Private tableBaudrate7 As Baudrate7DataTable
    
    Private tableBaudrateZSG2 As BaudrateZSG2DataTable
    
    Private tableT201_Modello As T201_ModelloDataTable
    
    Private tableZ4RTD2SI_Range As Z4RTD2SI_RangeDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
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
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BaudratePPP() As BaudratePPPDataTable
        Get
            Return Me.tableBaudratePPP
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property FiltroIngressoAnalogico() As FiltroIngressoAnalogicoDataTable
        Get
            Return Me.tableFiltroIngressoAnalogico
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DescTipoIngresso() As DescTipoIngressoDataTable
        Get
            Return Me.tableDescTipoIngresso
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Baudrate() As BaudrateDataTable
        Get
            Return Me.tableBaudrate
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property IEC_TypeID() As IEC_TypeIDDataTable
        Get
            Return Me.tableIEC_TypeID
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Z4RTD2_Range() As Z4RTD2_RangeDataTable
        Get
            Return Me.tableZ4RTD2_Range
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Modem() As ModemDataTable
        Get
            Return Me.tableModem
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ZSG_TipoUscita() As ZSG_TipoUscitaDataTable
        Get
            Return Me.tableZSG_TipoUscita
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ZSG_Sensibility() As ZSG_SensibilityDataTable
        Get
            Return Me.tableZSG_Sensibility
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Z8TC_Range() As Z8TC_RangeDataTable
        Get
            Return Me.tableZ8TC_Range
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TipoGradi() As TipoGradiDataTable
        Get
            Return Me.tableTipoGradi
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Baudrate2() As Baudrate2DataTable
        Get
            Return Me.tableBaudrate2
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ModbusType() As ModbusTypeDataTable
        Get
            Return Me.tableModbusType
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property S401DataType() As S401DataTypeDataTable
        Get
            Return Me.tableS401DataType
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property S401_OP() As S401_OPDataTable
        Get
            Return Me.tableS401_OP
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property S401OutDataType() As S401OutDataTypeDataTable
        Get
            Return Me.tableS401OutDataType
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TargetTypeTWS4() As TargetTypeTWS4DataTable
        Get
            Return Me.tableTargetTypeTWS4
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Z4AI_Tipo() As Z4AI_TipoDataTable
        Get
            Return Me.tableZ4AI_Tipo
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Baudrate3() As Baudrate3DataTable
        Get
            Return Me.tableBaudrate3
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Baudrate4() As Baudrate4DataTable
        Get
            Return Me.tableBaudrate4
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SampleSpeed() As SampleSpeedDataTable
        Get
            Return Me.tableSampleSpeed
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Baudrate5() As Baudrate5DataTable
        Get
            Return Me.tableBaudrate5
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property S203TAD_Type() As S203TAD_TypeDataTable
        Get
            Return Me.tableS203TAD_Type
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property S203TAD_Udm() As S203TAD_UdmDataTable
        Get
            Return Me.tableS203TAD_Udm
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Baudrate6() As Baudrate6DataTable
        Get
            Return Me.tableBaudrate6
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BaudrateCAN() As BaudrateCANDataTable
        Get
            Return Me.tableBaudrateCAN
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TimeZone() As TimeZoneDataTable
        Get
            Return Me.tableTimeZone
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TargetTypeTWS5() As TargetTypeTWS5DataTable
        Get
            Return Me.tableTargetTypeTWS5
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property TimeZone2() As TimeZone2DataTable
        Get
            Return Me.tableTimeZone2
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property SharedMemorySize() As SharedMemorySizeDataTable
        Get
            Return Me.tableSharedMemorySize
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ID_Nome() As ID_NomeDataTable
        Get
            Return Me.tableID_Nome
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property S203TAD_Rogowski() As S203TAD_RogowskiDataTable
        Get
            Return Me.tableS203TAD_Rogowski
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Baudrate7() As Baudrate7DataTable
        Get
            Return Me.tableBaudrate7
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property BaudrateZSG2() As BaudrateZSG2DataTable
        Get
            Return Me.tableBaudrateZSG2
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property T201_Modello() As T201_ModelloDataTable
        Get
            Return Me.tableT201_Modello
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Z4RTD2SI_Range() As Z4RTD2SI_RangeDataTable
        Get
            Return Me.tableZ4RTD2SI_Range
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
End Class
End Namespace
