' Test panel for a Z8TC module. It polls the module through the shared asynchronous operation and
' shows each channel's reading and unit, the cold-junction temperatures and the error LEDs.
' Checking chkAggiorna hooks OA_Completed and starts the first read. Each completion refreshes the
' display and, while the box stays checked, starts the next read, so polling is a chain of
' completions rather than a timer. Unchecking requests cancellation, and the handler is unhooked
' only when the last completion arrives.
Namespace Moduli.Controlli

Public Class ctlZ8TC_Test
    Implements IctlModuloTest

#Region " Variabili private "

    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Z8TC
    ''' <summary>
    ''' Set by uscite_modificate. When true, the next completion clears it and calls scriviUscite
    ''' instead of starting another read.
    ''' </summary>
    Private mUsciteModificate As Boolean = False

    ''' <summary>
    ''' Control arrays collected by name from gbIngressi. Their lengths drive the loops in
    ''' aggiornaDati, so the designer must keep each LED array at least as long as its matching
    ''' label array.
    ''' </summary>
    Private mLblUdm As Label()
    Private mLblValore As Label()
    Private mLblTempGF As Label()
    Private mLedErrTC() As ZNET.Controlli.Led
    Private mLedErrEEPROM() As ZNET.Controlli.Led
    Private mLedErrVdc() As ZNET.Controlli.Led
    Private mLedErrGuasto() As ZNET.Controlli.Led
    Private mLedErrComm() As ZNET.Controlli.Led

#End Region

    Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiunge le istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        channelLanguage()

        mTws = t
        mLog = l
        mModulo = DirectCast(m, Z8TC)

        mLblUdm = DirectCast(Landador.Utils.ControlUtils.GetControlArray(Me.gbIngressi, "lblUdm"), Label())
        mLblValore = DirectCast(Landador.Utils.ControlUtils.GetControlArray(Me.gbIngressi, "lblValore"), Label())
        mLblTempGF = DirectCast(Landador.Utils.ControlUtils.GetControlArray(Me.gbIngressi, "lblTempGF"), Label())
        mLedErrTC = DirectCast(Landador.Utils.ControlUtils.GetControlArray(Me.gbIngressi, "ledErrTC"), ZNET.Controlli.Led())
        mLedErrEEPROM = DirectCast(Landador.Utils.ControlUtils.GetControlArray(Me.gbIngressi, "ledErrEEPROM"), ZNET.Controlli.Led())
        mLedErrVdc = DirectCast(Landador.Utils.ControlUtils.GetControlArray(Me.gbIngressi, "ledErrVdc"), ZNET.Controlli.Led())
        mLedErrGuasto = DirectCast(Landador.Utils.ControlUtils.GetControlArray(Me.gbIngressi, "ledErrGuasto"), ZNET.Controlli.Led())
        mLedErrComm = DirectCast(Landador.Utils.ControlUtils.GetControlArray(Me.gbIngressi, "ledErrComm"), ZNET.Controlli.Led())

    End Sub

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never), _
    System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' In the designer no configuration exists, so callers get Nothing there.
            If Me.DesignMode Then
                Return Nothing
            Else
                Return Config.OperazioniAsincrone
            End If
        End Get
    End Property

    Private Sub scriviUscite()
        'Non necessario 
    End Sub

    ''' <summary>
    ''' m is the freshly read module, while mModulo supplies the unit settings. Any exception is
    ''' logged, and the rest of that refresh is skipped.
    ''' </summary>
    Private Sub aggiornaDati(ByVal m As Modulo)

        Dim mm As Z8TC = DirectCast(m, Z8TC)

        ' Carica unita di misura
        modificaUdm(mModulo)

        Dim k As Integer
        Try
            For k = 0 To Me.mLblValore.Length - 1
                ' Channels are paired, so channel k uses setting k \ 2. With k = 5 and a raw value
                ' of 2345, mV mode shows "23.45" and °C mode shows "234.5".
                If mModulo.TipoMisura_mV(k \ 2) Then
                    mLblValore(k).Text = (mm.MisuraCanale(k) / 100.0).ToString("0.00")
                Else
                    mLblValore(k).Text = (mm.MisuraCanale(k) / 10.0).ToString("0.0")
                End If

                Me.mLedErrTC(k).ColoreRosso = mm.GuastoTC(k)
            Next

            For k = 0 To Me.mLblTempGF.Length - 1
                Me.mLblTempGF(k).Text = mm.MisuraGiunto(k)
                Me.mLedErrEEPROM(k).ColoreRosso = mm.ErroreEEPROM(k)
                Me.mLedErrVdc(k).ColoreRosso = mm.ErroreAlimentazione(k)
                Me.mLedErrComm(k).ColoreRosso = mm.ErroreComunicazione(k)
                Me.mLedErrGuasto(k).ColoreRosso = mm.GuastoCanali(k)
            Next

        Catch ex As Exception
            mLog.WriteError(ex.Message)
        End Try
    End Sub

#Region " Asynch Operations "

    Private Sub chkAggiorna_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged

        ps.AutoIncrement = Me.chkAggiorna.Checked
        Me.ps.Visible = Me.chkAggiorna.Checked

        If Me.chkAggiorna.Checked Then

            Me.chkAggiorna.Text = ZNET.TestiNs.TestiLoc.frmModuli.FineTest
            AddHandler OpAsincrona.Completed, AddressOf OA_Completed

            Dim ms As Modulo = mModulo.GetNewModulo()

            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, ms)

        Else

            ' Disabled so the test cannot restart before OA_Completed confirms the stop and
            ' re-enables the box.
            Me.chkAggiorna.Enabled = False
            Me.chkAggiorna.Text = ZNET.TestiNs.TestiLoc.frmModuli.InizioTest
            OpAsincrona.Cancel()

        End If

    End Sub

    Private Sub OA_Completed(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Unchecking here fires CheckedChanged again, which disables the box. Enabled is therefore
        ' set afterwards, so the box ends up usable.
        If OpAsincrona.ErrorOrCancel Then
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            Me.chkAggiorna.Checked = False
            Me.chkAggiorna.Enabled = True
            Exit Sub
        End If

        If Not OpAsincrona.ModuloResult Is Nothing Then
            ' Aggiorna visualizzazione
            aggiornaDati(OpAsincrona.ModuloResult)
        Else
            ' se ho appena scritto sul modulo non voglio fermarmi
            If OpAsincrona.OperazioneCorrente <> AsyncOp.Operazione.ScriviUsciteModulo2 Then
                CancelTest()
            End If
        End If

        ' Still checked means polling continues. Otherwise this is the completion that follows a
        ' user stop, so the handler is removed here.
        If Me.chkAggiorna.Checked Then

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

    End Sub

    Private Sub uscite_modificate(ByVal sender As Object, ByVal e As System.EventArgs)
        mUsciteModificate = True
    End Sub

    ''' <summary>
    ''' Unchecking already triggers cancellation through CheckedChanged. The IsRunning check covers
    ''' the case where the box was already unchecked.
    ''' </summary>
    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        ' Non ci sono più operazioni in background
        Me.chkAggiorna.Checked = False
        If OpAsincrona.IsRunning Then OpAsincrona.Cancel()
    End Sub

#End Region

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Sets the initial image and text, since the box starts unchecked.
        chkAggiorna.Image = ZNET.Risorse.AppRes.Z_Online
        Me.chkAggiorna.Text = ZNET.TestiNs.TestiLoc.frmModuli.InizioTest
    End Sub

    Private Sub ctl_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
        'Carica unità di misura
        modificaUdm(mModulo)
    End Sub

    ''' <summary>
    ''' Four settings cover eight unit labels, with labels 2k and 2k+1 sharing setting k. This is
    ''' also called on Enter, so settings changed elsewhere appear before polling starts.
    ''' </summary>
    Private Sub modificaUdm(ByVal m As Z8TC)

        Dim l As String
        For k As Integer = 0 To 3
            If m.TipoMisura_mV(k) Then
                l = "mV"
            Else
                l = "°C" ' deg
            End If

            mLblUdm(2 * k).Text = l
            mLblUdm(2 * k + 1).Text = l
        Next
    End Sub

    ''' <summary>
    ''' Every control whose text contains "Canale" gets it replaced with lblCanale's text, so the
    ''' localized word for "channel" appears everywhere.
    ''' </summary>
    Private Sub channelLanguage()
        For Each ctrl As System.Windows.Forms.Control In Landador.Utils.ControlUtils.GetAllControls(Me)
            ctrl.Text = ctrl.Text.Replace("Canale", Me.lblCanale.Text)
        Next
    End Sub

End Class

End Namespace
