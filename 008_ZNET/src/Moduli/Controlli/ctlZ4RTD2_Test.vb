' A Windows Forms control shows live test data for a Z4RTD2 module with four channels. Checking
' chkAggiorna attaches OA_Completed to the shared asynchronous operation from Config and starts a
' read into a fresh module. Each completion passes the result to aggiornaDati and starts the next
' read, so the loop runs until the box is unchecked or the operation reports an error or a cancel.
' At that point the handler is detached and the checkbox is enabled again.
Imports Landador.Utils
Imports ZNET.Controlli

Namespace Moduli.Controlli
Public Class ctlZ4RTD2_Test
    Implements IctlModuloTest

    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Modulo

    ''' <summary>
    ''' Set by uscite_modificate. OA_Completed checks it to call scriviUscite instead of starting
    ''' another read, and clears it first.
    ''' </summary>
    Private mUsciteModificate As Boolean = False

    Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
        InitializeComponent()

        ' Runs after InitializeComponent because it walks the existing controls. It puts
        ' lblCanale's text in place of the word "Canale" in every control's text.
        channelLanguage()
        mTws = t
        mLog = l
        mModulo = m

        ' The offline test button appears only in a debug configuration.
        btnOfflineTest.Visible() = Config.IsDebug
    End Sub

    Private Sub channelLanguage()
        Dim ctls() As Control = Landador.Utils.ControlUtils.GetAllControls(Me)
        For Each ctl As Control In ctls
            ctl.Text = ctl.Text.Replace("Canale", lblCanale.Text)
        Next
    End Sub

    <System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never), System.ComponentModel.Browsable(False), ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' In the designer this returns Nothing, so Config is not touched at design time.
            If Me.DesignMode Then
                Return Nothing
            End If
            Return Config.OperazioniAsincrone
        End Get
    End Property

    Private Sub scriviUscite()

    End Sub

    Private Sub aggiornaDati(ByVal m As Modulo)
        Dim bit As Int32
        Dim ctlTemp As Control

        ctlTemp = Nothing
        modificaUdm(m)
        Try
            ' Register 1 holds four status flags per channel, and the bit index falls as the
            ' channel number rises. For channel 2, ErroreInit uses bit 2, ErrCom bit 6, SensGuasto
            ' bit 10 and CanGuasto bit 14.
            bit = m.Registri.Item(1).Valore

            For i As Int32 = 1 To 4
                ' Aggiorna lo stato dei led

                Landador.Utils.ControlUtils.ControlFromName(gbIngressi, "ErroreInit" & i, ctlTemp)
                CType(ctlTemp, Led).ColoreRosso = Converter.GetBit(bit, 4 - i)

                Landador.Utils.ControlUtils.ControlFromName(gbIngressi, "ErrCom" & i, ctlTemp)
                CType(ctlTemp, Led).ColoreRosso = Converter.GetBit(bit, 8 - i)

                Landador.Utils.ControlUtils.ControlFromName(gbIngressi, "SensGuasto" & i, ctlTemp)
                CType(ctlTemp, Led).ColoreRosso = Converter.GetBit(bit, 12 - i)

                Landador.Utils.ControlUtils.ControlFromName(gbIngressi, "CanGuasto" & i, ctlTemp)
                CType(ctlTemp, Led).ColoreRosso = Converter.GetBit(bit, 16 - i)
            Next

            For i As Int32 = 1 To 4
                'aggiorna i valori analogici
                Landador.Utils.ControlUtils.ControlFromName(gbIngressi, "lblValoreF" & i, ctlTemp)
                ' Each channel value spans registers 4+2i and 5+2i, so channel 1 uses 6 and 7 and
                ' channel 4 uses 12 and 13. The word order comes from the configured mModulo, not
                ' from the module being displayed.
                If CType(mModulo, Z4RTD2).LowWord_HighWord Then
                    ctlTemp.Text = Converter.Shorts_To_Single(m.Registri.Item(4 + (2 * i)).Valore, m.Registri.Item(5 + (2 * i)).Valore).ToString
                Else
                    ctlTemp.Text = Converter.Shorts_To_Single(m.Registri.Item(5 + (2 * i)).Valore, m.Registri.Item(4 + (2 * i)).Valore).ToString
                End If
            Next

            For i As Integer = 1 To 4
                Landador.Utils.ControlUtils.ControlFromName(gbIngressi, "lblWire" & i, ctlTemp)
                ' The flag index is zero-based. When the flag is set, register 13+i (14 to 17) is
                ' shown; otherwise the label is blanked and greyed.
                If CType(m, Z4RTD2).Compensazione3File(i - 1) Then
                    bit = m.Registri.Item(13 + i).Valore
                    ctlTemp.BackColor = SystemColors.Window
                    ctlTemp.Text = bit.ToString
                Else
                    ctlTemp.Text = String.Empty
                    ctlTemp.BackColor = SystemColors.Control
                End If
            Next

            ' Registers 18 and 19 each carry eight error bits for two channels. The high byte
            ' drives the _1 and _3 LEDs and the low byte drives _2 and _4. For example, Err3_1
            ' reads bit 11 of register 18.
            bit = m.Registri.Item(18).Valore
            For i As Int32 = 0 To 7
                Landador.Utils.ControlUtils.ControlFromName(gbIngressi, "Err" & i & "_1", ctlTemp)
                CType(ctlTemp, Led).ColoreRosso = Converter.GetBit(bit, 8 + i)
                Landador.Utils.ControlUtils.ControlFromName(gbIngressi, "Err" & i & "_2", ctlTemp)
                CType(ctlTemp, Led).ColoreRosso = Converter.GetBit(bit, i)
            Next

            bit = m.Registri.Item(19).Valore
            For i As Int32 = 0 To 7
                Landador.Utils.ControlUtils.ControlFromName(gbIngressi, "Err" & i & "_3", ctlTemp)
                CType(ctlTemp, Led).ColoreRosso = Converter.GetBit(bit, 8 + i)
                Landador.Utils.ControlUtils.ControlFromName(gbIngressi, "Err" & i & "_4", ctlTemp)
                CType(ctlTemp, Led).ColoreRosso = Converter.GetBit(bit, i)
            Next
        Catch ex As Exception
            ' Any exception, such as a missing control or register, is logged and the remaining
            ' updates are skipped.
            mLog.WriteError(ex.Message)
        End Try
    End Sub

    Private Sub chkAggiorna_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkAggiorna.CheckedChanged
        If chkAggiorna.Checked = True Then
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.FineTest
            ' The handler is attached on every start. OA_Completed detaches it when an error or
            ' cancel occurs, or when the box has been unchecked.
            AddHandler OpAsincrona.Completed, AddressOf OA_Completed
            Dim m As Modulo = mModulo.GetNewModulo()
            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, m)
        Else
            ' The checkbox stays disabled until OA_Completed sees the stop and enables it again,
            ' so a new test cannot begin while the operation is still running.
            chkAggiorna.Enabled = False
            OpAsincrona.Cancel()
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
        End If
        ps.AutoIncrement = chkAggiorna.Checked
        ps.Visible = chkAggiorna.Checked
    End Sub

    Private Sub OA_Completed(ByVal sender As Object, ByVal e As EventArgs)
        Dim m As Modulo

        If OpAsincrona.ErrorOrCancel = True Then
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            ' Unchecking here raises CheckedChanged again, which disables the box and calls
            ' Cancel. The next line then enables it again.
            chkAggiorna.Checked = False
            chkAggiorna.Enabled = True
            Exit Sub
        End If

        If Not OpAsincrona.ModuloResult Is Nothing Then
            aggiornaDati(OpAsincrona.ModuloResult)
        ElseIf (OpAsincrona.OperazioneCorrente <> AsyncOp.Operazione.ScriviUsciteModulo2) Then
            CancelTest()
        End If

        If chkAggiorna.Checked Then
            If mUsciteModificate Then
                mUsciteModificate = False
                scriviUscite()
            Else
                m = mModulo.GetNewModulo()
                OpAsincrona.BeginAggiornaDatiModulo2(mModulo, m)
            End If
        Else
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            chkAggiorna.Enabled = True
        End If
    End Sub

    Private Sub uscite_modificate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        mUsciteModificate = True
    End Sub

    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        chkAggiorna.Checked = False

        ' Cancel is called only while the operation is running. Unchecking the box above has
        ' already called it once through CheckedChanged.
        If OpAsincrona.IsRunning Then
            OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub ctl_Load(sender As Object, e As EventArgs) Handles Me.Load
        chkAggiorna.Image = ZNET.Risorse.AppRes.Z_Online
        chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
    End Sub

    Private Sub ctl_Enter(sender As System.Object, e As System.EventArgs) Handles Me.Enter
        ' The unit labels are refreshed whenever the control gains focus, so any change to the ohm
        ' settings is shown.
        modificaUdm(mModulo)
    End Sub

    ''' <summary>
    ''' The Modulo arguments are converted to Z4RTD2 on the call. Each channel label shows ohms or
    ''' °C according to MisuraInOhm for that channel.
    ''' </summary>
    Private Sub modificaUdm(modulo As Z4RTD2)
        If modulo.MisuraInOhm(0) Then
            lblUdm1a.Text = " Ω"
        Else
            lblUdm1a.Text = "°C"
        End If
        If modulo.MisuraInOhm(1) Then
            lblUdm2a.Text = " Ω"
        Else
            lblUdm2a.Text = "°C"
        End If
        If modulo.MisuraInOhm(2) Then
            lblUdm3a.Text = " Ω"
        Else
            lblUdm3a.Text = "°C"
        End If
        If modulo.MisuraInOhm(3) Then
            lblUdm4a.Text = " Ω"
        Else
            lblUdm4a.Text = "°C"
        End If
    End Sub

    ''' <summary>
    ''' Funzione per il testo dei led.
    ''' Ad ogni click abilita un bit sullo stesso registro del modulo
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub btnOfflineTest_Click(sender As Object, e As EventArgs) Handles btnOfflineTest.Click
        ' The Static variable keeps its value across clicks, so the shifts give 1, 2, 4 and so on
        ' up to 16384, then -32768, then 0. The next click starts again at 1, which lights each
        ' Err LED of channels 1 and 2 in turn.
        Static I As Short = 0

        If I = 0 Then
            I = 1
        Else
            I = I << 1
        End If

        Dim m As Z4RTD2 = mModulo.GetNewModulo()
        m.Registri.Item(18).Valore = I
        ' This turns on the wire display for channel 1 so lblWire1 shows register 14.
        m.Compensazione3File(0) = True
        aggiornaDati(m)
    End Sub
End Class
End Namespace
