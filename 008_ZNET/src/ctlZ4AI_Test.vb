' Shows a live test panel for a Z4AI module: four inputs, each with overflow and underflow LEDs, a
' field value and a U.C.H. value, plus EEPROM and programming error LEDs. Checking chkAggiorna
' starts a polling loop on the shared asynchronous operation from Config. Each read fills a new
' module instance from mModulo. Each Completed event refreshes the display and starts the next
' read. Unchecking cancels the loop, and the checkbox stays disabled until Completed fires and the
' handler is removed.
Imports Landador
Imports Landador.Utils
Imports ZNET.TestiNs

Public Class ctlZ4AI_Test
    Implements IctlModuloTest


    Private mTws As TWS
    Private mLog As McLog.Log
    Private mModulo As Moduli.Modulo
    ''' <summary>
    ''' When True, the next completion skips the display refresh and does not start a new read; the
    ''' flag is cleared at that point.
    ''' </summary>
    Private mUsciteModificate As Boolean = False

    Public Sub New(ByVal t As TWS, ByVal m As Moduli.Modulo, ByVal l As McLog.Log)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mTws = t
        mLog = l
        mModulo = m
    End Sub

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp Implements IctlModuloTest.OpAsincrona
        Get
            ' In the designer the property returns Nothing, so the shared Config operation is not
            ' touched at design time.
            If DesignMode Then Return Nothing
            Return Config.OperazioniAsincrone
        End Get
    End Property

    Private Sub aggiornaDati(ByVal m As ZNET.Moduli.Modulo)
        Dim c As Control = Nothing
        ' A module that is not a Z4AI throws here, and the Catch below only logs it.
        Dim ingr As ZNET.Moduli.Z4AI = CType(m, ZNET.Moduli.Z4AI)
        Dim valAI As Integer

        Try
            '----------------------------
            'Avvisi
            '----------------------------
            LedStatusErrEEPROM.ColoreRosso = ingr.StatusErrEEPROM
            LedStatusErrProgrammazione.ColoreRosso = ingr.StatusErrProgrammazione

            Overflow1.ColoreRosso = ingr.StatusErrInputOverflow(1)
            Overflow2.ColoreRosso = ingr.StatusErrInputOverflow(2)
            Overflow3.ColoreRosso = ingr.StatusErrInputOverflow(3)
            Overflow4.ColoreRosso = ingr.StatusErrInputOverflow(4)

            LedUnderflow1.ColoreRosso = ingr.StatusErrInputUnderflow(1)
            LedUnderflow2.ColoreRosso = ingr.StatusErrInputUnderflow(2)
            LedUnderflow3.ColoreRosso = ingr.StatusErrInputUnderflow(3)
            LedUnderflow4.ColoreRosso = ingr.StatusErrInputUnderflow(4)

            '----------------------------
            'Valori Ingressi campo
            '----------------------------
            For j As Integer = 1 To 4
                ' Field values come from registers 16 to 19; for example, j = 1 reads register 16
                ' into lblValore1.
                valAI = m.Registri(15 + j).Valore
                ControlUtils.ControlFromName(gbIngressi, "lblValore" & j, c)
                c.Text = valAI.ToString
            Next

            '----------------------------
            'Valori Ingressi U.C.H.
            '----------------------------
            For j As Integer = 1 To 4
                ' U.C.H. values come from registers 20 to 23; for example, j = 1 reads register 20
                ' into lblValUCH1.
                valAI = m.Registri(19 + j).Valore
                ControlUtils.ControlFromName(gbIngressi, "lblValUCH" & j, c)
                c.Text = valAI.ToString
            Next

        Catch ex As Exception
            ' Only the message is logged, so any labels after the failing step keep their previous
            ' values.
            mLog.Scrivi(ex.Message)

        End Try

    End Sub


    Private Sub chkAggiorna_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged
        ps.AutoIncrement = chkAggiorna.Checked
        ps.Visible = chkAggiorna.Checked
        If chkAggiorna.Checked Then
            chkAggiorna.Text = frmModuli.FineTest
            ' The handler is added on each check and removed only in OA_Completed after an
            ' uncheck, so there is one handler per start/stop cycle.
            AddHandler CType(OpAsincrona, Landador.Background.AsyncOperation).Completed, AddressOf Me.OA_Completed
            Dim newMod As ZNET.Moduli.Modulo = mModulo.GetNewModulo
            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, newMod)
        Else
            ' Disabling the checkbox stops it from being checked again before the cancelled read
            ' completes, which would otherwise add a second handler.
            chkAggiorna.Enabled = False
            chkAggiorna.Text = frmModuli.InizioTest
            ' Clean-up depends on Completed being raised after the cancel: that re-enables the
            ' checkbox and detaches the handler.
            OpAsincrona.Cancel()
        End If

    End Sub

    Private Sub OA_Completed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A null result, such as from a cancelled read, leaves the display unchanged.
        If Not OpAsincrona.ModuloResult Is Nothing AndAlso Not mUsciteModificate Then
            aggiornaDati(OpAsincrona.ModuloResult)
            mUsciteModificate = False
        End If
        If chkAggiorna.Checked Then
            'Se l'uscita visualizzata è stata modificata
            'non aggiorno il valore e non riavvio l'operazione
            If mUsciteModificate Then
                mUsciteModificate = False
            Else
                Dim newMod As ZNET.Moduli.Modulo = mModulo.GetNewModulo
                OpAsincrona.BeginAggiornaDatiModulo2(mModulo, newMod)
            End If
        Else
            RemoveHandler CType(OpAsincrona, Landador.Background.AsyncOperation).Completed, AddressOf Me.OA_Completed
            chkAggiorna.Enabled = True
        End If
    End Sub

    Private Sub uscite_modificate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        mUsciteModificate = True
    End Sub

    ''' <summary>
    ''' Setting Checked to False raises CheckedChanged only if the box was checked. The IsRunning
    ''' test also cancels an operation that is still running when the box was already unchecked.
    ''' </summary>
    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        chkAggiorna.Checked = False
        If OpAsincrona.IsRunning Then OpAsincrona.Cancel()
    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        chkAggiorna.Image = Risorse.AppRes.Z_Online
        chkAggiorna.Text = frmModuli.InizioTest
    End Sub

    Private Sub ctl_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
    End Sub

End Class
