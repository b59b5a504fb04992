' Runs a test panel for a ZPID module. Checking the toggle box starts a background read of the
' module through the shared asynchronous operation. Each completion shows two register values and
' eight error LEDs, then starts the next read while the box stays checked. Unchecking disables the
' box and cancels the read; the completion handler then detaches itself and re-enables the box. A
' flag set by uscite_modificate sends one completion to scriviUscite instead of a new read.
Imports Landador.Background
Imports ZNET.Moduli
Imports Landador.McLog
Imports ZNET.TestiNs

Public Class ctlZPID_Test
    Implements IctlModuloTest


    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As ZNET.Moduli.Modulo

    Private mUsciteModificate As Boolean = False
    ''' <summary>
    ''' Costruttore del controllo che effettua lo scambio dati tra il controllo di test e il firmware
    ''' </summary>
    ''' <param name="t"></param>
    ''' <param name="m"></param>
    ''' <param name="l"></param>
    Public Sub New(ByVal t As TWS, ByVal m As ZNET.Moduli.Modulo, ByVal l As Landador.McLog.Log)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        mTws = t
        mLog = l
        mModulo = m

    End Sub
    '''<summary>
    '''Operazione asincrona deferita che serve ad effettuare gli 
    '''aggiornamenti in background
    '''</summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
     System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Never), _
     System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' In the designer no shared operation exists, so Nothing is returned and the
            ' configuration is never touched.
            If (Me.DesignMode()) Then Return Nothing
            Return ZNET.Config.OperazioniAsincrone
        End Get
    End Property

    Private Sub scriviUscite()
    End Sub

    Private Sub aggiornaDati(ByVal m As Moduli.Modulo)

        Try
            ' Registers at index 19 and 20 are shown as plain text; any exception here, including
            ' a failed cast below, is logged as Info and not raised.
            Me.lblVALUT.Text = m.Registri.Item(19).Valore.ToString()
            Me.lblVALLIN.Text = m.Registri.Item(20).Valore.ToString()

            ' The result must be a ZPID; each true status flag turns its LED red.
            With CType(m, ZPID)
                Me.LedStatusErrADConverter.ColoreRosso = .StatusErrADConverter
                Me.LedStatusErrBurnOut.ColoreRosso = .StatusErrBurnOut
                Me.LedStatusErrEEPROM.ColoreRosso = .StatusErrEEPROM
                Me.LedStatusErrInputOverflow.ColoreRosso = .StatusErrInputOverflow
                Me.LedStatusErrInputUnderflow.ColoreRosso = .StatusErrInputUnderflow
                Me.LedStatusErrProgrammazione.ColoreRosso = .StatusErrProgrammazione
                Me.LedStatusErrOutputOverflow.ColoreRosso = .StatusErrOutputOverflow
                Me.LedStatusErrOutputUnderflow.ColoreRosso = .StatusErrOutputUnderflow
            End With

        Catch ex As Exception
            mLog.Scrivi(ex.Message, TipoLog.Info)
        End Try
        
    End Sub

    Private Sub chkAggiorna_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged

        ps.AutoIncrement = chkAggiorna.Checked
        ps.Visible = chkAggiorna.Checked

        If chkAggiorna.Checked Then

            Me.chkAggiorna.Text = TestiLoc.frmModuli.FineTest
            ' The handler is attached before the read starts so the first completion is caught,
            ' and it is removed only in OA_Completed.
            AddHandler OpAsincrona.Completed, AddressOf Me.OA_Completed
            ' A fresh module from GetNewModulo is passed with mModulo to each read.
            Dim newMod As Modulo = mModulo.GetNewModulo
            Me.OpAsincrona.BeginAggiornaDatiModulo2(mModulo, newMod)


        Else
            ' The box stays disabled until the pending completion arrives, so it cannot be
            ' re-checked and attach a second handler meanwhile.
            Me.chkAggiorna.Enabled = False
            Me.chkAggiorna.Text = TestiLoc.frmModuli.InizioTest
            Me.OpAsincrona.Cancel()
        End If


    End Sub


    Private Sub OA_Completed(ByVal sender As Object, ByVal e As EventArgs)
        ' The result can be Nothing, so the display keeps its last values.
        If Not OpAsincrona.ModuloResult Is Nothing Then
            Me.aggiornaDati(OpAsincrona.ModuloResult)
        End If

        If Me.chkAggiorna.Checked Then
            If mUsciteModificate = True Then
                Me.mUsciteModificate = False
                Me.scriviUscite()
            Else
                Dim newMod As Modulo = mModulo.GetNewModulo
                OpAsincrona.BeginAggiornaDatiModulo2(mModulo, newMod)
            End If
        Else
            ' Detaching here keeps the next start from adding a duplicate handler.
            RemoveHandler Me.OpAsincrona.Completed, AddressOf Me.OA_Completed
            Me.chkAggiorna.Enabled = True
        End If
    End Sub

    Private Sub uscite_modificate(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.mUsciteModificate = True
    End Sub


#Region "IctlModuloTest Members"

    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        ' Unchecking raises CheckedChanged, which cancels; if the box was already unchecked no
        ' event fires, so the running check below still cancels.
        chkAggiorna.Checked = False       'cancel background update
        If Me.OpAsincrona.IsRunning Then Me.OpAsincrona.Cancel()
    End Sub


#End Region

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.chkAggiorna.Image = Risorse.AppRes.Z_Online
        Me.chkAggiorna.Text = TestiLoc.frmModuli.InizioTest
    End Sub
End Class
