' A test panel for an S6001 module. It shows the digital inputs, analog inputs and ADC status read
' from the device, and lets the user set the digital outputs, V12_EN and three analog values.
' Checking chkAggiorna starts a polling loop on the shared async operation: each completion
' updates the display, then starts the next read, or sends a write first if the user changed an
' output. An output edit sets the matching ToWrite index and mUsciteModificate, which stops
' incoming data from overwriting the edited controls. Output controls are enabled only where the
' module's Variables entry at the same index is enabled.
Imports ZNET.Controlli
Imports ZNET.TestiNs
Imports Landador.Extensions
Imports TWS = ZNET.Cavo.TipoWsCavo

Namespace Moduli.Controlli
Public Class ctlS6001_Test
    Implements IctlModuloTest

    Dim mTws As TWS
    Dim mLog As Landador.McLog.Log

    Dim mModulo As Modulo

    ''' <summary>
    ''' Set by any output edit. While True, aggiornaDati leaves the output controls alone, and
    ''' OA_Completed sends a write instead of the next read.
    ''' </summary>
    Dim mUsciteModificate As Boolean = False

    ''' <summary>
    ''' These are parallel lists built from each group box, starting at its designer control ending
    ''' in 0. Their indexes match the module's DI, DO and AI arrays.
    ''' </summary>
    Dim mLblDI As List(Of Label)
    Dim mDI As List(Of CheckBoxONOFF)
    Dim mLblDO As List(Of Label)
    Dim mDO As List(Of CheckBoxONOFF)
    Dim mLblAI As List(Of Label)
    Dim mAI As List(Of Label)


    Public Sub New(t As TWS, m As Modulo, l As Landador.McLog.Log)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        mTws = t
        mLog = l
        mModulo = m

        ' Make control lists
        mLblDI = Landador.Utils.ControlUtils.GetControlList(Of Label)(gbDI, lblDI0)
        mDI = Landador.Utils.ControlUtils.GetControlList(Of CheckBoxONOFF)(gbDI, DI0)

        mLblDO = Landador.Utils.ControlUtils.GetControlList(Of Label)(gbDO, lblDO0)
        mDO = Landador.Utils.ControlUtils.GetControlList(Of CheckBoxONOFF)(gbDO, DO0)

        mLblAI = Landador.Utils.ControlUtils.GetControlList(Of Label)(gbAI, lblAI0)
        mAI = Landador.Utils.ControlUtils.GetControlList(Of Label)(gbAI, AI0)

        Dim mm As S6001 = mModulo

        ' Add index label to DI
        Dim x As Integer
        ' Every label, including the first, gets the first label's original text plus a 1-based
        ' index, so a first text of "DI" becomes "DI1", "DI2" and so on.
        Dim txt As String = lblDI0.Text
        For x = 0 To mLblDI.Count - 1
            mLblDI(x).Text = txt & (x + 1)
        Next

        ' Add index label to DO
        txt = lblDO0.Text
        For x = 0 To mLblDO.Count - 1
            mLblDO(x).Text = txt & (x + 1)
        Next

        ' Add index label to AI
        txt = lblAI0.Text
        For x = 0 To mLblAI.Count - 1
            mLblAI(x).Text = txt & (x + 1)
        Next

        ' Handlers are attached only after mDO exists, because uscite_modificate looks up the
        ' sender in that list.
        For x = 0 To mDO.Count - 1
            AddHandler mDO(x).CheckedChanged, AddressOf uscite_modificate
        Next

        AddHandler V12_EN.CheckedChanged, AddressOf uscite_modificate
        AddHandler txtAOCur.ValueChanged, AddressOf uscite_modificate
        AddHandler txtAOVolt.ValueChanged, AddressOf uscite_modificate
        AddHandler txtSensElett.ValueChanged, AddressOf uscite_modificate

        ' This runs again on every Enter, so enablement follows the module's current Variables
        ' settings.
        checkOutputVar()

    End Sub


    ''' <summary>
    ''' Returns Nothing in the designer so design-time rendering never reaches Config.
    ''' </summary>
    Public ReadOnly Property OpAsincrona As AsyncOp
        Get
            If DesignMode Then Return Nothing
            Return Config.OperazioniAsincrone
        End Get
    End Property

    ''' <summary>
    ''' Checking subscribes to Completed and starts the first read into a fresh module instance.
    ''' Unchecking disables the box until OA_Completed sees the end of the operation and re-enables
    ''' it, which prevents a restart while a cancel is pending.
    ''' </summary>
    Private Sub chkAggiorna_CheckedChanged(sender As Object, e As EventArgs) Handles chkAggiorna.CheckedChanged
        ps.AutoIncrement = chkAggiorna.Checked

        ps.Visible = chkAggiorna.Checked
        If chkAggiorna.Checked Then
            chkAggiorna.Text = TestiLoc.frmModuli.FineTest
            AddHandler OpAsincrona.Completed, AddressOf OA_Completed
            Dim m = mModulo.GetNewModulo
            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, m)
        Else
            chkAggiorna.Enabled = False
            chkAggiorna.Text = TestiLoc.frmModuli.InizioTest
            OpAsincrona.Cancel()
        End If
    End Sub

    ''' <summary>
    ''' Copies the control values into the module and starts the async write. The ToWrite flags set
    ''' in uscite_modificate mark which variables changed. Exceptions are logged, not raised.
    ''' </summary>
    Private Sub scriviUscite()
        Try
            Dim m As S6001 = mModulo
            Dim x As Integer

            For x = 0 To mDO.Count - 1
                m.DO(x) = mDO(x).Checked
            Next
            m.V12_EN = V12_EN.Checked
            m.AO_Cur = txtAOCur.Value
            m.AO_Volt = txtAOVolt.Value
            m.AO_ELEC_SENS = txtSensElett.Value
            OpAsincrona.BeginScriviUsciteModulo2(mModulo, mModulo)

        Catch ex As Exception
            mLog.WriteError(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' m is the module just read and ms is the module being edited. Inputs are always shown.
    ''' Outputs are refreshed from the device only when no user edit is pending.
    ''' </summary>
    Private Sub aggiornaDati(m As Modulo)
        Dim x As Integer

        Dim mm As S6001 = m
        Dim ms As S6001 = mModulo
        Try
            With mm

                ' Visualizza ingressi digitali
                For x = 0 To mDI.Count - 1
                    mDI(x).Checked = .DI(x)
                Next

                ' Visualizza ingressi analogici
                For x = 0 To mAI.Count - 1
                    mAI(x).Text = .AI(x).ToString
                Next

                LivElett.Text = .AI_ELEC_LEVEL.ToString

                lblADC_ERROR_STATUS.Text = .ADC_ERROR_STATUS.ToString
                lblADC_CRC_ERR_CNT.Text = .ADC_CRC_ERR_CNT.ToString

                If Not mUsciteModificate Then
                    For x = 0 To mDO.Count - 1
                        mDO(x).Checked = .DO(x)
                        ' This flag is cleared after the Checked assignment because that
                        ' assignment can fire uscite_modificate and set it again. The same applies
                        ' to mUsciteModificate, which is reset at the end. DO(3), for example,
                        ' maps to index 28.
                        ms.ToWrite(25 + x) = False        ' Cancella richieste di aggiornamento forzato
                    Next

                    txtAOCur.SetValue(.AO_Cur)
                    txtAOVolt.SetValue(.AO_Volt)
                    V12_EN.Checked = .V12_EN
                    txtSensElett.SetValue(.AO_ELEC_SENS)

                    ms.ToWrite(33) = False        ' Cancella richieste di aggiornamento forzato
                    ms.ToWrite(4) = False          ' Cancella richieste di aggiornamento forzato
                    ms.ToWrite(5) = False          ' Cancella richieste di aggiornamento forzato
                    ms.ToWrite(6) = False          ' Cancella richieste di aggiornamento forzato

                    mUsciteModificate = False
                End If

            End With
        Catch ex As Exception
            mLog.WriteError(ex.Message)
        End Try
    End Sub

    Private Sub OA_Completed(sender As Object, e As EventArgs)

        ' An error or cancel ends the loop: unsubscribe, uncheck and re-enable the box.
        If OpAsincrona.ErrorOrCancel Then
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            chkAggiorna.Checked = False
            chkAggiorna.Enabled = True
            Exit Sub
        End If

        ' A null result is expected after a write. After any other operation it cancels the test.
        If OpAsincrona.ModuloResult IsNot Nothing Then
            aggiornaDati(OpAsincrona.ModuloResult)
        Else
            If OpAsincrona.OperazioneCorrente <> AsyncOp.Operazione.ScriviUsciteModulo2 Then
                CancelTest()
            End If
        End If

        ' Waits up to 21 times 50 ms, about 1.05 s, while pumping messages so that edits made
        ' meanwhile are seen. A write's completion returns here and resumes polling.
        If chkAggiorna.Checked Then
            ' Attendi qualche centesimo di secondo nella speranza di risolvere la 
            ' lentezza della comunicazione
            For x As Integer = 0 To 20
                If mUsciteModificate Then
                    mUsciteModificate = False
                    scriviUscite()
                    Exit Sub
                End If
                Threading.Thread.Sleep(50)
                Application.DoEvents()
            Next

            Dim m = mModulo.GetNewModulo
            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, m)
        Else
            ' The box was unchecked without an error, so the loop stops at this completion.
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            chkAggiorna.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Marks the ToWrite index of the control that raised the event: DO(x) is 25+x, V12_EN is 33,
    ''' txtAOCur is 4, txtAOVolt is 5 and txtSensElett is 6.
    ''' </summary>
    Private Sub uscite_modificate(sender As Object, e As EventArgs)

        mUsciteModificate = True
        Dim m As S6001 = mModulo
        Dim x As Integer

        For x = 0 To mDO.Count - 1
            If sender Is mDO(x) Then
                m.ToWrite(25 + x) = True
                Exit Sub
            End If
        Next
        If sender Is V12_EN Then m.ToWrite(33) = True
        If sender Is txtAOCur Then m.ToWrite(4) = True
        If sender Is txtAOVolt Then m.ToWrite(5) = True
        If sender Is txtSensElett Then m.ToWrite(6) = True
    End Sub


    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        ' Unchecking also runs chkAggiorna_CheckedChanged, which cancels when the box was checked.
        ' The check below covers the case where it was already unchecked.
        chkAggiorna.Checked = False
        If OpAsincrona.IsRunning Then OpAsincrona.Cancel()
    End Sub

    Private Sub ctl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        chkAggiorna.Image = Risorse.AppRes.Z_Online
        chkAggiorna.Text = TestiLoc.frmModuli.InizioTest

        ' Upper bounds for the numeric output controls, set at load.
        txtAOCur.Maximum = 20000
        txtAOVolt.Maximum = 10000
        txtSensElett.Maximum = 255
    End Sub

    Private Sub ctl_Enter(sender As Object, e As EventArgs) Handles Me.Enter
        checkOutputVar()
    End Sub

    Private Sub checkOutputVar()

        For x As Integer = 0 To mDO.Count - 1
            ' Uses the same index mapping as uscite_modificate.
            mDO(x).Enabled = mModulo.Variables(25 + x).Enabled
        Next
        Me.V12_EN.Enabled = mModulo.Variables(33).Enabled    'V12_EN
        Me.txtAOCur.Enabled = mModulo.Variables(4).Enabled
        Me.txtAOVolt.Enabled = mModulo.Variables(5).Enabled
        Me.txtSensElett.Enabled = mModulo.Variables(6).Enabled    ' AO_ELEC_SENS
    End Sub
End Class
End Namespace
