' Drives an on-screen test of a ZDIO module. It shows the panels that fit the module's mode,
' mirrors the module's inputs, outputs and alarm delay, and lets the user change the outputs.
' Checking chkAggiorna starts a polling loop on the shared asynchronous operation. Each Completed
' event either refreshes the display from the result or, if an output box changed in the meantime,
' writes the outputs first. The mUsciteModificate flag links the check box events to that loop.
' When Config.IsDebug is set, a button sends a locally built module through the same display path.
Imports Landador.Utility
Imports System.Threading
Imports ZNET.Moduli

Public Class ctlZDIO_Test
    Implements IctlModuloTest

    Dim mTws As TWS
    Dim mLog As Landador.McLog.Log
    Dim mModulo As Modulo

    'segnala che sono state modificate le uscite, cosa che fa interrompere 
    'il ciclo ritest e forza la scrittura
    Dim mUsciteModificate As Boolean = False

    Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
        MyBase.New()

        Me.InitializeComponent()

        Me.mTws = t
        Me.mLog = l
        Me.mModulo = m

        'traslo i pnl2 e i pnl
        pnlMotore.Location = Me.pnlIO.Location
        pnlValvolaMot.Location = Me.pnlIO.Location
        pnlValvolaPneumatica.Location = Me.pnlIO.Location

        pnl2Motore.Location = Me.pnl2IO.Location
        pnl2ValvolaMot.Location = Me.pnl2IO.Location
        pnl2ValvolaPneumatica.Location = Me.pnl2IO.Location

        btnOfflineTest.Visible = Config.IsDebug
    End Sub

    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never), _
    System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden), _
    System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' In the designer there is no asynchronous operation, so callers get Nothing there.
            If Me.DesignMode Then Return Nothing
            Return Config.OperazioniAsincrone
        End Get
    End Property

    'scrivi lo stato delle uscite
    Private Sub scriviUscite()
        ' Outputs are copied from the check boxes into the held module itself, which is then
        ' passed as both source and target of the write. Any exception from starting the write is
        ' only logged.
        With DirectCast(mModulo, ZDIO)
            .Output1 = Uscita1.Checked
            .Output2 = Uscita2.Checked
            .LEDAllarmePannello = LEDAllarmePannello.Checked
        End With
        Try
            OpAsincrona.BeginScriviUsciteModulo2(mModulo, mModulo)
        Catch ex As Exception
            mLog.Scrivi(ex.Message)
        End Try
    End Sub

    'aggiorna i dati nel controllo
    Private Sub aggiornaDati(ByVal m As Modulo)

        With DirectCast(m, ZDIO)
            ' An exception stops the remaining assignments, so the fields after the failing one
            ' keep their old display.
            Try
                Me.selezionaMode(.Mode)
                Me.Ingresso1.Checked = .Input1
                Me.Ingresso2.Checked = .Input2
                Me.Ingresso3.Checked = .Input3
                Me.Ingresso4.Checked = .Input4
                Me.Ingresso5.Checked = .Input5
                Me.Ingresso6.Checked = .Input6

                'En: it should not call the event ucita1_CheckedChanged. so this thing its not managed.
                Me.Uscita1.Checked = .Output1
                Me.Uscita2.Checked = .Output2
                Me.LEDAllarmePannello.Checked = .LEDAllarmePannello
                ' One decimal is always shown. For example, 2.5 gives 2.5 and 3 gives 3.0.
                Me.lblRitardoAllarme.Text = .RitardoDSW.ToString("0.0")
            Catch ex As Exception
                mLog.WriteError(ex.Message)
            End Try
        End With
    End Sub

    Private Sub selezionaMode(ByVal mode As ZDIO.Modes)
        ' Everything is reset first so that switching mode never leaves an earlier panel shown. A
        ' mode outside the four cases ends with every panel hidden but the alarm group visible.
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
        'selziono il mode
        Select Case mode
            Case ZDIO.Modes.IO
                pnlIO.Visible = True
                'con la IO non ho allarme
                gbAllarme.Visible = False
            Case ZDIO.Modes.Motore
                pnlMotore.Visible = True
                LEDAllarmePannello.Visible = False
            Case ZDIO.Modes.ValvolaMotore
                pnlValvolaMot.Visible = True
                Ingresso6.Visible = False
            Case ZDIO.Modes.ValvolaPneumatica
                pnlValvolaPneumatica.Visible = True
                LEDAllarmePannello.Visible = False
        End Select

        ' The second row of panels follows whatever the first row ended up showing.
        pnl2IO.Visible = pnlIO.Visible
        pnl2Motore.Visible = pnlMotore.Visible
        pnl2ValvolaMot.Visible = pnlValvolaMot.Visible
        pnl2ValvolaPneumatica.Visible = pnlValvolaPneumatica.Visible

    End Sub

    Private Sub chkAggiorna_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged

        ps.AutoIncrement = chkAggiorna.Checked
        ps.Visible = chkAggiorna.Checked
        ' Starting attaches OA_Completed and launches the first read into a fresh module. Stopping
        ' disables the box and cancels. OA_Completed re-enables the box and detaches itself once
        ' the pending operation completes.
        If chkAggiorna.Checked Then
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.FineTest
            'aggancio l'evento della fine dell'operazione sull'OA
            AddHandler OpAsincrona.Completed, AddressOf OA_Completed
            'creo un nuevo oggetto modulo su cui vado a fare un aggiorna dati
            '--> xke il modulo dialogo può modificarlo
            Dim _MN As Modulo = mModulo.GetNewModulo()
            'lo mando in analisi al thread
            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, _MN)
        Else
            chkAggiorna.Enabled = False
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
            OpAsincrona.Cancel()
        End If

    End Sub

    Private Sub OA_Completed(ByVal sender As Object, ByVal e As EventArgs)

        ' se trovo il modulo
        If OpAsincrona.ModuloResult IsNot Nothing AndAlso Not mUsciteModificate Then aggiornaDati(OpAsincrona.ModuloResult)
        If Me.chkAggiorna.Checked Then
            ' A pending output change takes priority over rereading. The flag is cleared before
            ' the write, and the next Completed while the box is checked starts reading again.
            If mUsciteModificate Then
                'se è stato scritto il flag modificato, riscrivi le uscite... poi si scatenerà da se il ciclo di rilettura
                mUsciteModificate = False
                scriviUscite()
            Else
                'rimando in analisi di nuova la stessa ROBBA
                Dim _MN As Modulo = mModulo.GetNewModulo()
                'lo mando in analisi al thread
                OpAsincrona.BeginAggiornaDatiModulo2(mModulo, _MN)
            End If
        Else
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            chkAggiorna.Enabled = True
        End If
    End Sub

    Private Sub uscite_modificate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Uscita1.CheckedChanged, Uscita2.CheckedChanged, LEDAllarmePannello.CheckedChanged
        ' This only raises the flag. The write happens at the next completion inside the polling
        ' loop, so changes made while polling is off are not sent until polling runs.
        mUsciteModificate = True
    End Sub

