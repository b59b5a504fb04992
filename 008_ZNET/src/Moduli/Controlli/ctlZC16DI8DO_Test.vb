' A test panel for a module with digital inputs, counters and outputs. It shows input LEDs,
' counter totals with overflow flags, and output checkboxes the user can toggle. Checking
' chkAggiorna starts a polling loop: OA_Completed refreshes the display after each asynchronous
' read, then either writes pending output changes or starts the next read, until the box is
' unchecked or an error or cancel occurs. The mUsciteModificate flag, set by the output
' checkboxes, links user edits to that loop. The counter buttons each send one register write and
' are enabled only while polling is off.
Imports C1.C1Zip
Imports Landador.Utils


Namespace Moduli.Controlli
Partial Public Class ctlZC16DI8DO_Test
    Implements IctlModuloTest

    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Modulo
    ''' <summary>
    ''' Set when the user toggles an output, so polled data will not overwrite the checkboxes until
    ''' OA_Completed has written them to the module.
    ''' </summary>
    Private mUsciteModificate As Boolean = False

    Private mInput As List(Of ZNET.Controlli.Led)
    Private mLblCont As List(Of Label)
    Private mLblTot As List(Of Label)
    Private mOverflow As List(Of ZNET.Controlli.Led)
    Private mLblCH As List(Of Label)
    Private mUscite As List(Of ZNET.Controlli.CheckBoxONOFF)

    Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mTws = t
        mLog = l
        mModulo = m

        ' Later loops index mLblTot and mOverflow by the count of mLblCont, and mUscite by the
        ' count of mLblCH, so paired lists must have the same length.
        mInput = Landador.Utils.ControlUtils.GetControlList(Of ZNET.Controlli.Led)(gbIngressi, Led0)
        mLblCont = Landador.Utils.ControlUtils.GetControlList(Of Label)(gbContatori, lblCont0)
        mLblTot = Landador.Utils.ControlUtils.GetControlList(Of Label)(gbContatori, lblTot0)
        mOverflow = Landador.Utils.ControlUtils.GetControlList(Of ZNET.Controlli.Led)(gbContatori, Overflow0)
        mLblCH = Landador.Utils.ControlUtils.GetControlList(Of Label)(gbSafetyValues, lblUscita0)
        mUscite = Landador.Utils.ControlUtils.GetControlList(Of ZNET.Controlli.CheckBoxONOFF)(gbSafetyValues, chkSafety0)

        Dim i As Integer
        Dim s As String
        ' The designer caption of the first control is used as a prefix, so a caption "IN" becomes
        ' "IN1", "IN2", and so on.
        s = mInput(0).Testo
        For i = 0 To mInput.Count - 1
            mInput(i).Testo = s + (i + 1).ToString()
        Next
        s = mLblCont(0).Text
        For i = 0 To mLblCont.Count - 1
            mLblCont(i).Text = s + (i + 1).ToString()
        Next
        s = lblUscita0.Text
        For i = 0 To mLblCH.Count - 1
            mLblCH(i).Text = s + (i + 1).ToString()
            ' The handler only sets the flag; the write itself is done by the polling loop.
            AddHandler mUscite(i).CheckedChanged, AddressOf uscite_modificate
        Next
    End Sub


    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' Returns Nothing in the designer, so design-time rendering never reaches the shared
            ' configuration.
            Return If(DesignMode, Nothing, Config.OperazioniAsincrone)
        End Get
    End Property


    Private Sub scriviUscite()

        Try
            ' The cast and every step after it sit inside the Try, so any failure is logged
            ' instead of raised.
            Dim m As ZC16DI8DO = mModulo
            'copio lo stato delle uscite nel modulo
            For i As Integer = 0 To mUscite.Count - 1
                m.Output(i) = mUscite(i).Checked
            Next

            'scrivo al modulo
            OpAsincrona.BeginScriviUsciteModulo2(mModulo, mModulo)
        Catch ex As Exception
            mLog.WriteError(ex.Message)
        End Try

    End Sub



    Private Sub aggiornaDati(ByVal m As Modulo)
        Dim i As Integer
        Dim z As ZC16DI8DO = m

        For i = 0 To mInput.Count - 1
            If z(i) Then
                mInput(i).Colore = Color.Lime
            Else
                mInput(i).ColoreRosso = False
            End If
        Next
        For i = 0 To mLblCont.Count - 1
            mLblTot(i).Text = z.Counter(i).ToString()
            mOverflow(i).ColoreRosso = z.Overflow(i)
        Next
        'se non ho modificato da programma lo stato delle uscite, adeguo in base allo stato ricevuto dal modulo
        If Not mUsciteModificate Then
            For i = 0 To mUscite.Count - 1
                mUscite(i).Checked = z.Output(i)
            Next
        End If

    End Sub


    Private Sub chkAggiorna_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged
        ' The buttons are disabled while polling, because they would start their own operation on
        ' the same OpAsincrona.
        btnAzzeraContatori.Enabled = Not chkAggiorna.Checked
        btnCaricaContatori.Enabled = Not chkAggiorna.Checked
        btnResetOverflow.Enabled = Not chkAggiorna.Checked
        ps.AutoIncrement = chkAggiorna.Checked
        ps.Visible = chkAggiorna.Checked
        If chkAggiorna.Checked Then
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.FineTest
            ' Added here and removed on stop or error, so each completion is handled once.
            AddHandler OpAsincrona.Completed, AddressOf OA_Completed
            Dim m As Modulo = mModulo.GetNewModulo
            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, m)
        Else
            ' Stays disabled until OA_Completed sees the cancel and enables it again.
            chkAggiorna.Enabled = False
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
            OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub OA_Completed(ByVal sender As Object, ByVal e As System.EventArgs)
        If OpAsincrona.ErrorOrCancel Then
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            chkAggiorna.Checked = False
            chkAggiorna.Enabled = True
        Else
            If OpAsincrona.ModuloResult IsNot Nothing Then
                aggiornaDati(OpAsincrona.ModuloResult)
            ElseIf OpAsincrona.OperazioneCorrente <> AsyncOp.Operazione.ScriviUsciteModulo2 Then
                CancelTest()
            End If
            'se sono settati le uscite control modificate devo scrivere
            'e aspettare che termi, altrimenti se è necessario continuo ad aggiornare
            'altrimenti
            If chkAggiorna.Checked Then
                If mUsciteModificate Then
                    ' Cleared before writing, so a toggle made during the write is sent on the
                    ' next cycle.
                    mUsciteModificate = False
                    scriviUscite()
                Else
                    Dim m As Modulo = mModulo.GetNewModulo
                    OpAsincrona.BeginAggiornaDatiModulo2(mModulo, m)
                End If
            Else
                RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
                chkAggiorna.Enabled = True
            End If
        End If
    End Sub

    Private Sub uscite_modificate(ByVal sender As System.Object, ByVal e As System.EventArgs)
        mUsciteModificate = True
    End Sub

    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        ' Unchecking raises chkAggiorna_CheckedChanged, which also updates the buttons and texts.
        chkAggiorna.Checked = False
        If OpAsincrona.IsRunning Then
            OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        chkAggiorna.Image = Risorse.AppRes.Z_Online
        chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
    End Sub

    Private Sub caricaContatori()
        If Not OpAsincrona.IsRunning Then
            Dim m As Modulo = mModulo.GetNewModulo
            ' Each of the three counter actions writes a different value to register 48 of a fresh
            ' module copy and sends it to mModulo.
            m.Registri(48).ValoreUnsigned = 23807
            OpAsincrona.BeginScriviRegistro(m, mModulo, 48, True)
        End If
    End Sub

    Private Sub azzeraContatori()
        ' Unlike caricaContatori, this and resetOverflow check IsDone rather than IsRunning before
        ' starting.
        If OpAsincrona.IsDone Then
            Dim m As Modulo = mModulo.GetNewModulo
            m.Registri(48).ValoreUnsigned = 24063
            OpAsincrona.BeginScriviRegistro(m, mModulo, 48, True)
        End If
    End Sub

    Private Sub resetOverflow()
        If OpAsincrona.IsDone Then
            Dim m As Modulo = mModulo.GetNewModulo
            m.Registri(48).ValoreUnsigned = 24319
            OpAsincrona.BeginScriviRegistro(m, mModulo, 48, True)
        End If
    End Sub

    Private Sub btnCaricaContatori_Click(sender As Object, e As EventArgs) Handles btnCaricaContatori.Click
        caricaContatori()
    End Sub

    Private Sub btnAzzeraContatori_Click(sender As Object, e As EventArgs) Handles btnAzzeraContatori.Click
        azzeraContatori()
    End Sub

    Private Sub btnResetOverflow_Click(sender As Object, e As EventArgs) Handles btnResetOverflow.Click
        resetOverflow()
    End Sub
End Class
End Namespace
