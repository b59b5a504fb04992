' Test panel for a ZC24DI module that shows input states, counter totals and overflow flags, and
' sends counter commands. Ticking chkAggiorna starts a polling loop: each finished asynchronous
' read raises OA_Completed, which updates the display through aggiornaDati and starts the next
' read until the box is cleared. The counter buttons work only while polling is off. Each one
' writes a command value to register 43 through the same shared asynchronous operation, and only
' when that operation is idle.
Imports System.ComponentModel
Imports Landador.Utils

Namespace Moduli.Controlli
Partial Public Class ctlZC24DI_Test
    Implements IctlModuloTest

    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Modulo
    ''' <summary>
    ''' Set when the outputs change. The next finished read then calls scriviUscite instead of
    ''' starting another read.
    ''' </summary>
    Private mUsciteModificate As Boolean = False

    ''' <summary>
    ''' Filled in the constructor from the group boxes. aggiornaDati walks mLblTot and mOverflow
    ''' using the count of mLblCont, so those two lists need at least as many items.
    ''' </summary>
    Private mInput As List(Of ZNET.Controlli.Led)
    Private mLblCont As List(Of Label)
    Private mLblTot As List(Of Label)
    Private mOverflow As List(Of ZNET.Controlli.Led)

    Public Sub New(t As TWS, m As Modulo, l As Landador.McLog.Log)
        ' Chiamata richiesta dalla finestra di progettazione.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        mTws = t
        mLog = l
        mModulo = m

        mInput = ControlUtils.GetControlList(Of ZNET.Controlli.Led)(gbIngressi, Led0)
        mLblCont = ControlUtils.GetControlList(Of Label)(gbContatori, lblCont0)
        mLblTot = ControlUtils.GetControlList(Of Label)(gbContatori, lblTot0)
        mOverflow = ControlUtils.GetControlList(Of ZNET.Controlli.Led)(gbContatori, Overflow0)

        Dim p As Integer
        Dim s As String

        ' The base text is read from the first control before the loop, so every control, the
        ' first included, gets that text plus a 1-based index: a base of "IN" gives "IN1", "IN2"
        ' and so on.
        s = mInput(0).Testo
        For p = 0 To mInput.Count - 1
            mInput(p).Testo = s & (p + 1)
        Next

        s = mLblCont(0).Text
        For p = 0 To mLblCont.Count - 1
            mLblCont(p).Text = s & (p + 1)
        Next
    End Sub

    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' No operation is returned in the designer, so Config is not read at design time.
            If Me.DesignMode = True Then
                Return Nothing
            Else
                Return Config.OperazioniAsincrone
            End If
        End Get
    End Property

    Private Sub scriviUscite()
    End Sub

    Private Sub aggiornaDati(m As Modulo)
        Dim a As ZC24DI = m

        Dim p As Integer

        ' Each input LED turns lime when the module's value at the same index is True.
        For p = 0 To mInput.Count - 1
            If a(p) = True Then
                mInput(p).Colore = Color.Lime
            Else
                mInput(p).ColoreRosso = False
            End If
        Next

        ' Totals and overflow flags are read by counter index from the polled module.
        For p = 0 To mLblCont.Count - 1
            mLblTot(p).Text = a.Counter(p).ToString
            mOverflow(p).ColoreRosso = a.Overflow(p)
        Next
    End Sub

    Private Sub chkAggiorna_CheckedChanged(sender As Object, e As EventArgs) Handles chkAggiorna.CheckedChanged
        ' Counter commands are blocked while polling, since both use the same asynchronous
        ' operation.
        btnAzzeraContatori.Enabled = Not chkAggiorna.Checked
        btnCaricaContatori.Enabled = Not chkAggiorna.Checked
        btnResetOverflow.Enabled = Not chkAggiorna.Checked

        Me.ps.AutoIncrement = chkAggiorna.Checked
        Me.ps.Visible = chkAggiorna.Checked

        If chkAggiorna.Checked = True Then
            chkAggiorna.Text = ZNET.TestiNs.TestiLoc.frmModuli.FineTest
            ' The handler is attached before the first read, so that read's completion drives the
            ' polling loop.
            AddHandler OpAsincrona.Completed, AddressOf OA_Completed
            Dim mNew As Modulo = mModulo.GetNewModulo
            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, mNew)
        Else
            ' The box stays disabled until OA_Completed sees the cancelled or last operation
            ' finish and enables it again.
            chkAggiorna.Enabled = False
            chkAggiorna.Text = ZNET.TestiNs.TestiLoc.frmModuli.InizioTest
            OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub OA_Completed(sender As Object, e As System.EventArgs)
        ' On error or cancel the loop stops: the handler is detached and the box is cleared, which
        ' raises CheckedChanged again.
        If OpAsincrona.ErrorOrCancel Then
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            chkAggiorna.Checked = False
            chkAggiorna.Enabled = True
        Else
            If OpAsincrona.ModuloResult IsNot Nothing Then
                aggiornaDati(OpAsincrona.ModuloResult)

            Else
                ' An empty result ends the test: CancelTest clears the box, so the branch below
                ' then detaches the handler.
                CancelTest()
            End If

            'Compongo la richiesta successiva
            If chkAggiorna.Checked = True Then
                ' Pending output changes go before the next read, and the flag is cleared first so
                ' they are sent once.
                If mUsciteModificate = True Then
                    mUsciteModificate = False
                    scriviUscite()
                Else
                    Dim mNew As Modulo = mModulo.GetNewModulo
                    OpAsincrona.BeginAggiornaDatiModulo2(mModulo, mNew)
                End If

            Else
                ' The box was cleared while the read was running, so this completion ends the
                ' loop.
                RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
                'Fine del test
                chkAggiorna.Enabled = True
            End If
        End If
    End Sub

    Private Sub uscite_modificate(sender As Object, e As EventArgs)
        mUsciteModificate = True
    End Sub

    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        chkAggiorna.Checked = False
        ' Clearing the box runs CheckedChanged, which also cancels; the IsRunning check guards
        ' this direct cancel.
        If OpAsincrona.IsRunning = True Then OpAsincrona.Cancel()
    End Sub

    Private Sub ctl_Load(sender As Object, e As EventArgs) Handles Me.Load
        chkAggiorna.Image = Risorse.AppRes.Z_Online
        chkAggiorna.Text = ZNET.TestiNs.TestiLoc.frmModuli.InizioTest
    End Sub

    Private Sub caricaContatori()
        ' Each counter command is ignored while an operation runs. Otherwise it sets register 43
        ' of a fresh module copy to a fixed command value and writes it against mModulo.
        If OpAsincrona.IsRunning = False Then
            Dim mNew As Modulo = mModulo.GetNewModulo
            'carico i contatori
            mNew.Registri(43).ValoreUnsigned = 23807

            OpAsincrona.BeginScriviRegistro(mNew, mModulo, 43, True)
        End If
    End Sub

    Private Sub azzeraContatori()
        If OpAsincrona.IsRunning = False Then
            Dim mNew As Modulo = mModulo.GetNewModulo
            'azzero i contatori
            mNew.Registri(43).ValoreUnsigned = 24063

            OpAsincrona.BeginScriviRegistro(mNew, mModulo, 43, True)
        End If
    End Sub

    Private Sub resetOverflow()
        If OpAsincrona.IsRunning = False Then
            Dim mNew As Modulo = mModulo.GetNewModulo
            'azzero gli overflow
            mNew.Registri(43).ValoreUnsigned = 24319

            OpAsincrona.BeginScriviRegistro(mNew, mModulo, 43, True)
        End If
    End Sub

    Private Sub btnCaricaContatori_Click(sender As Object, e As EventArgs) Handles btnCaricaContatori.Click
        caricaContatori()
    End Sub

    Private Sub btnAzzeraContatori_Click(sender As Object, e As EventArgs) Handles btnAzzeraContatori.Click
        azzeraContatori()
    End Sub

    Private Sub btnResetOverflow_Click(sender As Object, e As EventArgs) Handles btnResetOverflow.Click
        resetOverflow()
    End Sub
End Class
End Namespace
