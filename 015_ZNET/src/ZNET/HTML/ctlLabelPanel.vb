' Shows a jLabelPanel's label in lblStato at a fixed 5,5 offset, and lets the user attach a
' Variabile through frmVar1. Resizing or moving copies the bounds into the model and sets
' Modificato on the parent frmHTMLMain. Once child controls exist, it also reruns RefreshCtl to
' reapply the label from the model.
Namespace ZNET.HTML
Friend Class ctlLabelPanel

    Public Sub New(ByRef o As jLabelPanel)
        InitializeComponent()

        mJObject = o
        lblStato.Text = o.Label
        lblStato.Font = o.LabelFont
        lblStato.ForeColor = o.FontColor
        ' RefreshCtl reapplies the same 5,5 offset, so the label stays in the top-left corner
        ' after every refresh.
        lblStato.Location = New Point(5, 5)

        Me.Location = New Point(o.Left, o.Top)
        Me.Size = New Size(o.Width, o.Height)

    End Sub

    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        Dim o As ObjectBase
        If Not mJObject Is Nothing Then
            o = mJObject
            o.Height = Me.Height
            o.Width = Me.Width

            If Not Me.ParentForm Is Nothing Then
                CType(Me.ParentForm, frmHTMLMain).Modificato = True
            End If
            'controllo che non sia la prima volta che viene invocato il controllo
            'nfatti il primo resize deve essere ignorato per evitare un loop
            ' inizializzazione
            If Me.Controls.Count <> 0 Then
                'invoco il refresh del controllo
                RefreshCtl()
            End If


        End If
    End Sub

    Protected Overrides Sub OnLocationChanged(ByVal e As System.EventArgs)
        If Not mJObject Is Nothing Then
            Dim o As ObjectBase
            o = mJObject
            o.Left = Me.Left
            o.Top = Me.Top
            If Not Me.ParentForm Is Nothing Then
                CType(Me.ParentForm, frmHTMLMain).Modificato = True
            End If
            'controllo della prima invocazione
            If Me.Controls.Count <> 0 Then
                'invoco il refresh del controllo
                RefreshCtl()
            End If
        End If
    End Sub

    Friend Overrides Sub RefreshCtl()
        MyBase.RefreshCtl()
        With CType(mJObject, jLabelPanel)
            lblStato.Text = .Label
            lblStato.Font = .LabelFont
            lblStato.ForeColor = .FontColor
            lblStato.Location = New Point(5, 5)
        End With
    End Sub

    ''' <summary>
    ''' When the model has no Variabile, the dialog gets a new one. The model therefore stays
    ''' Nothing unless the user confirms.
    ''' </summary>
    Friend Overrides Sub SelezioneVariabili()

        Dim dlg As frmVar1
        Dim tmp As Variabile
        If CType(mJObject, jLabelPanel).Variabile Is Nothing Then
            tmp = New Variabile
        Else
            tmp = CType(mJObject, jLabelPanel).Variabile
        End If

        dlg = New frmVar1(tmp, tipoApplet.LabelPanel)
        dlg.Text = "Editor Variabile"

        If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The dialog's Variabile is stored, and the form flagged as modified, only on OK. On
            ' cancel the model keeps its previous value.
            CType(mJObject, jLabelPanel).Variabile = dlg.Variabile
            If Not Me.ParentForm Is Nothing Then

                CType(Me.ParentForm, frmHTMLMain).Modificato = True
            End If
        End If
        ' Forms shown with ShowDialog are not disposed when they close, so the dialog is disposed
        ' here on both paths.
        dlg.Dispose()

    End Sub


End Class
End Namespace
