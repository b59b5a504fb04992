Option Strict Off
Option Explicit On

Namespace DS
'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("TabelleLinguaDS"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class TabelleLinguaDS
    Inherits Global.System.Data.DataSet
    
    Private tableTipoMisura10DIN As TipoMisura10DINDataTable
    
    Private tableTotalizzatori10DIN As Totalizzatori10DINDataTable
    
    Private tableModoLedZ10DOUT As ModoLedZ10DOUTDataTable
    
    Private tableStrParity As StrParityDataTable
    
    Private tableZ8AI_Active As Z8AI_ActiveDataTable
    
    Private tableZ8AI_Diff As Z8AI_DiffDataTable
    
    Private tableZ8AI_CMFLT As Z8AI_CMFLTDataTable
    
    Private tableZ8AI_CMFLTEN As Z8AI_CMFLTENDataTable
    
    Private tableZ8AI_Prec As Z8AI_PrecDataTable
    
    Private tableZ8AI_CM As Z8AI_CMDataTable
    
    Private tableZ8AI_Mode As Z8AI_ModeDataTable
    
    Private tableSerialTask As SerialTaskDataTable
    
    Private tableTipoMisuraRTU_DI As TipoMisuraRTU_DIDataTable
    
    Private tableTipoMisuraRTU_AI As TipoMisuraRTU_AIDataTable
    
    Private tableTipoMisuraRTU_DO As TipoMisuraRTU_DODataTable
    
    Private tableZDIO_Mode As ZDIO_ModeDataTable
    
    Private tableZDIO_RitardoAllarme As ZDIO_RitardoAllarmeDataTable
    
    Private tableMaxChannels As MaxChannelsDataTable
    
    Private tableuRTU_FreqCamp As uRTU_FreqCampDataTable
    
    Private tableuRTU_AccensioneModem As uRTU_AccensioneModemDataTable
    
    Private tableZ4RTD2_Filtro As Z4RTD2_FiltroDataTable
    
    Private tableZ4RTD2_Fault As Z4RTD2_FaultDataTable
    
    Private tableZ203_GrandezzaRitrasmessa As Z203_GrandezzaRitrasmessaDataTable
    
    Private tableZ203_TipoSegnale As Z203_TipoSegnaleDataTable
    
    Private tableZSG_FreqCamp As ZSG_FreqCampDataTable
    
    Private tableZSG_TipoIO As ZSG_TipoIODataTable
    
    Private tableZSG_CompOut As ZSG_CompOutDataTable
    
    Private tableS311_TipoIngresso As S311_TipoIngressoDataTable
    
    Private tableS311_TipoAllarme As S311_TipoAllarmeDataTable
    
    Private tableS311_UscitaRitrasmessa As S311_UscitaRitrasmessaDataTable
    
    Private tableS311_BurnOut As S311_BurnOutDataTable
    
    Private tableS311_Cifre As S311_CifreDataTable
    
    Private tableS401_Lingue As S401_LingueDataTable
    
    Private tableS401_Cifre As S401_CifreDataTable
    
    Private tableS401_Funzioni As S401_FunzioniDataTable
    
    Private tableS401_TriggerMode As S401_TriggerModeDataTable
    
    Private tableS203T_FaseRit As S203T_FaseRitDataTable
    
    Private tableS203T_TA As S203T_TADataTable
    
    Private tableZ4TC2_TipoIngresso As Z4TC2_TipoIngressoDataTable
    
    Private tableS311D_TipoIngresso As S311D_TipoIngressoDataTable
    
    Private tableZSG_Mode As ZSG_ModeDataTable
    
    Private tableZDAQPID_TipoIngresso As ZDAQPID_TipoIngressoDataTable
    
    Private tableZDAQPID_Mode As ZDAQPID_ModeDataTable
    
    Private tableZDAQPID_TipoUscita As ZDAQPID_TipoUscitaDataTable
    
    Private tableZ203_1_GrandezzaRitrasmessa As Z203_1_GrandezzaRitrasmessaDataTable
    
    Private tableZ203_1_Frequenza As Z203_1_FrequenzaDataTable
    
    Private tableZ203_1_TipoUscita As Z203_1_TipoUscitaDataTable
    
    Private tableZ204_InputScale As Z204_InputScaleDataTable
    
    Private tableZ204_OutSet As Z204_OutSetDataTable
    
    Private tableS203TAD_InputType As S203TAD_InputTypeDataTable
    
    Private tableS203TAD_FaseRit As S203TAD_FaseRitDataTable
    
    Private tableS203TAD_Ritrasmessa As S203TAD_RitrasmessaDataTable
    
    Private tableS203TAD_OutputType As S203TAD_OutputTypeDataTable
    
    Private tableS203TAD_LogicDO As S203TAD_LogicDODataTable
    
    Private tableS203TAD_FunzioneDO As S203TAD_FunzioneDODataTable
    
    Private tableS203TAD_CounterDO As S203TAD_CounterDODataTable
    
    Private tableS203TAD_DisplayMode As S203TAD_DisplayModeDataTable
    
    Private tableStratonModemAvailable As StratonModemAvailableDataTable
    
    Private tableScrittureModbus As ScrittureModbusDataTable
    
    Private tableNTP_SyncFrequency As NTP_SyncFrequencyDataTable
    
    Private tableTelecontrolloDeleteAfter As TelecontrolloDeleteAfterDataTable
    
    Private tableTelecontrolloPeriodo As TelecontrolloPeriodoDataTable
    
    Private tableS203TAD_FaseRitDigitale As S203TAD_FaseRitDigitaleDataTable
    
    Private tableDdnsTypes As DdnsTypesDataTable
    
    Private tableZSG2_Mode As ZSG2_ModeDataTable
    
    Private tableZSG2_MeasureType As ZSG2_MeasureTypeDataTable
    
    Private tableZSG2_Udm As ZSG2_UdmDataTable
    
    Private tableZSG2_Risoluzione As ZSG2_RisoluzioneDataTable
    
    Private tableZSG2_DigitalOutMode As ZSG2_DigitalOutModeDataTable
    
    Private tableZSG2_DigitalInputMode As ZSG2_DigitalInputModeDataTable
    
    Private tableZSG2_FpOrder As ZSG2_FpOrderDataTable
    
    Private tableZSG2_AcqTara As ZSG2_AcqTaraDataTable
    
    Private tableT201_Modo As T201_ModoDataTable
    
    Private tableT201_AlarmType As T201_AlarmTypeDataTable
    
    Private tableZSG_Polarity As ZSG_PolarityDataTable
    
    Private tableUPSMode As UPSModeDataTable
    
    Private tableZ4RTD2SI_Filtro As Z4RTD2SI_FiltroDataTable
    
    Private tableZ4RTD2SI_Fault As Z4RTD2SI_FaultDataTable
    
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
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("TipoMisura10DIN")) Is Nothing) Then
                MyBase.Tables.Add(New TipoMisura10DINDataTable(ds.Tables("TipoMisura10DIN")))
            End If
            If (Not (ds.Tables("Totalizzatori10DIN")) Is Nothing) Then
                MyBase.Tables.Add(New Totalizzatori10DINDataTable(ds.Tables("Totalizzatori10DIN")))
            End If
            If (Not (ds.Tables("ModoLedZ10DOUT")) Is Nothing) Then
                MyBase.Tables.Add(New ModoLedZ10DOUTDataTable(ds.Tables("ModoLedZ10DOUT")))
            End If
            If (Not (ds.Tables("StrParity")) Is Nothing) Then
                MyBase.Tables.Add(New StrParityDataTable(ds.Tables("StrParity")))
            End If
            If (Not (ds.Tables("Z8AI_Active")) Is Nothing) Then
                MyBase.Tables.Add(New Z8AI_ActiveDataTable(ds.Tables("Z8AI_Active")))
            End If
            If (Not (ds.Tables("Z8AI_Diff")) Is Nothing) Then
                MyBase.Tables.Add(New Z8AI_DiffDataTable(ds.Tables("Z8AI_Diff")))
            End If
            If (Not (ds.Tables("Z8AI_CMFLT")) Is Nothing) Then
                MyBase.Tables.Add(New Z8AI_CMFLTDataTable(ds.Tables("Z8AI_CMFLT")))
            End If
            If (Not (ds.Tables("Z8AI_CMFLTEN")) Is Nothing) Then
                MyBase.Tables.Add(New Z8AI_CMFLTENDataTable(ds.Tables("Z8AI_CMFLTEN")))
            End If
            If (Not (ds.Tables("Z8AI_Prec")) Is Nothing) Then
                MyBase.Tables.Add(New Z8AI_PrecDataTable(ds.Tables("Z8AI_Prec")))
            End If
            If (Not (ds.Tables("Z8AI_CM")) Is Nothing) Then
                MyBase.Tables.Add(New Z8AI_CMDataTable(ds.Tables("Z8AI_CM")))
            End If
            If (Not (ds.Tables("Z8AI_Mode")) Is Nothing) Then
                MyBase.Tables.Add(New Z8AI_ModeDataTable(ds.Tables("Z8AI_Mode")))
            End If
            If (Not (ds.Tables("SerialTask")) Is Nothing) Then
                MyBase.Tables.Add(New SerialTaskDataTable(ds.Tables("SerialTask")))
            End If
            If (Not (ds.Tables("TipoMisuraRTU_DI")) Is Nothing) Then
                MyBase.Tables.Add(New TipoMisuraRTU_DIDataTable(ds.Tables("TipoMisuraRTU_DI")))
            End If
            If (Not (ds.Tables("TipoMisuraRTU_AI")) Is Nothing) Then
                MyBase.Tables.Add(New TipoMisuraRTU_AIDataTable(ds.Tables("TipoMisuraRTU_AI")))
            End If
            If (Not (ds.Tables("TipoMisuraRTU_DO")) Is Nothing) Then
                MyBase.Tables.Add(New TipoMisuraRTU_DODataTable(ds.Tables("TipoMisuraRTU_DO")))
            End If
            If (Not (ds.Tables("ZDIO_Mode")) Is Nothing) Then
                MyBase.Tables.Add(New ZDIO_ModeDataTable(ds.Tables("ZDIO_Mode")))
            End If
            If (Not (ds.Tables("ZDIO_RitardoAllarme")) Is Nothing) Then
                MyBase.Tables.Add(New ZDIO_RitardoAllarmeDataTable(ds.Tables("ZDIO_RitardoAllarme")))
            End If
            If (Not (ds.Tables("MaxChannels")) Is Nothing) Then
                MyBase.Tables.Add(New MaxChannelsDataTable(ds.Tables("MaxChannels")))
            End If
            If (Not (ds.Tables("uRTU_FreqCamp")) Is Nothing) Then
                MyBase.Tables.Add(New uRTU_FreqCampDataTable(ds.Tables("uRTU_FreqCamp")))
            End If
            If (Not (ds.Tables("uRTU_AccensioneModem")) Is Nothing) Then
                MyBase.Tables.Add(New uRTU_AccensioneModemDataTable(ds.Tables("uRTU_AccensioneModem")))
            End If
            If (Not (ds.Tables("Z4RTD2_Filtro")) Is Nothing) Then
                MyBase.Tables.Add(New Z4RTD2_FiltroDataTable(ds.Tables("Z4RTD2_Filtro")))
            End If
            If (Not (ds.Tables("Z4RTD2_Fault")) Is Nothing) Then
                MyBase.Tables.Add(New Z4RTD2_FaultDataTable(ds.Tables("Z4RTD2_Fault")))
            End If
            If (Not (ds.Tables("Z203_GrandezzaRitrasmessa")) Is Nothing) Then
                MyBase.Tables.Add(New Z203_GrandezzaRitrasmessaDataTable(ds.Tables("Z203_GrandezzaRitrasmessa")))
            End If
            If (Not (ds.Tables("Z203_TipoSegnale")) Is Nothing) Then
                MyBase.Tables.Add(New Z203_TipoSegnaleDataTable(ds.Tables("Z203_TipoSegnale")))
            End If
            If (Not (ds.Tables("ZSG_FreqCamp")) Is Nothing) Then
                MyBase.Tables.Add(New ZSG_FreqCampDataTable(ds.Tables("ZSG_FreqCamp")))
            End If
            If (Not (ds.Tables("ZSG_TipoIO")) Is Nothing) Then
                MyBase.Tables.Add(New ZSG_TipoIODataTable(ds.Tables("ZSG_TipoIO")))
            End If
            If (Not (ds.Tables("ZSG_CompOut")) Is Nothing) Then
                MyBase.Tables.Add(New ZSG_CompOutDataTable(ds.Tables("ZSG_CompOut")))
            End If
            If (Not (ds.Tables("S311_TipoIngresso")) Is Nothing) Then
                MyBase.Tables.Add(New S311_TipoIngressoDataTable(ds.Tables("S311_TipoIngresso")))
            End If
            If (Not (ds.Tables("S311_TipoAllarme")) Is Nothing) Then
                MyBase.Tables.Add(New S311_TipoAllarmeDataTable(ds.Tables("S311_TipoAllarme")))
            End If
            If (Not (ds.Tables("S311_UscitaRitrasmessa")) Is Nothing) Then
                MyBase.Tables.Add(New S311_UscitaRitrasmessaDataTable(ds.Tables("S311_UscitaRitrasmessa")))
            End If
            If (Not (ds.Tables("S311_BurnOut")) Is Nothing) Then
                MyBase.Tables.Add(New S311_BurnOutDataTable(ds.Tables("S311_BurnOut")))
            End If
            If (Not (ds.Tables("S311_Cifre")) Is Nothing) Then
                MyBase.Tables.Add(New S311_CifreDataTable(ds.Tables("S311_Cifre")))
            End If
            If (Not (ds.Tables("S401_Lingue")) Is Nothing) Then
                MyBase.Tables.Add(New S401_LingueDataTable(ds.Tables("S401_Lingue")))
            End If
            If (Not (ds.Tables("S401_Cifre")) Is Nothing) Then
                MyBase.Tables.Add(New S401_CifreDataTable(ds.Tables("S401_Cifre")))
            End If
            If (Not (ds.Tables("S401_Funzioni")) Is Nothing) Then
                MyBase.Tables.Add(New S401_FunzioniDataTable(ds.Tables("S401_Funzioni")))
            End If
            If (Not (ds.Tables("S401_TriggerMode")) Is Nothing) Then
                MyBase.Tables.Add(New S401_TriggerModeDataTable(ds.Tables("S401_TriggerMode")))
            End If
            If (Not (ds.Tables("S203T_FaseRit")) Is Nothing) Then
                MyBase.Tables.Add(New S203T_FaseRitDataTable(ds.Tables("S203T_FaseRit")))
            End If
            If (Not (ds.Tables("S203T_TA")) Is Nothing) Then
                MyBase.Tables.Add(New S203T_TADataTable(ds.Tables("S203T_TA")))
            End If
            If (Not (ds.Tables("Z4TC2_TipoIngresso")) Is Nothing) Then
                MyBase.Tables.Add(New Z4TC2_TipoIngressoDataTable(ds.Tables("Z4TC2_TipoIngresso")))
            End If
            If (Not (ds.Tables("S311D_TipoIngresso")) Is Nothing) Then
                MyBase.Tables.Add(New S311D_TipoIngressoDataTable(ds.Tables("S311D_TipoIngresso")))
            End If
            If (Not (ds.Tables("ZSG_Mode")) Is Nothing) Then
                MyBase.Tables.Add(New ZSG_ModeDataTable(ds.Tables("ZSG_Mode")))
            End If
            If (Not (ds.Tables("ZDAQPID_TipoIngresso")) Is Nothing) Then
                MyBase.Tables.Add(New ZDAQPID_TipoIngressoDataTable(ds.Tables("ZDAQPID_TipoIngresso")))
            End If
            If (Not (ds.Tables("ZDAQPID_Mode")) Is Nothing) Then
                MyBase.Tables.Add(New ZDAQPID_ModeDataTable(ds.Tables("ZDAQPID_Mode")))
            End If
            If (Not (ds.Tables("ZDAQPID_TipoUscita")) Is Nothing) Then
                MyBase.Tables.Add(New ZDAQPID_TipoUscitaDataTable(ds.Tables("ZDAQPID_TipoUscita")))
            End If
            If (Not (ds.Tables("Z203_1_GrandezzaRitrasmessa")) Is Nothing) Then
                MyBase.Tables.Add(New Z203_1_GrandezzaRitrasmessaDataTable(ds.Tables("Z203_1_GrandezzaRitrasmessa")))
            End If
            If (Not (ds.Tables("Z203_1_Frequenza")) Is Nothing) Then
                MyBase.Tables.Add(New Z203_1_FrequenzaDataTable(ds.Tables("Z203_1_Frequenza")))
            End If
            If (Not (ds.Tables("Z203_1_TipoUscita")) Is Nothing) Then
                MyBase.Tables.Add(New Z203_1_TipoUscitaDataTable(ds.Tables("Z203_1_TipoUscita")))
            End If
            If (Not (ds.Tables("Z204_InputScale")) Is Nothing) Then
                MyBase.Tables.Add(New Z204_InputScaleDataTable(ds.Tables("Z204_InputScale")))
            End If
            If (Not (ds.Tables("Z204_OutSet")) Is Nothing) Then
                MyBase.Tables.Add(New Z204_OutSetDataTable(ds.Tables("Z204_OutSet")))
            End If
            If (Not (ds.Tables("S203TAD_InputType")) Is Nothing) Then
                MyBase.Tables.Add(New S203TAD_InputTypeDataTable(ds.Tables("S203TAD_InputType")))
            End If
            If (Not (ds.Tables("S203TAD_FaseRit")) Is Nothing) Then
                MyBase.Tables.Add(New S203TAD_FaseRitDataTable(ds.Tables("S203TAD_FaseRit")))
            End If
            If (Not (ds.Tables("S203TAD_Ritrasmessa")) Is Nothing) Then
                MyBase.Tables.Add(New S203TAD_RitrasmessaDataTable(ds.Tables("S203TAD_Ritrasmessa")))
            End If
            If (Not (ds.Tables("S203TAD_OutputType")) Is Nothing) Then
                MyBase.Tables.Add(New S203TAD_OutputTypeDataTable(ds.Tables("S203TAD_OutputType")))
            End If
            If (Not (ds.Tables("S203TAD_LogicDO")) Is Nothing) Then
                MyBase.Tables.Add(New S203TAD_LogicDODataTable(ds.Tables("S203TAD_LogicDO")))
            End If
            If (Not (ds.Tables("S203TAD_FunzioneDO")) Is Nothing) Then
                MyBase.Tables.Add(New S203TAD_FunzioneDODataTable(ds.Tables("S203TAD_FunzioneDO")))
            End If
            If (Not (ds.Tables("S203TAD_CounterDO")) Is Nothing) Then
                MyBase.Tables.Add(New S203TAD_CounterDODataTable(ds.Tables("S203TAD_CounterDO")))
            End If
            If (Not (ds.Tables("S203TAD_DisplayMode")) Is Nothing) Then
                MyBase.Tables.Add(New S203TAD_DisplayModeDataTable(ds.Tables("S203TAD_DisplayMode")))
            End If
            If (Not (ds.Tables("StratonModemAvailable")) Is Nothing) Then
                MyBase.Tables.Add(New StratonModemAvailableDataTable(ds.Tables("StratonModemAvailable")))
            End If
            If (Not (ds.Tables("ScrittureModbus")) Is Nothing) Then
                MyBase.Tables.Add(New ScrittureModbusDataTable(ds.Tables("ScrittureModbus")))
            End If
            If (Not (ds.Tables("NTP_SyncFrequency")) Is Nothing) Then
                MyBase.Tables.Add(New NTP_SyncFrequencyDataTable(ds.Tables("NTP_SyncFrequency")))
            End If
            If (Not (ds.Tables("TelecontrolloDeleteAfter")) Is Nothing) Then
                MyBase.Tables.Add(New TelecontrolloDeleteAfterDataTable(ds.Tables("TelecontrolloDeleteAfter")))
            End If
            If (Not (ds.Tables("TelecontrolloPeriodo")) Is Nothing) Then
                MyBase.Tables.Add(New TelecontrolloPeriodoDataTable(ds.Tables("TelecontrolloPeriodo")))
            End If
            If (Not (ds.Tables("S203TAD_FaseRitDigitale")) Is Nothing) Then
                MyBase.Tables.Add(New S203TAD_FaseRitDigitaleDataTable(ds.Tables("S203TAD_FaseRitDigitale")))
            End If
            If (Not (ds.Tables("DdnsTypes")) Is Nothing) Then
                MyBase.Tables.Add(New DdnsTypesDataTable(ds.Tables("DdnsTypes")))
            End If
            If (Not (ds.Tables("ZSG2_Mode")) Is Nothing) Then
                MyBase.Tables.Add(New ZSG2_ModeDataTable(ds.Tables("ZSG2_Mode")))
            End If
            If (Not (ds.Tables("ZSG2_MeasureType")) Is Nothing) Then
                MyBase.Tables.Add(New ZSG2_MeasureTypeDataTable(ds.Tables("ZSG2_MeasureType")))
            End If
            If (Not (ds.Tables("ZSG2_Udm")) Is Nothing) Then
                MyBase.Tables.Add(New ZSG2_UdmDataTable(ds.Tables("ZSG2_Udm")))
            End If
            If (Not (ds.Tables("ZSG2_Risoluzione")) Is Nothing) Then
                MyBase.Tables.Add(New ZSG2_RisoluzioneDataTable(ds.Tables("ZSG2_Risoluzione")))
            End If
            If (Not (ds.Tables("ZSG2_DigitalOutMode")) Is Nothing) Then
                MyBase.Tables.Add(New ZSG2_DigitalOutModeDataTable(ds.Tables("ZSG2_DigitalOutMode")))
            End If
            If (Not (ds.Tables("ZSG2_DigitalInputMode")) Is Nothing) Then
                MyBase.Tables.Add(New ZSG2_DigitalInputModeDataTable(ds.Tables("ZSG2_DigitalInputMode")))
            End If
            If (Not (ds.Tables("ZSG2_FpOrder")) Is Nothing) Then
                MyBase.Tables.Add(New ZSG2_FpOrderDataTable(ds.Tables("ZSG2_FpOrder")))
            End If
            If (Not (ds.Tables("ZSG2_AcqTara")) Is Nothing) Then
                MyBase.Tables.Add(New ZSG2_AcqTaraDataTable(ds.Tables("ZSG2_AcqTara")))
            End If
            If (Not (ds.Tables("T201_Modo")) Is Nothing) Then
                MyBase.Tables.Add(New T201_ModoDataTable(ds.Tables("T201_Modo")))
            End If
            If (Not (ds.Tables("T201_AlarmType")) Is Nothing) Then
                MyBase.Tables.Add(New T201_AlarmTypeDataTable(ds.Tables("T201_AlarmType")))
            End If
            If (Not (ds.Tables("ZSG_Polarity")) Is Nothing) Then
                MyBase.Tables.Add(New ZSG_PolarityDataTable(ds.Tables("ZSG_Polarity")))
            End If
            If (Not (ds.Tables("UPSMode")) Is Nothing) Then
                MyBase.Tables.Add(New UPSModeDataTable(ds.Tables("UPSMode")))
            End If
            If (Not (ds.Tables("Z4RTD2SI_Filtro")) Is Nothing) Then
                MyBase.Tables.Add(New Z4RTD2SI_FiltroDataTable(ds.Tables("Z4RTD2SI_Filtro")))
            End If
            If (Not (ds.Tables("Z4RTD2SI_Fault")) Is Nothing) Then
                MyBase.Tables.Add(New Z4RTD2SI_FaultDataTable(ds.Tables("Z4RTD2SI_Fault")))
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
    Public ReadOnly Property TipoMisura10DIN() As TipoMisura10DINDataTable
        Get
            Return Me.tableTipoMisura10DIN
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Totalizzatori10DIN() As Totalizzatori10DINDataTable
        Get
            Return Me.tableTotalizzatori10DIN
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ModoLedZ10DOUT() As ModoLedZ10DOUTDataTable
        Get
            Return Me.tableModoLedZ10DOUT
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property StrParity() As StrParityDataTable
        Get
            Return Me.tableStrParity
        End Get
    End Property
    
End Class
    
End Namespace
