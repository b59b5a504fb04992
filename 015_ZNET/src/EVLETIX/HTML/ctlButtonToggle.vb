' Shows a toggle button object on the design surface as a button that fills the control, drawn
' with the object's OFF colours, text and font. Moves and resizes copy the control's bounds into
' the object, flag the main form as modified and then restyle the button through RefreshCtl. The
' paint border is black, or red when an assigned variable's name is not found.
Imports ObnoRen

Namespace EVLETIX.HTML
Partial Friend Class ctlButtonToggle

    Public Sub New(ByRef o As jButtonToggle)
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        mJObject = o

        Me.BackColor = o.BackColorOFF
        btn.Text = o.TextOFF
        btn.Font = o.TextFont
        btn.Location = New Point(0, 0)
        ' The button fills the control, and OnResize and RefreshCtl re-apply this as the size
        ' changes.
        btn.Size = Me.Size

    End Sub

    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        If Not (mJObject Is Nothing) Then

            With mJObject
                .Left = Me.Left
                .Top = Me.Top
                .Height = Me.Height
                .Width = Me.Width
            End With
            If Not (Me.ParentForm Is Nothing) Then
                CType(Me.ParentForm, frmHTMLMain).Modificato = True
            End If

            ' RefreshCtl uses btn, so it runs only once the control has child controls.
            If Me.Controls.Count <> 0 Then
                RefreshCtl()
            End If
        End If
    End Sub

    Protected Overrides Sub OnLocationChanged(ByVal e As System.EventArgs)
        If Not (mJObject Is Nothing) Then

            With mJObject
                .Left = Me.Left
                .Top = Me.Top
            End With
            If Not (Me.ParentForm Is Nothing) Then
                CType(Me.ParentForm, frmHTMLMain).Modificato = True
            End If

            If Me.Controls.Count <> 0 Then
                RefreshCtl()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the base version, MyBase is not called, so the control's own bounds are left as they
    ''' are and only the button is fitted and restyled.
    ''' </summary>
    Friend Overrides Sub RefreshCtl()
        With CType(mJObject, jButtonToggle)
            btn.Location = New Point(0, 0)
            btn.Size = Me.Size
            btn.BackColor = .BackColorOFF
            btn.ForeColor = .TextColorOFF
            btn.Font = .TextFont
            btn.Text = .TextOFF
        End With
    End Sub

    Friend Overrides Sub SelezioneVariabili()
        'richiama l'editor variabile
        Dim myfrm1 As frmVar1
        Dim v As Variabile
        If (CType(mJObject, jButtonToggle).Variabile Is Nothing) Then
            v = New Variabile
        Else
            v = CType(mJObject, jButtonToggle).Variabile
        End If
        myfrm1 = New frmVar1(v, tipoApplet.ButtonToggle)
        myfrm1.Text = Testi.EditorVariabile
        If myfrm1.ShowDialog = Windows.Forms.DialogResult.OK Then
            CType(mJObject, jButtonToggle).Variabile = myfrm1.Variabile
            If Not (Me.ParentForm Is Nothing) Then
                CType(Me.ParentForm, frmHTMLMain).Modificato = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Always draws a border, black or red; for example, a 100 by 30 control gets a rectangle from
    ''' (0,0) to (99,29).
    ''' </summary>
    Protected Overrides Sub DisegnaBordo(ByVal errore As Boolean)
        Using g As Graphics = Me.CreateGraphics()
            If errore Then
                g.DrawRectangle(Pens.Red, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            Else
                g.DrawRectangle(Pens.Black, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))

            End If
        End Using
    End Sub

    Protected Overrides Function ControllaVariabili() As Boolean
        'Controlla se il nome esiste...
        Dim errore As Boolean
        errore = False
        ' A variable that is Nothing counts as no error, so an unbound button gets a black border
        ' rather than a red one.
        If Not (mJObject.Variabile Is Nothing) Then
            If Not (CheckNameExists(mJObject.Variabile)) Then errore = True
        End If
        Return errore
    End Function

End Class
End Namespace
