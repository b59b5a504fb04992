' Shows live diagnostics for a four-channel module inside a test form. It draws per-channel error
' LEDs, four floating-point readings, wire values when 3-wire compensation is on, and error bits
' taken from registers 18 and 19. Ticking chkAggiorna attaches OA_Completed to the shared
' asynchronous operation and starts one read. Each completion paints the result and, while the box
' stays ticked, starts the next read, so polling is a chain with one request at a time. Unticking
' cancels the read, and the next completion detaches the handler.
Imports Landador.Utils
Imports ZNET.Risorse

Public Class ctlZ4RTD2_Test
    Implements IctlModuloTest
    Private mTws As ZNET.TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As ZNET.Moduli.Modulo
    Private mUsciteModificate As Boolean = False

    Public Sub New(ByVal t As ZNET.TWS, ByVal m As ZNET.Moduli.Modulo _
                   , ByVal l As Landador.McLog.Log)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
        ' Runs after InitializeComponent so that the designer texts already exist. Every "Canale"
        ' in any control's text is replaced by lblCanale's text, so localising that one label
        ' renames all channel captions.
        channelLanguage()

        ' Aggiungere il codice di inizializzazione dopo la chiamata InitializeComponent()
        mTws = t
        mLog = l
        mModulo = m
        ' The offline test button is shown only in a debug configuration.
        btnOfflineTest.Visible = Config.IsDebug
    End Sub

    Private Sub channelLanguage()
        For Each c As Control In ControlUtils.GetAllControls(Me)
            c.Text = c.Text.Replace("Canale", lblCanale.Text)
        Next
    End Sub

    <System.ComponentModel.Browsable(False), _
   System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never), _
   System.ComponentModel.DesignerSerializationVisibility( _
   System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' In the designer this returns Nothing, so design-time code never touches the
            ' application-wide operation held in Config.
            If Me.DesignMode Then Return Nothing
            Return ZNET.Config.OperazioniAsincrone
        End Get
    End Property

    Private Sub scriviUscite()
    End Sub
    ''' <summary>
    ''' Units are relabelled first, then the registers are decoded. Register 1 packs four flags per
    ''' channel: channel cnt uses bits 4-cnt, 8-cnt, 12-cnt and 16-cnt. Channel 1 reads bits 3, 7,
    ''' 11 and 15, and channel 4 reads bits 0, 4, 8 and 12. Any exception is logged, and the rest of
    ''' that pass is skipped.
    ''' </summary>
    Private Sub aggiornaDati(ByVal m As ZNET.Moduli.Modulo)
        Dim ctl As Control = Nothing
        modificaUdm(m)

        Dim cnt As Integer
        Dim regInt As Integer

        Try
            regInt = m.Registri(1).Valore
            For cnt = 1 To 4
                ControlUtils.ControlFromName(gbIngressi, "ErroreInit" & cnt, ctl)
                DirectCast(ctl, Led).ColoreRosso = Converter.GetBit(regInt, 4 - cnt)
                ControlUtils.ControlFromName(gbIngressi, "ErrCom" & cnt, ctl)
                DirectCast(ctl, Led).ColoreRosso = Converter.GetBit(regInt, 8 - cnt)
                ControlUtils.ControlFromName(gbIngressi, "SensGuasto" & cnt, ctl)
                DirectCast(ctl, Led).ColoreRosso = Converter.GetBit(regInt, 12 - cnt)
                ControlUtils.ControlFromName(gbIngressi, "CanGuasto" & cnt, ctl)
                DirectCast(ctl, Led).ColoreRosso = Converter.GetBit(regInt, 16 - cnt)
            Next

            For cnt = 1 To 4
                ControlUtils.ControlFromName(gbIngressi, "lblValoreF" & cnt, ctl)
                Dim v As Single
                ' Each reading spans registers 4+2·cnt and 5+2·cnt, so channel 1 uses 6 and 7 and
                ' channel 4 uses 12 and 13. The word order comes from mModulo's LowWord_HighWord,
                ' not from m.
                If DirectCast(mModulo, ZNET.Moduli.Z4RTD2).LowWord_HighWord Then
                    v = Converter.Shorts_To_Single( _
                                m.Registri(4 + 2 * cnt).Valore, _
                                m.Registri(5 + 2 * cnt).Valore)
                    ctl.Text = v.ToString
                Else
                    v = Converter.Shorts_To_Single( _
                                m.Registri(5 + 2 * cnt).Valore, _
                                m.Registri(4 + 2 * cnt).Valore)
                    ctl.Text = v.ToString
                End If
            Next

            For cnt = 1 To 4
                ControlUtils.ControlFromName(gbIngressi, "lblWire" & cnt, ctl)
                ' Compensazione3File is zero-based, hence cnt-1. The wire value comes from
                ' registers 14 to 17. A channel without compensation gets a blank, greyed label.
                If DirectCast(m, ZNET.Moduli.Z4RTD2).Compensazione3File(cnt - 1) Then
                    regInt = m.Registri(13 + cnt).Valore
                    ctl.BackColor = System.Drawing.SystemColors.Window
                    ctl.Text = regInt.ToString
                Else
                    ctl.Text = String.Empty
                    ctl.BackColor = SystemColors.Control
                End If
            Next

            ' Register 18 carries channels 1 and 2, and register 19 carries channels 3 and 4. The
            ' high byte feeds the first channel and the low byte the second, with bit n lighting
            ' Err{n}. For example, register 18 = &H0102 lights Err0_1 through bit 8 and Err1_2
            ' through bit 1.
            regInt = m.Registri(18).Valore
            For cnt = 0 To 7
                ControlUtils.ControlFromName(gbIngressi, "Err" & cnt & "_1", ctl)
                DirectCast(ctl, Led).ColoreRosso = Converter.GetBit(regInt, 8 + cnt)
                ControlUtils.ControlFromName(gbIngressi, "Err" & cnt & "_2", ctl)
                DirectCast(ctl, Led).ColoreRosso = Converter.GetBit(regInt, cnt)
            Next
            regInt = m.Registri(19).Valore
            For cnt = 0 To 7
                ControlUtils.ControlFromName(gbIngressi, "Err" & cnt & "_3", ctl)
                DirectCast(ctl, Led).ColoreRosso = Converter.GetBit(regInt, 8 + cnt)
                ControlUtils.ControlFromName(gbIngressi, "Err" & cnt & "_4", ctl)
                DirectCast(ctl, Led).ColoreRosso = Converter.GetBit(regInt, cnt)
            Next

        Catch ex As Exception
            mLog.Scrivi(ex.Message, Landador.McLog.TipoLog.Errore)
        End Try
    End Sub

    Private Sub chkAggiorna_CheckedChanged( _
        ByVal sender As System.Object, _
        ByVal e As System.EventArgs) _
        Handles chkAggiorna.CheckedChanged
        If chkAggiorna.Checked Then
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.FineTest
            AddHandler DirectCast(OpAsincrona, Landador.Background.AsyncOperation).Completed _
                 , AddressOf OA_Completed
            Dim newMDL As ZNET.Moduli.Modulo = mModulo.GetNewModulo
            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, newMDL)
        Else
            ' The box stays disabled until the pending completion detaches the handler. This stops
            ' a re-tick from attaching OA_Completed a second time while the old read is still
            ' running.
            chkAggiorna.Enabled = False
            OpAsincrona.Cancel()
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
        End If
        ' The progress indicator runs only while polling is on.
        ps.AutoIncrement = chkAggiorna.Checked
        ps.Visible = chkAggiorna.Checked
    End Sub

    Private Sub OA_Completed(ByVal sender As Object, ByVal e As EventArgs)
        ' A Nothing result leaves the display unchanged, but the chain still continues or ends.
        If OpAsincrona.ModuloResult IsNot Nothing Then
            aggiornaDati(OpAsincrona.ModuloResult)
        End If
        If chkAggiorna.Checked Then
            ' A pending output change takes priority: scriviUscite is called instead of starting
            ' the next read.
            If mUsciteModificate Then
                mUsciteModificate = False
                scriviUscite()
            Else
                Dim newMDL As ZNET.Moduli.Modulo = mModulo.GetNewModulo
                OpAsincrona.BeginAggiornaDatiModulo2(mModulo, newMDL)
            End If
        Else
            RemoveHandler DirectCast(OpAsincrona, Landador.Background.AsyncOperation).Completed _
                 , AddressOf OA_Completed
            chkAggiorna.Enabled = True
        End If
    End Sub

    Private Sub uscite_modificate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        mUsciteModificate = True
    End Sub

    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        ' Unticking raises CheckedChanged, which cancels the read and disables the box. If the box
        ' was already unticked, the IsRunning check still stops any read in progress.
        chkAggiorna.Checked = False
        If DirectCast(OpAsincrona, Landador.Background.AsyncOperation).IsRunning Then
            OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub ctl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        chkAggiorna.Image = AppRes.Z_Online
        chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
    End Sub

    Private Sub ctl_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
        ' Relabels units whenever the control gains focus, so changes made to the module elsewhere
        ' appear.
        modificaUdm(mModulo)
    End Sub

    Private Sub modificaUdm(ByVal modulo As ZNET.Moduli.Z4RTD2)
        ' MisuraInOhm is indexed 0 to 3 by channel. A true value shows a space followed by the
        ' capital omega sign; otherwise it shows °C.
        If modulo.MisuraInOhm(0) Then
            lblUdm1a.Text = " " & ChrW(&H3A9)
        Else
            lblUdm1a.Text = "°C"
        End If
        If modulo.MisuraInOhm(1) Then
            lblUdm2a.Text = " " & ChrW(&H3A9)
        Else
            lblUdm2a.Text = "°C"
        End If
        If modulo.MisuraInOhm(2) Then
            lblUdm3a.Text = " " & ChrW(&H3A9)
        Else
            lblUdm3a.Text = "°C"
        End If
        If modulo.MisuraInOhm(3) Then
            lblUdm4a.Text = " " & ChrW(&H3A9)
        Else
            lblUdm4a.Text = "°C"
        End If
    End Sub


    Private Sub btnOfflineTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOfflineTest.Click
        ' shift keeps its value between clicks and doubles on each one: 1, 2, 4, and so on up to
        ' -32768 on the 16th click. It becomes 0 on the 17th click and restarts at 1 on the 18th.
        Static shift As Int16
        If shift = 0 Then shift = 1 Else shift = shift << 1

        Dim mod4RTD As ZNET.Moduli.Z4RTD2 = mModulo.GetNewModulo()
        ' Writing a single bit into register 18 lights one LED per click. The first click lights
        ' Err0_2, and the ninth click (256) lights Err0_1.
        With DirectCast(mod4RTD, Moduli.Modulo).Registri(18)
            .Valore = shift
        End With
        ' Forces 3-wire compensation on channel 1 so that lblWire1 shows a value.
        mod4RTD.Compensazione3File(0) = True
        aggiornaDati(mod4RTD)
    End Sub

End Class
