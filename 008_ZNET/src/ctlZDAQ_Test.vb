Imports Landador.McLog
Imports ZNET.Moduli

''' <summary>
''' User control that, while chkAggiorna is checked, repeatedly reads the module through the shared
''' asynchronous operation and shows two register values and the ZDAQ status flags.
''' </summary>
Public Class ctlZDAQ_Test
    Implements IctlModuloTest
    Private mTws As TWS
    Private mLog As Log
    Private mModulo As Modulo
    ''' <summary>
    ''' Set by uscite_modificate; the next completion then calls scriviUscite once instead of
    ''' starting another read.
    ''' </summary>
    Private mUsciteModificate As Boolean = False

#Region "Costruttore"
    Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Log)
        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
        mTws = t
        mLog = l
        mModulo = m
    End Sub
#End Region

#Region "Operazioni asincrone"
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    <System.ComponentModel.Browsable(False)> _
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            'Disabilita le operazioni asincrone  in Design Mode
            If Me.DesignMode Then Return Nothing
            ' Outside design mode, every access returns the object held in Config, so handlers
            ' added here are attached to that shared instance.
            Return Config.OperazioniAsincrone
        End Get
    End Property
#End Region

#Region "Scrivi uscite"
    Private Sub scriviUscite()

    End Sub
#End Region

#Region "Aggiorna dati"
    ''' <summary>
    ''' The assignment to a Moduli.ZDAQ variable is a runtime conversion, so the module passed in
    ''' must really be a ZDAQ or it throws.
    ''' </summary>
    Private Sub aggiornaDati(ByVal m As Moduli.Modulo)
        'disegno i valori letti
        lblVALUT.Text = m.Registri(10).Valore.ToString
        lblVALLIN.Text = m.Registri(11).Valore.ToString
        'mostro lo stato del ZDAQ
        Dim M_ZDAQ As Moduli.ZDAQ = m
        LedStatusErrADConverter.ColoreRosso = M_ZDAQ.StatusErrADConverter
        LedStatusErrBurnOut.ColoreRosso = M_ZDAQ.StatusErrBurnOut
        LedStatusErrEEPROM.ColoreRosso = M_ZDAQ.StatusErrEEPROM
        LedStatusErrInputOverflow.ColoreRosso = M_ZDAQ.StatusErrInputOverflow
        LedStatusErrInputUnderflow.ColoreRosso = M_ZDAQ.StatusErrInputUnderflow
        LedStatusErrProgrammazione.ColoreRosso = M_ZDAQ.StatusErrProgrammazione
    End Sub
#End Region


#Region "Handle aggiorna"

    ''' <summary>
    ''' Checking starts a polling loop. Unchecking only requests cancellation and disables the box
    ''' until OA_Completed runs, so a new loop cannot start while the old operation is still
    ''' pending.
    ''' </summary>
    Private Sub chkAggiorna_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged
        ps.AutoIncrement = chkAggiorna.Checked
        ps.Visible = chkAggiorna.Checked
        If chkAggiorna.Checked Then
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.FineTest
            ' Added only here and removed only in OA_Completed after unchecking, which keeps a
            ' single subscription per test run.
            AddHandler OpAsincrona.Completed, AddressOf OA_Completed
            Dim M2 As Modulo = mModulo.GetNewModulo
            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, M2)
        Else
            chkAggiorna.Enabled = False
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
            OpAsincrona.Cancel()
        End If
    End Sub

    ''' <summary>
    ''' Each completion shows any result and, while the box stays checked, starts the next read into
    ''' a fresh copy from GetNewModulo, so the loop continues until the test is stopped.
    ''' </summary>
    Private Sub OA_Completed(ByVal sender As Object, ByVal e As EventArgs)
        If OpAsincrona.ModuloResult IsNot Nothing Then aggiornaDati(OpAsincrona.ModuloResult)
        If chkAggiorna.Checked Then
            If mUsciteModificate Then
                mUsciteModificate = False
                scriviUscite()
            Else
                Dim M2 As Modulo = mModulo.GetNewModulo
                OpAsincrona.BeginAggiornaDatiModulo2(mModulo, M2)
            End If
        Else
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            chkAggiorna.Enabled = True
        End If
    End Sub

    Private Sub uscite_modificate(ByVal sender As Object, ByVal e As EventArgs)
        mUsciteModificate = True
    End Sub
#End Region

    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        ' Unchecking raises CheckedChanged, which already calls Cancel; the IsRunning check only
        ' repeats it if the operation is still active.
        chkAggiorna.Checked = False
        If OpAsincrona.IsRunning Then OpAsincrona.Cancel()
    End Sub

    Private Sub ctl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        chkAggiorna.Image = Risorse.AppRes.Z_Online
        chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
    End Sub

End Class
