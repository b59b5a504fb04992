Option Strict Off
Option Explicit On

Namespace DS
Partial Public Class TabelleLinguaDS
    Inherits Global.System.Data.DataSet
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property DdnsTypes() As DdnsTypesDataTable
        Get
            Return Me.tableDdnsTypes
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ZSG2_Mode() As ZSG2_ModeDataTable
        Get
            Return Me.tableZSG2_Mode
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ZSG2_MeasureType() As ZSG2_MeasureTypeDataTable
        Get
            Return Me.tableZSG2_MeasureType
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ZSG2_Udm() As ZSG2_UdmDataTable
        Get
            Return Me.tableZSG2_Udm
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ZSG2_Risoluzione() As ZSG2_RisoluzioneDataTable
        Get
            Return Me.tableZSG2_Risoluzione
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ZSG2_DigitalOutMode() As ZSG2_DigitalOutModeDataTable
        Get
            Return Me.tableZSG2_DigitalOutMode
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ZSG2_DigitalInputMode() As ZSG2_DigitalInputModeDataTable
        Get
            Return Me.tableZSG2_DigitalInputMode
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ZSG2_FpOrder() As ZSG2_FpOrderDataTable
        Get
            Return Me.tableZSG2_FpOrder
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ZSG2_AcqTara() As ZSG2_AcqTaraDataTable
        Get
            Return Me.tableZSG2_AcqTara
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property T201_Modo() As T201_ModoDataTable
        Get
            Return Me.tableT201_Modo
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property T201_AlarmType() As T201_AlarmTypeDataTable
        Get
            Return Me.tableT201_AlarmType
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ZSG_Polarity() As ZSG_PolarityDataTable
        Get
            Return Me.tableZSG_Polarity
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property UPSMode() As UPSModeDataTable
        Get
            Return Me.tableUPSMode
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Z4RTD2SI_Filtro() As Z4RTD2SI_FiltroDataTable
        Get
            Return Me.tableZ4RTD2SI_Filtro
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Z4RTD2SI_Fault() As Z4RTD2SI_FaultDataTable
        Get
            Return Me.tableZ4RTD2SI_Fault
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
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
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
        Dim cln As TabelleLinguaDS = CType(MyBase.Clone,TabelleLinguaDS)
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
    
End Class
End Namespace
