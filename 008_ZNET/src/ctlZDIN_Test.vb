''' <summary>
''' A test panel that, while its toggle checkbox is on, keeps reading a module through a shared
''' asynchronous operation and shows five inputs, their overflow LEDs and their totals. Checking the
''' box subscribes OA_Completed and starts an update into a fresh temporary module. Each completion
''' displays the result and, while the box stays checked, starts the next update. Unchecking cancels
''' the operation and disables the box until the next completion removes the handler. While
''' mUsciteModificate is set, a completion neither displays its result nor starts another update.
''' </summary>
Public Class ctlZDIN_Test
    Implements IctlModuloTest


#Region "variabili private"
    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Moduli.Modulo
    Private mUsciteModificate As Boolean = False
#End Region

#Region "costruttori"
    Public Sub New(ByVal t As TWS, ByVal m As ZNET.Moduli.Modulo, ByVal l As Landador.McLog.Log)
        MyBase.New()
        InitializeComponent()
        mTws = t
        mLog = l
        mModulo = m
    End Sub
#End Region

#Region "proprieta"
    <System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never), _
    System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' A designer host has no runtime configuration, so this returns Nothing at design
            ' time.
            If DesignMode Then
                Return Nothing
            Else
                Return Config.OperazioniAsincrone
            End If
        End Get
    End Property
#End Region

#Region "metodi private"
    Private Sub chkAggiorna_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged
        ps.AutoIncrement = chkAggiorna.Checked
        ps.Visible = chkAggiorna.Checked

        If chkAggiorna.Checked Then
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.FineTest
            AddHandler OpAsincrona.Completed, AddressOf OA_Completed
            '-- 4.1. Creo il modulo temporaneo e uso un thread per aggiornare
            '-- i dati tramite comunicazione
            Dim tmpMod As Moduli.Modulo = mModulo.GetNewModulo()
            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, tmpMod)
        Else
            ' The box stays disabled until OA_Completed removes the handler, so checking it again
            ' too early cannot attach a second handler.
            chkAggiorna.Enabled = False
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
            OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub aggiornaDati(ByVal m As Moduli.Modulo)
        '-- lettura registri
        Dim c As System.Windows.Forms.Control = Nothing
        Try
            Dim val As Integer
            ' Bits 0-4 are the input states and bits 8-12 are their overflow flags; for example,
            ' 259 (bits 0, 1 and 8) means inputs 1 and 2 are on and input 1 has overflowed.
            val = m.Registri(1).Valore ' unico registro per gli ingressi
            For i As Integer = 0 To 4
                ' Controls are looked up by name, so Ingresso1-5, Overflow1-5 and lblTot1-5 must
                ' exist in gbIngressi. Any exception ends the rest of the update and is only
                ' logged.
                Landador.Utils.ControlUtils.ControlFromName(gbIngressi, "Ingresso" & i + 1, c)
                DirectCast(c, CheckBox).Checked = Landador.Utils.Converter.GetBit(val, i)
                Landador.Utils.ControlUtils.ControlFromName(gbIngressi, "Overflow" & i + 1, c)
                DirectCast(c, Led).ColoreRosso = Landador.Utils.Converter.GetBit(val, i + 8)
            Next

            For i As Integer = 1 To 5
                ' The totals for inputs 1 to 5 are read from registers 2 to 6.
                val = m.Registri(2 + i - 1).Valore
                Landador.Utils.ControlUtils.ControlFromName(gbIngressi, "lblTot" & i, c)
                c.Text = val.ToString
            Next

        Catch ex As Exception
            mLog.Scrivi(ex.Message, Landador.McLog.TipoLog.Informazione)
        End Try
    End Sub

    Private Sub OA_Completed(ByVal sender As Object, ByVal e As System.EventArgs)
        If (OpAsincrona.ModuloResult IsNot Nothing) AndAlso Not mUsciteModificate Then
            aggiornaDati(OpAsincrona.ModuloResult)
            mUsciteModificate = False
        End If
        If chkAggiorna.Checked Then
            If mUsciteModificate Then
                mUsciteModificate = False
            Else
                Dim tmpMod As Moduli.Modulo = mModulo.GetNewModulo()
                OpAsincrona.BeginAggiornaDatiModulo2(mModulo, tmpMod)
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
        ' Unchecking fires CheckedChanged, which cancels the operation. If the box was already
        ' unchecked, no event fires, and the IsRunning check still stops a running operation.
        chkAggiorna.Checked = False
        If OpAsincrona.IsRunning Then OpAsincrona.Cancel()
    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        chkAggiorna.Image = Risorse.AppRes.Z_Online
        chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
    End Sub

    Private Sub ctl_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Enter
    End Sub
#End Region
End Class
