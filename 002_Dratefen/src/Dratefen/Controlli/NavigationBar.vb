' Wraps a set of record-navigation and dialog buttons in a control that re-raises each button's
' Click as its own event. A host form can therefore handle First, Previous, Next, Last, Help,
' Cancel, Apply and OK without touching the buttons themselves. Properties expose the position
' label's text and the visibility of the Help button and of the navigation group. On Load the
' control assigns tooltips from TestiCommon texts to the OK, Cancel, Help and Apply buttons.
Imports Dratefen.Testi

Namespace Dratefen.Controlli
Public Class NavigationBar

#Region "Eventi"
    Event ButtonFirstClick As System.EventHandler
    Private Sub btnFirst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFirst.Click
        ' The sender passed on is the clicked button, not this control, so handlers that inspect
        ' sender see the inner button; the same holds for every event below.
        RaiseEvent ButtonFirstClick(sender, e)
    End Sub

    Event ButtonPreviousClick As System.EventHandler
    Private Sub btnPrev_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrev.Click
        RaiseEvent ButtonPreviousClick(sender, e)
    End Sub

    Event ButtonNextClick As System.EventHandler
    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNext.Click
        RaiseEvent ButtonNextClick(sender, e)
    End Sub

    Event ButtonLastClick As System.EventHandler
    Private Sub btnLast_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLast.Click
        RaiseEvent ButtonLastClick(sender, e)
    End Sub

    Event ButtonHelpClick As System.EventHandler
    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        RaiseEvent ButtonHelpClick(sender, e)
    End Sub

    Event ButtonCancelClick As System.EventHandler
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        RaiseEvent ButtonCancelClick(sender, e)
    End Sub
    Event ButtonApplyClick As System.EventHandler
    Private Sub btnApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnApply.Click
        RaiseEvent ButtonApplyClick(sender, e)
    End Sub

    Event ButtonOkClick As System.EventHandler
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        RaiseEvent ButtonOkClick(sender, e)
    End Sub

#End Region

#Region "Properties"
    ''' <summary>
    ''' Reads and writes the label text directly, so callers format the position string themselves.
    ''' </summary>
    Public Property Position() As String
        Get
            Return Me.lblPosition.Text
        End Get
        Set(ByVal Value As String)
            Me.lblPosition.Text = Value
        End Set
    End Property

    <System.ComponentModel.DefaultValue(True)> _
        Public Property HelpButtonVisible() As Boolean
        Get
            Return Me.btnHelp.Visible
        End Get
        Set(ByVal Value As Boolean)
            btnHelp.Visible = Value
        End Set
    End Property

    <System.ComponentModel.DefaultValue(True)> _
    Public Property NavigationBarVisible() As Boolean
        Get
            ' Only btnFirst is read, so the result stands for the whole group only while this
            ' setter is the sole code changing these controls' visibility.
            Return Me.btnFirst.Visible
        End Get
        Set(ByVal Value As Boolean)
            btnFirst.Visible = Value
            btnPrev.Visible = Value
            btnNext.Visible = Value
            btnLast.Visible = Value
            lblPosition.Visible = Value
            ' Height changes only in the designer, switching between 54 with the group shown and
            ' 24 without; at run time the control keeps its size.
            If Me.DesignMode Then
                If (Value = True) Then
                    Me.Height = 54
                Else
                    Me.Height = 24
                End If
            End If
        End Set
    End Property
#End Region

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        initTooltip()
    End Sub

    Private Sub initTooltip()
        TT.SetToolTip(Me.btnOK, TestiCommon.btnOK)
        TT.SetToolTip(Me.btnCancel, TestiCommon.btnAnnulla)
        TT.SetToolTip(Me.btnHelp, TestiCommon.btnHelp)
        TT.SetToolTip(Me.btnApply, TestiCommon.btnApplica)

    End Sub

    Private Sub addToolTipText(ByVal c As Control, ByVal min As String, ByVal max As String)
        ' Appends to the control's current tooltip, e.g. "OK" with min "1" and max "9" becomes "OK
        ' (1-9)"; initTooltip running afterwards on Load would replace the suffix on its four
        ' buttons.
        TT.SetToolTip(c, TT.GetToolTip(c) & " (" & min & "-" & max & ")")
    End Sub

End Class
End Namespace
