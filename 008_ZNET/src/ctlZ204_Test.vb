' Displays live readings from a Z204 module, polling it in a loop on a shared asynchronous
' operation while the check box is checked. Checking the box subscribes OA_Completed to the
' operation's Completed event and starts a read. Each completion refreshes the label and LEDs,
' then starts the next read as long as the box stays checked. Unchecking cancels the operation,
' and the next completion removes the handler and re-enables the box.
Imports Landador.Background
Imports Landador.Controlli
Imports Landador.McLog
Imports ZNET.Risorse

Partial Public Class ctlZ204_Test
    Implements IctlModuloTest
    Private mTws As TWS
    Private mLog As Log
    Private mModulo As Moduli.Modulo

    ''' <summary>
    ''' Set by uscite_modificate and cleared by the next completion, so it is acted on once per
    ''' change.
    ''' </summary>
    Private mUsciteModificate As Boolean = False

    Public Sub New(ByVal t As TWS, ByVal m As Moduli.Modulo, ByVal l As Log)
        MyBase.New()

        InitializeComponent()
        mTws = t
        mLog = l
        mModulo = m
    End Sub

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    <System.ComponentModel.Browsable(False)> _
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' Avoids reaching the shared configuration while hosted in the designer.
            If DesignMode Then Return Nothing
            Return Config.OperazioniAsincrone
        End Get
    End Property

    Private Sub scriviUscite()
    End Sub

    Private Sub aggiornaDati(ByVal m As Moduli.Modulo)
        ' The module passed in must be a Z204, or the cast throws and is logged below.
        Dim Z204 As Moduli.Z204 = m
        Try
            ' Two decimals, e.g. 3.14159 shows as "3.14".
            Dim sFrmVFM As String = "0.00"
            lblVrmsFloat.Text = Z204.VRMS_FLOAT.ToString(sFrmVFM)
            ledFlashSettingError.ColoreRosso = Z204.FlashSettingError
            ledFlashTaratureError.ColoreRosso = Z204.FlashTaratureError

        Catch ex As Exception
            ' Errors are logged rather than raised, so OA_Completed still goes on to schedule the
            ' next read.
            mLog.Scrivi(ex.Message, TipoLog.errore)
        End Try
    End Sub

    Private Sub chkAggiorna_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged
        ps.AutoIncrement = chkAggiorna.Checked
        ps.Visible = chkAggiorna.Checked
        If chkAggiorna.Checked Then
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.FineTest
            ' Added once per start and removed in OA_Completed.
            AddHandler OpAsincrona.Completed, AddressOf OA_Completed
            Dim m As Moduli.Modulo
            m = mModulo.GetNewModulo
            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, m)
        Else
            ' Stays disabled until the cancelled operation completes, so the handler cannot be
            ' added twice.
            chkAggiorna.Enabled = False
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
            OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub OA_Completed(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The result can be Nothing, and then the display keeps its previous values.
        If OpAsincrona.ModuloResult IsNot Nothing Then
            aggiornaDati(OpAsincrona.ModuloResult)
        End If

        If chkAggiorna.Checked Then
            If mUsciteModificate Then
                mUsciteModificate = False
                scriviUscite()
            Else
                Dim m As Moduli.Modulo
                m = mModulo.GetNewModulo
                OpAsincrona.BeginAggiornaDatiModulo2(mModulo, m)
            End If
        Else
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            chkAggiorna.Enabled = True
        End If
    End Sub

    Private Sub uscite_modificate(ByVal sender As Object, ByVal e As System.EventArgs)
        mUsciteModificate = True
    End Sub

#Region "IctlModuloTest Members"

    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        ' Unchecking raises CheckedChanged, which already cancels the operation.
        chkAggiorna.Checked = False
        If OpAsincrona.IsRunning Then OpAsincrona.Cancel()
    End Sub

#End Region

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        chkAggiorna.Image = AppRes.Z_Online
        chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
    End Sub

    Private Sub ctl_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
    End Sub

End Class
