' A test panel for a module that mirrors its outputs in a set of on/off checkboxes. While the test
' toggle is on, it runs a chain of asynchronous operations: each completion handled by
' OA_Completed starts the next one. Each step either writes the outputs the user changed or reads
' fresh module data into the checkboxes. The mUsciteModificate flag is shared by the checkbox
' handler, the refresh and the completion handler. The Completed handler is attached when the test
' starts and detached when it stops or fails.
Imports ZNET.Controlli

Namespace Moduli.Controlli
Public Class ctlZC24DO_Test
    Implements IctlModuloTest

    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Modulo
    ''' <summary>
    ''' Set by any checkbox change and cleared when OA_Completed sends the writes; while it is set,
    ''' refreshes leave the checkboxes untouched so pending user edits are not overwritten.
    ''' </summary>
    Private mUsciteModificate As Boolean = False
    Private mLblCH As List(Of Label)
    Private mUscite As List(Of CheckBoxONOFF)

    Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
        InitializeComponent()

        mTws = t
        mLog = l
        mModulo = m

        ' Labels and checkboxes are paired by index, so both lists must come back in the same
        ' order, with at least as many checkboxes as labels.
        mLblCH = Landador.Utils.ControlUtils.GetControlList(Of Label)(Me.gbSafetyValues, Me.lblUscita0)
        mUscite = Landador.Utils.ControlUtils.GetControlList(Of CheckBoxONOFF)(Me.gbSafetyValues, Me.chkSafety0)
        Dim lblCH As String = Me.lblUscita0.Text

        For i As Integer = 0 To mLblCH.Count - 1
            ' Because + binds tighter than &, i + 1 is added first: for i = 0 the label becomes
            ' the base text followed by "1".
            mLblCH(i).Text = lblCH & i + 1
            AddHandler mUscite(i).CheckedChanged, AddressOf uscite_modificate
        Next

    End Sub

    <System.ComponentModel.Browsable(False), _
    System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never), _
    System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' At design time no configuration is read, and Nothing is returned.
            If Me.DesignMode Then
                Return Nothing
            Else
                Return Config.OperazioniAsincrone
            End If

        End Get
    End Property

    Private Sub scriviUscite()
        Try
            ' Copies each checkbox state into the module's Output array before the asynchronous
            ' write, whose completion returns to OA_Completed; failures are only logged.
            With CType(mModulo, ZC24DO)
                For i As Integer = 0 To mUscite.Count - 1
                    .Output(i) = mUscite(i).Checked
                Next
            End With

            Me.OpAsincrona.BeginScriviUsciteModulo2(Me.mModulo, Me.mModulo)
        Catch ex As Exception
            mLog.WriteError(ex.Message)
        End Try
    End Sub

    Private Sub aggiornaDati(ByVal m As Modulo)
        With CType(m, ZC24DO)
            If Not mUsciteModificate Then
                For i As Integer = 0 To mUscite.Count - 1
                    mUscite(i).Checked = .Output(i)
                Next i
                ' The assignments above can raise CheckedChanged and set the flag; clearing it
                ' keeps a refresh from counting as a user edit.
                mUsciteModificate = False
            End If
        End With
    End Sub

    Private Sub chkAggiorna_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged
        Me.ps.AutoIncrement = Me.chkAggiorna.Checked
        Me.ps.Visible = Me.chkAggiorna.Checked

        If Me.chkAggiorna.Checked Then
            Me.chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.FineTest
            Me.ps.TransistionSegment = 7
            ' The handler must be attached before the first read, since its completion is what
            ' keeps the cycle going.
            AddHandler OpAsincrona.Completed, AddressOf Me.OA_Completed
            Dim m As Modulo = Me.mModulo.GetNewModulo
            Me.OpAsincrona.BeginAggiornaDatiModulo2(Me.mModulo, m)

        Else
            ' The toggle stays disabled until OA_Completed sees the cancellation finish and
            ' re-enables it.
            Me.chkAggiorna.Enabled = False
            Me.chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
            Me.OpAsincrona.Cancel()

        End If

    End Sub

    Private Sub OA_Completed(ByVal sender As Object, ByVal e As System.EventArgs)

        If Me.OpAsincrona.ErrorOrCancel Then
            RemoveHandler OpAsincrona.Completed, AddressOf Me.OA_Completed
            ' Unchecking re-enters chkAggiorna_CheckedChanged, which disables the toggle; enabling
            ' afterwards undoes that.
            Me.chkAggiorna.Checked = False
            Me.chkAggiorna.Enabled = True

        Else
            If Me.OpAsincrona.ModuloResult IsNot Nothing Then
                Me.aggiornaDati(Me.OpAsincrona.ModuloResult)
            Else
                ' An empty result is expected after a write; after any other operation it ends the
                ' test.
                If Me.OpAsincrona.OperazioneCorrente <> AsyncOp.Operazione.ScriviUsciteModulo2 Then
                    Me.CancelTest()
                End If
            End If

            ' Pending edits take priority over the next read, and each completion starts a single
            ' new operation.
            If Me.chkAggiorna.Checked Then
                If Me.mUsciteModificate Then
                    Me.mUsciteModificate = False
                    Me.scriviUscite()
                Else
                    Dim m As Modulo = Me.mModulo.GetNewModulo
                    Me.OpAsincrona.BeginAggiornaDatiModulo2(Me.mModulo, m)
                End If

            Else
                RemoveHandler OpAsincrona.Completed, AddressOf Me.OA_Completed
                Me.chkAggiorna.Enabled = True
            End If
        End If

    End Sub

    Private Sub uscite_modificate(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.mUsciteModificate = True
    End Sub

    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        Me.chkAggiorna.Checked = False

        If Me.OpAsincrona.IsRunning Then
            Me.OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub ctl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        chkAggiorna.Image = ZNET.Risorse.AppRes.Z_Online
        chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
    End Sub
End Class
End Namespace
