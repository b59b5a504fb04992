Imports System.Text
Imports System.Xml
Imports Landador.Configurazione
Imports ZNET.Variabili

''' <summary>
''' Telecontrol settings of a project (TWS.Telecontrollo): calculated variables, data-log groups,
''' digital and analog alarms, SMS commands and states, file/e-mail/FTP sending. Saved in the
''' project file, and turned by the Get... functions into the Straton code of the telecontrol
''' programs (StratonProperties inserts it between the project's "_ZNET_" markers).
''' </summary>
Public Class Telecontrollo

#Region "Costanti"
    ''' <summary>
    ''' The constructor creates this many log groups and neither INI method adds or removes any, so
    ''' the generators and printers can index 0 to 3.
    ''' </summary>
    Public Const NUM_GRUPPI_LOG As Integer = 4
    ''' <summary>
    ''' Number of alarm send groups; GetAlrGruppi emits at most one Gruppo variable for each of 1 to
    ''' this value.
    ''' </summary>
    Public Const NUM_GRUPPI_ALLARME As Integer = InvioAllarmi.NumGruppiALLARMI

    ''' <summary>
    ''' Section of the RTU name, the alarm counts, the InvioFile keys and the SMS keys.
    ''' </summary>
    Private Const sezTelecontrollo As String = "Telecontrollo"
    Private Const sezVarCalcolate As String = "Telecontrollo_VarCalcolate"
    Private Const chNomeRTU As String = "NomeRTU"
    ''' <summary>
    ''' The alarm counts are stored so that ReadFromIni knows how many indexed alarm entries to read
    ''' back.
    ''' </summary>
    Private Const chNumAllarmiDigitali As String = "NumAllarmiDigitali"
    Private Const chNumAllarmiAnalogici As String = "NumAllarmiAnalogici"

    ''' <summary>Prefix of every name the generator declares, so that a new export can remove them.</summary>
    Public Const PREFISSO As String = "_ZNET_"
#End Region

#Region "Membri"
    ''' <summary>
    ''' Owning project, passed to the calculated-variable collection when it is created.
    ''' </summary>
    Private mTWS As TWS
    Private mNomeRTU As String = String.Empty
    Private mInvioFile As New InvioFile
    Private mImpostazioniSMS As New ImpostazioniSMS
    Private mInvioAllarmi As New InvioAllarmi
    Private mGruppoVarLog As New List(Of VarLogGroup)
    Private mAllarmiDigitali As New List(Of AllarmeDigitale)
    Private mAllarmiAnalogici As New List(Of AllarmeAnalogico)
    ''' <summary>
    ''' Built in the constructor because it needs the TWS; it is not reassigned afterwards.
    ''' </summary>
    Private mVariabiliCalcolate As Variables
#End Region

#Region "Costruttore"
    Public Sub New(ByVal t As TWS)
        mTWS = t
        mVariabiliCalcolate = New Variables(VariableType.Telecontrollo, t)
        ' A fixed set of empty groups; ReadFromIni fills these same objects in place rather than
        ' replacing them.
        For i As Integer = 0 To NUM_GRUPPI_LOG - 1
            mGruppoVarLog.Add(New VarLogGroup)
        Next
    End Sub
#End Region

#Region "Proprieta'"
    ''' <summary>Name of the remote unit, written in the log files and messages.</summary>
    Public Property NomeRTU() As String
        Get
            Return mNomeRTU
        End Get
        Set(ByVal value As String)
            mNomeRTU = value
        End Set
    End Property

    Public ReadOnly Property InvioFile() As InvioFile
        Get
            Return mInvioFile
        End Get
    End Property

    Public ReadOnly Property ImpostazioniSMS() As ImpostazioniSMS
        Get
            Return mImpostazioniSMS
        End Get
    End Property

    ''' <summary>Recipients of the eight alarm groups (SMS numbers, e-mail addresses).</summary>
    Public ReadOnly Property InvioAllarmi() As InvioAllarmi
        Get
            Return mInvioAllarmi
        End Get
    End Property

    ''' <summary>The four data-log groups (index 0..3).</summary>
    Public ReadOnly Property GruppoVarLog() As List(Of VarLogGroup)
        Get
            Return mGruppoVarLog
        End Get
    End Property

    Public ReadOnly Property AllarmiDigitali() As List(Of AllarmeDigitale)
        Get
            Return mAllarmiDigitali
        End Get
    End Property

    Public ReadOnly Property AllarmiAnalogici() As List(Of AllarmeAnalogico)
        Get
            Return mAllarmiAnalogici
        End Get
    End Property

    ''' <summary>Variables computed on the PLC from another variable (minimum, maximum or average).</summary>
    Public ReadOnly Property VariabiliCalcolate() As Variables
        Get
            Return mVariabiliCalcolate
        End Get
    End Property
#End Region

