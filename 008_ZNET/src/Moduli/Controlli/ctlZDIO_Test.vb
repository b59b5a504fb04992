' Test panel for a ZDIO module that shows its inputs, outputs, panel alarm LED and alarm delay,
' and lets the user change the outputs. Checking chkAggiorna starts a loop on the shared
' asynchronous operation. Each successful Completed event refreshes the view from the module just
' read. It then either writes the outputs, if the user edited them, or starts the next read, until
' the box is unchecked or the operation ends in error or cancellation. The module's mode picks
' which of the paired panel sets is visible.
Imports ZNET.Controlli
Imports ZNET.Risorse

Namespace Moduli.Controlli
Public Class ctlZDIO_Test
    Implements IctlModuloTest

    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Modulo

    ''' <summary>
    ''' Set by uscite_modificate when an output checkbox changes, and read by OA_Completed to choose
    ''' a write instead of the next read.
    ''' </summary>
    Private mUsciteModificate As Boolean = False

    Public Sub New(t As TWS, m As Modulo, l As Landador.McLog.Log)
        InitializeComponent()
        mTws = t
        mLog = l
        mModulo = m
        ' Stacks the mode panels on pnlIO's position so whichever one selezionaMode shows appears
        ' in the same place; the second panel set is stacked on pnl2IO the same way.
        pnlMotore.Location = pnlIO.Location
        pnlValvolaMot.Location = pnlIO.Location
        pnlValvolaPneumatica.Location = pnlIO.Location

        pnl2Motore.Location = pnl2IO.Location
        pnl2ValvolaMot.Location = pnl2IO.Location
        pnl2ValvolaPneumatica.Location = pnl2IO.Location

        btnOfflineTest.Visible = False
    End Sub

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never), _
    System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Overloads ReadOnly Property OpAsincrona As AsyncOp
        Get
            ' At design time this returns Nothing instead of reading Config.
            If Me.DesignMode Then Return Nothing
            Return Config.OperazioniAsincrone
        End Get
    End Property

    ''' <summary>
    ''' Copies the checkbox states into the module and starts an asynchronous write; its completion
    ''' returns through OA_Completed, where a Nothing result after a write does not stop the test.
    ''' </summary>
    Private Sub scriviUscite()
        Dim myModulo As ZDIO = mModulo
        myModulo.Output1 = Uscita1.Checked
        myModulo.Output2 = Uscita2.Checked
        myModulo.LEDAllarmePannello = LEDAllarmePannello.Checked
        Try
            OpAsincrona.BeginScriviUsciteModulo2(mModulo, mModulo)
        Catch ex As Exception
            mLog.WriteError(ex.Message)
        End Try

    End Sub

    Private Sub aggiornaDati(m As Modulo)
        Dim myModulo As ZDIO = m
        Try
            selezionaMode(myModulo.Mode)
            Ingresso1.Checked = myModulo.Input1
            Ingresso2.Checked = myModulo.Input2
            Ingresso3.Checked = myModulo.Input3
            Ingresso4.Checked = myModulo.Input4
            Ingresso5.Checked = myModulo.Input5
            Ingresso6.Checked = myModulo.Input6
            ' Outputs are refreshed only when the user has no pending edits, so a read cannot
            ' overwrite a change that has not been written yet.
            If Not mUsciteModificate Then
                Uscita1.Checked = myModulo.Output1
                Uscita2.Checked = myModulo.Output2
                LEDAllarmePannello.Checked = myModulo.LEDAllarmePannello
                ' Assigning Checked above can raise uscite_modificate and set the flag, so it is
                ' cleared again here.
                mUsciteModificate = False
            End If

            ' One decimal place, for example 2.5 gives "2.5" and 3 gives "3.0".
            lblRitardoAllarme.Text = myModulo.RitardoDSW.ToString("0.0")

        Catch ex As Exception
            mLog.WriteError(ex.Message)
        End Try


    End Sub

    ''' <summary>
    ''' Starts from a default of everything hidden except the alarm group, LED and input 6, then
    ''' shows one panel per mode. A mode outside the four cases leaves every panel hidden. The
    ''' second panel set copies the first.
    ''' </summary>
    Private Sub selezionaMode(mode As ZDIO.Modes)
        gbAllarme.Visible = True
        pnlIO.Visible = False
        pnlMotore.Visible = False
        pnlValvolaMot.Visible = False
        pnlValvolaPneumatica.Visible = False

        pnl2IO.Visible = False
        pnl2Motore.Visible = False
        pnl2ValvolaMot.Visible = False
        pnl2ValvolaPneumatica.Visible = False

        LEDAllarmePannello.Visible = True

        Ingresso6.Visible = True

        Select Case mode
            Case ZDIO.Modes.IO
                pnlIO.Visible = True
                gbAllarme.Visible = False
                LEDAllarmePannello.Visible = False
            Case ZDIO.Modes.Motore
                pnlMotore.Visible = True
                LEDAllarmePannello.Visible = False
            Case ZDIO.Modes.ValvolaMotorizzata
                pnlValvolaMot.Visible = True
                Ingresso6.Visible = False
            Case ZDIO.Modes.ValvolaPneumatica
                pnlValvolaPneumatica.Visible = True
                LEDAllarmePannello.Visible = False
                Ingresso6.Visible = False
        End Select
        pnl2IO.Visible = pnlIO.Visible
        pnl2Motore.Visible = pnlMotore.Visible
        pnl2ValvolaMot.Visible = pnlValvolaMot.Visible
        pnl2ValvolaPneumatica.Visible = pnlValvolaPneumatica.Visible
    End Sub

    Private Sub chkAggiorna_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged
        ps.AutoIncrement = chkAggiorna.Checked
        ps.Visible = chkAggiorna.Checked

        If chkAggiorna.Checked Then
            chkAggiorna.Text = ZNET.TestiNs.TestiLoc.frmModuli.FineTest
            ' Attached when a test starts and detached in OA_Completed on error, cancellation or
            ' stop, so each start is matched by one removal.
            AddHandler OpAsincrona.Completed, AddressOf OA_Completed
            Dim nwM As Modulo = mModulo.GetNewModulo
            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, nwM)
        Else
            ' Stays disabled until OA_Completed sees the cancelled operation finish and re-enables
            ' it.
            chkAggiorna.Enabled = False
            chkAggiorna.Text = ZNET.TestiNs.TestiLoc.frmModuli.InizioTest
            OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub OA_Completed(sender As Object, e As EventArgs)
        If OpAsincrona.ErrorOrCancel Then
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            ' Unchecking re-enters chkAggiorna_CheckedChanged, which disables the box, so the next
            ' line must come after it.
            chkAggiorna.Checked = False
            chkAggiorna.Enabled = True
            Return
        End If

        If Not OpAsincrona.ModuloResult Is Nothing Then
            aggiornaDati(OpAsincrona.ModuloResult)
        Else
            If OpAsincrona.OperazioneCorrente <> AsyncOp.Operazione.ScriviUsciteModulo2 Then CancelTest()
        End If

        If chkAggiorna.Checked Then
            ' Pending output edits take priority over the next read, and the flag is cleared
            ' before the write starts.
            If mUsciteModificate Then
                mUsciteModificate = False
                scriviUscite()
            Else
                Dim nwM As Modulo = mModulo.GetNewModulo
                OpAsincrona.BeginAggiornaDatiModulo2(mModulo, nwM)
            End If
        Else
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            chkAggiorna.Enabled = True
        End If
    End Sub

    Private Sub uscite_modificate(sender As Object, e As EventArgs) Handles LEDAllarmePannello.CheckedChanged, Uscita1.CheckedChanged, Uscita2.CheckedChanged
        mUsciteModificate = True
    End Sub

    ''' <summary>
    ''' Unchecking runs the stop path of chkAggiorna_CheckedChanged; the operation is then cancelled
    ''' here too if it is still running.
    ''' </summary>
    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        chkAggiorna.Checked = False
        If OpAsincrona.IsRunning Then OpAsincrona.Cancel()
    End Sub

    Private Sub ctl_Load(sender As Object, e As EventArgs) Handles Me.Load
        chkAggiorna.Image = AppRes.Z_Online
        chkAggiorna.Text = ZNET.TestiNs.TestiLoc.frmModuli.InizioTest
        ' The mode is applied at load and again on every visibility change, so the panels match
        ' the module before any read.
        selezionaMode(CType(mModulo, ZDIO).Mode)

    End Sub
    Private Sub ctl_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        selezionaMode(CType(mModulo, ZDIO).Mode)
    End Sub


    Private Sub btnOfflineTest_Click(sender As Object, e As EventArgs) Handles btnOfflineTest.Click
        ' Static, so it keeps its value between clicks and walks a single bit: 1, 2, 4, and so on.
        ' Once the bit is shifted out to 0, the next click restarts it at 1.
        Static state As Short
        Dim m As ZDIO
        If state = 0 Then
            state = 1
        Else
            state = state << 1
        End If

        m = mModulo.GetNewModulo
        ' Puts the same bit pattern in the outputs and inputs registers of a fresh module and
        ' displays it without any communication.
        m.Registri(ZDIO.NReg.OUTPUTS).Valore = state
        m.Registri(ZDIO.NReg.INPUTS).Valore = state
        aggiornaDati(m)
    End Sub
End Class
End Namespace
