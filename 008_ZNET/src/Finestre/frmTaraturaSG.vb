' Runs tare and full-scale acquisitions on a ZSG module through a wizard. The start page's buttons
' jump into either branch. Pressing Next on a branch's second page starts the matching background
' operation on the shared AsyncOp. That object's progress, completion, cancellation and failure
' events then fill the progress bars and move the wizard between pages. The known weight is loaded
' from the module when the form opens and written back just before the full-scale acquisition
' starts.
Imports Landador.Controlli
Imports Landador.Utility
Imports Landador.McLog
Imports Landador.Background
Imports Landador.Extensions
Imports ZNET.Moduli

Namespace Finestre
Public Class frmTaraturaSG

    Private mTws As TWS
    Private mLog As Log
    Private mModulo As Modulo

#Region " Costruttore "
    Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Log)
        InitializeComponent()
        mTws = t
        mLog = l
        mModulo = m
        ' Extends the designer range of 0.01 to 1,000,000, so any value from 0.01 up to
        ' Decimal.MaxValue is accepted.
        With Me.txtPesoNoto
            .Minimum = 0.01D
            .Maximum = Decimal.MaxValue
        End With
    End Sub
#End Region

#Region " Form "
    Private WithEvents mAsync As AsyncOp
    Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconZNET

        ' The module must be a ZSG, or this conversion throws while the form loads.
        Dim z As ZNET.Moduli.ZSG = mModulo

        ' Assigning the WithEvents field attaches every Handles-clause handler below to the shared
        ' operation object.
        mAsync = Me.OpAsincrona

        ' When this flag is off, the whole full-scale branch is hidden and only tare acquisition
        ' can be reached.
        If Not z.DIP2(5) Then
            lblPesoNoto.Visible = False
            Me.txtPesoNoto.Visible = False
            btnAcquisizioneFS.Visible = False
        End If


        ' The button caption may span two lines, so line breaks become spaces to give all three
        ' full-scale pages the same single-line header.
        wpFS1.HeaderCaption = btnAcquisizioneFS.Text.Replace(vbCrLf, " ")
        wpFS2.HeaderCaption = wpFS1.HeaderCaption
        wpFS3.HeaderCaption = wpFS1.HeaderCaption

        Me.txtPesoNoto.SetValue(z.PESO_NOTO_FL)

    End Sub

    Private Sub frm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Clearing the field detaches the handlers, so a closed form no longer reacts to the
        ' shared operation object.
        mAsync = Nothing
    End Sub

#End Region

#Region " OpAsincrona "
    <System.ComponentModel.Browsable(False)> _
    <System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' In the designer no operation object is fetched, so design-time loading never touches
            ' the shared configuration.
            If Me.DesignMode Then Return Nothing
            Return Config.OperazioniAsincrone
        End Get
    End Property
#End Region

#Region " Wizard "
    Private Sub btnAcquisizioneTara_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAcquisizioneTara.Click
        wiz.GotoPage(wpTara1)
    End Sub

    Private Sub btnAcquisizioneFS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAcquisizioneFS.Click
        wiz.GotoPage(wpFS1)
    End Sub

    Private Sub wiz_ClickCancel(ByVal sender As Object, ByVal e As System.EventArgs) Handles wiz.ClickCancel
        ' While an acquisition runs, Cancel only requests cancellation, and the Cancelled handler
        ' then returns to the start page.
        If mAsync.IsRunning Then
            mAsync.Cancel()
        Else
            Me.Close()
        End If
    End Sub

    Private Sub wiz_ClickFinish(ByVal sender As Object, ByVal e As System.EventArgs) Handles wiz.ClickFinish
        wiz.GotoPage(wpIniziale)
    End Sub

    Private Sub wiz_ClickNext(ByVal sender As Object, ByVal e As Landador.Controlli.WizardPageEventArgs) Handles wiz.ClickNext
        If e.WizardPage Is wpTara2 Then
            ' The bar is reset so progress from an earlier run is not shown.
            pbTara.Value = 0
            mAsync.BeginZSG_AcqTara(mModulo)
        ElseIf e.WizardPage Is wpFS2 Then
            pbFS.Value = 0
            ' The entered weight is stored on the module before starting, so the acquisition uses
            ' the current value.
            CType(mModulo, ZSG).PESO_NOTO_FL = Me.txtPesoNoto.Value
            mAsync.BeginZSG_AcqFS(mModulo)
        End If
    End Sub

    Private Sub mAsync_Cancelled(ByVal sender As Object, ByVal e As System.EventArgs) Handles mAsync.Cancelled
        wiz.GotoPage(wpIniziale)
    End Sub

    Private Sub mAsync_Completed(ByVal sender As Object, ByVal e As System.EventArgs) Handles mAsync.Completed
        ' The current operation decides which branch's result page is shown, and any other
        ' operation leaves the page unchanged.
        Select Case mAsync.OperazioneCorrente
            Case AsyncOp.Operazione.ZSG_AcqTara
                wiz.GotoPage(wpTara3)
            Case AsyncOp.Operazione.ZSG_AcqFS
                wiz.GotoPage(wpFS3)
        End Select
    End Sub

    Private Sub mAsync_Error(ByVal sender As Object, ByVal e As Landador.Background.MsgEventArgs)
        wiz.GotoPage(wpIniziale)
    End Sub

    Private Sub mAsync_Failed(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs) Handles mAsync.Failed
        wiz.GotoPage(wpIniziale)
    End Sub

    Private Sub mAsync_Percent(ByVal sender As Object, ByVal e As Landador.Background.PercentEventArgs) Handles mAsync.Percent
        Select Case mAsync.OperazioneCorrente
            Case AsyncOp.Operazione.ZSG_AcqTara
                ' ProgressBar throws if the percent falls outside its Minimum to Maximum range.
                pbTara.Value = e.Percent
            Case AsyncOp.Operazione.ZSG_AcqFS
                pbFS.Value = e.Percent
        End Select
    End Sub
#End Region

End Class
End Namespace
