' Test panel for a Z10DIN module: it shows ten digital inputs, eight 16-bit and two 32-bit
' totalizers, overflow LEDs and two 16-bit measures, and lets the user write new totalizer values
' or reset overflows. Checking chkAggiorna starts a chain of asynchronous operations on the shared
' AsyncOp. Each Completed event refreshes the labels, then either writes pending totalizers
' flagged by a send button or starts the next read. Unchecking cancels the chain, and the handler
' is detached once the operation reports error or cancel, or finishes while unchecked.
Imports Landador
Imports Landador.Controlli
Imports Landador.Utils
Imports System
Imports System.Drawing
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Net.Sockets
Imports System.Math
Imports ZNET.Moduli

Namespace Moduli.Controlli
Public Class ctlZ10DIN_Test
    Implements IctlModuloTest
#Region "Fields"
    Private mTws As TWS
    Private mLog As McLog.Log
    Private mModulo As Modulo
    ''' <summary>
    ''' Set by btnSend_Click and consumed in OA_Completed, which clears it before starting the write
    ''' so the following completion goes back to reading.
    ''' </summary>
    Private mUsciteModificate As Boolean = False
#End Region

#Region "Constructor"
    Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As McLog.Log)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        mTws = t
        mLog = l
        mModulo = m
        ' btnSend_Click maps a button to mTxtNewValueTot by the last character of its name, so
        ' position i in both lists is expected to hold the controls ending in i.
        mBtnSend = ControlUtils.GetControlList(Of Button)(Me.gbIngressi, btnSend0)
        mTxtNewValueTot = ControlUtils.GetControlList(Of NumericUpDownEx)(Me.gbIngressi, txtNewValueTot0)

        ' Implicit conversion from Modulo; it throws at run time if mModulo is not a Z10DIN.
        Dim i As Integer, z As Z10DIN = mModulo
        For i = 0 To mBtnSend.Count - 1
            AddHandler mBtnSend(i).Click, AddressOf Me.btnSend_Click
            z.TotToWrite(i) = False
        Next
        ' Indexes 0-7 are the 16-bit totalizers and 8-9 the 32-bit ones, matching the branches in
        ' btnSend_Click.
        For i = 0 To 7
            mTxtNewValueTot(i).Maximum = &HFFFF    'ingresso da inc mecc a 16 bit
        Next
        For i = 8 To 9
            mTxtNewValueTot(i).Maximum = &HFFFFFFFFUI    'ingresso contatore 32 bit
        Next
    End Sub
#End Region

#Region "Public Methods"

    Public ReadOnly Property OpAsincrona As AsyncOp
        Get
            If DesignMode Then
                Return Nothing
            Else
                Return Config.OperazioniAsincrone
            End If
        End Get
    End Property

#End Region


