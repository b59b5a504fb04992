' Collects named variables and bits from the modules of a TWS and writes them as channels into its
' DR channel table. Loading the form lists each module; selecting modules fills DsVar.SceltaVar
' with a preview of the word variables and bits that qualify. Clicking OK walks the selected
' modules again and, for each qualifying item, updates the channel with the same name or creates a
' new one. NumVarAdded and NumVarUpdated report the running totals to the caller after the dialog
' closes.
Imports ZNET.DataRec

Public Class frmAddChannels

#Region " Codice generato da Progettazione Windows Form "

    ''' <summary>
    ''' The TWS passed in supplies both the module list shown here and the DR channel table written
    ''' on OK.
    ''' </summary>
    Public Sub New(ByVal tws As TWS)
        MyBase.New()
        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
        'Aggiungere eventuale codice di inizializzazione dopo la chiamata a InitializeComponent
        mTWS = tws
    End Sub

#End Region

    Private mTWS As TWS
    ''' <summary>
    ''' Neither counter is reset in btnOK_Click, so several OK clicks on one form instance add up.
    ''' </summary>
    Private mNumVarAdded As Integer = 0
    Public ReadOnly Property NumVarAdded() As Integer
        Get
            Return mNumVarAdded
        End Get
    End Property
    Private mNumVarUpdated As Integer = 0
    Public ReadOnly Property NumVarUpdated() As Integer
        Get
            Return mNumVarUpdated
        End Get
    End Property

    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconZNET
        ' Items are added in the same order as mTWS.Moduli, so a list index can later be passed
        ' straight to Moduli.Item.
        For Each mod_ As Moduli.Modulo In mTWS.Moduli
            ' PadLeft(2) right-aligns one-digit addresses, so address 5 appears as " 5 - " and
            ' lines up with "12 - ".
            lbModuli.Items.Add(mod_.Indirizzo.ToString.PadLeft(2) & " - " & mod_.NomeTipo)
        Next
        ' Selecting the first module raises SelectedIndexChanged, which fills the preview before
        ' the form is shown.
        If lbModuli.Items.Count > 0 Then lbModuli.SelectedIndex = 0
        ' Changing Width and Height by one pixel raises a resize, so the form lays out again after
        ' the list is filled.
        Me.Width = Me.Width - 1
        Me.Height = Me.Height + 1
    End Sub

    Private Sub lbModuli_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbModuli.SelectedIndexChanged
        ' The preview is rebuilt from scratch on each selection change, so rows for deselected
        ' modules disappear.
        DsVar.Clear()
        Dim mod_ As Int32
        Dim elListVar As Variabili.Variables
        Dim var As Variabili.Variable
        If lbModuli.SelectedIndices.Count > 0 Then
            For Each mod_ In lbModuli.SelectedIndices
                elListVar = mTWS.Moduli.Item(mod_).Variables
                For Each var In elListVar
                    With var
                        ' Only word variables with a name and IsPlcINI set are listed; btnOK_Click
                        ' applies the same test, so the preview matches what OK writes.
                        If .Nome <> String.Empty AndAlso .IsPlcINI Then
                            ' The first value is False for word variables and True for bits. The
                            ' last value is the variable's Index here, but the bit's position in
                            ' the list for bits.
                            DsVar.SceltaVar.AddSceltaVarRow(False, .Indirizzo, .ID, .TipoDato.ToString, .Nome, .Descrizione, .UdM, .Index)
                        End If
                    End With
                Next
                Dim elListVarBit As Variabili.VariablesBit = mTWS.Moduli.Item(mod_).Bits
                ' A module may have no bit list at all, so Bits is checked for Nothing before
                ' counting.
                If Not elListVarBit Is Nothing Then
                    Dim i As Int32
                    Dim varBit As Variabili.VariableBit
                    For i = 0 To elListVarBit.Count - 1
                        varBit = elListVarBit.Item(i)
                        With varBit
                            ' For bits, the filter is a non-empty name and Enabled, not IsPlcINI.
                            If .Nome <> String.Empty AndAlso .Enabled Then
                                DsVar.SceltaVar.AddSceltaVarRow(True, .Indirizzo, .ID, "Boolean", .Nome, .Descrizione, "", i)
                            End If
                        End With
                    Next
                End If
            Next
        End If
        ' OK is enabled only while at least one module is selected, even if the selection yields
        ' no rows.
        btnOK.Enabled = lbModuli.SelectedItems.Count > 0
    End Sub

    ''' <summary>
    ''' The channels are rebuilt from the module lists, not from the DsVar rows, so nothing typed
    ''' into the preview affects what is written.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim mod_ As Int32
        Dim mod__ As Moduli.Modulo
        Dim var As Variabili.Variable
        Dim Channel As DataRecDS.ChannelsRow
        If lbModuli.SelectedIndices.Count > 0 Then
            For Each mod_ In lbModuli.SelectedIndices
                mod__ = mTWS.Moduli.Item(mod_)
                For Each var In mod__.Variables
                    With var
                        If .Nome <> String.Empty AndAlso .IsPlcINI Then
                            ' Channels are matched by name only. A match is overwritten in every
                            ' field except Name and counts as updated; no match gives a new row
                            ' that counts as added.
                            Channel = mTWS.DR.FindChannelByName(.Nome)
                            If Channel Is Nothing Then
                                Channel = mTWS.DR.Tabelle.Channels.NewChannelsRow
                                Channel.Name = .Nome
                                Channel.Description = .Descrizione
                                ' CShort raises an OverflowException for values outside -32768 to
                                ' 32767, which aborts the loop partway through.
                                Channel.SlaveNumber = CShort(.IndirizzoModulo)
                                Channel.Address = CShort(.NumRegistro)
                                ' Bit -1 marks a whole-register channel; bit channels store their
                                ' bit number here instead.
                                Channel.Bit = -1
                                Channel.Enabled = True
                                ' A negative TipoDatoOld is stored as a null data type rather than
                                ' as the negative number.
                                If .TipoDatoOld < 0 Then Channel.SetIDDataTypeNull() Else Channel.IDDataType = .TipoDatoOld
                                Channel.IDRegisterType = .TipoRegistro
                                Channel.ISFormula = False
                                Channel.VariableNumber = .Index
                                Channel.ModuleNumber = mod__.Index
                                ' Scaling is looked up only when TipoDato is positive, and applied
                                ' only if GetScalatura reports ok through its ByRef flag.
                                If .TipoDato > 0 Then
                                    Dim ok As Boolean
                                    Dim is_tec, fs_tec As Double
                                    mod__.GetScalatura(.Index, ok, is_tec, fs_tec)
                                    If ok Then
                                        Channel.ISTec = is_tec
                                        Channel.FSTec = fs_tec
                                        ' The engineering range is set equal to the technical
                                        ' range, so a register scaled 0 to 100 starts with a 1:1
                                        ' mapping from 0 to 100.
                                        Channel.ISIng = is_tec
                                        Channel.FSIng = fs_tec
                                    End If
                                End If
                                mTWS.DR.Tabelle.Channels.AddChannelsRow(Channel)
                                mNumVarAdded += 1
                            Else
                                Channel.Description = .Descrizione
                                Channel.SlaveNumber = CShort(.IndirizzoModulo)
                                Channel.Address = CShort(.NumRegistro)
                                Channel.Bit = -1
                                Channel.Enabled = True
                                If .TipoDatoOld < 0 Then Channel.SetIDDataTypeNull() Else Channel.IDDataType = .TipoDatoOld
                                Channel.IDRegisterType = .TipoRegistro
                                Channel.ISFormula = False
                                Channel.VariableNumber = .Index
                                Channel.ModuleNumber = mod__.Index
                                If .TipoDato > 0 Then
                                    Dim ok As Boolean
                                    Dim is_tec, fs_tec As Double
                                    mod__.GetScalatura(.Index, ok, is_tec, fs_tec)
                                    If ok Then
                                        Channel.ISTec = is_tec
                                        Channel.FSTec = fs_tec
                                        Channel.ISIng = is_tec
                                        Channel.FSIng = fs_tec
                                    End If
                                End If
                                mNumVarUpdated += 1
                            End If
                        End If
                    End With
                Next
                ' Bit channels take their slave number, address and register type from the parent
                ' variable (.Variabile), not from the bit itself.
                If Not mod__.Bits Is Nothing Then
                    Dim i As Int32
                    Dim varBit As Variabili.VariableBit
                    Dim CanaleBit As DataRecDS.ChannelsRow
                    For i = 0 To mod__.Bits.Count - 1
                        varBit = mod__.Bits.Item(i)
                        With varBit
                            If .Nome <> String.Empty AndAlso .Enabled Then
                                CanaleBit = mTWS.DR.FindChannelByName(.Nome)
                                If CanaleBit Is Nothing Then
                                    CanaleBit = mTWS.DR.Tabelle.Channels.NewChannelsRow
                                    CanaleBit.Name = .Nome
                                    CanaleBit.Description = .Descrizione
                                    CanaleBit.SlaveNumber = CShort(.Variabile.IndirizzoModulo)
                                    CanaleBit.Address = CShort(.Variabile.NumRegistro)
                                    CanaleBit.Bit = CShort(.Bit)
                                    CanaleBit.Enabled = True
                                    ' A data type of 0 is used for every bit channel, regardless
                                    ' of the parent variable's type.
                                    CanaleBit.IDDataType = 0 'Bit
                                    CanaleBit.IDRegisterType = .Variabile.TipoRegistro
                                    CanaleBit.ISFormula = False
                                    ' VariableNumber holds the bit's position in the module's bit
                                    ' list, matching the index the preview used.
                                    CanaleBit.VariableNumber = i
                                    CanaleBit.ModuleNumber = mod__.Index
                                    mTWS.DR.Tabelle.Channels.AddChannelsRow(CanaleBit)
                                    mNumVarAdded += 1
                                Else
                                    CanaleBit.Description = .Descrizione
                                    CanaleBit.SlaveNumber = CShort(.Variabile.IndirizzoModulo)
                                    CanaleBit.Address = CShort(.Variabile.NumRegistro)
                                    CanaleBit.Bit = CShort(.Bit)
                                    CanaleBit.Enabled = True
                                    CanaleBit.IDDataType = 0 'Bit
                                    CanaleBit.IDRegisterType = .Variabile.TipoRegistro
                                    CanaleBit.ISFormula = False
                                    CanaleBit.VariableNumber = i
                                    CanaleBit.ModuleNumber = mod__.Index
                                    mNumVarUpdated += 1
                                End If
                            End If
                        End With
                    Next
                End If
            Next
            ' AcceptChanges marks every row in Channels as Unchanged, including rows changed
            ' before this form ran, so row-state-based saving will no longer see them as added or
            ' modified.
            mTWS.DR.Tabelle.Channels.AcceptChanges()
        End If
    End Sub

End Class
