' A user control that tests a ZC24DO module's outputs. One checkbox per output mirrors the
' module's state. A toggle starts a polling loop of asynchronous reads, driven by the shared async
' operation's Completed event. Each completed read refreshes the checkboxes, unless the user has
' changed one; in that case the checkbox states are written to the module before polling resumes.
' The handler is attached when the test starts and detached by the first completion after the
' toggle is cleared.
Imports Landador.Utils
Imports Landador
Imports System.Windows.Forms

Public Class ctlZC24DO_Test
    Implements IctlModuloTest

#Region "Dichiarazioni"

    Private mTws As TWS
    Private mLog As McLog.Log
    Private mModulo As Moduli.Modulo
    ''' <summary>
    ''' Set by any checkbox change. While it is set, incoming reads leave the checkboxes alone, and
    ''' the next completion writes outputs instead of reading.
    ''' </summary>
    Private mUsciteModificate As Boolean = False
    Private mLblCH As List(Of Label)
    Private mUscite As List(Of CheckBoxONOFF)

#End Region

#Region "Proprietà"

    <System.ComponentModel.Browsable(False) _
    , System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never) _
    , System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            If DesignMode Then
                Return Nothing
            Else
                Return Config.OperazioniAsincrone
            End If
        End Get
    End Property

#End Region

#Region "Metodi"

    Private Sub scriviUscite()
        Try
            Dim Modulo As Moduli.ZC24DO = CType(mModulo, Moduli.ZC24DO)
            ' Checkbox k drives output k, so the module must expose at least as many outputs as
            ' there are checkboxes.
            For k As Integer = 0 To mUscite.Count - 1
                Modulo.Output(k) = mUscite(k).Checked
            Next
            ' Its completion raises Completed, so OA_Completed resumes polling after the write.
            OpAsincrona.BeginScriviUsciteModulo2(mModulo, mModulo)
        Catch ex As Exception
            mLog.WriteError(ex.Message)
        End Try
    End Sub

    Private Sub aggiornaDati(ByVal m As Moduli.Modulo)
        Dim Modulo As Moduli.ZC24DO = CType(m, Moduli.ZC24DO)
        If Not mUsciteModificate Then
            For k As Integer = 0 To mUscite.Count - 1
                mUscite(k).Checked = Modulo.Output(k)
            Next
            ' If assigning Checked raises CheckedChanged, this clears the flag that the refresh
            ' itself just set.
            mUsciteModificate = False
        End If
    End Sub

    Private Sub chkAggiorna_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged
        ps.AutoIncrement = chkAggiorna.Checked
        ps.Visible = chkAggiorna.Checked

        If chkAggiorna.Checked Then
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.FineTest
            AddHandler OpAsincrona.Completed, AddressOf OA_Completed
            Dim aus As Moduli.Modulo = mModulo.GetNewModulo
            ' The first read goes into a fresh module instance, which comes back through
            ' ModuloResult.
            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, aus)
        Else
            ' Stays disabled until the pending operation completes and OA_Completed detaches the
            ' handler. This keeps a restart from attaching it twice.
            chkAggiorna.Enabled = False
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
            OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub OA_Completed(ByVal sender As Object, ByVal e As System.EventArgs)
        If Not OpAsincrona.ModuloResult Is Nothing Then
            aggiornaDati(OpAsincrona.ModuloResult)
        End If
        ' While the toggle is on, each completion chains the next operation, so exactly one is in
        ' flight.
        If chkAggiorna.Checked Then
            If mUsciteModificate Then
                mUsciteModificate = False
                scriviUscite()
            Else
                Dim aus As Moduli.Modulo = mModulo.GetNewModulo
                OpAsincrona.BeginAggiornaDatiModulo2(mModulo, aus)
            End If
        Else
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            chkAggiorna.Enabled = True
        End If
    End Sub

    Private Sub uscite_modificate(ByVal sender As Object, ByVal e As System.EventArgs)
        mUsciteModificate = True
    End Sub

    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        chkAggiorna.Checked = False
        ' Cancels only if an operation is still running.
        If OpAsincrona.IsRunning Then OpAsincrona.Cancel()
    End Sub

#End Region

#Region "Eventi"

    Public Sub New(ByVal t As TWS, ByVal m As Moduli.Modulo, ByVal l As McLog.Log)
        MyBase.New()
        InitializeComponent()
        mTws = t
        mLog = l
        mModulo = m
        mLblCH = ControlUtils.GetControlList(Of Label)(gbSafetyValues, lblUscita0)
        mUscite = ControlUtils.GetControlList(Of CheckBoxONOFF)(gbSafetyValues, chkSafety0)
        Dim aus As String = lblUscita0.Text
        ' Indexes both lists by k, so it relies on the labels and checkboxes pairing up. Labels
        ' take the first label's text plus a 1-based number, e.g. "Out" becomes "Out1", "Out2".
        For k As Integer = 0 To mLblCH.Count - 1
            mLblCH(k).Text = aus & (k + 1)
            AddHandler mUscite(k).CheckedChanged, AddressOf uscite_modificate
        Next
    End Sub

    Private Sub ctl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        chkAggiorna.Image = Risorse.AppRes.Z_Online
        chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
    End Sub

#End Region

End Class