#Region "Private Methods"
    Private Sub chkAggiorna_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged
        ' Reset is only offered while not testing, since resetOverflow does nothing while an
        ' operation is running.
        Me.btnResetOverflow.Enabled = Not chkAggiorna.Checked
        Dim i As Integer
        For i = 0 To mBtnSend.Count - 1
            mBtnSend(i).Enabled = chkAggiorna.Checked
        Next
        ps.AutoIncrement = chkAggiorna.Checked
        ps.Visible = chkAggiorna.Checked
        If chkAggiorna.Checked Then
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.FineTest
            AddHandler OpAsincrona.Completed, AddressOf OA_Completed
            Dim ms As Modulo = mModulo.GetNewModulo()
            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, ms)
        Else
            ' Stays disabled until the cancelled operation raises Completed, which enables it
            ' again.
            chkAggiorna.Enabled = False
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
            OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub scriviUscite()
        Try
            OpAsincrona.BeginScriviUsciteModulo2(mModulo, mModulo)
        Catch ex As Exception
            mLog.WriteError(ex.Message)
        End Try
    End Sub

    Private Sub aggiornaDati(ByVal m As Modulo)
        Dim useTemporaneo(15) As String
        Dim c As Control = Nothing
        Try
            ' Register 1 holds the input bits: bit i drives lblValore(i+1), shown as 0 or 1.
            Dim d As Integer = m.Registri(1).Valore
            Dim i As Integer
            For i = 0 To 9
                ControlUtils.ControlFromName(Me.gbIngressi, "lblValore" & i + 1, c)
                c.Text = Abs(-Converter.GetBit(d, i)).ToString
            Next
            ' Registers 2-9 feed lblTot1-lblTot8.
            For i = 1 To 8
                d = m.Registri(1 + i).ValoreUnsigned
                ControlUtils.ControlFromName(Me.gbIngressi, "lblTot" & i, c)
                c.Text = d.ToString
            Next
            ' Each 32-bit total is low word plus 65536 times high word, e.g. low 5 and high 2 give
            ' 131077; registers 10/11 and 12/13 form the pairs.
            lblTot9.Text = CUInt(m.Registri(10).ValoreUnsigned) + &H10000L * CUInt(m.Registri(11).ValoreUnsigned)
            lblTot10.Text = CUInt(m.Registri(12).ValoreUnsigned) + &H10000L * CUInt(m.Registri(13).ValoreUnsigned)

            d = m.Registri(14).Valore   'overflows
            ' A set bit i in register 14 turns Overflow(i+1) red.
            For i = 0 To 9
                ControlUtils.ControlFromName(Me.gbIngressi, "Overflow" & i + 1, c)
                CType(c, ZNET.Controlli.Led).ColoreRosso = (Converter.GetBit(d, i))
            Next

            'misure 16 bit
            For i = 1 To 2
                ' Registers 15 and 16 feed lblMisura1 and lblMisura2.
                d = m.Registri(14 + i).Valore
                ControlUtils.ControlFromName(Me.gbIngressi, "lblMisura" & i, c)
                c.Text = d.ToString
            Next
        Catch ex As Exception
            mLog.WriteError(ex.Message)
        End Try
    End Sub

    Private Sub resetOverflow()
        If Not OpAsincrona.IsRunning Then
            ' The write goes through a fresh copy with register 14 zeroed, leaving mModulo to
            ' receive the result.
            Dim m = mModulo.GetNewModulo()
            m.Registri(14).ValoreUnsigned = 0   'imposto overflow a 0 e scrivo.
            'Se la classe modulo è sincronizzata con l'effettivo
            'stato fisico, deve essere inizializzato anche il valore
            'originale.
            OpAsincrona.BeginScriviRegistro(m, mModulo, 14, True)
            If Not OpAsincrona.ErrorOrCancel Then mLog.WriteInfo("Reset Overflows OK.")
        End If
    End Sub

    Private Sub OA_Completed(ByVal sender As Object, ByVal e As EventArgs)
        If OpAsincrona.ErrorOrCancel Then
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            chkAggiorna.Checked = False
            chkAggiorna.Enabled = True
            Exit Sub

        Else
            ' A write of outputs returns no module, which is expected; any other operation without
            ' a result ends the test.
            If OpAsincrona.ModuloResult IsNot Nothing Then
                aggiornaDati(OpAsincrona.ModuloResult)
            ElseIf OpAsincrona.OperazioneCorrente <> AsyncOp.Operazione.ScriviUsciteModulo2 Then
                Me.CancelTest()
            End If
            If chkAggiorna.Checked Then
                ' Pending totalizer writes take priority over the next read.
                If mUsciteModificate Then
                    mUsciteModificate = False
                    scriviUscite()
                Else
                    Dim ms As Modulo = mModulo.GetNewModulo()
                    OpAsincrona.BeginAggiornaDatiModulo2(mModulo, ms)
                End If
            Else
                RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
                chkAggiorna.Enabled = True
            End If
        End If
    End Sub

    Private Sub uscite_modificate(ByVal sender As Object, ByVal e As EventArgs)
        mUsciteModificate = True
    End Sub

#End Region

#Region "Handles"
    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        chkAggiorna.Image = Risorse.AppRes.Z_Online
        chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
    End Sub

    Private Sub ctl_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter

    End Sub

    Private Sub btnSend_Click(ByVal sender As System.Object, ByVal e As EventArgs)
        Dim s = CType(sender, Control).Name
        ' The index is the name's final digit, e.g. "btnSend9" gives 9, so only 0-9 are possible.
        Dim idx As Integer = s.Substring(s.Length - 1)
        Dim z As Z10DIN = mModulo
        If idx < 8 Then
            ' Totalizers 0-7 go to registers 2-9, the same registers the display reads; the
            ' Maximum set in the constructor keeps the value within UInt16.
            mModulo.Registri(2 + idx).ValoreUnsigned = Decimal.ToUInt16(mTxtNewValueTot(idx).Value)
        ElseIf idx = 8 Then
            z.Totalizzatore9 = Decimal.ToUInt32(mTxtNewValueTot(idx).Value)
        Else
            z.Totalizzatore10 = Decimal.ToUInt32(mTxtNewValueTot(idx).Value)
        End If
        ' TotToWrite marks which totalizer the next output write should send.
        z.TotToWrite(idx) = True
        mUsciteModificate = True
    End Sub

#End Region

    Private Sub btnResetOverflow_Click(sender As Object, e As EventArgs) Handles btnResetOverflow.Click
        resetOverflow()
    End Sub

#Region "IctlModuloTest"
    Private mBtnSend As List(Of Button)
    Private mTxtNewValueTot As List(Of NumericUpDownEx)
    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        chkAggiorna.Checked = False
        ' If the box is already unchecked, no CheckedChanged fires, so a running operation such as
        ' an overflow reset is cancelled here.
        If OpAsincrona.IsRunning Then OpAsincrona.Cancel()
    End Sub

#End Region

End Class
End Namespace
