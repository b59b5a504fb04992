' Points this typed DataSet's table fields at the DataTable objects currently held in its Tables
' collection, one fixed table name at a time, and optionally has each table refresh its own state.
' For every table the method looks it up by name, casts it to the matching typed table class, and
' stores it in the private field the rest of the partial class reads. When initTable is True and
' the lookup found a table, it also calls that table's own InitVars. The fields are shared state,
' so the method has to run whenever the Tables collection may have been replaced or changed. The
' blocks run in a fixed order, and no block reads a value set by an earlier one.
Option Strict Off
Option Explicit On

Namespace DS
Partial Public Class TabelleLinguaDS
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this method by default, so stopping inside
    ''' it needs an explicit breakpoint. GeneratedCode only labels the producing tool and does
    ''' nothing at run time. The method is Friend, so only code in the same assembly can call it.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "17.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        ' Tables(name) returns Nothing when no table has that name, and CType of Nothing gives
        ' Nothing, so a missing table leaves this field Nothing without an error. A table found
        ' under the name but of another class raises InvalidCastException instead, even with
        ' Option Strict Off.
        Me.tableTipoMisura10DIN = CType(MyBase.Tables("TipoMisura10DIN"),TipoMisura10DINDataTable)
        ' The field above is assigned whatever initTable is; the flag only decides whether the
        ' nested InitVars also runs. With False the fields are rebound but each table's own state
        ' is left untouched.
        If (initTable = true) Then
            ' Not binds more loosely than Is, so this reads as Not (field Is Nothing), the same as
            ' IsNot Nothing. A table absent from the collection therefore skips the nested call
            ' instead of failing on a Nothing reference.
            If (Not (Me.tableTipoMisura10DIN) Is Nothing) Then
                ' Calls the InitVars declared on the typed table class, not this DataSet method,
                ' so its effect is defined by that class.
                Me.tableTipoMisura10DIN.InitVars
            End If
        End If
        ' A name lookup first tries an exact-case match and falls back to a case-insensitive match
        ' only when that match is unique. The string literal must therefore stay equal to the
        ' table's TableName if the table is renamed.
        Me.tableTotalizzatori10DIN = CType(MyBase.Tables("Totalizzatori10DIN"),Totalizzatori10DINDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTotalizzatori10DIN) Is Nothing) Then
                Me.tableTotalizzatori10DIN.InitVars
            End If
        End If
        ' Each block stands alone. If the cast here throws, every field assigned above already
        ' points at the new tables, while this field and all later ones keep their previous
        ' references.
        Me.tableModoLedZ10DOUT = CType(MyBase.Tables("ModoLedZ10DOUT"),ModoLedZ10DOUTDataTable)
        If (initTable = true) Then
            If (Not (Me.tableModoLedZ10DOUT) Is Nothing) Then
                Me.tableModoLedZ10DOUT.InitVars
            End If
        End If
        ' MyBase.Tables reads the base DataSet collection directly, even if this partial class
        ' declares its own member named Tables.
        Me.tableStrParity = CType(MyBase.Tables("StrParity"),StrParityDataTable)
        If (initTable = true) Then
            If (Not (Me.tableStrParity) Is Nothing) Then
                Me.tableStrParity.InitVars
            End If
        End If
        ' Example: if the collection holds no table named Z8AI_Active, this field becomes Nothing
        ' and the If below skips it. Code that later reads the field must allow for Nothing.
        Me.tableZ8AI_Active = CType(MyBase.Tables("Z8AI_Active"),Z8AI_ActiveDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZ8AI_Active) Is Nothing) Then
                Me.tableZ8AI_Active.InitVars
            End If
        End If
        ' initTable is passed ByVal and never reassigned in this method, so every block here tests
        ' the same value.
        Me.tableZ8AI_Diff = CType(MyBase.Tables("Z8AI_Diff"),Z8AI_DiffDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZ8AI_Diff) Is Nothing) Then
                Me.tableZ8AI_Diff.InitVars
            End If
        End If
        ' The name string and the cast target must name the same table. Pairing this string with
        ' another table's class would throw InvalidCastException whenever this table is present.
        Me.tableZ8AI_CMFLT = CType(MyBase.Tables("Z8AI_CMFLT"),Z8AI_CMFLTDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZ8AI_CMFLT) Is Nothing) Then
                Me.tableZ8AI_CMFLT.InitVars
            End If
        End If
        ' Lookups are by name only, with no namespace argument, so tables that share a name across
        ' namespaces could make the lookup ambiguous.
        Me.tableZ8AI_CMFLTEN = CType(MyBase.Tables("Z8AI_CMFLTEN"),Z8AI_CMFLTENDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZ8AI_CMFLTEN) Is Nothing) Then
                Me.tableZ8AI_CMFLTEN.InitVars
            End If
        End If
        ' With an unchanged Tables collection, running the method again assigns the same
        ' references. Any other effect of repeating the nested call depends on the table class.
        Me.tableZ8AI_Prec = CType(MyBase.Tables("Z8AI_Prec"),Z8AI_PrecDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZ8AI_Prec) Is Nothing) Then
                Me.tableZ8AI_Prec.InitVars
            End If
        End If
        ' When the cast succeeds, the field and the collection entry are the same object, so a
        ' change made through either one is visible through the other.
        Me.tableZ8AI_CM = CType(MyBase.Tables("Z8AI_CM"),Z8AI_CMDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZ8AI_CM) Is Nothing) Then
                Me.tableZ8AI_CM.InitVars
            End If
        End If
        ' Explicit CType keeps the conversion checked at run time. Option Strict Off does not
        ' loosen that check.
        Me.tableZ8AI_Mode = CType(MyBase.Tables("Z8AI_Mode"),Z8AI_ModeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZ8AI_Mode) Is Nothing) Then
                Me.tableZ8AI_Mode.InitVars
            End If
        End If
        ' The field holds whatever object the collection held at the moment of the lookup. A table
        ' added later under this name stays invisible here until the method runs again.
        Me.tableSerialTask = CType(MyBase.Tables("SerialTask"),SerialTaskDataTable)
        If (initTable = true) Then
            If (Not (Me.tableSerialTask) Is Nothing) Then
                Me.tableSerialTask.InitVars
            End If
        End If
        ' To add a table, add a typed field and one more block in this same three-step form. A
        ' field with no block here is never rebound from the collection.
        Me.tableTipoMisuraRTU_DI = CType(MyBase.Tables("TipoMisuraRTU_DI"),TipoMisuraRTU_DIDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTipoMisuraRTU_DI) Is Nothing) Then
                Me.tableTipoMisuraRTU_DI.InitVars
            End If
        End If
        ' The nested call runs only after this block's own field is set, so it sees the table
        ' bound here. Fields of blocks further down still hold their old values at that point.
        Me.tableTipoMisuraRTU_AI = CType(MyBase.Tables("TipoMisuraRTU_AI"),TipoMisuraRTU_AIDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTipoMisuraRTU_AI) Is Nothing) Then
                Me.tableTipoMisuraRTU_AI.InitVars
            End If
        End If
        ' Block order matters only when a cast fails, because that decides which fields were
        ' already updated.
        Me.tableTipoMisuraRTU_DO = CType(MyBase.Tables("TipoMisuraRTU_DO"),TipoMisuraRTU_DODataTable)
        If (initTable = true) Then
            If (Not (Me.tableTipoMisuraRTU_DO) Is Nothing) Then
                Me.tableTipoMisuraRTU_DO.InitVars
            End If
        End If
        ' The name is matched against DataTable.TableName, not against the field or class name,
        ' although in this method the three spellings agree.
        Me.tableZDIO_Mode = CType(MyBase.Tables("ZDIO_Mode"),ZDIO_ModeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZDIO_Mode) Is Nothing) Then
                Me.tableZDIO_Mode.InitVars
            End If
        End If
        ' A table removed from the collection turns this field to Nothing on the next run instead
        ' of keeping a stale reference.
        Me.tableZDIO_RitardoAllarme = CType(MyBase.Tables("ZDIO_RitardoAllarme"),ZDIO_RitardoAllarmeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZDIO_RitardoAllarme) Is Nothing) Then
                Me.tableZDIO_RitardoAllarme.InitVars
            End If
        End If
        ' Example: with initTable False and MaxChannels present, only this assignment runs; the
        ' table's InitVars is not called.
        Me.tableMaxChannels = CType(MyBase.Tables("MaxChannels"),MaxChannelsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableMaxChannels) Is Nothing) Then
                Me.tableMaxChannels.InitVars
            End If
        End If
        ' The lowercase leading letter in this name must match the TableName exactly for the
        ' first, exact-case lookup to find it.
        Me.tableuRTU_FreqCamp = CType(MyBase.Tables("uRTU_FreqCamp"),uRTU_FreqCampDataTable)
        If (initTable = true) Then
            If (Not (Me.tableuRTU_FreqCamp) Is Nothing) Then
                Me.tableuRTU_FreqCamp.InitVars
            End If
        End If
        ' A failed cast here ends the method with an exception, so callers that rebuild the tables
        ' should expect this method to throw.
        Me.tableuRTU_AccensioneModem = CType(MyBase.Tables("uRTU_AccensioneModem"),uRTU_AccensioneModemDataTable)
        If (initTable = true) Then
            If (Not (Me.tableuRTU_AccensioneModem) Is Nothing) Then
                Me.tableuRTU_AccensioneModem.InitVars
            End If
        End If
        ' This block and the one below follow the same lookup, cast and conditional-call steps for
        ' two related table names. Each needs its own block.
        Me.tableZ4RTD2_Filtro = CType(MyBase.Tables("Z4RTD2_Filtro"),Z4RTD2_FiltroDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZ4RTD2_Filtro) Is Nothing) Then
                Me.tableZ4RTD2_Filtro.InitVars
            End If
        End If
        Me.tableZ4RTD2_Fault = CType(MyBase.Tables("Z4RTD2_Fault"),Z4RTD2_FaultDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZ4RTD2_Fault) Is Nothing) Then
                Me.tableZ4RTD2_Fault.InitVars
            End If
        End If
        ' A name containing an underscore is matched as a plain string like any other name.
        Me.tableZ203_GrandezzaRitrasmessa = CType(MyBase.Tables("Z203_GrandezzaRitrasmessa"),Z203_GrandezzaRitrasmessaDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZ203_GrandezzaRitrasmessa) Is Nothing) Then
                Me.tableZ203_GrandezzaRitrasmessa.InitVars
            End If
        End If
        Me.tableZ203_TipoSegnale = CType(MyBase.Tables("Z203_TipoSegnale"),Z203_TipoSegnaleDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZ203_TipoSegnale) Is Nothing) Then
                Me.tableZ203_TipoSegnale.InitVars
            End If
        End If
        ' The field keeps its declared typed class, so code that uses it gets typed members
        ' without casting again.
        Me.tableZSG_FreqCamp = CType(MyBase.Tables("ZSG_FreqCamp"),ZSG_FreqCampDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZSG_FreqCamp) Is Nothing) Then
                Me.tableZSG_FreqCamp.InitVars
            End If
        End If
        Me.tableZSG_TipoIO = CType(MyBase.Tables("ZSG_TipoIO"),ZSG_TipoIODataTable)
        If (initTable = true) Then
            If (Not (Me.tableZSG_TipoIO) Is Nothing) Then
                Me.tableZSG_TipoIO.InitVars
            End If
        End If
        Me.tableZSG_CompOut = CType(MyBase.Tables("ZSG_CompOut"),ZSG_CompOutDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZSG_CompOut) Is Nothing) Then
                Me.tableZSG_CompOut.InitVars
            End If
        End If
        ' The nested InitVars is reached only through this method when initTable is True; with
        ' False this table is just rebound.
        Me.tableS311_TipoIngresso = CType(MyBase.Tables("S311_TipoIngresso"),S311_TipoIngressoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableS311_TipoIngresso) Is Nothing) Then
                Me.tableS311_TipoIngresso.InitVars
            End If
        End If
        Me.tableS311_TipoAllarme = CType(MyBase.Tables("S311_TipoAllarme"),S311_TipoAllarmeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableS311_TipoAllarme) Is Nothing) Then
                Me.tableS311_TipoAllarme.InitVars
            End If
        End If
        Me.tableS311_UscitaRitrasmessa = CType(MyBase.Tables("S311_UscitaRitrasmessa"),S311_UscitaRitrasmessaDataTable)
        If (initTable = true) Then
            If (Not (Me.tableS311_UscitaRitrasmessa) Is Nothing) Then
                Me.tableS311_UscitaRitrasmessa.InitVars
            End If
        End If
        Me.tableS311_BurnOut = CType(MyBase.Tables("S311_BurnOut"),S311_BurnOutDataTable)
        If (initTable = true) Then
            If (Not (Me.tableS311_BurnOut) Is Nothing) Then
                Me.tableS311_BurnOut.InitVars
            End If
        End If
        Me.tableS311_Cifre = CType(MyBase.Tables("S311_Cifre"),S311_CifreDataTable)
        If (initTable = true) Then
            If (Not (Me.tableS311_Cifre) Is Nothing) Then
                Me.tableS311_Cifre.InitVars
            End If
        End If
        ' Example: if the S401_Lingue lookup finds a typed table, the field is set and, when
        ' initTable is True, that table's InitVars runs before the S401_Cifre lookup.
        Me.tableS401_Lingue = CType(MyBase.Tables("S401_Lingue"),S401_LingueDataTable)
        If (initTable = true) Then
            If (Not (Me.tableS401_Lingue) Is Nothing) Then
                Me.tableS401_Lingue.InitVars
            End If
        End If
        Me.tableS401_Cifre = CType(MyBase.Tables("S401_Cifre"),S401_CifreDataTable)
        If (initTable = true) Then
            If (Not (Me.tableS401_Cifre) Is Nothing) Then
                Me.tableS401_Cifre.InitVars
            End If
        End If
        Me.tableS401_Funzioni = CType(MyBase.Tables("S401_Funzioni"),S401_FunzioniDataTable)
        If (initTable = true) Then
            If (Not (Me.tableS401_Funzioni) Is Nothing) Then
                Me.tableS401_Funzioni.InitVars
            End If
        End If
        Me.tableS401_TriggerMode = CType(MyBase.Tables("S401_TriggerMode"),S401_TriggerModeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableS401_TriggerMode) Is Nothing) Then
                Me.tableS401_TriggerMode.InitVars
            End If
        End If
        Me.tableS203T_FaseRit = CType(MyBase.Tables("S203T_FaseRit"),S203T_FaseRitDataTable)
        If (initTable = true) Then
            If (Not (Me.tableS203T_FaseRit) Is Nothing) Then
                Me.tableS203T_FaseRit.InitVars
            End If
        End If
        Me.tableS203T_TA = CType(MyBase.Tables("S203T_TA"),S203T_TADataTable)
        If (initTable = true) Then
            If (Not (Me.tableS203T_TA) Is Nothing) Then
                Me.tableS203T_TA.InitVars
            End If
        End If
        Me.tableZ4TC2_TipoIngresso = CType(MyBase.Tables("Z4TC2_TipoIngresso"),Z4TC2_TipoIngressoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZ4TC2_TipoIngresso) Is Nothing) Then
                Me.tableZ4TC2_TipoIngresso.InitVars
            End If
        End If
        ' A similar name such as S311_TipoIngresso above is a separate key. Both blocks must keep
        ' their exact strings for the lookup to work.
        Me.tableS311D_TipoIngresso = CType(MyBase.Tables("S311D_TipoIngresso"),S311D_TipoIngressoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableS311D_TipoIngresso) Is Nothing) Then
                Me.tableS311D_TipoIngresso.InitVars
            End If
        End If
        Me.tableZSG_Mode = CType(MyBase.Tables("ZSG_Mode"),ZSG_ModeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZSG_Mode) Is Nothing) Then
                Me.tableZSG_Mode.InitVars
            End If
        End If
        Me.tableZDAQPID_TipoIngresso = CType(MyBase.Tables("ZDAQPID_TipoIngresso"),ZDAQPID_TipoIngressoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZDAQPID_TipoIngresso) Is Nothing) Then
                Me.tableZDAQPID_TipoIngresso.InitVars
            End If
        End If
        Me.tableZDAQPID_Mode = CType(MyBase.Tables("ZDAQPID_Mode"),ZDAQPID_ModeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZDAQPID_Mode) Is Nothing) Then
                Me.tableZDAQPID_Mode.InitVars
            End If
        End If
        Me.tableZDAQPID_TipoUscita = CType(MyBase.Tables("ZDAQPID_TipoUscita"),ZDAQPID_TipoUscitaDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZDAQPID_TipoUscita) Is Nothing) Then
                Me.tableZDAQPID_TipoUscita.InitVars
            End If
        End If
        ' A numeric part inside the name is matched as text; this key is separate from
        ' Z203_GrandezzaRitrasmessa above.
        Me.tableZ203_1_GrandezzaRitrasmessa = CType(MyBase.Tables("Z203_1_GrandezzaRitrasmessa"),Z203_1_GrandezzaRitrasmessaDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZ203_1_GrandezzaRitrasmessa) Is Nothing) Then
                Me.tableZ203_1_GrandezzaRitrasmessa.InitVars
            End If
        End If
        Me.tableZ203_1_Frequenza = CType(MyBase.Tables("Z203_1_Frequenza"),Z203_1_FrequenzaDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZ203_1_Frequenza) Is Nothing) Then
                Me.tableZ203_1_Frequenza.InitVars
            End If
        End If
        Me.tableZ203_1_TipoUscita = CType(MyBase.Tables("Z203_1_TipoUscita"),Z203_1_TipoUscitaDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZ203_1_TipoUscita) Is Nothing) Then
                Me.tableZ203_1_TipoUscita.InitVars
            End If
        End If
        Me.tableZ204_InputScale = CType(MyBase.Tables("Z204_InputScale"),Z204_InputScaleDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZ204_InputScale) Is Nothing) Then
                Me.tableZ204_InputScale.InitVars
            End If
        End If
        Me.tableZ204_OutSet = CType(MyBase.Tables("Z204_OutSet"),Z204_OutSetDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZ204_OutSet) Is Nothing) Then
                Me.tableZ204_OutSet.InitVars
            End If
        End If
        ' The blocks for names starting S203TAD_ sit next to each other, but none reads another's
        ' field, so they could run in any order.
        Me.tableS203TAD_InputType = CType(MyBase.Tables("S203TAD_InputType"),S203TAD_InputTypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableS203TAD_InputType) Is Nothing) Then
                Me.tableS203TAD_InputType.InitVars
            End If
        End If
        Me.tableS203TAD_FaseRit = CType(MyBase.Tables("S203TAD_FaseRit"),S203TAD_FaseRitDataTable)
        If (initTable = true) Then
            If (Not (Me.tableS203TAD_FaseRit) Is Nothing) Then
                Me.tableS203TAD_FaseRit.InitVars
            End If
        End If
        Me.tableS203TAD_Ritrasmessa = CType(MyBase.Tables("S203TAD_Ritrasmessa"),S203TAD_RitrasmessaDataTable)
        If (initTable = true) Then
            If (Not (Me.tableS203TAD_Ritrasmessa) Is Nothing) Then
                Me.tableS203TAD_Ritrasmessa.InitVars
            End If
        End If
        Me.tableS203TAD_OutputType = CType(MyBase.Tables("S203TAD_OutputType"),S203TAD_OutputTypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableS203TAD_OutputType) Is Nothing) Then
                Me.tableS203TAD_OutputType.InitVars
            End If
        End If
        Me.tableS203TAD_LogicDO = CType(MyBase.Tables("S203TAD_LogicDO"),S203TAD_LogicDODataTable)
        If (initTable = true) Then
            If (Not (Me.tableS203TAD_LogicDO) Is Nothing) Then
                Me.tableS203TAD_LogicDO.InitVars
            End If
        End If
        Me.tableS203TAD_FunzioneDO = CType(MyBase.Tables("S203TAD_FunzioneDO"),S203TAD_FunzioneDODataTable)
        If (initTable = true) Then
            If (Not (Me.tableS203TAD_FunzioneDO) Is Nothing) Then
                Me.tableS203TAD_FunzioneDO.InitVars
            End If
        End If
        Me.tableS203TAD_CounterDO = CType(MyBase.Tables("S203TAD_CounterDO"),S203TAD_CounterDODataTable)
        If (initTable = true) Then
            If (Not (Me.tableS203TAD_CounterDO) Is Nothing) Then
                Me.tableS203TAD_CounterDO.InitVars
            End If
        End If
        Me.tableS203TAD_DisplayMode = CType(MyBase.Tables("S203TAD_DisplayMode"),S203TAD_DisplayModeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableS203TAD_DisplayMode) Is Nothing) Then
                Me.tableS203TAD_DisplayMode.InitVars
            End If
        End If
        ' The name lookup here does not check the table's columns. A table with this name and
        ' class is accepted whatever schema it holds.
        Me.tableStratonModemAvailable = CType(MyBase.Tables("StratonModemAvailable"),StratonModemAvailableDataTable)
        If (initTable = true) Then
            If (Not (Me.tableStratonModemAvailable) Is Nothing) Then
                Me.tableStratonModemAvailable.InitVars
            End If
        End If
        Me.tableScrittureModbus = CType(MyBase.Tables("ScrittureModbus"),ScrittureModbusDataTable)
        If (initTable = true) Then
            If (Not (Me.tableScrittureModbus) Is Nothing) Then
                Me.tableScrittureModbus.InitVars
            End If
        End If
        ' A table the collection lacks gives Nothing here, and that does not stop the blocks that
        ' follow.
        Me.tableNTP_SyncFrequency = CType(MyBase.Tables("NTP_SyncFrequency"),NTP_SyncFrequencyDataTable)
        If (initTable = true) Then
            If (Not (Me.tableNTP_SyncFrequency) Is Nothing) Then
                Me.tableNTP_SyncFrequency.InitVars
            End If
        End If
        Me.tableTelecontrolloDeleteAfter = CType(MyBase.Tables("TelecontrolloDeleteAfter"),TelecontrolloDeleteAfterDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTelecontrolloDeleteAfter) Is Nothing) Then
                Me.tableTelecontrolloDeleteAfter.InitVars
            End If
        End If
        Me.tableTelecontrolloPeriodo = CType(MyBase.Tables("TelecontrolloPeriodo"),TelecontrolloPeriodoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableTelecontrolloPeriodo) Is Nothing) Then
                Me.tableTelecontrolloPeriodo.InitVars
            End If
        End If
        ' This key differs from S203TAD_FaseRit only by its suffix. An exact-case match prevents
        ' the two names from being confused.
        Me.tableS203TAD_FaseRitDigitale = CType(MyBase.Tables("S203TAD_FaseRitDigitale"),S203TAD_FaseRitDigitaleDataTable)
        If (initTable = true) Then
            If (Not (Me.tableS203TAD_FaseRitDigitale) Is Nothing) Then
                Me.tableS203TAD_FaseRitDigitale.InitVars
            End If
        End If
        Me.tableDdnsTypes = CType(MyBase.Tables("DdnsTypes"),DdnsTypesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableDdnsTypes) Is Nothing) Then
                Me.tableDdnsTypes.InitVars
            End If
        End If
        ' The S311_Cifre and S401_Cifre blocks show that the prefix is part of the key; likewise
        ' this name is distinct from ZSG_Mode.
        Me.tableZSG2_Mode = CType(MyBase.Tables("ZSG2_Mode"),ZSG2_ModeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZSG2_Mode) Is Nothing) Then
                Me.tableZSG2_Mode.InitVars
            End If
        End If
        Me.tableZSG2_MeasureType = CType(MyBase.Tables("ZSG2_MeasureType"),ZSG2_MeasureTypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZSG2_MeasureType) Is Nothing) Then
                Me.tableZSG2_MeasureType.InitVars
            End If
        End If
        Me.tableZSG2_Udm = CType(MyBase.Tables("ZSG2_Udm"),ZSG2_UdmDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZSG2_Udm) Is Nothing) Then
                Me.tableZSG2_Udm.InitVars
            End If
        End If
        Me.tableZSG2_Risoluzione = CType(MyBase.Tables("ZSG2_Risoluzione"),ZSG2_RisoluzioneDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZSG2_Risoluzione) Is Nothing) Then
                Me.tableZSG2_Risoluzione.InitVars
            End If
        End If
        Me.tableZSG2_DigitalOutMode = CType(MyBase.Tables("ZSG2_DigitalOutMode"),ZSG2_DigitalOutModeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZSG2_DigitalOutMode) Is Nothing) Then
                Me.tableZSG2_DigitalOutMode.InitVars
            End If
        End If
        Me.tableZSG2_DigitalInputMode = CType(MyBase.Tables("ZSG2_DigitalInputMode"),ZSG2_DigitalInputModeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZSG2_DigitalInputMode) Is Nothing) Then
                Me.tableZSG2_DigitalInputMode.InitVars
            End If
        End If
        Me.tableZSG2_FpOrder = CType(MyBase.Tables("ZSG2_FpOrder"),ZSG2_FpOrderDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZSG2_FpOrder) Is Nothing) Then
                Me.tableZSG2_FpOrder.InitVars
            End If
        End If
        Me.tableZSG2_AcqTara = CType(MyBase.Tables("ZSG2_AcqTara"),ZSG2_AcqTaraDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZSG2_AcqTara) Is Nothing) Then
                Me.tableZSG2_AcqTara.InitVars
            End If
        End If
        ' The null check comes after the assignment, so the field is still set, to Nothing, even
        ' when the nested call is skipped.
        Me.tableT201_Modo = CType(MyBase.Tables("T201_Modo"),T201_ModoDataTable)
        If (initTable = true) Then
            If (Not (Me.tableT201_Modo) Is Nothing) Then
                Me.tableT201_Modo.InitVars
            End If
        End If
        Me.tableT201_AlarmType = CType(MyBase.Tables("T201_AlarmType"),T201_AlarmTypeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableT201_AlarmType) Is Nothing) Then
                Me.tableT201_AlarmType.InitVars
            End If
        End If
        Me.tableZSG_Polarity = CType(MyBase.Tables("ZSG_Polarity"),ZSG_PolarityDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZSG_Polarity) Is Nothing) Then
                Me.tableZSG_Polarity.InitVars
            End If
        End If
        ' Any table in the collection that has no block here is left alone and is not bound to a
        ' field.
        Me.tableUPSMode = CType(MyBase.Tables("UPSMode"),UPSModeDataTable)
        If (initTable = true) Then
            If (Not (Me.tableUPSMode) Is Nothing) Then
                Me.tableUPSMode.InitVars
            End If
        End If
        Me.tableZ4RTD2SI_Filtro = CType(MyBase.Tables("Z4RTD2SI_Filtro"),Z4RTD2SI_FiltroDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZ4RTD2SI_Filtro) Is Nothing) Then
                Me.tableZ4RTD2SI_Filtro.InitVars
            End If
        End If
        ' This is the last block. Once it returns, every field listed in this method matches the
        ' current collection, or is Nothing where a name was missing.
        Me.tableZ4RTD2SI_Fault = CType(MyBase.Tables("Z4RTD2SI_Fault"),Z4RTD2SI_FaultDataTable)
        If (initTable = true) Then
            If (Not (Me.tableZ4RTD2SI_Fault) Is Nothing) Then
                Me.tableZ4RTD2SI_Fault.InitVars
            End If
        End If
    End Sub
    
End Class
End Namespace
