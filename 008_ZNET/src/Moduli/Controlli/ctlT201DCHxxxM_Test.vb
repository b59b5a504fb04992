' A WinForms control polls a T201DCHxxxM module through the shared asynchronous operation and
' shows its current and output-voltage readings. Checking chkAggiorna subscribes OA_Completed and
' starts a read. Each completion then updates the labels and chains the next read, or sends one
' write if a reset button set the pending flag. Unchecking cancels the operation, and the next
' completion detaches the handler and restores the buttons.
Imports ZNET.Moduli.T201DCHxxxM
Imports Landador.Usb
Imports ZNET.TestiNs

Namespace Moduli.Controlli
Public Class ctlT201DCHxxxM_Test

    Implements IctlModuloTest
    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mT201DCH As T201DCHxxxM
    Private mUsciteModificate As Boolean = False

    Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
        InitializeComponent()
        mTws = t
        mLog = l
        mT201DCH = m
    End Sub

    <System.ComponentModel.Browsable(False)> _
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' At design time this returns Nothing, so the designer never reaches
            ' Config.OperazioniAsincrone.
            If Me.DesignMode Then
                Return Nothing
            End If
            Return Config.OperazioniAsincrone
        End Get
    End Property


#Region "Scrittura:"
    Private Sub scriviUscite()
        Try
            ' The write kind comes from WriteType, which the reset buttons set just before raising
            ' the pending flag.
            Me.OpAsincrona.BeginScriviUsciteModulo2(mT201DCH, mT201DCH)
        Catch ex As Exception
            mLog.WriteError(ex.Message)
        End Try
    End Sub

#End Region

#Region "Lettura:"
    Private Sub aggiornaDati(ByVal m As Modulo)
        Dim t As T201DCHxxxM = m
        Try
            ' F5 gives five decimals, so 0.1234567 shows as 0.12346.
            Me.lblCurrentFloat.Text = t.CurrentFloat.ToString("F5")
            Me.lblCurrentMin.Text = t.CurrentMin.ToString("F5")
            Me.lblCurrentMax.Text = t.CurrentMax.ToString("F5")
            Me.lblOutputVoltage.Text = t.OutputVoltage.ToString("F5")
        Catch ex As Exception
            mLog.WriteError(ex.Message)
        End Try
    End Sub
#End Region


    Private Sub chkAggiorna_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged
        btnCurrentMax.Enabled = True
        btnCurrentMin.Enabled = True

        Me.ps.AutoIncrement = chkAggiorna.Checked
        Me.ps.Visible = chkAggiorna.Checked
        If chkAggiorna.Checked Then
            chkAggiorna.Text = TestiLoc.frmModuli.FineTest
            ' The handler is added on every check; stopComunicazione is the place that removes it.
            AddHandler Me.OpAsincrona.Completed, AddressOf OA_Completed
            Dim mNew As Modulo = mT201DCH.GetNewModulo
            Me.OpAsincrona.BeginAggiornaDatiModulo2(mT201DCH, mNew)
        Else
            ' The box stays disabled until the cancelled operation completes and stopComunicazione
            ' re-enables it, so polling cannot restart while the operation is still pending.
            chkAggiorna.Enabled = False
            chkAggiorna.Text = TestiLoc.frmModuli.InizioTest
            Me.OpAsincrona.Cancel()
        End If
    End Sub
    Private Sub OA_Completed(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Me.OpAsincrona.ErrorOrCancel Then
            stopComunicazione()
            Exit Sub
        End If

        If Me.OpAsincrona.ModuloResult IsNot Nothing Then
            aggiornaDati(Me.OpAsincrona.ModuloResult)
        Else
            ' A write returns no module, so an empty result counts as a failure only after a read.
            If Me.OpAsincrona.OperazioneCorrente <> AsyncOp.Operazione.ScriviUsciteModulo2 Then
                CancelTest()
            End If
        End If

        If chkAggiorna.Checked Then
            ' A pending write takes the place of one poll, and the completion of that write
            ' resumes reading.
            If mUsciteModificate Then
                mUsciteModificate = False
                scriviUscite()
            Else
                Dim m As Modulo = mT201DCH.GetNewModulo
                Me.OpAsincrona.BeginAggiornaDatiModulo2(mT201DCH, m)
            End If
        Else
            stopComunicazione()
        End If
    End Sub

    Private Sub uscite_modificate(sender As Object, e As System.EventArgs)
        mUsciteModificate = True
    End Sub

    Private Sub stopComunicazione()
        RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
        ' If the box is still checked, this raises CheckedChanged, which disables the box and
        ' cancels; the next line re-enables it.
        chkAggiorna.Checked = False
        chkAggiorna.Enabled = True
        btnCurrentMax.Enabled = False
        btnCurrentMin.Enabled = False
    End Sub
    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        ' Unchecking already cancels through CheckedChanged when the box was checked; the
        ' IsRunning test covers an operation started while the box was unchecked.
        chkAggiorna.Checked = False
        If Me.OpAsincrona.IsRunning Then
            Me.OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub ctl_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Me.chkAggiorna.Image = ZNET.Risorse.AppRes.Z_Online
        Me.chkAggiorna.Text = TestiLoc.frmModuli.InizioTest
    End Sub

    Private Sub btnCurrentMax_Click(sender As Object, e As EventArgs) Handles btnCurrentMax.Click
        ' Nothing is sent here; the reset goes out at the next completion, and only while polling
        ' is on.
        mT201DCH.WriteType = T201DCHxxxM.WriteTypeEnum.ResetIMax
        mUsciteModificate = True
    End Sub

    Private Sub btnCurrentMin_Click(sender As Object, e As EventArgs) Handles btnCurrentMin.Click
        mT201DCH.WriteType = T201DCHxxxM.WriteTypeEnum.ResetIMin
        mUsciteModificate = True
    End Sub
End Class
End Namespace
