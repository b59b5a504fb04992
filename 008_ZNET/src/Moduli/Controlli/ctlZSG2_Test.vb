' Runs a live test panel for a ZSG2 module: while the toggle is checked it polls readings through
' the shared asynchronous operation object and shows them as labels and LEDs. Each completion
' reaches OA_Completed, which starts the next read or, when a command is pending, one output write
' instead. Command buttons only set WriteType on the module and raise mUsciteModificate, so the
' write goes out after the current operation ends. Stopping removes the Completed handler and
' disables the command buttons.
Imports Landador.Extensions.ControlExtensions
Imports Landador.Utils.ControlUtils

Namespace Moduli.Controlli
Public Class ctlZSG2_Test
    Implements IctlModuloTest

    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mZSG2 As ZSG2

    Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)

        InitializeComponent()

        mTws = t
        mLog = l
        ' The Modulo passed in must be a ZSG2, otherwise CType throws an InvalidCastException
        ' during construction.
        mZSG2 = CType(m, ZSG2)
        SetDataSourceCombo(Me.cmbAcquisizioneTara, Config.TabLingua.ZSG2_AcqTara)
    End Sub

#Region " IctlModuloTest "

    <System.ComponentModel.Browsable(False), System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never), _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' Returns Nothing inside the designer so design-time rendering never reaches the
            ' shared configuration object.
            If Me.DesignMode Then
                Return Nothing
            End If
            Return Config.OperazioniAsincrone
        End Get
    End Property

    Private Sub scriviUscite()
        Try
            ' The same module is passed as both arguments; a failure while starting the write is
            ' only logged and not retried.
            Me.OpAsincrona.BeginScriviUsciteModulo2(mZSG2, mZSG2)
        Catch ex As Exception
            mLog.WriteError(ex.Message)
        End Try
    End Sub


    Private Sub aggiornaDati(ByVal m As Modulo)
        Dim m1 As ZSG2 = CType(m, ZSG2)
        ' The status register is copied into the panel's own module before the display update, and
        ' sits outside the Try, so a fault here reaches the caller.
        mZSG2.Registri(ZSG2.NReg.STATUS).ValoreUnsigned = m1.Registri(ZSG2.NReg.STATUS).ValoreUnsigned
        Try

            ' "F5" prints five decimals, so a net weight of 12.3 shows as 12.30000.
            Me.lblPesoNetto.Text = m1.PesataNetta.ToString("F5")
            Me.lblPesoLordo.Text = m1.PesataLorda.ToString("F5")
            Me.lblTara.Text = m1.PesataTara.ToString("F5")
            Me.lblADC_Filtered.Text = m1.ADC_Filtered.ToString
            Me.lblNumeroPezzi.Text = m1.NumeroPezzi.ToString
            Me.lblPesataNettaMax.Text = m1.PesataNettaMax.ToString("F5")
            Me.lblPesataNettaMin.Text = m1.PesataNettaMin.ToString("F5")


            ' Each LED turns red when its flag is True.
            Me.ledPesataStabile.ColoreRosso = m1.PesataStabile
            Me.ledPesataMaggioreFondoScala.ColoreRosso = m1.PesataMaggioreFondoScala
            Me.ledSupSogliaIsteresi.ColoreRosso = m1.SupSogliaIsteresi
            Me.ledSupSogliaPesataStabile.ColoreRosso = m1.SupSogliaPesataStabile
            Me.ledValoreIngressoDigitale.ColoreRosso = m1.ValoreIngressoDigitale
            Me.ledPesataNegativa.ColoreRosso = m1.PesataNegativa
            Me.ledInseguitoreTaraIntervenuto.ColoreRosso = m1.InseguitoreTaraIntervenuto
            Me.ledValoreUscitaDigitale.ColoreRosso = m1.ValoreUscitaDigitale

        Catch ex As Exception
            mLog.WriteError(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Set by the command buttons and cleared by OA_Completed, which then replaces the next read
    ''' with a single write.
    ''' </summary>
    Private mUsciteModificate As Boolean = False

    Private Sub chkAggiorna_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged

        ' Unit labels are rewritten only when the unit name differs from the one already shown.
        Dim udmName As String = Config.TabLingua.ZSG2_Udm.FindByID(mZSG2.Unit).Nome
        If lblPesoNettoUdm.Text <> udmName Then
            lblPesoNettoUdm.Text = udmName
            lblPesataNettaMaxUdm.Text = udmName
            lblPesataNettaMinUdm.Text = udmName
            lblTaraManualUdm.Text = udmName
            lblPesoLordoUdm.Text = udmName
            lblTaraUdm.Text = udmName
        End If


        btnPesataNettaMax.Enabled = True
        btnPesataNettaMin.Enabled = True
        ' Toggling the digital output is allowed only when DigitalInOut is 1 and DigitalOutMode is
        ' 3.
        btnValoreUscitaDigitale.Enabled = (mZSG2.DigitalInOut = 1 AndAlso mZSG2.DigitalOutMode = 3)
        btnTaraRam.Enabled = True
        btnTaraManual.Enabled = True
        btnTaraFlash.Enabled = True
        btnTaraFlash2.Enabled = True
        btnPesoCampione.Enabled = True
        ' CalibrationMode 0 enables the factory calibration group and 1 the sample weight group;
        ' any other value disables both.
        gbTaraturaFabbrica.Enabled = (mZSG2.CalibrationMode = 0)
        gbPesoCampione.Enabled = (mZSG2.CalibrationMode = 1)

        Me.ps.AutoIncrement = Me.chkAggiorna.Checked
        Me.ps.Visible = Me.chkAggiorna.Checked
        If Me.chkAggiorna.Checked Then
            Me.chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.FineTest
            ' The handler is attached on every start and removed in stopComunicazione, so each
            ' start follows a stop to avoid a double subscription.
            AddHandler OpAsincrona.Completed, AddressOf OA_Completed
            Dim moduloNth As Modulo = mZSG2.GetNewModulo
            Me.OpAsincrona.BeginAggiornaDatiModulo2(mZSG2, moduloNth)
        Else
            ' The toggle stays disabled while the cancel is pending; stopComunicazione enables it
            ' again.
            Me.chkAggiorna.Enabled = False
            Me.chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
            Me.OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub OA_Completed(ByVal sender As Object, ByVal e As EventArgs)

        ' An error or a cancel ends polling instead of issuing another request.
        If OpAsincrona.ErrorOrCancel Then
            stopComunicazione()
        Else
            If OpAsincrona.ModuloResult IsNot Nothing Then
                aggiornaDati(OpAsincrona.ModuloResult)
            Else
                'se la modulocorrente è Nothing e l'operazione non è WriteUscite allora è in errore la comunicazione col terminale
                'e mi arriva un Cancel mentre è aperto il Test: devo chiuderlo.
                If OpAsincrona.OperazioneCorrente <> AsyncOp.Operazione.ScriviUsciteModulo2 Then
                    CancelTest()
                End If
            End If
            ' Example: if btnTaraRam is clicked during a read, this completion sees the flag,
            ' clears it and writes; the write's completion finds the flag False and resumes
            ' reading.
            If chkAggiorna.Checked Then
                If mUsciteModificate Then
                    mUsciteModificate = False
                    scriviUscite()
                Else
                    Dim moduloNth As Modulo = mZSG2.GetNewModulo
                    Me.OpAsincrona.BeginAggiornaDatiModulo2(mZSG2, moduloNth)
                End If
            Else
                stopComunicazione()
            End If
        End If

    End Sub

    Private Sub uscite_modificate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        mUsciteModificate = True
    End Sub


    Private Sub stopComunicazione()
        RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
        ' If the box was still checked, this raises CheckedChanged, which disables the toggle and
        ' cancels; the next line re-enables it, so the order matters.
        Me.chkAggiorna.Checked = False
        Me.chkAggiorna.Enabled = True
        btnPesataNettaMax.Enabled = False
        btnPesataNettaMin.Enabled = False
        btnValoreUscitaDigitale.Enabled = False
        btnTaraRam.Enabled = False
        btnTaraManual.Enabled = False
        btnTaraFlash.Enabled = False
        btnTaraFlash2.Enabled = False
        btnPesoCampione.Enabled = False
    End Sub

    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        ' Unchecking runs chkAggiorna_CheckedChanged first; Cancel is then called again only if an
        ' operation is still running.
        Me.chkAggiorna.Checked = False
        If OpAsincrona.IsRunning Then
            Me.OpAsincrona.Cancel()
        End If
    End Sub
#End Region


    Private Sub ctl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sets the start-state image and caption shown before any test runs.
        Me.chkAggiorna.Image = Risorse.AppRes.Z_Online
        Me.chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
    End Sub

    Private Sub btnPesataNettaMax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesataNettaMax.Click
        mZSG2.WriteType = ZSG2.WriteTypeEnum.AzzeraPesoNettoMax
        mUsciteModificate = True
    End Sub

    Private Sub btnPesataNettaMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesataNettaMin.Click
        mZSG2.WriteType = ZSG2.WriteTypeEnum.AzzeraPesoNettoMin
        mUsciteModificate = True
    End Sub

    Private Sub btnValoreUscitaDigitale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnValoreUscitaDigitale.Click
        mZSG2.WriteType = ZSG2.WriteTypeEnum.DigitalOutputToggle
        mUsciteModificate = True
    End Sub

    Private Sub btnTaraRam_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTaraRam.Click
        mZSG2.WriteType = ZSG2.WriteTypeEnum.AcquisisciTaraRAM
        mUsciteModificate = True
    End Sub

    Private Sub cmbAcquisizioneTara_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbAcquisizioneTara.SelectedIndexChanged
        ' Index 0 selects flash tare and shows only its button; any other index hides it and shows
        ' the manual tare label, unit and text box.
        Me.btnTaraFlash.Visible = (cmbAcquisizioneTara.SelectedIndex = 0)
        Me.btnTaraManual.Visible = Not Me.btnTaraFlash.Visible
        Me.lblTaraManual.Visible = Not Me.btnTaraFlash.Visible
        Me.lblTaraManualUdm.Visible = Not Me.btnTaraFlash.Visible
        Me.txtTaraManual.Visible = Not Me.btnTaraFlash.Visible
    End Sub

    ''' <summary>
    ''' Both flash tare buttons queue the same command.
    ''' </summary>
    Private Sub btnTaraFlash_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTaraFlash.Click, btnTaraFlash2.Click
        mZSG2.WriteType = ZSG2.WriteTypeEnum.AcquisisciTaraFlash
        mUsciteModificate = True
    End Sub

    Private Sub btnTaraManual_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTaraManual.Click
        ' The manual tare is read from the text box at click time and stored on the module before
        ' the command is queued, so the next write carries it.
        mZSG2.TaraManuale = Me.txtTaraManual.SingleValue
        mZSG2.WriteType = ZSG2.WriteTypeEnum.AcquisisciTaraManual
        mUsciteModificate = True
    End Sub

    Private Sub btnPesoCampione_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPesoCampione.Click
        ' Like the other commands, this waits for the current read to complete before it is sent.
        mZSG2.WriteType = ZSG2.WriteTypeEnum.AcquisisciPesoCampione
        mUsciteModificate = True
    End Sub
End Class
End Namespace
