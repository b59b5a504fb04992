' A modal wizard that gathers a project name and folder, lets the user pick a project kind by
' moving through its pages, then creates the project folder and builds the project file path. The
' button handlers on each page set shared fields for Codesys, S401, target and scan mode. Every
' creating path ends in creaProgetto, which checks the folder, may delete an existing project
' folder, stores the choices and sets DialogResult OK. The caller reads the results through the
' read-only properties, which hold a finished project only when the dialog returns OK.
Option Explicit On
Imports System.IO
Imports Landador.McLog
Imports Landador.Controlli
Imports Landador.RegularExpressions
Imports TWS
Imports ZNET.TestiNs
Imports ZNET.Risorse
Imports ZNET.Config
Public Class frmNuovoProgettoWiz
    Inherits System.Windows.Forms.Form

    Private mEP As New ErrorProvider(Me)

    Private mLog As Log

    Private mFileName As String = String.Empty
    ''' <summary>
    ''' Stays -1 until creaProgetto stores a project type, so -1 means no project was created.
    ''' </summary>
    Private mTipoProgetto As Integer = -1
    Private mIsS401 As Boolean = False
    Private mIsCodesys As Boolean = False

    ''' <summary>
    ''' Changed by the cmbTarget selection and forced to M_Series by the bridge path.
    ''' </summary>
    Private mTarget As TargetType = TargetType.Modular_E_M_Series

    ''' <summary>
    ''' Each insertion button overwrites this before creating. The Finish path keeps whatever was
    ''' last set, which defaults to bus scan.
    ''' </summary>
    Private mScansione As TipoScansione = TipoScansione.ScansioneBus


    Public Enum TipoScansione
        Nessuna = 0
        InserimentoOffline = 1
        InserimentoGuidato = 2
        ScansioneBus = 3
    End Enum

    Public Sub New(ByVal log As Log)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        mLog = log

    End Sub
    Public ReadOnly Property FileName() As String
        Get
            Return mFileName
        End Get
    End Property
    Public ReadOnly Property TipoProgetto() As Integer
        Get
            Return mTipoProgetto
        End Get
    End Property
    Public ReadOnly Property IsS401() As Boolean
        Get
            Return mIsS401
        End Get
    End Property
    Public ReadOnly Property IsCodesys() As Boolean
        Get
            Return mIsCodesys
        End Get
    End Property
    Public ReadOnly Property Target() As TargetType
        Get
            Return mTarget
        End Get
    End Property
    Public ReadOnly Property Scansione() As TipoScansione
        Get
            Return mScansione
        End Get
    End Property
    ''' <summary>
    ''' Reads the radio button itself rather than a stored field, so the value reflects the control
    ''' at the time of the call.
    ''' </summary>
    Public ReadOnly Property IsTargetDratefen() As Boolean
        Get
            Return rbTargetDratefen.Checked
        End Get
    End Property
    Private Sub frm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconZNET
        SFB.Title = TestiLoc.Common.TWSProjectsFolder
        SetDataSourceCombo(cmbTarget, Config.Tabelle.TargetType)
        ' Selecting the first entry lets cmbTarget_SelectedIndexChanged set mTarget and the CPU
        ' picture from it.
        cmbTarget.SelectedIndex = 0
        CaricaCombo(cmbBaudRate, Config.Tabelle.Baudrate)
        ' The item is chosen by equality with this string, so it takes effect only if the Baudrate
        ' table loads "38400" as a string.
        cmbBaudRate.SelectedItem = "38400"
        lblCartellaProgetti.Text = Config.CartellaProgetti
        Me.ActiveControl = txtNomeProgetto

    End Sub

    ''' <summary>
    ''' The three direct project buttons are enabled only while the name passes its pattern. That
    ''' keeps creaProgetto from running with an invalid name through them.
    ''' </summary>
    Private Sub validazione(ByVal sender As Object, ByVal e As EventArgs) Handles txtNomeProgetto.TextChanged

        If TypeOf sender Is RegExTextBox2 Then
            Dim rb As RegExTextBox2 = sender
            If rb.IsValid Then
                mEP.SetError(rb, String.Empty)
            Else
                mEP.SetError(rb, rb.GetErrorMessage)
            End If
        End If

        If sender Is txtNomeProgetto Then
            btnProjectIO.Enabled = txtNomeProgetto.IsValid
            btnProjectS401.Enabled = btnProjectIO.Enabled
            btnProjectCPU.Enabled = btnProjectIO.Enabled
        End If
    End Sub
    Private Sub btnCartellaProgetti_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCartellaProgetti.Click
        SFB.BrowseFlags = BrowseFlags.BROWSE_ONLY_DIRS Or BrowseFlags.SHOW_ONLY_SAFE_DIRS
        SFB.Title = TestiLoc.Common.TitoloSFBFormat(Res.CommonRes.ZNET_Name)
        ' A true result means a folder was confirmed. Cancelling keeps the previous folder text.
        If SFB.ShowDialog(Me) Then
            lblCartellaProgetti.Text = SFB.FolderPath
        End If
    End Sub

    Private Sub SFB_Initialized(ByVal sender As Object, ByVal e As EventArgs) Handles SFB.Initialized
        ' Preselects the folder currently shown when the browser opens.
        SFB.SetSelection(lblCartellaProgetti.Text)
    End Sub

    Private Sub wizard_ClickCancel(ByVal sender As Object, ByVal e As EventArgs) Handles wizard.ClickCancel
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnProjectCPU_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnProjectCPU.Click
        wizard.GotoPage(page2)
    End Sub
    Private Sub btnProjectIO_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnProjectIO.Click
        creaProgetto(TipiProgetto.BaseIO, False, False, TargetType.Modular_E_M_Series)
    End Sub
    Private Sub btnProjectS401_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnProjectS401.Click
        creaProgetto(TipiProgetto.BaseIO, True, False, TargetType.Modular_E_M_Series)
    End Sub
    Private Sub btnCodesys_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCodesys.Click
        ' Codesys shows the target group so the user can pick a CPU. Isagraf below hides it and
        ' keeps the current mTarget.
        mIsCodesys = True
        gbTarget.Visible = True
        wizard.GotoPage(page3)
    End Sub

    Private Sub btnIsagraf_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnIsagraf.Click
        mIsCodesys = False
        gbTarget.Visible = False
        wizard.GotoPage(page3)
    End Sub

    ''' <summary>
    ''' The bridge path fixes S401 and the M_Series target and jumps straight to page4, skipping the
    ''' target choice.
    ''' </summary>
    Private Sub btnBridge_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBridge.Click
        mIsCodesys = True
        gbTarget.Visible = False
        mIsS401 = True
        mTarget = TargetType.M_Series
        wizard.GotoPage(page4)
    End Sub

    Private Sub btnInserimentoOffline_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnInserimentoOffline.Click
        mScansione = TipoScansione.InserimentoOffline
        ' The four insertion handlers differ only in scan mode. Passing False for S401 means
        ' creaProgetto clears mIsS401 even after the bridge path set it.
        creaProgetto(TipiProgetto.ControlUnit, False, mIsCodesys, mTarget)
    End Sub

    Private Sub btnInserimentoGuidato_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnInserimentoGuidato.Click
        mScansione = TipoScansione.InserimentoGuidato
        creaProgetto(TipiProgetto.ControlUnit, False, mIsCodesys, mTarget)
    End Sub

    Private Sub btnInserimentoBus_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnInserimentoBus.Click
        mScansione = TipoScansione.ScansioneBus
        creaProgetto(TipiProgetto.ControlUnit, False, mIsCodesys, mTarget)
    End Sub

    Private Sub btnProgettoVuoto_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnProgettoVuoto.Click
        mScansione = TipoScansione.Nessuna
        creaProgetto(TipiProgetto.ControlUnit, False, mIsCodesys, mTarget)
    End Sub

    Private Sub creaProgetto(ByVal tipo As TipiProgetto, ByVal isS401 As Boolean, ByVal isCodesys As Boolean, ByVal target As TargetType)
        Try
            If Not IO.Directory.Exists(lblCartellaProgetti.Text) Then
                MessageBox.Show(TestiLoc.Common.BadCartellaProgetti, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Stop)
                Exit Sub
            End If
            ' For folder C:\Progetti and name Linea1 this gives C:\Progetti\Linea1. The next steps
            ' create that folder and append \Linea1 plus the extension for the project type.
            mFileName = lblCartellaProgetti.Text & "\" & txtNomeProgetto.Text
            If IO.Directory.Exists(mFileName) Then
                If (MessageBox.Show(TestiLoc.Common.ProgettoPresente, Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes) Then
                    Try
                        ' On Yes the whole old project folder is removed recursively. A failed
                        ' delete is logged and passed on, so no project is created.
                        IO.Directory.Delete(mFileName, True)
                    Catch ex As Exception
                        mLog.WriteError(ex.Message)
                        Throw
                    End Try
                Else
                    ' On No the wizard stays open, and mFileName still holds the folder path from
                    ' above.
                    Exit Sub
                End If
            End If
            IO.Directory.CreateDirectory(mFileName)
            mFileName += "\" & txtNomeProgetto.Text & AppRes2.EXT_PROGETTO(tipo)
            ' The choices are stored only after the folder exists, so a failure leaves the earlier
            ' values in place.
            mTipoProgetto = tipo
            mIsS401 = isS401
            mIsCodesys = isCodesys
            mTarget = target
            ' Setting DialogResult closes the modal form. Any exception above is logged and shown,
            ' and the wizard stays open.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            mLog.WriteException(ex.Message)
            mFileName = String.Empty
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End Try
    End Sub

    Private Sub cmbTarget_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbTarget.SelectedIndexChanged
        ' The combo value is the numeric target and converts to the enum. The picture resource is
        ' named from the enum, for example "Foto_M_Series". A missing resource returns Nothing,
        ' which clears the image.
        mTarget = CInt(cmbTarget.SelectedValue)
        pbCPU.Image = CType(AppRes.ResourceManager.GetObject("Foto_" & mTarget.ToString), Bitmap)
    End Sub

    Private Sub wizard_ClickFinish(ByVal sender As Object, ByVal e As EventArgs) Handles wizard.ClickFinish
        ' Unlike the insertion buttons, Finish passes mIsS401 through, so the S401 flag set by the
        ' bridge path survives.
        creaProgetto(TipiProgetto.ControlUnit, mIsS401, mIsCodesys, mTarget)
    End Sub
End Class
