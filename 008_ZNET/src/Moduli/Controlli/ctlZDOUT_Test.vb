' Runs a live test of a module as a user control: while the toggle is on it chains asynchronous
' operations, each started from the completion handler of the previous one. A read refreshes five
' output switches from register 1, and a user change to any switch makes the next step write those
' switches back instead of reading. The shared flag mUsciteModificate decides between reading and
' writing. Turning the toggle off cancels the operation; the completion handler then unsubscribes
' and re-enables the toggle.
Imports ZNET.TestiNs

Namespace Moduli.Controlli
Public Class ctlZDOUT_Test
    Implements IctlModuloTest


    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    ' per la gestione asincrona
    Private mModulo As Modulo
    ''' <summary>
    ''' Set by every switch change, including ones made in code; cleared after a refresh or when a
    ''' write is queued.
    ''' </summary>
    Private mUsciteModificate As Boolean = False

    Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)

        ' This call is required by the Windows Form Designer.
        Me.InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.mTws = t
        mLog = l
        mModulo = m

        ' imposto l'evento change check delle uscite
        Dim i As Integer
        Dim c As Control = Uscita1
        ' The five switches must follow Uscita1 in tab order; any other control there makes the
        ' cast throw inside the constructor.
        For i = 0 To 4
            AddHandler CType(c, ZNET.Controlli.CheckBoxONOFF).CheckedChanged, AddressOf uscite_modificate
            c = Me.GetNextControl(c, True)
        Next

    End Sub

#Region "Designer"
    <System.ComponentModel.Browsable(False)> _
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' In the designer this returns Nothing, so Config is never reached at design time.
            If Me.DesignMode Then
                Return Nothing
            Else
                Return Config.OperazioniAsincrone
            End If
        End Get
    End Property
#End Region

    Private Sub scriviUscite()
        Dim i As Integer
        Dim c As Control
        Dim cnt As Integer = 1
        Try
            c = Uscita1
            For i = 0 To 4
                ' Switch i, counted in tab order from Uscita1, sets bit i of register 1.
                mModulo.Registri(cnt)(i) = CType(c, CheckBox).Checked
                c = Me.GetNextControl(c, True)
            Next
            OpAsincrona.BeginScriviUsciteModulo2(mModulo, mModulo)
        Catch ex As Exception
            mLog.WriteError(ex.Message)
        End Try
    End Sub

    Private Sub aggiornaDati(ByVal m As Modulo)
        Try
            ' A pending user change wins over the device value, so the refresh is skipped until it
            ' has been written.
            If Not mUsciteModificate Then
                Dim i As Integer
                Dim mo As Integer = m.Registri(1).Valore
                Dim c As Control = Uscita1
                For i = 0 To 4
                    ' Setting Checked raises uscite_modificate and sets the flag.
                    CType(c, CheckBox).Checked = Landador.Utils.Converter.GetBit(mo, i)
                    c = Me.GetNextControl(c, True)
                Next
                ' The switches set here come from the device; they are not changes to write.
                mUsciteModificate = False
            End If
        Catch ex As Exception
            mLog.WriteException(ex.Message)
        End Try
    End Sub

    Private Sub chkAggiorna_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged
        ' The progress indicator runs and shows only while the test is active.
        ps.AutoIncrement = chkAggiorna.Checked
        ps.Visible = chkAggiorna.Checked
        If chkAggiorna.Checked Then
            ' aggiornamento DATI AUTOMATICO
            chkAggiorna.Text = TestiLoc.frmModuli.FineTest
            ' attivo eventi operazione asincrona
            AddHandler OpAsincrona.Completed, AddressOf OA_Completed
            Dim m As Modulo = mModulo.GetNewModulo()
            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, m)
        Else
            ' Stays disabled until the cancelled operation reports completion, which re-enables
            ' it.
            chkAggiorna.Enabled = False
            ' fine aggiornamento DATI AUTOMATICO
            chkAggiorna.Text = TestiLoc.frmModuli.InizioTest
            ' annullo le operazioni asincrone
            OpAsincrona.Cancel()
        End If
    End Sub


    Private Sub OA_Completed(ByVal sender As Object, ByVal e As EventArgs)
        If OpAsincrona.ErrorOrCancel Then
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            ' Unchecking runs the toggle handler, which disables the toggle; the next line must
            ' come after it to re-enable it.
            chkAggiorna.Checked = False
            chkAggiorna.Enabled = True
        Else
            If Not OpAsincrona.ModuloResult Is Nothing Then
                'se l'operazione non è andata in errore controllo il tipo di risultato
                aggiornaDati(OpAsincrona.ModuloResult)
            Else
                ' A write returns no module, so an empty result is an error only for reads.
                If OpAsincrona.OperazioneCorrente <> AsyncOp.Operazione.ScriviUsciteModulo2 Then
                    'errore nella lettura dei dati, annullo test
                    CancelTest()
                End If
            End If

            If chkAggiorna.Checked Then
                ' Only one operation is started per completion, so at most one is pending at a
                ' time.
                If mUsciteModificate Then
                    ' se uscite modificate aggiorno solo quelle
                    mUsciteModificate = False
                    scriviUscite()
                Else
                    Dim m As Modulo = mModulo.GetNewModulo()
                    OpAsincrona.BeginAggiornaDatiModulo2(mModulo, m)
                End If
            Else
                'stop
                RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
                chkAggiorna.Enabled = True
            End If
        End If
    End Sub

    Private Sub uscite_modificate(ByVal sender As Object, ByVal e As EventArgs)
        mUsciteModificate = True
    End Sub



    ''' <summary>
    ''' Unchecking fires the toggle handler, which already starts cancelling; the check here avoids
    ''' a second cancel when nothing is running.
    ''' </summary>
    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        chkAggiorna.Checked = False
        If OpAsincrona.IsRunning Then
            OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Sets the image and start label shown before any test has run.
        chkAggiorna.Image = ZNET.Risorse.AppRes.Z_Online
        chkAggiorna.Text = TestiLoc.frmModuli.InizioTest
    End Sub
End Class
End Namespace
