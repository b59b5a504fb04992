' Describes a group of logged variables with its sampling mode (periodic, triggered, or both), CSV
' formatting choices and its list of VarLog entries. The group persists in an INI section named
' from a fixed prefix and the group index. ReadFromIni and WriteToIni each switch the INI to that
' section and restore the caller's section at the end. Inside the section, the group's own keys
' come first, then the sample settings handled by leggiCampioni or scriviCampioni, then a variable
' count and one prefixed key set per variable.
Imports System.Collections.Generic
Imports Landador
Imports Landador.Configurazione

Partial Public Class VarLogGroup
  ''' <summary>
  ''' The section name is this prefix followed by the group index, so index 2 uses section
  ''' "VarLogGroup_2".
  ''' </summary>
  Private Const sezVarLogGroup As String = "VarLogGroup_"
  Private Const chPeriodic As String = "Periodic"
  Private Const chTrigger As String = "Trigger"
  Private Const chPeriodoCamp As String = "PeriodoCamp"
  Private Const chTriggerVariable As String = "TriggerVariable"
  Private Const chTriggerDelay As String = "TriggerDelay"
  Private Const chTriggerInverted As String = "TriggerInverted"
  Private Const chTriggerMaxSamples As String = "TriggerMaxSamples"
  Private Const chSeparatoreDecimale As String = "SeparatoreDecimale"
  Private Const chSeparatoreCSV As String = "SeparatoreCSV"
  Private Const chNumeroVariabili As String = "NumeroVariabili"
  ''' <summary>
  ''' SeparatoreDecimale and SeparatoreCSV store indexes into these arrays, not the characters
  ''' themselves. Each entry keeps its surrounding quote marks. The defaults 0 and 1 select "','"
  ''' and "';'".
  ''' </summary>
  Public Shared SeparatoriDecimali As String() = {"','", "'.'"}
  Public Shared SeparatoriCSV As String() = {"','", "';'", "' '"}
  '#############################################################################
  Private mPeriodic As Boolean = False
  Private mTrigger As Boolean = False
  ''' <summary>
  ''' These initial values match the defaults that ReadFromIni passes to LeggiChiave. A new group
  ''' therefore equals one loaded from an empty section.
  ''' </summary>
  Private mPeriodoCamp As Integer = 15
  Private mTriggerVariable As String = String.Empty
  Private mTriggerDelay As Integer = 0
  Private mTriggerInverted As Boolean
  Private mTriggerMaxSamples As Integer = 1000
  Private mSeparatoreDecimale As Integer = 0
  Private mSeparatoreCSV As Integer = 1
  ''' <summary>
  ''' The list is created once and only cleared and refilled. A reference taken from Variabili stays
  ''' attached to this group across reloads.
  ''' </summary>
  Private mVariabili As New List(Of VarLog)
  '#############################################################################
  Public ReadOnly Property Variabili() As List(Of VarLog)
    Get
      Return mVariabili
    End Get
  End Property
  Public Property Periodic() As Boolean
    Get
      Return mPeriodic
    End Get
    Set(ByVal Value As Boolean)
      mPeriodic = Value
    End Set
  End Property
  Public Property PeriodoCamp() As Integer
    Get
      Return mPeriodoCamp
    End Get
    Set(ByVal Value As Integer)
      mPeriodoCamp = Value
    End Set
  End Property
  Public Property Trigger() As Boolean
    Get
      Return mTrigger
    End Get
    Set(ByVal Value As Boolean)
      mTrigger = Value
    End Set
  End Property
  Public Property TriggerVariable() As String
    Get
      Return mTriggerVariable
    End Get
    Set(ByVal Value As String)
      mTriggerVariable = Value
    End Set
  End Property
  Public Property TriggerDelay() As Integer
    Get
      Return mTriggerDelay
    End Get
    Set(ByVal Value As Integer)
      mTriggerDelay = Value
    End Set
  End Property
  Public Property TriggerInverted() As Boolean
    Get
      Return mTriggerInverted
    End Get
    Set(ByVal Value As Boolean)
      mTriggerInverted = Value
    End Set
  End Property
  Public Property TriggerMaxSamples() As Integer
    Get
      Return mTriggerMaxSamples
    End Get
    Set(ByVal Value As Integer)
      mTriggerMaxSamples = Value
    End Set
  End Property
  Public Property SeparatoreDecimale() As Integer
    Get
      Return mSeparatoreDecimale
    End Get
    Set(ByVal Value As Integer)
      mSeparatoreDecimale = Value
    End Set
  End Property
  Public Property SeparatoreCSV() As Integer
    Get
      Return mSeparatoreCSV
    End Get
    Set(ByVal Value As Integer)
      mSeparatoreCSV = Value
    End Set
  End Property
  ''' <summary>
  ''' There is no setter, because the group counts as enabled whenever periodic or triggered
  ''' sampling is switched on.
  ''' </summary>
  Public ReadOnly Property Enabled() As Boolean
    Get
      Return mPeriodic OrElse mTrigger
    End Get
  End Property
  '#############################################################################

  Public Sub ReadFromIni(ByVal ini As INI, ByVal index As Integer)
    ' With no INI, the method does nothing and the current settings stay as they are.
    If (ini IsNot Nothing) Then
      ' Saving the caller's section and restoring it afterwards keeps this method from disturbing
      ' reads that follow in other sections.
      Dim old As String = ini.Sezione
      ini.Sezione = sezVarLogGroup & index
      '-----------------------------------------------------------------------------
      mPeriodic = ini.LeggiChiave(chPeriodic, False)
      mTrigger = ini.LeggiChiave(chTrigger, False)
      mPeriodoCamp = ini.LeggiChiave(chPeriodoCamp, 15)
      mTriggerVariable = ini.LeggiChiave(chTriggerVariable, String.Empty)
      mTriggerDelay = ini.LeggiChiave(chTriggerDelay, 0)
      mTriggerInverted = ini.LeggiChiave(chTriggerInverted, False)
      mTriggerMaxSamples = ini.LeggiChiave(chTriggerMaxSamples, 1000)
      mSeparatoreDecimale = ini.LeggiChiave(chSeparatoreDecimale, 0)
      ' An index past the end of the array falls back to the default. For example, a stored 5
      ' becomes 0.
      If (mSeparatoreDecimale >= SeparatoriDecimali.Length) Then
        mSeparatoreDecimale = 0
      End If
      mSeparatoreCSV = ini.LeggiChiave(chSeparatoreCSV, 1)
      ' The CSV fallback is 1, not 0, which matches this field's default.
      If (mSeparatoreCSV >= SeparatoriCSV.Length) Then
        mSeparatoreCSV = 1
      End If
      ' leggiCampioni runs while the INI still points at this group's section.
      leggiCampioni(ini)
      Dim n As Integer = ini.LeggiChiave(chNumeroVariabili, 0)
      ' Clearing first keeps repeated loads from piling up duplicate variables.
      mVariabili.Clear()
      Dim vl As VarLog
      ' Variable i is read with prefix "i_", for example "1_Name". When the count is 0 or the key
      ' is missing, the loop does not run.
      For i As Integer = 0 To n - 1
        vl = New VarLog
        vl.ReadFromIni(ini, i & "_")
        ' Nameless entries are skipped, so the list can end up shorter than n. Later entries move
        ' down and are renumbered on the next write.
        If (Not String.IsNullOrEmpty(vl.Nome)) Then
          mVariabili.Add(vl)
        End If
      Next
      '-----------------------------------------------------------------------------
      ini.Sezione = old
    End If
  End Sub

  Public Sub WriteToIni(ByVal ini As INI, ByVal index As Integer)
    If (ini IsNot Nothing) Then
      Dim old As String = ini.Sezione
      ini.Sezione = sezVarLogGroup & index
      '-----------------------------------------------------------------------------
      ini.ScriviChiave(chPeriodic, mPeriodic)
      ini.ScriviChiave(chTrigger, mTrigger)
      ini.ScriviChiave(chPeriodoCamp, mPeriodoCamp)
      ini.ScriviChiave(chTriggerVariable, mTriggerVariable)
      ini.ScriviChiave(chTriggerDelay, mTriggerDelay)
      ini.ScriviChiave(chTriggerInverted, mTriggerInverted)
      ini.ScriviChiave(chTriggerMaxSamples, mTriggerMaxSamples)
      ini.ScriviChiave(chSeparatoreDecimale, mSeparatoreDecimale)
      ini.ScriviChiave(chSeparatoreCSV, mSeparatoreCSV)
      ' scriviCampioni writes into this group's section, at the same point in the order that
      ' ReadFromIni reads it.
      scriviCampioni(ini)
      ' The count is the list size, nameless entries included. Their indexes get no keys and read
      ' back as empty, so they are dropped on load.
      ini.ScriviChiave(chNumeroVariabili, mVariabili.Count)
      For i As Integer = 0 To mVariabili.Count - 1
        ' The prefix "i_" matches the one ReadFromIni uses. Keys at indexes at or above the count
        ' are never read.
        mVariabili(i).WriteToIni(ini, i & "_")
      Next
      '-----------------------------------------------------------------------------
      ini.Sezione = old
    End If
  End Sub


End Class
