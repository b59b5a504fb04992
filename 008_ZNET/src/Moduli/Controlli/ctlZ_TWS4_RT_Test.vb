' Test panel for a Z_TWS4_RT module that shows its digital inputs, analog inputs and digital
' outputs, and lets the user switch the outputs. Checking chkAggiorna starts a loop of
' asynchronous reads through the AsyncOp from Config.OperazioniAsincrone. Each Completed event
' refreshes the controls, then either writes the changed outputs or starts another read. Clicking
' an output switch sets mUsciteModificate and that channel's ToWrite flag, which the completion
' handler consumes. Unchecking chkAggiorna, or an error or cancel, ends the loop and detaches the
' handler.
Imports Landador.Utils
Imports ZNET.Moduli
Imports ZNET.Controlli

Namespace Moduli.Controlli
Public Class ctlZ_TWS4_RT_Test
    Implements IctlModuloTest

    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Z_TWS4_RT

    ''' <summary>
    ''' Set when the user switches an output, cleared once a write is scheduled; while True,
    ''' incoming reads leave the output switches alone so the user's edits are not overwritten.
    ''' </summary>
    Dim mUsciteModificate As Boolean = False
    Private mLblDI As List(Of Label)
    Private mDI As List(Of CheckBoxONOFF)

    Private mLblDO As List(Of Label)
    Private mDO As List(Of CheckBoxONOFF)
    Private mAIN As List(Of TextBox)

    Public Sub New(t As TWS, m As Modulo, l As Landador.McLog.Log)
        Me.InitializeComponent()
        Me.mTws = t
        Me.mLog = l
        Me.mModulo = m
        ' The position of each control in these lists is used as the channel index on the module
        ' by aggiornaDati and scriviUscite.
        mLblDI = ControlUtils.GetControlList(Of Label)(Me.gbDI, Me.lblDI0) 'lablels
        mDI = ControlUtils.GetControlList(Of CheckBoxONOFF)(Me.gbDI, Me.DI0) 'commutatori in set

        mLblDO = ControlUtils.GetControlList(Of Label)(Me.gbDO, Me.lblDO0) 'lablels
        mDO = ControlUtils.GetControlList(Of CheckBoxONOFF)(Me.gbDO, Me.DO0) 'commutatori out set

        mAIN = ControlUtils.GetControlList(Of TextBox)(Me.gbAIN, Me.txtAIN0) 'ingressi analogici

        For i As Integer = 0 To mDO.Count - 1 'attacco evento cambio stato sui commutatori uscite
            AddHandler mDO(i).CheckedChanged, AddressOf uscite_modificate
        Next
        Me.checkOutputVar()
    End Sub

    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        Me.chkAggiorna.Checked = False
        If Me.OpAsincrona.IsRunning Then Me.OpAsincrona.Cancel()
    End Sub

#Region "OpAsincrona"
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' In the designer no Config lookup is made.
            If Me.DesignMode Then Return Nothing
            Return Config.OperazioniAsincrone
        End Get
    End Property
