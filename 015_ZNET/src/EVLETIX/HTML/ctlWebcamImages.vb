' Shows a webcam-images object in the page editor as a white box with a black border, whose size
' and position follow its jWebcamImages model. A resize is written into the model only after
' ResizeFromPage has been set. Any other resize or move snaps the control back to the model's
' values. SelezioneVariabili edits the model's variable collection through frmVarN.
Namespace EVLETIX.HTML

Partial Class ctlWebcamImages
    Inherits ctlBase

    Public Sub New(ByRef o As jWebcamImages)
        MyBase.New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Estendere le proprie istruzioni in fase di inizializzazione dopo la chiamata InitializeComponent.
        mJObject = o
        Me.BackColor = Color.White
        Me.Location = New Point(o.Left, o.Top)
        Me.Size = New Size(o.Width, o.Height)
    End Sub

    ''' <summary>
    ''' One-shot flag: the first OnResize that sees it clears it.
    ''' </summary>
    Private _ResizeFromPage As Boolean = False
    Public WriteOnly Property ResizeFromPage() As Boolean
        Set(ByVal value As Boolean)
            _ResizeFromPage = value
        End Set
    End Property
    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)

        If _ResizeFromPage Then
            _ResizeFromPage = False
            If Not mJObject Is Nothing Then
                With mJObject
                    .Height = Me.Height
                    .Width = Me.Width
                End With
                If Not Me.ParentForm Is Nothing Then
                    CType(Me.ParentForm, frmHTMLMain).Modificato = True
                End If
                Me.Refresh()
            End If
        Else
            ' Without the flag, the control's size is reset from the model, so a resize not
            ' started by the page is undone.
            If Not mJObject Is Nothing Then
                With mJObject
                    Me.Height = .Height
                    Me.Width = .Width
                End With
                Me.Refresh()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Position always follows the page object, so a direct move is undone. Parent, when set,
    ''' must be a ctlPagina.
    ''' </summary>
    Protected Overrides Sub OnLocationChanged(ByVal e As System.EventArgs)
        If Not mJObject Is Nothing Then
            With mJObject
                Me.Left = .Left
                Me.Top = .Top
            End With
            If Not Me.ParentForm Is Nothing Then
                CType(Me.ParentForm, frmHTMLMain).Refresh()
            End If
            If Not Me.Parent Is Nothing Then
                ' The control is reselected on the page overlay so the selection follows the
                ' restored position.
                CType(Me.Parent, ctlPagina).Overlay.SelectControl(Me, True)
            End If
            Me.Refresh()
        End If
    End Sub

    Friend Overrides Sub RefreshCtl()
        MyBase.RefreshCtl()
        Me.Refresh()
    End Sub

    ''' <summary>
    ''' The white background is reapplied after every refresh.
    ''' </summary>
    Public Overrides Sub Refresh()
        MyBase.Refresh()
        Me.BackColor = Color.White
    End Sub

    Friend Overrides Sub SelezioneVariabili()
        Dim oVar As VariableCollection
        ' With no collection yet, the editor gets a new empty one; on cancel the model keeps its
        ' previous value.
        If mJObject.Variabili Is Nothing Then
            oVar = New VariableCollection
        Else
            oVar = mJObject.Variabili
        End If

        Dim fAddVar As New frmVarN(oVar, tipoApplet.PlotPanel)
        fAddVar.Text = "Editor Variabili"
        If fAddVar.ShowDialog = Windows.Forms.DialogResult.OK Then
            mJObject.Variabili = fAddVar.Variabili
            Me.RefreshCtl()
            If Not Me.ParentForm Is Nothing Then
                CType(Me.ParentForm, frmHTMLMain).Modificato = True
            End If
        End If
    End Sub

    Protected Overrides Sub DisegnaBordo(ByVal errore As Boolean)
        Dim g As Graphics = CreateGraphics()
        ' Width - 1 and Height - 1 keep the right and bottom edges inside the client area, e.g. a
        ' 100 x 50 control draws its border on pixels 0 to 99 across and 0 to 49 down.
        g.DrawRectangle(Pens.Black, New Rectangle(0, 0, Width - 1, Height - 1))
        g.Dispose()
    End Sub

    Protected Overrides Function ControllaVariabili() As Boolean
        Return False
    End Function

End Class
End Namespace
