' Runs a live test panel for a module whose outputs sit in registers 4 to 6. Checking chkAggiorna
' subscribes OA_Completed and starts an asynchronous read. Each completion either shows the result
' and starts the next read, or, when an output field was edited, writes the three field values
' instead, so reads and writes alternate in one chain. Unchecking cancels that chain. The
' completion that follows an error or cancel unsubscribes the handler and re-enables the check
' box. mUsciteModificate is the shared state that links the field edits, the refresh and the
' choice between reading and writing.
Imports ZNET.TestiNs

Namespace Moduli.Controlli
Partial Public Class ctlZ3AO_Test
    Inherits UserControl
    Implements IctlModuloTest

#Region "Dati membro"
    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Modulo
    ''' <summary>
    ''' Set by any output field change; while it is True, aggiornaDati leaves the fields alone and
    ''' the next completion writes instead of reading.
    ''' </summary>
    Private mUsciteModificate As Boolean = False
#End Region

#Region "Costruttori"
    Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
        MyBase.New()
        Me.InitializeComponent()
        mTws = t
        mLog = l
        mModulo = m
    End Sub
#End Region

#Region "Implementazione interfaccia"
    'Properties
    <System.ComponentModel.Browsable(False)> _
    <System.ComponentModel.EditorBrowsable(ComponentModel.EditorBrowsableState.Never)> _
    <System.ComponentModel.DesignerSerializationVisibility(ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' In design mode nothing is returned explicitly, so the property yields the default
            ' value of AsyncOp.
            If Not Me.DesignMode Then Return Config.OperazioniAsincrone
        End Get
    End Property

    'Methods
    Private Sub scriviUscite()
        Dim c As Integer
        Const OFFSET As Integer = 0
        Const NUM_OUT As Integer = 3
        Dim v As Short
        Try
            Dim ctl As Control
            ctl = Output1

            ' The loop looks up Output1 to Output3 by name, so registers 4, 5 and 6 get the
            ' matching values.
            For c = OFFSET To OFFSET + NUM_OUT - 1
                Landador.Utils.ControlUtils.ControlFromName(gbIngressi, "Output" & (c + 1), ctl)
                ' The Decimal Value is converted to Short by rounding, so 2.5 becomes 2; a value
                ' outside the Short range throws, and the error is only logged.
                v = CType(ctl, NumericUpDown).Value
                mModulo.Registri(4 + c).Valore = v
            Next
            ' The same module is passed as both arguments; when this write completes, OA_Completed
            ' sees ScriviUsciteModulo2 as the current operation and does not cancel the test for
            ' the missing result.
            OpAsincrona.BeginScriviUsciteModulo2(mModulo, mModulo)
        Catch ex As Exception
            mLog.WriteError(ex.Message)
        End Try
    End Sub

    Private Sub aggiornaDati(ByVal m As Modulo)
        Dim c As Integer
        Dim nOut As Integer
        Dim valore As Integer
        Dim ctl As Control
        Dim modulo As Z3AO = m

        Try
            ctl = Nothing
            ' Assigning a different Value here raises ValueChanged, which sets mUsciteModificate,
            ' so the next completion writes the shown values back. A register value outside the
            ' field's Minimum–Maximum range throws, which skips the LED update.
            If Not mUsciteModificate Then
                nOut = 3
                For c = 0 To nOut - 1
                    valore = m.Registri(4 + c).Valore
                    Landador.Utils.ControlUtils.ControlFromName(gbIngressi, "Output" & (c + 1), ctl)
                    CType(ctl, NumericUpDown).Value = valore
                Next
            End If

            Me.LedStatusErrEEPROM.ColoreRosso = modulo.StatusErrEEPROM
            Me.LedStatusErrProgrammazione.ColoreRosso = modulo.StatusErrProgrammazione
        Catch ex As Exception
            mLog.WriteError(ex.Message)
        End Try
    End Sub

    Private Sub chkAggiorna_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged
        ps.AutoIncrement = chkAggiorna.Checked
        ps.Visible = chkAggiorna.Checked

        If chkAggiorna.Checked Then
            chkAggiorna.Text = TestiLoc.frmModuli.FineTest
            ' The handler is removed again only in OA_Completed, on error or cancel or once the
            ' box is unchecked.
            AddHandler OpAsincrona.Completed, AddressOf OA_Completed
            Dim newModulo As Modulo
            newModulo = mModulo.GetNewModulo()
            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, newModulo)
        Else
            ' The box stays disabled until OA_Completed handles the cancelled operation, so a new
            ' start cannot add a second handler while the old chain is still running.
            chkAggiorna.Enabled = False 'Attende la fine delle attività e la reimposta
            chkAggiorna.Text = TestiLoc.frmModuli.InizioTest
            OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub OA_Completed(ByVal sender As Object, ByVal e As EventArgs)
        ' On error or cancel the chain stops here, and the box is unchecked so that its state
        ' matches.
        If OpAsincrona.ErrorOrCancel Then
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            chkAggiorna.Checked = False
            chkAggiorna.Enabled = True
        Else
            ' Il risultato dell'operazione aggiornaDati se è positivo in ModuloResult contiene
            ' il risultato della funzione aggiornaDati() (risultato positivo: l'aggiornamento è stato avviato)
            ' In ModuloResult potrebbe però esserci già il risultato di una delle altre operazioni asincrone e garantisce cmq
            ' che l'opasincrona (per successi e x cancel) si è conclusa
            If Not OpAsincrona.ModuloResult Is Nothing Then
                aggiornaDati(OpAsincrona.ModuloResult)
            ElseIf Not OpAsincrona.OperazioneCorrente = AsyncOp.Operazione.ScriviUsciteModulo2 Then
                ' Non c'è nessun risultato e non è avvenuto alcun errore o cancel
                ' Il seguente caso non dovrebbe mai verificarsi, gestito x sicurezza e in debug
                CancelTest()
            End If

            ' While the box stays checked, every completion starts exactly one new operation,
            ' which keeps the polling loop going.
            If chkAggiorna.Checked Then
                If mUsciteModificate Then
                    ' The flag is cleared before the write starts, so an edit made during the
                    ' write causes one more write on the next completion.
                    mUsciteModificate = False
                    scriviUscite()
                Else
                    Dim newModulo As Modulo
                    newModulo = mModulo.GetNewModulo()
                    OpAsincrona.BeginAggiornaDatiModulo2(mModulo, newModulo)
                End If
            Else
                ' Il risultato dell'operazione aggiornaDati è un annullamento
                RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
                chkAggiorna.Enabled = True
            End If
        End If
    End Sub

    Private Sub uscite_modificate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Output1.ValueChanged, Output2.ValueChanged, Output3.ValueChanged
        mUsciteModificate = True
    End Sub

    ''' <summary>
    ''' If the box was checked, unchecking it runs the CheckedChanged branch, which already cancels.
    ''' If it was already unchecked, no event fires, so the explicit Cancel stops any operation that
    ''' is still running.
    ''' </summary>
    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        chkAggiorna.Checked = False
        If OpAsincrona.IsRunning Then OpAsincrona.Cancel()
    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        chkAggiorna.Image = Risorse.AppRes.Z_Online
        chkAggiorna.Text = TestiLoc.frmModuli.InizioTest
    End Sub

    Private Sub ctl_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Enter
    End Sub


#End Region

End Class
End Namespace