#Region "Variabili"
    ''' <summary>The enabled calculated variable with this name, or Nothing.</summary>
    Public Function GetVariabileFromName(ByVal nome As String) As Variable
        ' Only enabled entries match, compared without regard to case; with duplicate names the
        ' first enabled one in collection order is returned.
        For Each v As Variable In mVariabiliCalcolate
            If v.Enabled AndAlso String.Compare(v.Nome, nome, True) = 0 Then Return v
        Next
        Return Nothing
    End Function
#End Region

#Region "INI"
    Public Sub WriteToIni(ByVal ini As INI)
        ' A Nothing ini writes nothing.
        If ini Is Nothing Then Exit Sub
        ' The caller's current section is saved and put back at the end, so the caller can keep
        ' writing where it was.
        Dim old As String = ini.Sezione
        ini.Sezione = sezTelecontrollo
        ini.ScriviChiave(chNomeRTU, mNomeRTU)
        ini.ScriviChiave(chNumAllarmiDigitali, mAllarmiDigitali.Count)
        ini.ScriviChiave(chNumAllarmiAnalogici, mAllarmiAnalogici.Count)
        ' InvioFile and ImpostazioniSMS write into whatever section is current, here the
        ' Telecontrollo section selected above.
        mInvioFile.WriteToIni(ini)
        mImpostazioniSMS.WriteToIni(ini)
        ' Restored before the remaining writers, so any of them that does not select its own
        ' section writes into the caller's section.
        ini.Sezione = old
        mInvioAllarmi.WriteToIni(ini)
        ' Each group and alarm gets its list index so its keys stay distinct; ReadFromIni reads
        ' them back with the same indexes.
        For i As Integer = 0 To mGruppoVarLog.Count - 1
            mGruppoVarLog(i).WriteToIni(ini, i)
        Next
        For i As Integer = 0 To mAllarmiDigitali.Count - 1
            mAllarmiDigitali(i).WriteToIni(ini, i)
        Next
        For i As Integer = 0 To mAllarmiAnalogici.Count - 1
            mAllarmiAnalogici(i).WriteToIni(ini, i)
        Next
        ' Calculated variables are written under their own section name.
        mVariabiliCalcolate.WriteToIni(ini, sezVarCalcolate)
        ' The caller's section is set once more after writers that may have selected other
        ' sections.
        ini.Sezione = old
    End Sub

    Public Sub ReadFromIni(ByVal ini As INI)
        ' A Nothing ini leaves every setting as it was.
        If ini Is Nothing Then Exit Sub
        Dim old As String = ini.Sezione
        ini.Sezione = sezTelecontrollo
        mNomeRTU = ini.LeggiChiave(chNomeRTU, String.Empty)
        ' The counts are read while the Telecontrollo section is current; a missing key gives 0,
        ' so no alarms are loaded.
        Dim nd As Integer = ini.LeggiChiave(chNumAllarmiDigitali, 0)
        Dim na As Integer = ini.LeggiChiave(chNumAllarmiAnalogici, 0)
        ' Read in the same sections and order as WriteToIni wrote them.
        mInvioFile.ReadFromIni(ini)
        mImpostazioniSMS.ReadFromIni(ini)
        ini.Sezione = old
        mInvioAllarmi.ReadFromIni(ini)
        For i As Integer = 0 To mGruppoVarLog.Count - 1
            mGruppoVarLog(i).ReadFromIni(ini, i)
        Next
        ' The alarm lists are rebuilt from scratch. Entries read back as Nothing are dropped, so a
        ' list can end shorter than the stored count, and the next WriteToIni renumbers the
        ' survivors from 0.
        mAllarmiDigitali.Clear()
        For i As Integer = 0 To nd - 1
            Dim ad As AllarmeDigitale = AllarmeDigitale.ReadFromIni(ini, i)
            If ad IsNot Nothing Then mAllarmiDigitali.Add(ad)
        Next
        mAllarmiAnalogici.Clear()
        For i As Integer = 0 To na - 1
            Dim aa As AllarmeAnalogico = AllarmeAnalogico.ReadFromIni(ini, i)
            If aa IsNot Nothing Then mAllarmiAnalogici.Add(aa)
        Next
        mVariabiliCalcolate.ReadFromIni(ini, sezVarCalcolate)
        ' Each loaded calculated variable gets this collection as its mParent.
        For Each v As Variable In mVariabiliCalcolate
            v.mParent = mVariabiliCalcolate
        Next
        ini.Sezione = old
    End Sub
#End Region

#Region "Generazione codice Straton"

    ''' <summary>
    ''' The dollar sign is doubled before quotes are escaped, so the $ added for a quote is not
    ''' doubled again. Example: it's 5$ becomes 'it$'s 5$$'. s must not be Nothing, since Replace is
    ''' called on it.
    ''' </summary>
    Private Shared Function stringaST(ByVal s As String) As String
        ' ST string literal: the quote is doubled with the $ escape.
        Return "'" & s.Replace("$", "$$").Replace("'", "$'") & "'"
    End Function

    ''' <summary>
    ''' len 0, the default, adds no len attribute; any positive value is written as len.
    ''' </summary>
    Private Shared Function varElement(ByVal doc As XmlDocument, ByVal nome As String, ByVal tipo As String, Optional ByVal len As Integer = 0) As XmlElement
        ' Made as the program makes its generated variables, with the "_ZNET_" mark the next export removes them by.
        Dim el As XmlElement = StratonProperties.GetVarNode(doc, nome, tipo, String.Empty)
        If len > 0 Then el.SetAttribute("len", len.ToString)
        Return el
    End Function

    ''' <summary>Global defines: RTU name, date format and the counts the programs loop on.</summary>
    Public Function GetGlobalDefinitions() As String
        Dim sb As New StringBuilder
        sb.AppendLine("#define " & PREFISSO & "NOME_RTU " & stringaST(mNomeRTU))
        ' The date format is written as its bare index, not as a string literal; ReadFromIni
        ' clamps it to 0 to 2.
        sb.AppendLine("#define " & PREFISSO & "FORMATO_DATA " & mInvioFile.LogDateFormat)
        ' LogDateSeparator must be 0 to 2 here. ReadFromIni clamps it, but a value assigned
        ' directly is not checked.
        sb.AppendLine("#define " & PREFISSO & "SEPARATORE_DATA " & stringaST(InvioFile.SeparatoriData(mInvioFile.LogDateSeparator)))
        ' The counts include disabled alarms.
        sb.AppendLine("#define " & PREFISSO & "NUM_ALLARMI_DIGITALI " & mAllarmiDigitali.Count)
        sb.AppendLine("#define " & PREFISSO & "NUM_ALLARMI_ANALOGICI " & mAllarmiAnalogici.Count)
        sb.AppendLine("#define " & PREFISSO & "NUM_MAX_ALLARMI " & mInvioFile.NumMaxAllarmi)
        Return sb.ToString
    End Function

    ''' <summary>Local variables of the main program used by GetMainCode.</summary>
    Public Function GetLocalVars(ByVal doc As XmlDocument) As List(Of XmlElement)
        Dim l As New List(Of XmlElement)
        ' Cycle counter incremented by GetMainCode; it is declared as a local of the main program.
        l.Add(varElement(doc, PREFISSO & "Ciclo", "DINT"))
        Return l
    End Function

    ''' <summary>Main-program code: counts the PLC cycles the telecontrol programs pace themselves on.</summary>
    Public Function GetMainCode() As String
        Dim sb As New StringBuilder
        sb.AppendLine("(* ZNET telecontrollo *)")
        sb.AppendLine(PREFISSO & "Ciclo := " & PREFISSO & "Ciclo + 1;")
        Return sb.ToString
    End Function

    ''' <summary>Program "intestazione": the CSV header line of each enabled log group.</summary>
    Public Function GetIntestazione() As String
        Dim sb As New StringBuilder
        ' One assignment per enabled group, numbered from 1; disabled groups leave no line.
        ' Example: with groups 0 and 2 enabled the code assigns Intestazione1 and Intestazione3.
        For g As Integer = 0 To mGruppoVarLog.Count - 1
            Dim gr As VarLogGroup = mGruppoVarLog(g)
            If Not gr.Enabled Then Continue For
            ' Trim removes any single quotes around the table entry, so the bare separator can be
            ' joined into one string literal.
            Dim sep As String = VarLogGroup.SeparatoriCSV(gr.SeparatoreCSV).Trim("'"c)
            ' Example: separator ; with variables Livello (UdM m) and Pompa gives the header
            ' Data;Ora;Livello [m];Pompa.
            Dim riga As New StringBuilder("Data" & sep & "Ora")
            For Each v As VarLog In gr.Variabili
                If Not v.Enabled Then Continue For
                riga.Append(sep & v.Nome)
                If Not String.IsNullOrEmpty(v.UdM) Then riga.Append(" [" & v.UdM & "]")
            Next
            ' stringaST escapes names that contain quotes or dollar signs.
            sb.AppendLine(PREFISSO & "Intestazione" & (g + 1) & " := " & stringaST(riga.ToString) & ";")
        Next
        Return sb.ToString
    End Function

    ''' <summary>Program "logriga": the date and time text every log row starts with.</summary>
    Public Function GetLogRiga() As String
        Dim sb As New StringBuilder
        ' The separator becomes an ST literal, for example '-' for index 1.
        Dim sepData As String = stringaST(InvioFile.SeparatoriData(mInvioFile.LogDateSeparator))
        sb.AppendLine(PREFISSO & "Giorno := ANY_TO_STRING(DAY_TIME(1));")
        sb.AppendLine(PREFISSO & "Mese := ANY_TO_STRING(DAY_TIME(2));")
        sb.AppendLine(PREFISSO & "Anno := ANY_TO_STRING(DAY_TIME(3));")
        ' Index into FormatoData: 1 puts the month first and 2 puts the year first, while 0 and
        ' any other value put the day first. Example: format 2 with separator - builds Anno + '-'
        ' + Mese + '-' + Giorno.
        Select Case mInvioFile.LogDateFormat
            Case 1 ' mm/gg/aaaa
                sb.AppendLine(PREFISSO & "Data := " & PREFISSO & "Mese + " & sepData & " + " & PREFISSO & "Giorno + " & sepData & " + " & PREFISSO & "Anno;")
            Case 2 ' aaaa/mm/gg
                sb.AppendLine(PREFISSO & "Data := " & PREFISSO & "Anno + " & sepData & " + " & PREFISSO & "Mese + " & sepData & " + " & PREFISSO & "Giorno;")
            Case Else ' gg/mm/aaaa
                sb.AppendLine(PREFISSO & "Data := " & PREFISSO & "Giorno + " & sepData & " + " & PREFISSO & "Mese + " & sepData & " + " & PREFISSO & "Anno;")
        End Select
        sb.AppendLine(PREFISSO & "Ora := DAY_TIME(0);")
        Return sb.ToString
    End Function

    ''' <summary>
    ''' Program "logrigagrp(grp+1)": when the group samples (period elapsed or trigger edge), the
    ''' row of its variables is appended to the group's file.
    ''' </summary>
    Public Function GetLogRigaGrp(ByVal grp As Integer) As String
        Dim sb As New StringBuilder
        ' grp must be 0 to 3; any other index makes the List indexer throw
        ' ArgumentOutOfRangeException.
        Dim gr As VarLogGroup = mGruppoVarLog(grp)
        ' Generated names use grp + 1, so group 0 drives TimerGrp1, TrigGrp1, RigaGrp1 and
        ' ScriviGrp1.
        Dim n As String = (grp + 1).ToString
        ' A disabled group still yields a comment line, so the program text is never empty.
        If Not gr.Enabled Then
            sb.AppendLine("(* gruppo " & n & " disabilitato *)")
            Return sb.ToString
        End If
        ' Same quote-trimmed separator as the header, here wrapped as an ST literal.
        Dim sep As String = stringaST(VarLogGroup.SeparatoriCSV(gr.SeparatoreCSV).Trim("'"c))
        Dim cond As New List(Of String)
        If gr.Periodic Then
            ' The group's timer gets its own Q negated as input and a preset of PeriodoCamp
            ' seconds, for example T#60s for 60; its Q is one sampling condition.
            sb.AppendLine(PREFISSO & "TimerGrp" & n & "(NOT " & PREFISSO & "TimerGrp" & n & ".Q, T#" & gr.PeriodoCamp & "s);")
            cond.Add(PREFISSO & "TimerGrp" & n & ".Q")
        End If
        ' A trigger counts only when a variable is named; TriggerInverted feeds the negated
        ' variable to the trigger block.
        If gr.Trigger AndAlso Not String.IsNullOrEmpty(gr.TriggerVariable) Then
            Dim trig As String = If(gr.TriggerInverted, "NOT " & gr.TriggerVariable, gr.TriggerVariable)
            sb.AppendLine(PREFISSO & "TrigGrp" & n & "(" & trig & ");")
            cond.Add(PREFISSO & "TrigGrp" & n & ".Q")
        End If
        ' The conditions are joined with OR. Example: a periodic group 1 that also has a trigger
        ' gives IF _ZNET_TimerGrp1.Q OR _ZNET_TrigGrp1.Q THEN.
        sb.AppendLine("IF " & String.Join(" OR ", cond.ToArray) & " THEN")
        ' Each row starts with the date and time texts built by the logriga program, joined by the
        ' group separator.
        sb.AppendLine("    " & PREFISSO & "RigaGrp" & n & " := " & PREFISSO & "Data + " & sep & " + " & PREFISSO & "Ora;")
        For Each v As VarLog In gr.Variabili
            If Not v.Enabled Then Continue For
            Dim valore As String = "ANY_TO_STRING(" & v.NomeVar & ")"
            ' SeparatoreDecimale 0 replaces the first '.' in the value text with ',': for example
            ' 12.5 becomes 12,5.
            If gr.SeparatoreDecimale = 0 Then valore = "REPLACE(" & valore & ", ',', 1, FIND(" & valore & ", '.'))"
            sb.AppendLine("    " & PREFISSO & "RigaGrp" & n & " := " & PREFISSO & "RigaGrp" & n & " + " & sep & " + " & valore & ";")
        Next
        ' Marks the finished row of this group for writing.
        sb.AppendLine("    " & PREFISSO & "ScriviGrp" & n & " := TRUE;")
        sb.AppendLine("END_IF;")
        Return sb.ToString
    End Function

    ''' <summary>
    ''' Program "cmdsms": each configured command "&lt;Codice&gt; &lt;Cmd&gt;" received by SMS toggles its
    ''' variable; "&lt;Codice&gt; SETn" answers with state set n.
    ''' </summary>
    Public Function GetCmdSMS() As String
        Dim sb As New StringBuilder
        Dim s As ImpostazioniSMS = mImpostazioniSMS
        ' The whole program runs only on a received SMS, and the flag is cleared at once, so each
        ' message is handled in one pass.
        sb.AppendLine("IF " & PREFISSO & "SmsRicevuto THEN")
        sb.AppendLine("    " & PREFISSO & "SmsRicevuto := FALSE;")
        If s.AbilitazioneCmd Then
            ' Entries with empty text or an empty variable are skipped. The match is on the whole
            ' text: with Codice 1234 and Cmd POMPA the message must be exactly 1234 POMPA.
            For i As Integer = 0 To s.Cmd.Length - 1
                If String.IsNullOrEmpty(s.Cmd(i)) OrElse String.IsNullOrEmpty(s.Variabili(i)) Then Continue For
                sb.AppendLine("    IF " & PREFISSO & "SmsTesto = " & stringaST(s.Codice & " " & s.Cmd(i)) & " THEN")
                ' Every match inverts the variable, so sending the same command twice restores it.
                sb.AppendLine("        " & s.Variabili(i) & " := NOT " & s.Variabili(i) & ";")
                sb.AppendLine("    END_IF;")
            Next
        End If
        If s.AbilitazioneStati Then
            ' Only state sets that name at least one variable get a branch.
            For k As Integer = 0 To s.StatiSMS.Length - 1
                Dim st As StatiSMS = s.StatiSMS(k)
                Dim parti As New List(Of String)
                For j As Integer = 0 To st.Variabili.Length - 1
                    If String.IsNullOrEmpty(st.Variabili(j)) Then Continue For
                    ' Example: description Livello with variable LT1 gives 'Livello=' +
                    ' ANY_TO_STRING(LT1).
                    parti.Add(stringaST(st.Descrizioni(j) & "=") & " + ANY_TO_STRING(" & st.Variabili(j) & ")")
                Next
                ' A set with no variables gets no branch, so its SETn message gets no answer.
                If parti.Count = 0 Then Continue For
                ' Set numbers are k + 1, so sets 0 to 2 answer SET1 to SET3.
                sb.AppendLine("    IF " & PREFISSO & "SmsTesto = " & stringaST(s.Codice & " SET" & (k + 1)) & " THEN")
                ' The reply is the RTU name followed by the parts, separated by single spaces, for
                ' example NOME_RTU + ' ' + 'Livello=' + ... + ' ' + 'Pompa=' + ....
                sb.AppendLine("        " & PREFISSO & "SmsRisposta := " & PREFISSO & "NOME_RTU + ' ' + " & String.Join(" + ' ' + ", parti.ToArray) & ";")
                sb.AppendLine("    END_IF;")
            Next
        End If
        sb.AppendLine("END_IF;")
        Return sb.ToString
    End Function

    ''' <summary>
    ''' Program "varcalcolate": minimum, maximum or running average of the source variable of
    ''' each enabled calculated variable. Its accumulators are returned in locali.
    ''' </summary>
    Public Function GetVarCalcolate(ByVal doc As XmlDocument, ByVal locali As List(Of XmlElement)) As String
        Dim sb As New StringBuilder
        For Each v As Variable In mVariabiliCalcolate
            ' A variable needs to be enabled and needs both its own name and its source name;
            ' otherwise it generates nothing.
            If Not v.Enabled OrElse String.IsNullOrEmpty(v.Nome) OrElse String.IsNullOrEmpty(v.NomeVar) Then Continue For
            ' Accumulator names are _ZNET_ plus the variable name plus a suffix, for example Tmax
            ' gives _ZNET_Tmax_Init. They are added to locali for the caller to declare.
            Dim pre As String = PREFISSO & v.Nome
            ' A Calcolo value other than Min, Max or Average generates no code and no locals.
            Select Case v.Calcolo
                Case TipoCalcolo.Min
                    locali.Add(varElement(doc, pre & "_Init", "BOOL"))
                    ' The first sample, while _Init is still FALSE, seeds the minimum; after that
                    ' only smaller values replace it.
                    sb.AppendLine("IF NOT " & pre & "_Init OR " & v.NomeVar & " < " & v.Nome & " THEN")
                    sb.AppendLine("    " & v.Nome & " := " & v.NomeVar & ";")
                    sb.AppendLine("    " & pre & "_Init := TRUE;")
                    sb.AppendLine("END_IF;")
                Case TipoCalcolo.Max
                    locali.Add(varElement(doc, pre & "_Init", "BOOL"))
                    ' Mirror of the minimum: the first sample seeds the value, and later only
                    ' larger values replace it.
                    sb.AppendLine("IF NOT " & pre & "_Init OR " & v.NomeVar & " > " & v.Nome & " THEN")
                    sb.AppendLine("    " & v.Nome & " := " & v.NomeVar & ";")
                    sb.AppendLine("    " & pre & "_Init := TRUE;")
                    sb.AppendLine("END_IF;")
                Case TipoCalcolo.Average
                    locali.Add(varElement(doc, pre & "_Somma", "LREAL"))
                    locali.Add(varElement(doc, pre & "_N", "DINT"))
                    ' A running average since start: the sum and the count grow without reset, so
                    ' samples 2, 4 and 9 give 5 on the third pass.
                    sb.AppendLine(pre & "_Somma := " & pre & "_Somma + ANY_TO_LREAL(" & v.NomeVar & ");")
                    sb.AppendLine(pre & "_N := " & pre & "_N + 1;")
                    ' _N is at least 1 after the increment above, so the division never uses zero.
                    sb.AppendLine(v.Nome & " := ANY_TO_REAL(" & pre & "_Somma / ANY_TO_LREAL(" & pre & "_N));")
            End Select
        Next
        Return sb.ToString
    End Function

    ''' <summary>
    ''' Program "alrgruppi": the filtered state of every enabled alarm (digital: the bit, negated
    ''' if asked; analog: outside the thresholds), kept for DurataFiltro seconds before it counts.
    ''' </summary>
    Public Function GetAlrGruppi(ByVal doc As XmlDocument, ByVal locali As List(Of XmlElement)) As String
        Dim sb As New StringBuilder
        For Each a As AllarmeDigitale In mAllarmiDigitali
            If Not a.Enabled Then Continue For
            Dim pre As String = PREFISSO & "ALR_" & a.Nome
            locali.Add(varElement(doc, pre & "_Filtro", "TON"))
            ' Bit test: the value as DINT is shifted right by Bit and masked with 1. Example: 10
            ' (binary 1010) gives TRUE for Bit 1 and FALSE for Bit 2.
            Dim cond As String = "ANY_TO_BOOL(SHR(ANY_TO_DINT(" & a.NomeVar & "), " & a.Bit & ") AND 1)"
            If a.Negato Then cond = "NOT " & cond
            ' As a TON, the filter raises Q only after the condition has held DurataFiltro seconds
            ' without a break, and drops it as soon as the condition clears.
            sb.AppendLine(pre & "_Filtro(" & cond & ", T#" & a.DurataFiltro & "s);")
            sb.AppendLine(pre & " := " & pre & "_Filtro.Q;")
        Next
        For Each a As AllarmeAnalogico In mAllarmiAnalogici
            If Not a.Enabled Then Continue For
            Dim pre As String = PREFISSO & "ALR_" & a.Nome
            locali.Add(varElement(doc, pre & "_Filtro", "TON"))
            ' The thresholds are printed in the invariant culture so the ST code always gets a '.'
            ' decimal point. The condition is TRUE only strictly below SogliaInf or strictly above
            ' SogliaSup; a value equal to either threshold raises nothing.
            Dim cond As String = "(ANY_TO_REAL(" & a.NomeVar & ") < " & a.SogliaInf.ToString(Globalization.CultureInfo.InvariantCulture) &
                                 ") OR (ANY_TO_REAL(" & a.NomeVar & ") > " & a.SogliaSup.ToString(Globalization.CultureInfo.InvariantCulture) & ")"
            sb.AppendLine(pre & "_Filtro(" & cond & ", T#" & a.DurataFiltro & "s);")
            sb.AppendLine(pre & " := " & pre & "_Filtro.Q;")
        Next
        For g As Integer = 1 To NUM_GRUPPI_ALLARME
            Dim membri As New List(Of String)
            For Each a As AllarmeDigitale In mAllarmiDigitali
                If a.Enabled AndAlso a.InvioGruppo = g Then membri.Add(PREFISSO & "ALR_" & a.Nome)
            Next
            For Each a As AllarmeAnalogico In mAllarmiAnalogici
                If a.Enabled AndAlso a.InvioGruppo = g Then membri.Add(PREFISSO & "ALR_" & a.Nome)
            Next
            ' A group with no enabled member gets no line. Otherwise the group is TRUE while any
            ' of its alarms is active.
            If membri.Count > 0 Then sb.AppendLine(PREFISSO & "Gruppo" & g & " := " & String.Join(" OR ", membri.ToArray) & ";")
        Next
        Return sb.ToString
    End Function

    ''' <summary>
    ''' Program "alrinvio": on the rising edge of an alarm (and on its return when asked) the
    ''' message is queued for SMS and/or e-mail to its group.
    ''' </summary>
    Public Function GetAlrInvio(ByVal doc As XmlDocument) As String
        Dim sb As New StringBuilder
        Dim scrivi = Sub(nome As String, descrizione As String, sms As Boolean, email As Boolean, rientro As Boolean, gruppo As Integer)
                         ' An alarm sent by neither SMS nor e-mail emits nothing, not even its
                         ' _Prec update.
                         If Not (sms OrElse email) Then Exit Sub
                         Dim pre As String = PREFISSO & "ALR_" & nome
                         ' The leading space separates the RTU name from the description in the
                         ' message.
                         Dim testo As String = stringaST(" " & descrizione)
                         ' Rising edge: the alarm is TRUE now and was FALSE in the previous pass.
                         sb.AppendLine("IF " & pre & " AND NOT " & pre & "_Prec THEN")
                         ' The queued entry carries the text, the group number 1 to 8 and the SMS
                         ' and e-mail flags as TRUE or FALSE.
                         sb.AppendLine("    " & PREFISSO & "AccodaAllarme(" & PREFISSO & "NOME_RTU + " & testo & ", " & gruppo & ", " & If(sms, "TRUE", "FALSE") & ", " & If(email, "TRUE", "FALSE") & ");")
                         If rientro Then
                             sb.AppendLine("ELSIF NOT " & pre & " AND " & pre & "_Prec THEN")
                             ' The return message is the same text followed by ' OFF'.
                             sb.AppendLine("    " & PREFISSO & "AccodaAllarme(" & PREFISSO & "NOME_RTU + " & testo & " + ' OFF', " & gruppo & ", " & If(sms, "TRUE", "FALSE") & ", " & If(email, "TRUE", "FALSE") & ");")
                         End If
                         sb.AppendLine("END_IF;")
                         ' _Prec is updated on every pass after the test, so each edge queues only
                         ' one message.
                         sb.AppendLine(pre & "_Prec := " & pre & ";")
                     End Sub
        ' Groups are numbered 1..8 on the alarms and 0..7 in InvioAllarmi; a disabled group sends nothing.
        For Each a As AllarmeDigitale In mAllarmiDigitali
            ' AndAlso checks Enabled first, so a disabled alarm's group is never looked up; for an
            ' enabled alarm InvioGruppo must be 1 to 8 for this index.
            If a.Enabled AndAlso mInvioAllarmi(a.InvioGruppo - 1) Then scrivi(a.Nome, a.Descrizione, a.InvioSMS, a.InvioEmail, a.InvioSuRientro, a.InvioGruppo)
        Next
        For Each a As AllarmeAnalogico In mAllarmiAnalogici
            If a.Enabled AndAlso mInvioAllarmi(a.InvioGruppo - 1) Then scrivi(a.Nome, a.Descrizione, a.InvioSMS, a.InvioEmail, a.InvioSuRientro, a.InvioGruppo)
        Next
        Return sb.ToString
    End Function

#End Region

End Class

''' <summary>
''' SMS settings of the telecontrol: access code, phone numbers allowed to command, the commands
''' (text → variable toggled) and the three state sets answered on request.
''' </summary>
Public Class ImpostazioniSMS

#Region "Costanti"
    Public Const NUM_NUMERI_TELEFONICI As Integer = 5
    Public Const NUM_VARIABILI As Integer = 16
    Public Const NUM_SET_STATI As Integer = 3

    Private Const chAbilitazioneCmd As String = "SmsAbilitazione"
    Private Const chAbilitazioneStati As String = "SmsAbilitazioneStati"
    Private Const chCodice As String = "SmsCodice"
    Private Const chNumeriTelefonici As String = "SmsNumeriTelefonici"
    Private Const chCmd As String = "SmsCmd"
    Private Const chVariabili As String = "SmsVariabili"
    Private Const chCentroServiziSMS As String = "SmsCentroServizi"
    Private Const chStato As String = "SmsStato"
#End Region

#Region "Membri"
    Private mAbilitazioneCmd As Boolean
    Private mAbilitazioneStati As Boolean
    Private mCodice As String = String.Empty
    Private mCentroServiziSMS As String = String.Empty
    ''' <summary>
    ''' The arrays are sized by the constants, and the constructor fills them with empty strings
    ''' rather than leaving Nothing.
    ''' </summary>
    Private mNumeriTelefonici(NUM_NUMERI_TELEFONICI - 1) As String
    Private mCmd(NUM_VARIABILI - 1) As String
    Private mVariabili(NUM_VARIABILI - 1) As String
    ''' <summary>
    ''' Three state sets, numbered 1 to 3 by the constructor.
    ''' </summary>
    Private mStatiSMS(NUM_SET_STATI - 1) As StatiSMS
#End Region

    Public Sub New()
        For i As Integer = 0 To NUM_NUMERI_TELEFONICI - 1
            mNumeriTelefonici(i) = String.Empty
        Next
        For i As Integer = 0 To NUM_VARIABILI - 1
            mCmd(i) = String.Empty
            mVariabili(i) = String.Empty
        Next
        For i As Integer = 0 To NUM_SET_STATI - 1
            ' Set i gets Number i + 1, matching the SETn text that GetCmdSMS answers.
            mStatiSMS(i) = New StatiSMS(i + 1)
        Next
    End Sub

#Region "Proprieta'"
    Public Property AbilitazioneCmd() As Boolean
        Get
            Return mAbilitazioneCmd
        End Get
        Set(ByVal value As Boolean)
            mAbilitazioneCmd = value
        End Set
    End Property

    Public Property AbilitazioneStati() As Boolean
        Get
            Return mAbilitazioneStati
        End Get
        Set(ByVal value As Boolean)
            mAbilitazioneStati = value
        End Set
    End Property

    ''' <summary>Code every SMS command starts with.</summary>
    Public Property Codice() As String
        Get
            Return mCodice
        End Get
        Set(ByVal value As String)
            mCodice = value
        End Set
    End Property

    Public Property CentroServiziSMS() As String
        Get
            Return mCentroServiziSMS
        End Get
        Set(ByVal value As String)
            mCentroServiziSMS = value
        End Set
    End Property

    ''' <summary>
    ''' The array itself is returned, not a copy, so callers edit the settings through it; the same
    ''' holds for Cmd, Variabili and StatiSMS.
    ''' </summary>
    Public ReadOnly Property NumeriTelefonici() As String()
        Get
            Return mNumeriTelefonici
        End Get
    End Property

    ''' <summary>Command text of each of the 16 commands.</summary>
    Public ReadOnly Property Cmd() As String()
        Get
            Return mCmd
        End Get
    End Property

    ''' <summary>Variable each command toggles.</summary>
    Public ReadOnly Property Variabili() As String()
        Get
            Return mVariabili
        End Get
    End Property

    Public ReadOnly Property StatiSMS() As StatiSMS()
        Get
            Return mStatiSMS
        End Get
    End Property
#End Region

#Region "INI"
    ''' <summary>Writes in the caller's current section.</summary>
    Public Sub WriteToIni(ByVal ini As INI)
        ini.ScriviChiave(chAbilitazioneCmd, mAbilitazioneCmd)
        ini.ScriviChiave(chAbilitazioneStati, mAbilitazioneStati)
        ini.ScriviChiave(chCodice, mCodice)
        ini.ScriviChiave(chCentroServiziSMS, mCentroServiziSMS)
        For i As Integer = 0 To NUM_NUMERI_TELEFONICI - 1
            ' Indexed keys: SmsNumeriTelefonici0 to 4, then SmsCmd0 to 15 with SmsVariabili0 to
            ' 15.
            ini.ScriviChiave(chNumeriTelefonici & i, mNumeriTelefonici(i))
        Next
        For i As Integer = 0 To NUM_VARIABILI - 1
            ini.ScriviChiave(chCmd & i, mCmd(i))
            ini.ScriviChiave(chVariabili & i, mVariabili(i))
        Next
        For k As Integer = 0 To NUM_SET_STATI - 1
            ' Fully qualified because, inside this class, StatiSMS names the property.
            For j As Integer = 0 To Global.ZNET.StatiSMS.NUM_VARIABILI - 1
                ' Keys such as SmsStato0_Var2 and SmsStato0_Desc2, with the set index counted from
                ' 0.
                ini.ScriviChiave(chStato & k & "_Var" & j, mStatiSMS(k).Variabili(j))
                ini.ScriviChiave(chStato & k & "_Desc" & j, mStatiSMS(k).Descrizioni(j))
            Next
        Next
    End Sub

    Public Sub ReadFromIni(ByVal ini As INI)
        ' Missing keys give disabled flags and empty strings.
        mAbilitazioneCmd = ini.LeggiChiave(chAbilitazioneCmd, False)
        mAbilitazioneStati = ini.LeggiChiave(chAbilitazioneStati, False)
        mCodice = ini.LeggiChiave(chCodice, String.Empty)
        mCentroServiziSMS = ini.LeggiChiave(chCentroServiziSMS, String.Empty)
        For i As Integer = 0 To NUM_NUMERI_TELEFONICI - 1
            mNumeriTelefonici(i) = ini.LeggiChiave(chNumeriTelefonici & i, String.Empty)
        Next
        For i As Integer = 0 To NUM_VARIABILI - 1
            mCmd(i) = ini.LeggiChiave(chCmd & i, String.Empty)
            mVariabili(i) = ini.LeggiChiave(chVariabili & i, String.Empty)
        Next
        For k As Integer = 0 To NUM_SET_STATI - 1
            For j As Integer = 0 To Global.ZNET.StatiSMS.NUM_VARIABILI - 1
                ' Values go into the existing StatiSMS objects, so their Number stays as the
                ' constructor set it.
                mStatiSMS(k).Variabili(j) = ini.LeggiChiave(chStato & k & "_Var" & j, String.Empty)
                mStatiSMS(k).Descrizioni(j) = ini.LeggiChiave(chStato & k & "_Desc" & j, String.Empty)
            Next
        Next
    End Sub
#End Region

End Class

''' <summary>
''' One set of state variables with their descriptions, sent back when "&lt;Codice&gt; SETn" is
''' received (n is Number).
''' </summary>
Public Class StatiSMS

    ''' <summary>
    ''' Each state set holds four variables, each with its own description.
    ''' </summary>
    Public Const NUM_VARIABILI As Integer = 4

    Private mNumber As Integer
    Private mVariabili(NUM_VARIABILI - 1) As String
    Private mDescrizioni(NUM_VARIABILI - 1) As String

    Public Sub New(ByVal n As Integer)
        mNumber = n
        For i As Integer = 0 To NUM_VARIABILI - 1
            mVariabili(i) = String.Empty
            mDescrizioni(i) = String.Empty
        Next
    End Sub

    Public ReadOnly Property Number() As Integer
        Get
            Return mNumber
        End Get
    End Property

    Public ReadOnly Property Variabili() As String()
        Get
            Return mVariabili
        End Get
    End Property

    Public ReadOnly Property Descrizioni() As String()
        Get
            Return mDescrizioni
        End Get
    End Property

End Class

''' <summary>
''' How the telecontrol sends its data and alarm files (e-mail, FTP, SD card), when, and the
''' date format of the log rows.
''' </summary>
Public Class InvioFile

    ''' <summary>Date formats offered for the log rows; LogDateFormat is an index into this list.</summary>
    Public Shared ReadOnly FormatoData As String() = {"gg/mm/aaaa", "mm/gg/aaaa", "aaaa/mm/gg"}
    ''' <summary>Date separators; LogDateSeparator is an index into this list.</summary>
    Public Shared ReadOnly SeparatoriData As String() = {"/", "-", "."}

    ''' <summary>
    ''' Prefix of every key, so these keys do not clash with others in the same section.
    ''' </summary>
    Private Const chPre As String = "InvioFile_"

#Region "Proprieta'"
    Public Property IsEmailDati As Boolean
    Public Property IsFtpDati As Boolean
    Public Property IsSdDati As Boolean
    Public Property DebugDati As Boolean
    ''' <summary>
    ''' Only the hour and minute are saved, so after a read the date part is the current date.
    ''' </summary>
    Public Property OraInvioDati As Date = Date.Today
    Public Property PeriodoDati As Integer = 1

    Public Property IsEmailAllarmi As Boolean
    Public Property IsFtpAllarmi As Boolean
    Public Property IsSdAllarmi As Boolean
    Public Property DebugAllarmi As Boolean
    Public Property OraInvioAllarmi As Date = Date.Today
    Public Property PeriodoAllarmi As Integer = 1
    ''' <summary>
    ''' Written into the code as the NUM_MAX_ALLARMI define.
    ''' </summary>
    Public Property NumMaxAllarmi As Integer = 100

    Public Property EmailObject As String = String.Empty
    Public Property EmailFrom As String = String.Empty
    Public Property EmailTo As String = String.Empty
    Public Property EmailServer As String = String.Empty
    ''' <summary>
    ''' The defaults 25 and 21 are the standard SMTP and FTP ports; ReadFromIni uses the same values
    ''' for missing keys.
    ''' </summary>
    Public Property EmailPort As Integer = 25
    Public Property EmailEncryption As Boolean
    Public Property EmailUser As String = String.Empty
    Public Property EmailPassword As String = String.Empty

    Public Property FtpServer As String = String.Empty
    Public Property FtpPort As Integer = 21
    Public Property FtpUser As String = String.Empty
    Public Property FtpPassword As String = String.Empty
    Public Property FtpPath As String = String.Empty

    ''' <summary>Index into TelecontrolloDeleteAfter: when files on the SD card are deleted.</summary>
    Public Property SdDeleteFileAfter As Integer

    ''' <summary>
    ''' Index into FormatoData, chosen in GetLogRiga and written as FORMATO_DATA.
    ''' </summary>
    Public Property LogDateFormat As Integer
    Public Property LogDateSeparator As Integer
#End Region

#Region "INI"
    ''' <summary>Writes in the caller's current section, every key prefixed "InvioFile_".</summary>
    Public Sub WriteToIni(ByVal ini As INI)
        ini.ScriviChiave(chPre & "IsEmailDati", IsEmailDati)
        ini.ScriviChiave(chPre & "IsFtpDati", IsFtpDati)
        ini.ScriviChiave(chPre & "IsSdDati", IsSdDati)
        ini.ScriviChiave(chPre & "DebugDati", DebugDati)
        ' The time is stored as 24-hour HH:mm; seconds and date are dropped.
        ini.ScriviChiave(chPre & "OraInvioDati", OraInvioDati.ToString("HH:mm"))
        ini.ScriviChiave(chPre & "PeriodoDati", PeriodoDati)
        ini.ScriviChiave(chPre & "IsEmailAllarmi", IsEmailAllarmi)
        ini.ScriviChiave(chPre & "IsFtpAllarmi", IsFtpAllarmi)
        ini.ScriviChiave(chPre & "IsSdAllarmi", IsSdAllarmi)
        ini.ScriviChiave(chPre & "DebugAllarmi", DebugAllarmi)
        ini.ScriviChiave(chPre & "OraInvioAllarmi", OraInvioAllarmi.ToString("HH:mm"))
        ini.ScriviChiave(chPre & "PeriodoAllarmi", PeriodoAllarmi)
        ini.ScriviChiave(chPre & "NumMaxAllarmi", NumMaxAllarmi)
        ini.ScriviChiave(chPre & "EmailObject", EmailObject)
        ini.ScriviChiave(chPre & "EmailFrom", EmailFrom)
        ini.ScriviChiave(chPre & "EmailTo", EmailTo)
        ini.ScriviChiave(chPre & "EmailServer", EmailServer)
        ini.ScriviChiave(chPre & "EmailPort", EmailPort)
        ini.ScriviChiave(chPre & "EmailEncryption", EmailEncryption)
        ini.ScriviChiave(chPre & "EmailUser", EmailUser)
        ini.ScriviChiave(chPre & "EmailPassword", EmailPassword)
        ini.ScriviChiave(chPre & "FtpServer", FtpServer)
        ini.ScriviChiave(chPre & "FtpPort", FtpPort)
        ini.ScriviChiave(chPre & "FtpUser", FtpUser)
        ini.ScriviChiave(chPre & "FtpPassword", FtpPassword)
        ini.ScriviChiave(chPre & "FtpPath", FtpPath)
        ini.ScriviChiave(chPre & "SdDeleteFileAfter", SdDeleteFileAfter)
        ini.ScriviChiave(chPre & "LogDateFormat", LogDateFormat)
        ini.ScriviChiave(chPre & "LogDateSeparator", LogDateSeparator)
    End Sub

    Public Sub ReadFromIni(ByVal ini As INI)
        IsEmailDati = ini.LeggiChiave(chPre & "IsEmailDati", False)
        IsFtpDati = ini.LeggiChiave(chPre & "IsFtpDati", False)
        IsSdDati = ini.LeggiChiave(chPre & "IsSdDati", False)
        DebugDati = ini.LeggiChiave(chPre & "DebugDati", False)
        OraInvioDati = leggiOra(ini, chPre & "OraInvioDati")
        PeriodoDati = ini.LeggiChiave(chPre & "PeriodoDati", 1)
        IsEmailAllarmi = ini.LeggiChiave(chPre & "IsEmailAllarmi", False)
        IsFtpAllarmi = ini.LeggiChiave(chPre & "IsFtpAllarmi", False)
        IsSdAllarmi = ini.LeggiChiave(chPre & "IsSdAllarmi", False)
        DebugAllarmi = ini.LeggiChiave(chPre & "DebugAllarmi", False)
        OraInvioAllarmi = leggiOra(ini, chPre & "OraInvioAllarmi")
        PeriodoAllarmi = ini.LeggiChiave(chPre & "PeriodoAllarmi", 1)
        NumMaxAllarmi = ini.LeggiChiave(chPre & "NumMaxAllarmi", 100)
        EmailObject = ini.LeggiChiave(chPre & "EmailObject", String.Empty)
        EmailFrom = ini.LeggiChiave(chPre & "EmailFrom", String.Empty)
        EmailTo = ini.LeggiChiave(chPre & "EmailTo", String.Empty)
        EmailServer = ini.LeggiChiave(chPre & "EmailServer", String.Empty)
        EmailPort = ini.LeggiChiave(chPre & "EmailPort", 25)
        EmailEncryption = ini.LeggiChiave(chPre & "EmailEncryption", False)
        EmailUser = ini.LeggiChiave(chPre & "EmailUser", String.Empty)
        EmailPassword = ini.LeggiChiave(chPre & "EmailPassword", String.Empty)
        FtpServer = ini.LeggiChiave(chPre & "FtpServer", String.Empty)
        FtpPort = ini.LeggiChiave(chPre & "FtpPort", 21)
        FtpUser = ini.LeggiChiave(chPre & "FtpUser", String.Empty)
        FtpPassword = ini.LeggiChiave(chPre & "FtpPassword", String.Empty)
        FtpPath = ini.LeggiChiave(chPre & "FtpPath", String.Empty)
        SdDeleteFileAfter = ini.LeggiChiave(chPre & "SdDeleteFileAfter", 0)
        ' Clamped to the table range so a bad stored value cannot index past it: 7 becomes 2 and
        ' -1 becomes 0.
        LogDateFormat = Math.Min(Math.Max(ini.LeggiChiave(chPre & "LogDateFormat", 0), 0), FormatoData.Length - 1)
        LogDateSeparator = Math.Min(Math.Max(ini.LeggiChiave(chPre & "LogDateSeparator", 0), 0), SeparatoriData.Length - 1)
    End Sub

    Private Shared Function leggiOra(ByVal ini As INI, ByVal chiave As String) As Date
        ' A missing key reads as 00:00. A parsed time falls on the current date, and text that
        ' does not match HH:mm gives today at midnight.
        Dim s As String = ini.LeggiChiave(chiave, "00:00")
        Dim d As Date
        If Date.TryParseExact(s, "HH:mm", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, d) Then Return d
        Return Date.Today
    End Function
#End Region

End Class
