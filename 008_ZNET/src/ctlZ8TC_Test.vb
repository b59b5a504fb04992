' Test panel for a Z8TC module that polls it repeatedly through the shared asynchronous operation
' while the toggle button is checked, and shows channel readings, units, joint temperatures and
' error LEDs. Checking the button subscribes OA_Completed and starts a read into a new Modulo.
' Each completion refreshes the display and, while still checked, starts the next read. Unchecking
' cancels the read and disables the button until the final completion unsubscribes the handler.
' The label and LED arrays collected in the constructor are indexed by position in parallel.
Option Explicit On

Imports Landador.Utils
Imports ZNET.Moduli
Imports ZNET.TestiNs
Imports Landador.Background
Imports Landador.McLog

Public Class ctlZ8TC_Test
    Implements IctlModuloTest

    Private mTws As TWS
    Private mLog As Log

    Private mModulo As Moduli.Modulo

    Public Sub New(ByVal t As TWS, ByVal m As Moduli.Modulo, ByVal l As Landador.McLog.Log)

        'questa chimata è richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Runs after InitializeComponent so that every control already exists when "Canale" in its
        ' text is replaced.
        channelLanguage()

        mTws = t
        mLog = l

        mModulo = m

        ' aggiornaDati indexes these arrays side by side, so mLedErrTC needs at least as many
        ' entries as mLblValore, and each error LED array at least as many as mLblTempGF.
        mLblUdm = CType(ControlUtils.GetControlArray(gbIngressi, "lblUdm"), Label())
        mLblValore = CType(ControlUtils.GetControlArray(gbIngressi, "lblValore"), Label())
        mLblTempGF = CType(ControlUtils.GetControlArray(gbIngressi, "lblTempGF"), Label())

        mLedErrTC = CType(ControlUtils.GetControlArray(gbIngressi, "ledErrTC"), Led())
        mLedErrEEPROM = CType(ControlUtils.GetControlArray(gbIngressi, "ledErrEEPROM"), Led())
        mLedErrVdc = CType(ControlUtils.GetControlArray(gbIngressi, "ledErrVdc"), Led())
        mLedErrGuasto = CType(ControlUtils.GetControlArray(gbIngressi, "ledErrGuasto"), Led())
        mLedErrComm = CType(ControlUtils.GetControlArray(gbIngressi, "ledErrComm"), Led())

    End Sub

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    <System.ComponentModel.Browsable(False)> _
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' At design time this returns Nothing, so the designer never reaches Config.
            If Me.DesignMode Then
                Return Nothing
            End If

            Return Config.OperazioniAsincrone
        End Get
    End Property

    Private Sub scriviUscite()

    End Sub

    Private mLblUdm As Label()
    Private mLblValore As Label()

    Private mLblTempGF As Label()

    Private mLedErrTC As Led()
    Private mLedErrEEPROM As Led()
    Private mLedErrVdc As Led()
    Private mLedErrGuasto As Led()
    Private mLedErrComm As Led()

    Private Sub aggiornaDati(ByVal m As Modulo)

        Dim z As Z8TC = DirectCast(m, Z8TC)

        'Unità di misura
        modificaUdm(m)

        'Misure
        Try

            For i As Integer = 0 To mLblValore.Length - 1

                ' Channels share a measurement type in pairs (i \ 2, so channel 5 uses type 2). A
                ' temperature raw value of 2350 shows as "23.5"; a mV raw value of 1234 shows as
                ' "123.40".
                If Not DirectCast(mModulo, Z8TC).TipoMisura_mV(i \ 2) Then
                    mLblValore(i).Text = (z.MisuraCanale(i) / 100.0).ToString("0.0")
                Else
                    mLblValore(i).Text = (z.MisuraCanale(i) / 10.0).ToString("0.00")
                End If

                mLedErrTC(i).ColoreRosso = z.GuastoTC(i)

            Next

            For i As Integer = 0 To mLblTempGF.Length - 1

                mLblTempGF(i).Text = z.MisuraGiunto(i)

                mLedErrEEPROM(i).ColoreRosso = z.ErroreEEPROM(i)
                mLedErrVdc(i).ColoreRosso = z.ErroreAlimentazione(i)
                mLedErrComm(i).ColoreRosso = z.ErroreComunicazione(i)
                mLedErrGuasto(i).ColoreRosso = z.GuastoCanali(i)

            Next

        Catch ex As Exception
            mLog.Scrivi(ex.Message, TipoLog.Errore)
        End Try

    End Sub

    Private Sub chkAggiorna_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged

        ps.AutoIncrement = chkAggiorna.Checked
        ps.Visible = chkAggiorna.Checked

        If chkAggiorna.Checked Then

            chkAggiorna.Text = TestiLoc.frmModuli.FineTest

            ' The handler is attached before the read starts, so the first completion is caught.
            AddHandler OpAsincrona.Completed, AddressOf Me.OA_Completed

            Dim m As Modulo = mModulo.GetNewModulo

            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, m)

        Else

            ' Stays disabled until OA_Completed sees the unchecked state and detaches the handler.
            ' This stops a restart from attaching a second handler while the cancelled read
            ' finishes.
            chkAggiorna.Enabled = False

            chkAggiorna.Text = TestiLoc.frmModuli.InizioTest

            OpAsincrona.Cancel()

        End If

    End Sub

    Private Sub OA_Completed(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' No result means no display update, but the polling decision below still runs.
        If Not OpAsincrona.ModuloResult Is Nothing Then

            aggiornaDati(OpAsincrona.ModuloResult)

        End If

        If chkAggiorna.Checked Then

            ' While the flag is set, this completion writes the outputs instead of starting a new
            ' read. The flag is cleared first.
            If mUsciteModificate Then

                mUsciteModificate = False

                scriviUscite()

            Else

                Dim m As Modulo = mModulo.GetNewModulo

                OpAsincrona.BeginAggiornaDatiModulo2(mModulo, m)

            End If

        Else

            RemoveHandler OpAsincrona.Completed, AddressOf Me.OA_Completed

            chkAggiorna.Enabled = True

        End If

    End Sub

    ''' <summary>
    ''' Set by uscite_modificate and consumed once by OA_Completed.
    ''' </summary>
    Private mUsciteModificate As Boolean = False

    Private Sub uscite_modificate(ByVal sender As System.Object, ByVal e As System.EventArgs)

        mUsciteModificate = True

    End Sub

    Public Sub CancelTest() Implements IctlModuloTest.CancelTest

        ' Unchecking raises CheckedChanged, which already cancels. The IsRunning check cancels
        ' again only if the read is still running.
        chkAggiorna.Checked = False

        If OpAsincrona.IsRunning Then
            OpAsincrona.Cancel()
        End If

    End Sub

    Private Sub ctl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        chkAggiorna.Image = Risorse.AppRes.Z_Online
        chkAggiorna.Text = TestiLoc.frmModuli.InizioTest

    End Sub

    Private Sub ctl_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter

        ' Unit labels are refreshed from mModulo every time the control is entered.
        modificaUdm(mModulo)

    End Sub

    Private Sub modificaUdm(ByVal m As Modulo)

        ' Type i sets labels 2i and 2i+1, so i = 1 sets labels 2 and 3.
        For i As Integer = 0 To 3
            Dim udm As String

            If DirectCast(mModulo, Z8TC).TipoMisura_mV(i) Then
                udm = "mV"
            Else
                udm = "°C"
            End If

            mLblUdm(2 * i).Text = udm
            mLblUdm(2 * i + 1).Text = udm
        Next

    End Sub

    Private Sub channelLanguage()
        Dim allC As Control() = ControlUtils.GetAllControls(Me)
        Dim c As Control
        For Each c In allC
            c.Text = c.Text.Replace("Canale", Me.lblCanale.Text)
        Next
    End Sub

End Class
