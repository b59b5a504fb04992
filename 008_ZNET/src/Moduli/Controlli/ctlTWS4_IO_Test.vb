' A test panel for a TWS4_IO module that shows its digital inputs and outputs as on/off checkboxes
' and polls the module through the shared asynchronous operation object. Ticking the update
' checkbox starts a read. Each Completed event refreshes the checkboxes, or writes the outputs
' first when the user has changed one, and then starts the next read. Clicking an output checkbox
' raises a pending flag and marks that channel in ToWrite, and the next completion acts on it. The
' visibility and enablement of channels 2 and 3 follow the module's in/out settings.
Namespace Moduli.Controlli
Public Class ctlTWS4_IO_Test
    Implements IctlModuloTest

    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As TWS4_IO
    ''' <summary>
    ''' Shared between the checkbox handler, which sets it, and the completion loop, which clears it
    ''' just before writing.
    ''' </summary>
    Dim mUsciteModificate As Boolean = False
    Private mLblDI As List(Of Label)
    Private mDI As List(Of ZNET.Controlli.CheckBoxONOFF)
    Private mLblDO As List(Of Label)
    Private mDO As List(Of ZNET.Controlli.CheckBoxONOFF)

    Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
        ' Chiamata richiesta dalla finestra di progettazione.
        Me.InitializeComponent()
        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        mTws = t
        mLog = l
        mModulo = CType(m, TWS4_IO)
        ' Each list starts from its index-0 control, and the code pairs index i of each list with
        ' channel i of the module.
        mLblDI = Landador.Utils.ControlUtils.GetControlList(Of Label)(gbDI, lblDI0)
        mDI = Landador.Utils.ControlUtils.GetControlList(Of ZNET.Controlli.CheckBoxONOFF)(gbDI, DI0)
        mLblDO = Landador.Utils.ControlUtils.GetControlList(Of Label)(gbDO, lblDO0)
        mDO = Landador.Utils.ControlUtils.GetControlList(Of ZNET.Controlli.CheckBoxONOFF)(gbDO, DO0)
        For i As Integer = 0 To mDO.Count - 1
            AddHandler mDO(i).CheckedChanged, AddressOf uscite_modificate
        Next
        checkOutputVar()
    End Sub

    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            If Me.DesignMode Then Return Nothing
            Return Config.OperazioniAsincrone
        End Get
    End Property

    Private Sub chkAggiorna_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkAggiorna.CheckedChanged
        ' The progress indicator runs only while the test is active.
        ps.AutoIncrement = chkAggiorna.Checked
        ps.Visible = chkAggiorna.Checked
        If chkAggiorna.Checked Then
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.FineTest
            ' The handler is attached only when the test starts. OA_Completed removes it on error,
            ' on cancel, or once the box is unchecked.
            AddHandler OpAsincrona.Completed, AddressOf OA_Completed
            Dim lMod As Modulo = mModulo.GetNewModulo()
            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, lMod)
        Else
            ' The box stays disabled until the running operation completes, where OA_Completed
            ' re-enables it.
            chkAggiorna.Enabled = False
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
            OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub scriviUscite()
        Try
            For i As Integer = 0 To mDO.Count - 1
                ' Copies every checkbox state into the module, so unchanged channels are sent with
                ' their current values.
                mModulo.DO(i) = mDO(i).Checked
            Next
            OpAsincrona.BeginScriviUsciteModulo2(mModulo, mModulo)
        Catch ex As Exception
            mLog.WriteError(ex.Message)
        End Try
    End Sub

    Private Sub aggiornaDati(ByVal m As Modulo)
        Dim mm As TWS4_IO = CType(m, TWS4_IO)
        Try
            With mm
                ' Starts at 2, so inputs 0 and 1 are never refreshed from the module.
                For i As Integer = 2 To mDI.Count - 1
                    mDI(i).Checked = .DI(i)
                Next
                If Not mUsciteModificate Then
                    For i As Integer = 0 To mDO.Count - 1
                        mDO(i).Checked = .DO(i)
                        mModulo.ToWrite(i) = False
                    Next
                    ' If setting Checked above raises CheckedChanged, uscite_modificate will have
                    ' set the flag. Clearing it here stops a refresh from being taken as a user
                    ' edit.
                    mUsciteModificate = False
                End If
            End With
        Catch ex As Exception
            mLog.WriteError(ex.Message)
        End Try
    End Sub

    Private Sub OA_Completed(ByVal sender As Object, ByVal e As EventArgs)
        If OpAsincrona.ErrorOrCancel Then
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            chkAggiorna.Checked = False
            chkAggiorna.Enabled = True
            Exit Sub
        End If
        ' A read returns a module. When there is none and the last operation was not an output
        ' write, the test stops.
        If Not OpAsincrona.ModuloResult Is Nothing Then
            aggiornaDati(OpAsincrona.ModuloResult)
        Else
            'Se ho finito di scrivere gli output
            If OpAsincrona.OperazioneCorrente <> AsyncOp.Operazione.ScriviUsciteModulo2 Then
                CancelTest()
            End If
        End If
        If chkAggiorna.Checked Then
            '******************************************************************************************
            'Scrivo le uscite se ce ne sono da scrivere, attendendo circa un secondo prima della lettura
            '******************************************************************************************
            For tentativi As Integer = 0 To 20
                If mUsciteModificate Then
                    mUsciteModificate = False
                    scriviUscite()
                    Exit Sub
                End If
                Threading.Thread.Sleep(50)
                Application.DoEvents()
            Next
            '******************************************************************************************
            'Se ce ne sono da scrivere esco dalla routine
            '******************************************************************************************
            Dim lMod As Modulo = mModulo.GetNewModulo()
            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, lMod)
        Else
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            chkAggiorna.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Marks only the clicked channel for writing, found by comparing references.
    ''' </summary>
    Private Sub uscite_modificate(ByVal sender As Object, ByVal e As EventArgs)
        mUsciteModificate = True
        For i As Integer = 0 To mDO.Count - 1
            If sender Is mDO(i) Then
                mModulo.ToWrite(i) = True
                Exit For
            End If
        Next
    End Sub

#Region " Codice non generato dalla Progettazione componenti "

    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        chkAggiorna.Checked = False
        ' Cancels only a running operation. The cancel then reaches OA_Completed, which detaches
        ' the handler and re-enables the box.
        If OpAsincrona.IsRunning Then
            OpAsincrona.Cancel()
        End If
    End Sub
#End Region

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        chkAggiorna.Image = Risorse.AppRes.Z_Online
        chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
    End Sub

    Private Sub ctl_Enter(sender As Object, e As EventArgs) Handles MyBase.Enter
        ' Re-applies the layout each time the control gains focus, so setting changes made
        ' elsewhere are reflected.
        checkOutputVar()
    End Sub

    Private Sub checkOutputVar()
        Dim outIsInput As Boolean
        ' Channel 2 is shown as an input only when SettingInOut1 is Input. Channel 3 is shown as
        ' an input unless SettingInOut2 is Output.
        outIsInput = (mModulo.SettingInOut1 = TWS4_IO.ModeTWS4_IO.Input)
        mDI(2).Visible = outIsInput
        mDO(2).Visible = Not outIsInput
        mLblDI(2).Visible = outIsInput
        mLblDO(2).Visible = Not outIsInput
        outIsInput = Not (mModulo.SettingInOut2 = TWS4_IO.ModeTWS4_IO2.Output)
        mDI(3).Visible = outIsInput
        mDO(3).Visible = Not outIsInput
        mLblDI(3).Visible = outIsInput
        mLblDO(3).Visible = Not outIsInput
        ' Outputs 0 and 2 can never be toggled. Outputs 1 and 3 can be toggled only when their
        ' setting is Output.
        mDO(0).Enabled = False
        mDO(1).Enabled = (mModulo.SettingOutput2 = TWS4_IO.ModeTWS4_IO2.Output)
        mDO(2).Enabled = False
        mDO(3).Enabled = (mModulo.SettingInOut2 = TWS4_IO.ModeTWS4_IO2.Output)
    End Sub
End Class
End Namespace