#End Region

    Private Sub chkAggiorna_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkAggiorna.CheckedChanged
        '' Se il test è attivato si abilta la lettura con i suoi timing
        ps.AutoIncrement = chkAggiorna.Checked
        ps.Visible = chkAggiorna.Checked
        If chkAggiorna.Checked Then
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.FineTest
            ' Attached once per start and removed in OA_Completed on stop or error, so repeated
            ' starts do not stack handlers.
            AddHandler Me.OpAsincrona.Completed, AddressOf OA_Completed
            Dim m As Modulo = Me.mModulo.GetNewModulo()
            Me.OpAsincrona.BeginAggiornaDatiModulo2(Me.mModulo, m)
        Else
            ' Stays disabled until the cancelled operation raises Completed, where OA_Completed
            ' enables it again, so a new loop cannot start while the old one is pending.
            Me.chkAggiorna.Enabled = False
            'Arresta l'aggiornamento dati
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
            Me.OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub scriviUscite()
        Try
            For i As Integer = 0 To mDO.Count - 1
                ' The switch states are copied into the module, which is then passed as both
                ' source and target of the write.
                mModulo.DO(i) = mDO(i).Checked
            Next
            Me.OpAsincrona.BeginScriviUsciteModulo2(Me.mModulo, Me.mModulo)
        Catch ex As Exception
            mLog.WriteError(ex.Message)
        End Try
    End Sub
    Private Sub aggiornaDati(ByVal m As Modulo)
        Dim mm As Z_TWS4_RT = m
        Try
            With mm
                ' Aggiornamento DI
                For i As Integer = 0 To mDI.Count - 1
                    mDI(i).Checked = .DI(i)
                Next
                ' Aggiornamento AIN
                For i As Integer = 0 To mAIN.Count - 1
                    mAIN(i).Text = .AI(i).ToString
                Next
                If Not mUsciteModificate Then
                    ' Aggiornamento Outputs
                    For i As Integer = 0 To mDO.Count - 1
                        ' Setting Checked raises CheckedChanged, which marks the channel for
                        ' writing and sets mUsciteModificate; the next line and the reset below
                        ' undo that, so a value read from the module is not written back.
                        mDO(i).Checked = .DO(i)
                        mModulo.ToWrite(i) = False
                    Next
                    mUsciteModificate = False 'evito che rientri nell'evento click sul checkbox
                End If
            End With
        Catch ex As System.Exception
            Me.mLog.WriteError(ex.Message)
        End Try
    End Sub

    Private Sub OA_Completed(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Setting Checked to False below runs chkAggiorna_CheckedChanged, which cancels and
        ' disables the switch, so it is re-enabled only afterwards.
        If Me.OpAsincrona.ErrorOrCancel Then 'gestisci cosa fare
            RemoveHandler Me.OpAsincrona.Completed, AddressOf OA_Completed
            chkAggiorna.Checked = False
            chkAggiorna.Enabled = True
            Exit Sub
        End If
        If Me.OpAsincrona.ModuloResult IsNot Nothing Then
            Me.aggiornaDati(Me.OpAsincrona.ModuloResult)
        Else
            ' A write returns no module, so only a missing result from another operation stops the
            ' test.
            If Me.OpAsincrona.OperazioneCorrente <> AsyncOp.Operazione.ScriviUsciteModulo2 Then Me.CancelTest()
        End If

        If chkAggiorna.Checked Then
            'se devo scrivere invece attendo che siano stati modificati gli output
            For i As Integer = 0 To 20
                If mUsciteModificate Then
                    mUsciteModificate = False
                    'Scrivi uscite e poi vado avanti con un letura se non riesce ad aggiornare stato output
                    Me.scriviUscite()
                    Exit Sub 'verrà sostituito con un altra lettura del modulo
                Else
                    Threading.Thread.Sleep(50)
                    Application.DoEvents()
                End If
            Next
            ' Se ci riprovo
            Dim m As Modulo = Me.mModulo.GetNewModulo()
            Me.OpAsincrona.BeginAggiornaDatiModulo2(Me.mModulo, m)
        Else
            RemoveHandler Me.OpAsincrona.Completed, AddressOf OA_Completed
            Me.chkAggiorna.Enabled = True
        End If
    End Sub

    Private Sub uscite_modificate(sender As Object, e As System.EventArgs)
        mUsciteModificate = True
        For i As Integer = 0 To mDO.Count - 1
            ' Matches the sender by reference so only the clicked channel is flagged.
            If sender Is mDO(i) Then
                mModulo.ToWrite(i) = True
                Exit For
            End If
        Next
    End Sub

    Private Sub ctl_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.chkAggiorna.Image = ZNET.Risorse.AppRes.Z_Online
        Me.chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
    End Sub

    Private Sub ctl_Enter(sender As Object, e As EventArgs) Handles Me.Enter
        checkOutputVar()
    End Sub

    Private Sub checkOutputVar()
    End Sub

End Class
End Namespace
