Imports ZNET.Finestre
Imports ZNET.TestiNs
Imports Landador.Utility.GenericConverter
Imports Landador.Extensions

Namespace Finestre
Public Class ctlLogDati
    Implements IChiusura

    Private mEP As New ErrorProvider(Me)
    Private mModificato As Boolean
    Private mTWS As TWS
    Public Sub New(ByVal tws As TWS)
        ' Chiamata richiesta da Progettazione.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent()
        mTWS = tws

    End Sub

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Carica la form

        toFrm()

        ' Reset after loading so the freshly shown values count as unmodified and Apply starts
        ' disabled.
        mModificato = False
        btnApplica.Enabled = False

    End Sub

    Private Sub toFrm()
        ' Indexes 0 to 3 select the log group. A group control and the variable list with the same
        ' index edit the same group.
        CtlImpVarLogGroup1.Init(mTWS, 0)
        CtlImpVarLogGroup2.Init(mTWS, 1)
        CtlImpVarLogGroup3.Init(mTWS, 2)
        CtlImpVarLogGroup4.Init(mTWS, 3)

        ctlImpVarLog1.Init(mTWS, 0)
        ctlImpVarLog2.Init(mTWS, 1)
        ctlImpVarLog3.Init(mTWS, 2)
        ctlImpVarLog4.Init(mTWS, 3)

        ctlLogFormat.Init(mTWS)
    End Sub

    Private Function fromFrm() As Boolean
        ' Applica sulla TWS le variabili rilevate dalla finestra

        Dim varCount = ctlImpVarLog1.VarsCount + ctlImpVarLog2.VarsCount + ctlImpVarLog3.VarsCount + ctlImpVarLog4.VarsCount
        ' The limit applies to the sum of the four groups. Choosing Cancel returns before any
        ' fromFrm call, leaving the TWS untouched.
        If varCount > 1000 Then
            If MessageBox.Show(Me, TestiLoc.Common.TelecontrolloTooManyVarsGlobal.FormatWith(varCount), "Z-NET4 Win", MessageBoxButtons.OKCancel, MessageBoxIcon.Exclamation) = DialogResult.Cancel Then
                Return False
            End If
        End If
        CtlImpVarLogGroup1.fromFrm()
        CtlImpVarLogGroup2.fromFrm()
        CtlImpVarLogGroup4.fromFrm()
        CtlImpVarLogGroup3.fromFrm()
        ctlImpVarLog1.fromFrm()
        ctlImpVarLog2.fromFrm()
        ctlImpVarLog3.fromFrm()
        ctlImpVarLog4.fromFrm()
        ctlLogFormat.fromFrm()

        ' Nota: forzo la modifica della TWS in ogni caso
        mTWS.Modificato = True

        Return True
    End Function

    Private Sub eventiValidazione(ByVal sender As Object, ByVal e As System.EventArgs) Handles ctlImpVarLog1.TextChanged, ctlImpVarLog2.TextChanged, ctlImpVarLog3.TextChanged, ctlImpVarLog4.TextChanged, CtlImpVarLogGroup1.TextChanged, CtlImpVarLogGroup2.TextChanged, CtlImpVarLogGroup3.TextChanged, CtlImpVarLogGroup4.TextChanged, ctlLogFormat.TextChanged
        ' Gestisce gli eventi inerenti la validazione degli RegEx textbox da parte di questo UserControl
        If TypeOf sender Is Landador.Controlli.RegExTextBox2 Then
            Dim rtb = CType(sender, Landador.Controlli.RegExTextBox2)
            If rtb.IsValid Then
                mEP.SetError(rtb, String.Empty)
            Else
                mEP.SetError(rtb, rtb.GetErrorMessage)
            End If
        End If
        modifica()
    End Sub

    Private Sub modifica()
        mModificato = True
        btnOK.Enabled = CtlImpVarLogGroup1.IsOK AndAlso CtlImpVarLogGroup2.IsOK AndAlso CtlImpVarLogGroup4.IsOK AndAlso CtlImpVarLogGroup3.IsOK AndAlso ctlLogFormat.IsOK
        ' mModificato was just set to True, so Apply is enabled exactly when OK is.
        btnApplica.Enabled = btnOK.Enabled AndAlso mModificato
    End Sub

    Private Sub btnApplica_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplica.Click
        If fromFrm() Then
            mModificato = False
            btnApplica.Enabled = False
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' PerformClick raises Click only while btnApplica is enabled, so with no pending or valid
        ' changes OK closes without applying anything. An apply cancelled by the user leaves
        ' btnApplica enabled, and the panel stays open with its edits.
        btnApplica.PerformClick()
        If Not btnApplica.Enabled Then Dispose()
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        mModificato = False
        btnApplica.Enabled = False
        Dispose()
    End Sub

    Private Sub frm_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        ' Gestisce il tasto F1 dichiarato nell'help
        If e.KeyCode() = Keys.F1 Then
            ' Visualizza la mappa dell'help come "finestra principale"
            Config.HTMLHelp.VisualizzaTopic(Me.tc.SelectedTab.Tag.ToString, Nothing)
        End If
    End Sub

    Private Sub btnHelp_Click(sender As Object, e As EventArgs) Handles btnHelp.Click
        ' Gestisce il click del pulsante Help

        ' Visualizza la mappa dell'help come "finestra principale"
        Config.HTMLHelp.VisualizzaTopic(Me.tc.SelectedTab.Tag.ToString, Nothing)
    End Sub


    ''' <summary>
    ''' Follows btnOK.Enabled, so it stays True after loading until modifica first re-evaluates the
    ''' groups and the format.
    ''' </summary>
    Public ReadOnly Property DatiOK() As Boolean Implements IChiusura.DatiOK
        Get
            Return btnOK.Enabled
        End Get
    End Property

    Public Property Modificato() As Boolean Implements IChiusura.Modificato
        Get
            Return mModificato
        End Get
        Set(ByVal value As Boolean)
            mModificato = value
        End Set
    End Property

    Public Sub Salva() Implements IChiusura.Salva
        ' Saves only through btnApplica, so nothing is written when it is disabled (unchanged or
        ' invalid data).
        btnApplica.PerformClick()
    End Sub

End Class
End Namespace