#Region "IctlModuloTest"

    Public Sub CancelTest() Implements ZNET.IctlModuloTest.CancelTest
        ' Unchecking runs chkAggiorna_CheckedChanged, which already cancels. The IsRunning check
        ' covers a box that was already unchecked while an operation is still running.
        Me.chkAggiorna.Checked = False
        If OpAsincrona.IsRunning Then OpAsincrona.Cancel()
    End Sub
#End Region

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        chkAggiorna.Image = Risorse.AppRes.Z_Online
        chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
    End Sub

    Private Sub ctl_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
        ' Panels are chosen again each time the control is entered, using the held module's
        ' current mode.
        selezionaMode(DirectCast(mModulo, ZDIO).Mode)
    End Sub

    'gestione delle uscite
    Private Sub btnOfflineTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOfflineTest.Click
        'DO NOT TRANSLATE
        Static BitSet As Int16

        'init
        If BitSet = Nothing Then
            ' The static value survives between clicks, and Nothing equals 0 for Int16. The first
            ' click gives 1 and each later click shifts one bit left: 1, 2, 4 ... 16384, -32768,
            ' then 0, after which the next click starts again at 1.
            BitSet = 1
        Else
            BitSet = BitSet << 1
        End If

        ' A fresh module gets the same pattern in registers 9 and 8 and is only displayed. It is
        ' not written out or stored in mModulo.
        Dim MN As ZDIO = DirectCast(mModulo.GetNewModulo, ZDIO)

        Dim r As Registro = MN.Registri(9)
        r.Valore = BitSet
        r = MN.Registri(8)
        r.Valore = BitSet

        aggiornaDati(MN)
    End Sub

End Class
