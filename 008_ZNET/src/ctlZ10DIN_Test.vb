' Runs a live test of a Z10DIN module on screen and implements IctlModuloTest. Checking
' chkAggiorna subscribes OA_Completed to the shared asynchronous operation and starts a read. Each
' completion passes ModuloResult to aggiornaDati, which fills the input, totalizer, overflow and
' measure controls from the module registers, and then starts the next read. Unchecking cancels
' the operation, and the handler is detached only at the next completion. The mUsciteModificate
' flag, set by uscite_modificate, suppresses one display update and one restart.
Imports Landador.Utils
Imports ZNET.Moduli
Imports ZNET.Moduli.Moduli
Imports Landador.Controlli
Imports Landador.Background

Public Class ctlZ10DIN_Test
    Implements IctlModuloTest

#Region "Dichiarazioni"
    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Moduli.Modulo
    Private mUsciteModificate As Boolean = False
#End Region

#Region "Proprieta'"
    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never), _
    System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' At design time Nothing is returned so the designer never reaches the runtime Config.
            If DesignMode Then Return Nothing
            Return Config.OperazioniAsincrone
        End Get
    End Property
#End Region

#Region "Gestione delle uscite"

    Private Sub chkAggiorna_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged
        ps.AutoIncrement = chkAggiorna.Checked
        ps.Visible = chkAggiorna.Checked
        If chkAggiorna.Checked Then
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.FineTest
            AddHandler OpAsincrona.Completed, AddressOf OA_Completed
            ' Each request is given a fresh instance from GetNewModulo, here and when OA_Completed
            ' restarts the loop.
            Dim dummy As Moduli.Modulo = mModulo.GetNewModulo
            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, dummy)
        Else
            ' The box stays disabled until OA_Completed sees it unchecked, detaches itself and
            ' enables it again, so a new test cannot start while the old request is pending.
            chkAggiorna.Enabled = False
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
            OpAsincrona.Cancel()
        End If
    End Sub
    Private Sub aggiornaDati(ByVal m As Moduli.Modulo)
        Dim a As Windows.Forms.Control = Nothing
        Dim i As Integer
        Dim lAdd As Long
        Dim v(15) As String
        Dim MioZ10DIN As Moduli.Z10DIN
        MioZ10DIN = DirectCast(m, Moduli.Z10DIN)
        Try
            'Stato Ingressi:
            i = m.Registri(1).Valore
            For n As Integer = 0 To 9
                ControlUtils.ControlFromName(gbIngressi, "lblValore" & CStr(n + 1), a)
                ' A True bit converts to -1 in VB, so Math.Abs makes each input label show 1 or 0.
                a.Text = Math.Abs(CInt(Converter.GetBit(i, n))).ToString
            Next
            'Totalizzatori
            For n As Integer = 1 To 8
                i = m.Registri(1 + n).ValoreUnsigned
                ControlUtils.ControlFromName(gbIngressi, "lblTot" & n, a)
                a.Text = i.ToString
            Next
            ' Two 16-bit registers form one 32-bit counter, low word first; for example, low 5 and
            ' high 1 give 5 + 65536 = 65541.
            lAdd = m.Registri(10).ValoreUnsigned + CLng(Math.Pow(2, 16)) * m.Registri(11).ValoreUnsigned
            lblTot9.Text = lAdd.ToString
            lAdd = m.Registri(12).ValoreUnsigned + CLng(Math.Pow(2, 16)) * m.Registri(13).ValoreUnsigned
            lblTot10.Text = lAdd.ToString
            'Led Overflow
            i = m.Registri(14).Valore
            For n As Integer = 0 To 9
                ControlUtils.ControlFromName(gbIngressi, "Overflow" & CStr(n + 1), a)
                ' Bit n of register 14 turns the matching overflow LED red.
                DirectCast(a, Led).ColoreRosso = Converter.GetBit(i, n)
            Next
            'Misure
            For n As Integer = 1 To 2
                ' Registers 15 and 16 hold the two measures and are shown as signed values, unlike
                ' the unsigned totalizers.
                i = m.Registri(14 + n).Valore
                ControlUtils.ControlFromName(gbIngressi, "lblMisura" & CStr(n), a)
                a.Text = i.ToString()
            Next
        Catch ex As Exception
            ' An exception stops the remaining controls from updating for this cycle, and only its
            ' message is logged.
            mLog.Scrivi(ex.Message(), Landador.McLog.TipoLog.Errore)
        End Try

    End Sub

    Private Sub OA_Completed(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Results arriving after uscite_modificate set the flag are discarded.
        If OpAsincrona.ModuloResult IsNot Nothing AndAlso mUsciteModificate = False Then
            aggiornaDati(OpAsincrona.ModuloResult)
            mUsciteModificate = False
        End If

        If chkAggiorna.Checked Then
            'rilancia la richiesta asincrona:
            If mUsciteModificate Then
                mUsciteModificate = False
            Else
                Dim dummy As Moduli.Modulo = mModulo.GetNewModulo
                OpAsincrona.BeginAggiornaDatiModulo2(mModulo, dummy)
            End If
        Else
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            chkAggiorna.Enabled = True

        End If
    End Sub

    Private Sub uscite_modificate(ByVal sender As Object, ByVal e As System.EventArgs)

        mUsciteModificate = True
    End Sub

#End Region

#Region "Pubbliche"
    Public Sub New(ByVal t As TWS, ByVal m As Moduli.Modulo, ByVal l As Landador.McLog.Log)

        ' La chiamata è richiesta dalla finestra di progettazione.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().

        mTws = t
        mLog = l
        mModulo = m
    End Sub
    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        ' Unchecking triggers the CheckedChanged handler, which cancels the operation; the next
        ' line also covers the case where the box was already unchecked and no event fires.
        chkAggiorna.Checked = False
        If OpAsincrona.IsRunning Then OpAsincrona.Cancel()
    End Sub
#End Region

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        chkAggiorna.Image = Risorse.AppRes.Z_Online
        chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
    End Sub

    Private Sub ctl_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
    End Sub
End Class
