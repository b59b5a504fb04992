' Shows a bar graph object on the design surface as a coloured label and keeps the object's bounds
' in step with the control. Moves and resizes write the control's bounds into the object and flag
' the main form as modified. RefreshCtl pushes the object's size, colour and orientation back onto
' the label, and SelezioneVariabili edits the bound variable through a modal dialog.
Namespace EVLETIX.HTML
Partial Friend Class ctlBarGraph

    Public Sub New(ByRef o As jBarGraph)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        mJObject = o

        'visualizzazione
        lbl100.BackColor = o.BarColor
        ' The double negation is the same test as Orientamento = VERTICAL, so any other
        ' orientation sets Verticale to False, matching RefreshCtl.
        lbl100.Verticale = (Not o.Orientamento <> jBarGraph.BarOrientation.VERTICAL)
        ' Setting Location and Size after mJObject is assigned raises the overridden move and
        ' resize handlers, which copy these same values back into the object.
        Me.Location = New Point(o.Left, o.Top)
        Me.Size = New Size(o.Width, o.Height)

    End Sub

    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        MyBase.OnResize(e)
        ' mJObject is still Nothing for resizes raised inside InitializeComponent, so those skip
        ' the sync.
        If Not (mJObject Is Nothing) Then

            With mJObject
                .Left = Me.Left
                .Top = Me.Top
                .Height = Me.Height
                .Width = Me.Width
            End With
            If Not (Me.ParentForm Is Nothing) Then
                ' ParentForm must be a frmHTMLMain, or this cast throws.
                CType(Me.ParentForm, frmHTMLMain).Modificato = True
            End If

            lbl100.Size = New Size(mJObject.Width, mJObject.Height)
        End If
    End Sub

    Protected Overrides Sub OnLocationChanged(ByVal e As System.EventArgs)
        MyBase.OnLocationChanged(e)
        If Not (mJObject Is Nothing) Then

            With mJObject
                .Left = Me.Left
                .Top = Me.Top
            End With
            If Not (Me.ParentForm Is Nothing) Then
                CType(Me.ParentForm, frmHTMLMain).Modificato = True
            End If
        End If
    End Sub

    Friend Overrides Sub RefreshCtl()
        MyBase.RefreshCtl()
        lbl100.Size = New Size(mJObject.Width, mJObject.Height)
        lbl100.BackColor = CType(JObject, jBarGraph).BarColor
        lbl100.Verticale = (CType(JObject, jBarGraph).Orientamento = jBarGraph.BarOrientation.VERTICAL)
    End Sub

    Friend Overrides Sub SelezioneVariabili()
        'richiama l'editor variabile
        Dim myfrm1 As frmVar1
        '
        Dim v As Variabile
        If CType(mJObject, jBarGraph).Variabile Is Nothing Then
            v = New Variabile
        Else
            v = CType(mJObject, jBarGraph).Variabile
        End If
        myfrm1 = New frmVar1(v, tipoApplet.BarGraph)
        myfrm1.Text = "Editor Variabile"
        If myfrm1.ShowDialog = Windows.Forms.DialogResult.OK Then
            CType(mJObject, jBarGraph).Variabile = myfrm1.Variabile
            If Not (Me.ParentForm Is Nothing) Then
                CType(Me.ParentForm, frmHTMLMain).Modificato = True
            End If
        End If
        myfrm1.Dispose()
    End Sub
End Class
End Namespace
