' Shows a jPlotGraph element as a resizable box on a page, with a legend of variable colours and
' names and two axis lines. Size and position changes are written back to the jPlotGraph and mark
' the main form as modified. Resizes coming from the parent ctlPagina and resizes started here are
' told apart by the ResizeFromPage flag. This stops the two controls from resizing each other in a
' loop.
#Region " Imports "

Imports EVLETIX.NavisightCore.Utility
Imports EVLETIX.Navisight.Appletizer
Imports mshtml

#End Region

Namespace EVLETIX.HTML
Friend Class ctlPlotGraph

    ''' <summary>
    ''' Set by the parent ctlPagina just before it resizes this control, so the next OnResize does
    ''' not resize the page again.
    ''' </summary>
    Public WriteOnly Property ResizeFromPage() As Boolean
        Set(ByVal Value As Boolean)
            _ResizeFromPage = Value
        End Set
    End Property
    Private _ResizeFromPage As Boolean = False
    ''' <summary>
    ''' The control's starting position and size are copied from the jPlotGraph's Left, Top, Width
    ''' and Height.
    ''' </summary>
    Public Sub New(ByRef o As jPlotGraph)
        MyBase.New()
        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        'Impostazione interfaccia
        mJObject = o

        Dim i As Integer = 0
        For Each v As Variabile In o.Variabili
            Dim l1 As New System.Windows.Forms.Label
            l1.Location = New Point(Me.Width - 100, i * 25)
            l1.Size = New Size(20, 20)
            l1.BackColor = v.PenColor
            Dim l2 As New System.Windows.Forms.Label
            l2.Location = New Point(Me.Width - 60, i * 25)
            l2.Size = New Size(50, 20)
            l2.Text = v.VarName
            l2.BackColor = Color.White

            i += 1
        Next

        Me.BackColor = Color.White

        Me.Location = New Point(o.Left, o.Top)
        Me.Size = New Size(o.Width, o.Height)

    End Sub

    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        ' The flag is cleared at once, so it covers only the one resize that follows it.
        If _ResizeFromPage Then
            'Poichè il resize  generato dal ctlPagina devo segnalare le modifiche all'interfaccia grafica
            'Non devo segnalare le modifiche al form in quanto sono gi incluse al resize del ctlPagina
            _ResizeFromPage = False

            'Modifiche allinterfaccia
            If Not mJObject Is Nothing Then
                With mJObject
                    .Height = Me.Height
                    .Width = Me.Width
                End With
                If Not Me.ParentForm Is Nothing Then CType(Me.ParentForm, frmHTMLMain).Modificato = True
                Me.Refresh()
            End If
        Else
            'Modifiche allinterfaccia
            If Not mJObject Is Nothing Then
                With mJObject
                    .Height = Me.Height
                    .Width = Me.Width
                End With
                If Not Me.Parent Is Nothing Then
                    ' ResizeFromPlot is set before the page is resized, so the page does not
                    ' resize this plot again. The page is kept 40 pixels taller than the plot.
                    CType(Me.Parent, ctlPagina).ResizeFromPlot = True
                    CType(Me.Parent, ctlPagina).Size = New Size(Me.Size.Width, Me.Size.Height + 40)
                End If
                If Not Me.ParentForm Is Nothing Then CType(Me.ParentForm, frmHTMLMain).Modificato = True
                Me.Refresh()
            End If
        End If
    End Sub
    Protected Overrides Sub OnLocationChanged(ByVal e As EventArgs)
        If Not mJObject Is Nothing Then
            With mJObject
                ' The position is put back to the model's Left and Top, so a move has no effect
                ' unless the jPlotGraph is changed first. Any error while reselecting in the
                ' overlay is ignored.
                Me.Left = .Left
                Me.Top = .Top
            End With
            If Not Me.ParentForm Is Nothing Then CType(Me.ParentForm, frmHTMLMain).Refresh()
            Try
                CType(Me.Parent, ctlPagina).Overlay.SelectControl(Me, True)
            Catch ex As Exception

            End Try
            Me.Refresh()
        End If
    End Sub
    Friend Overrides Sub RefreshCtl()
        MyBase.RefreshCtl()
        Me.Refresh()
    End Sub
    Public Overrides Sub Refresh()
        MyBase.Refresh()

        ' Each variable is paired with the next colour label and the next name label. Legend
        ' labels for removed variables stay hidden, and the loop stops as soon as either panel
        ' runs out. For example, with 3 variables and 2 colour labels, only 2 legend rows are
        ' shown.
        Dim iColori As IEnumerator = Me.pnlColori.Controls.GetEnumerator
        Dim iLabel As IEnumerator = Me.pnlLabel.Controls.GetEnumerator

        iColori.MoveNext()
        iLabel.MoveNext()

        For Each ll As Label In Me.pnlColori.Controls
            ll.Visible = False
        Next

        For Each ll As Label In Me.pnlLabel.Controls
            ll.Visible = False
        Next

        For Each v As Variabile In CType(mJObject, jPlotGraph).Variabili
            CType(iColori.Current, Label).BackColor = v.PenColor
            CType(iColori.Current, Label).Visible = True
            Dim moreColori As Boolean = iColori.MoveNext()
            CType(iLabel.Current, Label).Text = v.VarName
            CType(iLabel.Current, Label).Visible = True
            If Not (iLabel.MoveNext() AndAlso moreColori) Then Exit For
        Next


        Me.BackColor = Color.White

        ' For a 300x200 control, AsseX is 250 wide at top 180, and AsseY is 160 high starting at
        ' top 20.
        AsseX.Width = Me.Width - 50
        AsseX.Top = Me.Height - 20
        AsseX.Left = 20

        AsseY.Height = Me.Height - 40
        AsseY.Top = 20
        AsseY.Left = 20

        Label1.Top = Me.Height - 20
        Label1.Left = 20

    End Sub
    Friend Overrides Sub SelezioneVariabili()
        Dim col As VariableCollection
        ' The editor gets a new empty collection if none exists yet. The model is changed only
        ' when the dialog returns OK.
        If CType(mJObject, jPlotGraph).Variabili Is Nothing Then
            col = New VariableCollection()
        Else
            col = CType(mJObject, jPlotGraph).Variabili
        End If

        Dim edit As New frmVarN(col, tipoApplet.PlotPanel)
        edit.Text = "Editor Variabili"
        If edit.ShowDialog = DialogResult.OK Then
            CType(mJObject, jPlotGraph).Variabili = edit.Variabili
            Me.RefreshCtl()
            If Not Me.ParentForm Is Nothing Then CType(Me.ParentForm, frmHTMLMain).Modificato = True
        End If
    End Sub
    Protected Overrides Sub DisegnaBordo(ByVal errore As Boolean)
        Using g As Graphics = Me.CreateGraphics()
            If errore Then
                ' Using Width-1 and Height-1 keeps the whole border inside the control's area.
                g.DrawRectangle(Pens.Red, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            Else
                g.DrawRectangle(Pens.Black, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End If
        End Using
    End Sub
    Protected Overrides Function ControllaVariabili() As Boolean
        ' Returns True if at least one variable fails CheckNameExists. It returns False when there
        ' are no variables.
        Dim ret As Boolean = False

        For Each v As Variabile In mJObject.Variabili
            If Not modMain.CheckNameExists(v) Then ret = True
        Next

        Return ret
    End Function

End Class
End Namespace
