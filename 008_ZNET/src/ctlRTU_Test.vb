' A user control that runs a live test on an RTU1 module by alternating asynchronous reads and
' writes through the shared OpAsincrona operation. Checking chkAggiorna starts a read, and each
' Completed event runs OA_Completed. OA_Completed fills the form through aggiornaDati, then either
' writes pending output edits with scriviUscite or starts the next read. mUsciteModificate is
' shared by the change handlers, aggiornaDati and OA_Completed, so user edits are not overwritten
' by incoming readings before they are written. Unchecking cancels the operation, and the handler
' is detached on error, cancel or test end.
Imports ZNET.Moduli
Imports ZNET.Risorse
Imports Landador.Utils
Imports Landador.MCLog
Imports Landador.Extensions

Public Class ctlRTU_Test
    Implements IctlModuloTest
    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Modulo
    ''' <summary>
    ''' Set by any change to an output control, including the changes aggiornaDati makes itself,
    ''' which is why aggiornaDati saves and restores it.
    ''' </summary>
    Private mUsciteModificate As Boolean = False
    Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Log)
        InitializeComponent()
        mTws = t
        mLog = l
        mModulo = m
        ' Output1's range comes from register 21, the same register scriviUscite fills from
        ' Output1.Value.
        Output1.Minimum = m.Registri(21).Min
        Output1.Maximum = m.Registri(21).Max

    End Sub


    <System.ComponentModel.Browsable(False), System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' In the designer no shared operation object is touched.
            If Me.DesignMode Then Return Nothing
            Return Config.OperazioniAsincrone
        End Get
    End Property

    ''' <summary>
    ''' Reads the four output checkboxes in tab order starting at Uscita1, so Uscita1 to Uscita4
    ''' must be consecutive in that order; each is passed to Converter.SetBit with its index 0 to 3.
    ''' </summary>
    Private Sub scriviUscite()
        Dim c As Control = Uscita1
        Dim v As Integer = 22
        Dim regValore As Integer
        Dim i As Integer
        Try
            'aggiorno le uscite DO
            For i = 0 To 3
                Converter.SetBit(regValore, i, CType(c, CheckBox).Checked)
                c = GetNextControl(c, True)
            Next
            'salvo l'ultimo stato delle uscite nel buffer dell'istanza condivisa
            mModulo.Registri(v).Valore = CShort(regValore)
            'salvo l'ultimo valore di out1
            mModulo.Registri(21).Valore = Convert.ToInt16(Output1.Value)
            'modifica proprieta cmdModem
            CType(mModulo, RTU1).CmdModem = Me.chkValoreModem.Checked
            ' The module instance is passed as both arguments; when the write completes,
            ' OA_Completed starts a new read if the test is still on.
            OpAsincrona.BeginScriviUsciteModulo2(mModulo, mModulo)
        Catch ex As Exception
            ' On an exception no write is started, so this call raises no Completed event.
            mLog.Scrivi(ex.Message, TipoLog.Info)
        End Try
    End Sub

    Private Sub aggiornaDati(ByVal m As ZNET.Moduli.Modulo)
        'dichiarazioni
        Dim mr As RTU1 = CType(m, RTU1)
        ' Holds the flag's value on entry, because the assignments below fire the change handlers
        ' and set it to True.
        Dim stateModificato As Boolean
        Dim c As Control
        Dim i As Integer
        'inizializzazione
        stateModificato = mUsciteModificate
        '****************
        'aggiornamento
        '****************
        'aggiorno ingressi digitali
        c = Ingresso1
        ' Eight input checkboxes are walked in tab order from Ingresso1.
        For i = 0 To 7
            CType(c, CheckBox).Checked = mr.StatoDI(i)
            c = GetNextControl(c, True)
        Next
        'aggiorno totalizzatori digitali
        c = lblTot1
        For i = 0 To 7
            ' Counters are read from eight consecutive registers starting at MIS_DI1 and shown
            ' unsigned.
            CType(c, Label).Text = mr.Registri(RTU1.NReg.MIS_DI1 + i).ValoreUnsigned.ToString
            c = GetNextControl(c, True)
        Next
        'aggiorno  uscite
        If Not mUsciteModificate Then
            c = Uscita1
            For i = 0 To 3
                CType(c, CheckBox).Checked = mr.ValoreDO(i)
                c = GetNextControl(c, True)
            Next
        End If

        'Aggiorno Ingressi Counter
        lblValore1.Text = mr.Registri(RTU1.NReg.MIS_AI1).Valore.ToString
        lblValore2.Text = mr.Registri(RTU1.NReg.MIS_AI2).Valore.ToString

        'aggiorno out1
        If Not mUsciteModificate Then
            Dim val1 As Short = mr.Registri(RTU1.NReg.VAL_PWM).Valore
            ' A value below Minimum is raised to Minimum and one above Maximum is lowered to
            ' Maximum, because NumericUpDown.Value rejects values out of range.
            If val1 < CInt(Output1.Minimum) Then val1 = CInt(Output1.Minimum)
            If val1 > CInt(Output1.Maximum) Then val1 = CInt(Output1.Maximum)
            ControlExtensions.SetValue(Me.Output1, val1)

        End If

        'aggiorno tensione di alimentazione
        lblTensioneAlimentazione.Text = mr.PWRF.ToString

        'aggiorno priorita modem
        chkStatoModem.Checked = mr.StatoModem
        If Not mUsciteModificate Then chkValoreModem.Checked = mr.CmdModem

        'ripristino stateModificato
        mUsciteModificate = stateModificato
    End Sub


    Private Sub chkAggiorna_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged
        ps.AutoIncrement = chkAggiorna.Checked
        ps.Visible = chkAggiorna.Checked
        If chkAggiorna.Checked Then
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.FineTest
            ' The handler is added on each start and removed in OA_Completed when the test ends or
            ' fails, so it is attached only once at a time.
            AddHandler OpAsincrona.Completed, AddressOf OA_Completed
            ' GetNewModulo supplies a separate target object for the read; its data comes back
            ' through ModuloResult.
            Dim m As Modulo = mModulo.GetNewModulo
            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, m)
        Else
            ' Stays disabled until the cancelled operation completes and OA_Completed re-enables
            ' it, so the handler cannot be attached again while still registered.
            chkAggiorna.Enabled = False
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
            OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub OA_Completed(ByVal sender As Object, ByVal e As System.EventArgs)
        If OpAsincrona.ErrorOrCancel Then
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            chkAggiorna.Enabled = True
            Return
        End If


        If OpAsincrona.ModuloResult IsNot Nothing Then
            aggiornaDati(OpAsincrona.ModuloResult)
        End If

        If Me.chkAggiorna.Checked Then
            If mUsciteModificate Then
                ' The flag is cleared before the write, so an edit made during the write triggers
                ' another write after it completes.
                mUsciteModificate = False
                scriviUscite()
            Else
                Dim nuovoModulo As Modulo = mModulo.GetNewModulo
                OpAsincrona.BeginAggiornaDatiModulo2(mModulo, nuovoModulo)
            End If
        Else

            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            chkAggiorna.Enabled = True
        End If
    End Sub

    Private Sub uscite_modificate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Uscita1.CheckedChanged, Uscita2.CheckedChanged, Uscita4.CheckedChanged, Uscita3.CheckedChanged, chkValoreModem.CheckedChanged, Output1.ValueChanged

        mUsciteModificate = True
    End Sub


    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        ' Unchecking runs chkAggiorna_CheckedChanged, which already cancels; the extra Cancel only
        ' runs if an operation is still running.
        chkAggiorna.Checked = False
        If OpAsincrona.IsRunning Then
            OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub ctl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        chkAggiorna.Image = AppRes.Z_Online
        chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
    End Sub
End Class
