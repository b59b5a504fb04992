' A WinForms user control tests a ZC24DI module by showing its inputs as LEDs and each counter's
' total and overflow flag. Checking chkAggiorna starts a polling loop: each asynchronous read ends
' in OA_Completed, which refreshes the display and starts the next read while the box stays
' checked. Unchecking cancels, and the box is enabled again only when the pending operation
' reports completion. The counter buttons each write one command value to register 43 and do
' nothing while an asynchronous operation is running.
Imports ZNET.TestiNs

Imports Landador.Utils

Public Class ctlZC24DI_Test
    Implements IctlModuloTest

#Region " Shared "
    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Moduli.Modulo
    Private mUsciteModificate As Boolean = False

#End Region

    Private mInput As List(Of Led)
    Private mLblCont As List(Of Label)
    Private mLblTot As List(Of Label)
    Private mOverflow As List(Of Led)

    Public Sub New(ByVal t As TWS, ByVal m As Moduli.Modulo, ByVal l As Landador.McLog.Log)
        MyBase.New()

        InitializeComponent()
        mTws = t
        mLog = l
        mModulo = m

        ' Each list is built from its group box, starting at the designer's first control, so the
        ' list order gives the channel numbers used below.
        mInput = ControlUtils.GetControlList(Of Led)(gbIngressi, Led0)
        mLblCont = ControlUtils.GetControlList(Of Label)(gbContatori, lblCont0)
        mLblTot = ControlUtils.GetControlList(Of Label)(gbContatori, lblTot0)
        mOverflow = ControlUtils.GetControlList(Of Led)(gbContatori, Overflow0)

        'Assegnamenti da designer per poter modificare il codice designer senza influire sul funzionamento
        Dim testo As String = mInput(0).Testo
        For i As Int32 = 0 To mInput.Count - 1
            mInput(i).Testo = testo & (i + 1)
        Next

        ' The first label's text is the prefix, so a designer text of "C" gives "C1", "C2" and so
        ' on; the total labels and overflow LEDs keep their designer text.
        testo = mLblCont(0).Text
        For i As Int32 = 0 To mLblCont.Count - 1
            mLblCont(i).Text = testo & (i + 1)
        Next
    End Sub

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    <System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' At run time every call returns the operation object held by Config; the designer
            ' gets Nothing, so it never touches that object.
            If Not Me.DesignMode Then
                Return Config.OperazioniAsincrone
            End If
            Return Nothing
        End Get
    End Property

    Private Sub scriviUscite()
        'Funzionalita' non utilizzata
    End Sub

#Region "Aggiorna dati"

    Private Sub aggiornaDati(ByVal m As Moduli.Modulo)
        ' The implicit conversion needs m to be a ZC24DI and throws otherwise.
        Dim mod24 As Moduli.ZC24DI = m
        For i As Int32 = 0 To mInput.Count - 1
            If mod24.Input(i) Then
                mInput(i).Colore = System.Drawing.Color.Lime
            Else
                mInput(i).ColoreRosso = False
            End If
        Next
        ' The count of mLblCont drives indexing into mLblTot and mOverflow as well, so the three
        ' lists must be the same length.
        For i As Int32 = 0 To mLblCont.Count - 1
            mLblTot(i).Text = mod24.Counter(i).ToString()
            mOverflow(i).ColoreRosso = mod24.Overflow(i)
        Next
    End Sub

    Private Sub chkAggiorna_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged
        ' The counter buttons are disabled while polling, so no register write can start while the
        ' read loop owns the operation.
        btnAzzeraContatori.Enabled = Not chkAggiorna.Checked
        btnCaricaContatori.Enabled = Not chkAggiorna.Checked
        btnResetOverflow.Enabled = Not chkAggiorna.Checked
        ps.AutoIncrement = chkAggiorna.Checked
        ps.Visible = chkAggiorna.Checked
        If chkAggiorna.Checked Then
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.FineTest
            AddHandler OpAsincrona.Completed, AddressOf OA_Completed
            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, mModulo.GetNewModulo)
        Else
            ' The box stays disabled until OA_Completed removes the handler, so a new start cannot
            ' add a second handler while the old one is still attached.
            chkAggiorna.Enabled = False
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
            OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub OA_Completed(ByVal sender As Object, ByVal e As EventArgs)
        If Not OpAsincrona.ModuloResult Is Nothing Then
            aggiornaDati(OpAsincrona.ModuloResult)
        End If
        ' While the box stays checked, each completion starts the next read, which keeps the loop
        ' going. A set mUsciteModificate flag calls scriviUscite in place of one read.
        If chkAggiorna.Checked Then
            If mUsciteModificate Then
                mUsciteModificate = False
                scriviUscite()
            Else
                OpAsincrona.BeginAggiornaDatiModulo2(mModulo, mModulo.GetNewModulo)
            End If
        Else
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            chkAggiorna.Enabled = True
        End If
    End Sub

    Private Sub uscite_modificate(ByVal sender As Object, ByVal e As EventArgs)
        ' The flag is only read by OA_Completed, at the next completion.
        mUsciteModificate = True
    End Sub

    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        ' If the box was checked, clearing it raises CheckedChanged, which cancels. The line after
        ' also cancels any operation still running, such as a counter write.
        chkAggiorna.Checked = False
        If OpAsincrona.IsRunning Then OpAsincrona.Cancel()
    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        chkAggiorna.Image = Risorse.AppRes.Z_Online
        chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
    End Sub
#End Region

#Region "Contatori"
    Private Sub caricaContatori()
        ' There is a single operation object, so a second command would overlap the one already in
        ' progress.
        If OpAsincrona.IsRunning Then Exit Sub
        Dim m As Moduli.Modulo = mModulo.GetNewModulo
        ' The value is set in a fresh module from GetNewModulo, and both that module and mModulo
        ' are passed to the write. The three counter commands differ only in this value.
        m.Registri(43).ValoreUnsigned = 23807US
        OpAsincrona.BeginScriviRegistro(m, mModulo, 43, True, 0)
    End Sub

    Private Sub azzeraContatori()
        If OpAsincrona.IsRunning Then Exit Sub
        Dim m As Moduli.Modulo = mModulo.GetNewModulo
        m.Registri(43).ValoreUnsigned = 24063US
        OpAsincrona.BeginScriviRegistro(m, mModulo, 43, True, 0)
    End Sub

    Private Sub resetOverflow()
        If OpAsincrona.IsRunning Then Exit Sub
        Dim m As Moduli.Modulo = mModulo.GetNewModulo
        m.Registri(43).ValoreUnsigned = 24319US
        OpAsincrona.BeginScriviRegistro(m, mModulo, 43, True, 0)
    End Sub

    Private Sub btnCaricaContatori_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCaricaContatori.Click
        caricaContatori()
    End Sub

    Private Sub btnAzzeraContatori_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAzzeraContatori.Click
        azzeraContatori()
    End Sub

    Private Sub btnResetOverflow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnResetOverflow.Click
        resetOverflow()
    End Sub
#End Region

End Class
