' Lets the user pick modules of a TWS device and turns their named, enabled variables and bit
' variables into channel rows of the data set for one connection. On load the list is filled in a
' fixed order: PLC first and RTU1 second (only for a ZNET device and, for RTU1, only when
' present), then each connected module; the OK handler relies on that same order to turn a list
' index back into a module. Each channel is looked up by name, so an existing row is overwritten
' and counted in NumVarUpdated, and a missing one is created and counted in NumVarAdded.
Imports Landador.Extensions
Imports ZNET.Moduli
Imports ZNET.Variabili
Imports ZNET.DataRec

Namespace ZNET.Finestre
Public Class frmAddChannels
    Private mTWS As TWS
    ''' <summary>
    ''' Connection that every newly created channel row is attached to; rows found by name keep
    ''' their own connection.
    ''' </summary>
    Private mConnectionRow As DataRecDS.ConnectionRow
    Private mDS As DataRecDS

    ''' <summary>
    ''' Counters only grow across OK clicks and are read by the caller after the dialog closes.
    ''' </summary>
    Private mNumVarAdded As Integer = 0
    Private mNumVarUpdated As Integer = 0

    ReadOnly Property NumVarAdded() As Integer
        Get
            Return mNumVarAdded
        End Get
    End Property
    ReadOnly Property NumVarUpdated() As Integer
        Get
            Return mNumVarUpdated
        End Get
    End Property

    Public Sub New(dataRecDS As DataRecDS, tws As TWS, connectionRow As DataRecDS.ConnectionRow)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
        mTWS = tws
        mConnectionRow = connectionRow
        mDS = dataRecDS
    End Sub


    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconZNET

        If mTWS.IsZNET Then
            'aggiungo PLC 
            lbModuli.Items.Add("PLC")
            'aggiungo RTU1 se esistente
            If mTWS.IsRTU1 Then
                lbModuli.Items.Add(mTWS.ModuloRTU1.NomeTipo)
            End If
        End If

        'aggiungo moduli collegati
        Dim m As Modulo
        For Each m In mTWS.Moduli
            ' Address padded to two characters so single-digit addresses line up, e.g. " 3 - "
            ' next to "12 - ".
            lbModuli.Items.Add(m.Indirizzo.ToString().PadLeft(2) + " - " + m.NomeTipo)
        Next m

        If lbModuli.Items.Count > 0 Then
            lbModuli.SelectedIndex = 0
        End If

        Width -= 1
        Height += 1
    End Sub

    Private Sub lbModuli_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbModuli.SelectedIndexChanged
        btnOK.Enabled = lbModuli.SelectedItems.Count > 0
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If lbModuli.SelectedIndices.Count <= 0 Then
            Return
        End If

        Dim selIDX As Integer
        Dim mod_idx As Integer
        Dim m As Modulo = Nothing
        Dim vs As Variables = Nothing

        ' Turns the list index into a variable source: for a ZNET device with RTU1, index 0 is the
        ' PLC's own variables, index 1 is RTU1, and index 3 becomes mod_idx 1 after both
        ' decrements and reads Moduli(1); without ZNET the index is used as is.
        For Each selIDX In lbModuli.SelectedIndices
            mod_idx = selIDX
            m = Nothing
            vs = Nothing
            'se iniziano con ZNET verranno aggiunte variabili PLC e RTU1
            If mTWS.IsZNET Then

                'PLC
                If selIDX = 0 Then
                    vs = mTWS.Variables
                    'RTU1
                ElseIf mTWS.IsRTU1 Then
                    If selIDX = 1 Then
                        m = mTWS.ModuloRTU1
                    End If
                    mod_idx -= 1
                End If

                'PLC o RTU1
                mod_idx -= 1
            End If

            'ottengo tutti gli altri moduli
            If vs Is Nothing AndAlso m Is Nothing Then
                m = mTWS.Moduli(mod_idx)
                vs = m.Variables
            ElseIf vs Is Nothing Then
                vs = m.Variables
            End If

            'variabili
            For Each v As Variable In vs
                'skip var senza nome
                If Not v.Nome.IsNotEmptyOrWhiteSpace() OrElse Not v.Enabled Then
                    Continue For
                End If

                'se esiste lo aggiorno altrimenti lo aggiungo
                Dim row As DataRecDS.ChannelsRow = mDS.Channels.FindChannelByName(v.Nome)
                If row Is Nothing Then
                    row = mDS.Channels.NewChannelsRow
                    row.ConnectionRow = mConnectionRow
                    row.Name = v.Nome
                    mDS.Channels.AddChannelsRow(row)
                    mNumVarAdded += 1
                Else
                    mNumVarUpdated += 1
                End If

                row.Description = v.Descrizione
                ' Word variables never address a single bit; -1 marks the whole register.
                row.Bit = -1
                row.Enabled = True
                row.IDDataType = v.TipoDato
                row.IDRegisterType = v.TipoRegistro
                row.ISFormula = False
                row.VariableNumber = v.Index

                ' On a ZNET device all variables are read through slave 1 at their offset;
                ' otherwise each uses its module's address and register number.
                If mTWS.IsZNET Then
                    row.SlaveNumber = 1
                    row.Address = v.Offset
                Else
                    row.SlaveNumber = v.IndirizzoModulo
                    row.Address = v.NumRegistro
                End If

                ' The PLC has no module, so ModuleNumber -1 and a fixed BloccoMax of 16 are used.
                If m Is Nothing Then
                    row.ModuleNumber = -1
                    row.BloccoMax = 16
                Else
                    row.ModuleNumber = m.Index
                    row.BloccoMax = m.BloccoMax

                End If

                'imposto scalatura se float
                If v.TipoDato > 0 AndAlso m IsNot Nothing Then
                    Dim isScalata As Boolean
                    Dim is_, fs_ As Double

                    m.GetScalatura(v.Index, isScalata, is_, fs_)
                    If isScalata Then
                        row.ISTec = is_
                        row.FSTec = fs_

                        ' Engineering and technical ranges are set to the same values, so no
                        ' conversion between them is applied.
                        row.ISIng = is_
                        row.FSIng = fs_
                    End If

                End If

            Next v

            'variabili multiple
            If m IsNot Nothing Then
                'variabili bit
                For idx As Integer = 0 To m.Bits.Count - 1
                    Dim bit As VariableBit = m.Bits(idx)
                    'skip var senza nome
                    If Not bit.Nome.IsNotEmptyOrWhiteSpace() OrElse Not bit.Enabled Then
                        Continue For
                    End If

                    'se esiste lo aggiorno altrimenti lo aggiungo
                    Dim row As DataRecDS.ChannelsRow = mDS.Channels.FindChannelByName(bit.Nome)
                    If row Is Nothing Then
                        row = mDS.Channels.NewChannelsRow
                        row.ConnectionRow = mConnectionRow
                        row.Name = bit.Nome

                        mDS.Channels.AddChannelsRow(row)

                        mNumVarAdded += 1
                    Else
                        mNumVarUpdated += 1

                    End If

                    row.Description = bit.Descrizione
                    row.Enabled = True
                    row.IDDataType = 0
                    row.ISFormula = False
                    ' Bit channels are numbered by their position in the module's Bits list, not
                    ' by any index of the bit itself.
                    row.VariableNumber = idx

                    ' ZNET reads the bit at its own offset as a whole register; otherwise the bit
                    ' number inside the parent variable's register is stored with that variable's
                    ' register type, slave and address.
                    If mTWS.IsZNET Then
                        row.Bit = -1
                        row.IDRegisterType = 0
                        row.SlaveNumber = 1
                        row.Address = bit.Offset
                    Else
                        row.Bit = bit.Bit
                        row.IDRegisterType = bit.Variabile.TipoRegistro
                        row.SlaveNumber = bit.Variabile.IndirizzoModulo
                        row.Address = bit.Variabile.NumRegistro

                    End If

                    If m Is Nothing Then
                        row.ModuleNumber = -1
                        row.BloccoMax = 16
                    Else
                        row.ModuleNumber = m.Index
                        row.BloccoMax = m.BloccoMax

                    End If
                Next idx
            End If

        Next
        ' Marks every added and changed row as Unchanged, so these rows no longer appear as
        ' pending Added or Modified changes.
        mDS.Channels.AcceptChanges()

    End Sub

End Class

End Namespace
