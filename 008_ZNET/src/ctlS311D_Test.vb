' A user control that runs a live test of an S311D module. While the toggle is checked, it starts
' an asynchronous read of the module's data. Each completion event shows the returned values in
' labels and LEDs, then starts the next read unless the outputs are flagged as modified.
' Unchecking the toggle disables it and cancels the read. The next completion then detaches the
' handler and re-enables the toggle. The asynchronous operation from Config, the stored module and
' the modified-outputs flag are shared across these handlers.
#Region " Option "

Option Strict On
Option Explicit On

#End Region

#Region " Imports "

Imports Landador.Background
Imports Landador.Utility

#End Region

Public Class ctlS311D_Test
    Implements IctlModuloTest

#Region " Private Fields "

    ' Twincat
    Private mTws As TWS

    Private mLog As Landador.McLog.Log

    ''' <summary>
    ''' Template module: each read cycle builds its target through GetNewModulo.
    ''' </summary>
    Private mModulo As Moduli.Modulo

    ' Usato per capire se devo scirvere le uscite oppure no
    Private mUsciteModificate As Boolean = False

#End Region

#Region " New "

    Public Sub New(ByVal t As TWS, ByVal m As Moduli.Modulo, ByVal l As Landador.McLog.Log)

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        Me.mTws = t
        Me.mLog = l
        Me.mModulo = m
    End Sub

#End Region

#Region " Properties "

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never), _
    System.ComponentModel.DesignerSerializationVisibility( _
    System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' At design time Config is not consulted, so the designer gets Nothing.
            If Me.DesignMode Then
                Return Nothing
            Else
                Return Config.OperazioniAsincrone
            End If
        End Get
    End Property

#End Region

#Region " Subs "

    Private Sub scriviUscite()


    End Sub

    Private Sub aggiornaDati(ByVal m As Moduli.Modulo)

        ' The cast is outside the Try, so a module that is not an S311D raises out of this method
        ' instead of being logged.
        Dim s311d As Moduli.S311D = CType(m, Moduli.S311D)
        Try


            'Ingressi
            lblValoreDisplay.Text = s311d.FrequenzaIstantanea.ToString

            lblMisFreq.Text = s311d.FrequenzaFloat.ToString

            lblValoreTot.Text = s311d.Totalizzatore.ToString

            ' Each LED turns red when its status flag is set.
            ledErroreEEPROM.ColoreRosso = s311d.ErroreEEPROM

            ledFreqTooHigh.ColoreRosso = s311d.FreqTooHigh

            ledAvariaTotalizzatore.ColoreRosso = s311d.AvariaTotalizzatore

            ledFuoriRangeAlto.ColoreRosso = s311d.FuoriRangeAlto

            ledPredittoreAttivato.ColoreRosso = s311d.PredittoreAttivato

            ledAllarme1.ColoreRosso = s311d.Allarme1

            ledAllarme2.ColoreRosso = s311d.Allarme2

        Catch ex As Exception
            ' A failing read only logs the message; labels set before the failure keep their new
            ' values.
            mLog.Scrivi(ex.Message)
        End Try

    End Sub

    Private Sub chkAggiorna_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged

        ' The progress indicator animates and shows only while the test runs.
        ps.AutoIncrement = chkAggiorna.Checked
        ps.Visible = chkAggiorna.Checked

        If chkAggiorna.Checked Then

            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.FineTest

            ' The handler is attached before the first read starts, so its completion reaches
            ' OA_Completed.
            AddHandler OpAsincrona.Completed, AddressOf OA_Completed

            Dim newM As Moduli.Modulo = Me.mModulo.GetNewModulo

            OpAsincrona.BeginAggiornaDatiModulo2(Me.mModulo, newM)

        Else

            '' Disabilito il checked finchè non termina l'operazione
            chkAggiorna.Enabled = False

            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest

            ' The handler stays attached, so OA_Completed runs once more to detach it and
            ' re-enable the toggle.
            OpAsincrona.Cancel()

        End If

    End Sub

    Private Sub OA_Completed(ByVal sender As Object, ByVal e As System.EventArgs)

        ' The display is updated only when the operation returned a module.
        If OpAsincrona.ModuloResult IsNot Nothing Then aggiornaDati(OpAsincrona.ModuloResult)

        If chkAggiorna.Checked Then

            ' Se sono state modificate le uscite devo ancora scriverle
            If Me.mUsciteModificate Then

                ' The flag is cleared before writing, so a change made meanwhile is caught on a
                ' later completion.
                Me.mUsciteModificate = False

                scriviUscite()
            Else

                Dim newM As Moduli.Modulo = Me.mModulo.GetNewModulo

                OpAsincrona.BeginAggiornaDatiModulo2(Me.mModulo, newM)

            End If


        Else ' utente vuole disattivare il test
            ' Tolgo il gestore dell'evento
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            chkAggiorna.Enabled = True
        End If

    End Sub

    Private Sub uscite_modificate(ByVal sender As Object, ByVal e As System.EventArgs)
        ' This only records the change; the write happens at the next completion while the test is
        ' running.
        Me.mUsciteModificate = True
    End Sub

    Public Sub CancelTest() Implements IctlModuloTest.CancelTest

        ' Unchecking raises CheckedChanged, which cancels the operation and disables the toggle
        ' until the completion arrives.
        chkAggiorna.Checked = False

        If OpAsincrona.IsRunning Then OpAsincrona.Cancel()

    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        chkAggiorna.Image = Risorse.AppRes.Z_Online
        ' The starting text matches the unchecked state.
        chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest

    End Sub

    Private Sub ctl_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter


    End Sub

#End Region

 
End Class
