' Provides a test panel for a Z8AI module that shows eight input channels, their error LEDs, a
' lamp-error LED and each channel's register value. Checking chkAggiorna starts a loop on the
' shared asynchronous operation. Each Completed event paints the returned module copy and then
' starts the next read, until the box is cleared. Clearing it cancels the operation and disables
' the box until the final Completed event detaches the handler and re-enables it. The reset button
' can be used only while the loop is off; it issues a register write and then clears the channel
' LEDs.
Option Strict On
Option Explicit On 

Imports ZNET.Moduli
Imports Landador.Utils

Partial Public Class ctlZ8AI_Test
    Implements IctlModuloTest

#Region " Windows Form Designer generated code "

    Public Sub New(ByVal t As TWS, ByVal m As ZNET.Moduli.Modulo, ByVal l As Landador.McLog.Log)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        mTws = t
        mLog = l
        mModulo = m

        ' Inizializzo nomi canali --------------------
        Dim c As Control = Nothing
        Dim i As Integer
        ' Labels lbl1 to lbl8 must exist in gbIngressi. Each gets the shared channel text plus its
        ' 1-based number.
        For i = 0 To 7
            ControlUtils.ControlFromName(Me.gbIngressi, "lbl" & CStr(i + 1), c)
            CType(c, Label).Text = Landador.Testi.TestiComuni.Canale & " " & CStr(i + 1)
        Next

        ' Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    Dim mTws As TWS
    Dim mLog As Landador.McLog.Log
    Dim mModulo As Moduli.Modulo

    Private mUsciteModificate As Boolean = False


    <System.ComponentModel.Browsable(False), System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never), _
    System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' In the designer no configuration is read, so callers get Nothing there.
            If Me.DesignMode Then Return Nothing
            Return Config.OperazioniAsincrone
        End Get
    End Property

    Private Sub aggiornaDati(ByVal m As ZNET.Moduli.Modulo)
        Dim Z8AI As Moduli.Z8AI = CType(m, Moduli.Z8AI)
        Me.LedErrLamp.ColoreRosso = Z8AI.ERRLAMP

        ' The LEDs are reached by walking gbIngressi's tab order from Led1, so the eight LEDs must
        ' follow each other in that order. CMERR is indexed 1 to 8.
        Dim c As Control = Led1
        Dim i As Integer
        For i = 1 To 8
            CType(c, Led).ColoreRosso = Z8AI.CMERR(i)
            c = Me.gbIngressi.GetNextControl(c, True)
        Next

        Dim v As Integer
        For i = 1 To 8
            ' Channel values start at register index 2: channel 1 reads register 2, and channel 8
            ' reads register 9.
            v = m.Registri(2 + i - 1).Valore
            ControlUtils.ControlFromName(Me.gbIngressi, "lblValore" & CStr(i), c)
            c.Text = v.ToString
        Next
    End Sub

    Private Sub resetStato()
        ' Does nothing while another asynchronous operation is pending.
        If OpAsincrona.IsDone Then
            Dim m As Moduli.Modulo = mModulo.GetNewModulo      'creo una nuova istanza del modulo 
            OpAsincrona.BeginScriviRegistro(m, mModulo, 1, True, 0)
            ' The LEDs are cleared only when the operation reports neither error nor cancellation.
            If Not OpAsincrona.ErrorOrCancel Then
                Dim c As Control = Nothing
                For i As Integer = 1 To 8
                    ControlUtils.ControlFromName(Me.gbIngressi, "Led" & CStr(i), c)
                    CType(c, Led).ColoreRosso = False
                Next
            End If
        End If
    End Sub

    Private Sub btnResetStato_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnResetStato.Click
        resetStato()
    End Sub

    Private Sub chkAggiorna_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged
        ' Reset is allowed only while the refresh loop is stopped.
        Me.btnResetStato.Enabled = Not Me.chkAggiorna.Checked
        Me.ps.AutoIncrement = Me.chkAggiorna.Checked
        Me.ps.Visible = Me.chkAggiorna.Checked

        If Me.chkAggiorna.Checked Then
            Me.chkAggiorna.Text = ZNET.TestiNs.TestiLoc.frmModuli.FineTest
            ' The handler is attached once per start and removed in OA_Completed after the loop
            ' stops, so it is not attached twice.
            AddHandler OpAsincrona.Completed, AddressOf OA_Completed
            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, mModulo.GetNewModulo)   'creo una nuova istanza del modulo
        Else
            ' The box stays disabled until the pending read completes, so a new loop cannot start
            ' before the old handler is removed.
            Me.chkAggiorna.Enabled = False
            Me.chkAggiorna.Text = ZNET.TestiNs.TestiLoc.frmModuli.InizioTest
            OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub OA_Completed(ByVal sender As Object, ByVal e As System.EventArgs)
        ' A result is painted only when one is present and no output change was flagged.
        If Not OpAsincrona.ModuloResult Is Nothing AndAlso Not mUsciteModificate Then
            aggiornaDati(OpAsincrona.ModuloResult)
            mUsciteModificate = False
        End If

        If Me.chkAggiorna.Checked Then
            ' A flagged change clears the flag and skips the restart, so the loop ends without a
            ' new read while the box stays checked.
            If mUsciteModificate Then
                mUsciteModificate = False
            Else
                OpAsincrona.BeginAggiornaDatiModulo2(mModulo, mModulo.GetNewModulo)   'creo una nuova istanza del modulo
            End If
        Else
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            Me.chkAggiorna.Enabled = True
        End If
    End Sub

    Private Sub uscite_modificate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        mUsciteModificate = True
    End Sub

    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        ' Unchecking runs chkAggiorna_CheckedChanged, which already cancels. The second check
        ' catches an operation that is still running afterwards.
        chkAggiorna.Checked = False
        If OpAsincrona.IsRunning Then OpAsincrona.Cancel()
    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.chkAggiorna.Image = ZNET.Risorse.AppRes.Z_Online
        Me.chkAggiorna.Text = ZNET.TestiNs.TestiLoc.frmModuli.InizioTest
    End Sub

    Private Sub ctl_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter

    End Sub


End Class
