' Keeps a designer control in step with a jTrendGraph object. It shows a colour swatch and a name
' for each of the object's variables and lays out two axis lines to fit its size. Moves and
' resizes are written back to the object. The constructor and Refresh both rebuild the legend and
' the axes from the object, and any change to position, size or variables marks the parent
' frmHTMLMain as modified.
Imports ZNET.HTML
Namespace ZNET.HTML
Friend Class ctlTrendGraph
    Inherits ctlBase

    Sub New(ByRef o As jTrendGraph)
        ' Chiamata richiesta da Progettazione componenti.
        InitializeComponent()
        ' Both enumerators are advanced once so Current is the first label. The i-th variable then
        ' takes the i-th colour box and name label, so the Controls order in the designer must
        ' stay 1 to 8; only the first eight variables are shown.
        Dim x As System.Collections.IEnumerator = Me.pnlColori.Controls.GetEnumerator
        Dim y As System.Collections.IEnumerator = Me.pnlLabel.Controls.GetEnumerator
        x.MoveNext()
        y.MoveNext()
        For Each c As Label In Me.pnlColori.Controls
            c.Visible = False
        Next
        For Each c As Label In Me.pnlLabel.Controls
            c.Visible = False
        Next
        mJObject = o

        For Each c As Variabile In o.Variabili
            CType(x.Current, Label).BackColor = c.PenColor
            CType(x.Current, Label).Visible = True
            ' The next colour box is fetched before the name is written because y.Current must
            ' still be the label paired with this variable; the loop ends when either panel runs
            ' out, so with eight boxes a ninth variable is never shown.
            Dim moreColori As Boolean = x.MoveNext()
            CType(y.Current, Label).Text = c.VarName
            CType(y.Current, Label).Visible = True
            If Not (y.MoveNext() AndAlso moreColori) Then Exit For
        Next
        Me.BackColor = Color.White
        Me.Location = New Point(o.Left, o.Top)
        Me.Size = New Size(o.Width, o.Height)
        ' For a 300x200 control, AsseX is 250 wide at top 180, and AsseY is 160 high starting at
        ' top 20; both start at left 20.
        Me.AsseX.Width = Me.Width - 50
        Me.AsseX.Top = Me.Height - 20
        Me.AsseX.Left = 20
        Me.AsseY.Height = Me.Height - 40
        Me.AsseY.Top = 20
        Me.AsseY.Left = 20
    End Sub

    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        ' Resize and move events can fire during InitializeComponent, before New assigns mJObject,
        ' so nothing is written back until then.
        If Not mJObject Is Nothing Then
            With mJObject
                .Height = Me.Height
                .Width = Me.Width
            End With
            ' ParentForm is Nothing until the control sits on a form, and no modified flag is set
            ' in that case.
            If Not Me.ParentForm Is Nothing Then CType(Me.ParentForm, frmHTMLMain).Modificato = True
            Me.Refresh()
        End If
    End Sub

    Protected Overrides Sub OnLocationChanged(ByVal e As System.EventArgs)
        If Not mJObject Is Nothing Then
            With mJObject
                .Left = Me.Left
                .Top = Me.Top
            End With
            If Not Me.ParentForm Is Nothing Then CType(Me.ParentForm, frmHTMLMain).Modificato = True
            Me.Refresh()
        End If
    End Sub
    Friend Overrides Sub RefreshCtl()
        ' The base refresh runs first, then this class's Refresh rebuilds the legend and axes.
        MyBase.RefreshCtl()
        Me.Refresh()
    End Sub
    Public Overrides Sub Refresh()
        MyBase.Refresh()

        Dim x As System.Collections.IEnumerator = Me.pnlColori.Controls.GetEnumerator
        Dim y As System.Collections.IEnumerator = Me.pnlLabel.Controls.GetEnumerator
        x.MoveNext()
        y.MoveNext()
        For Each c As Label In Me.pnlColori.Controls
            c.Visible = False
        Next
        For Each c As Label In Me.pnlLabel.Controls
            c.Visible = False
        Next
        ' The variables are read again from mJObject, so the legend reflects a collection replaced
        ' by SelezioneVariabili.
        For Each c As Variabile In CType(mJObject, jTrendGraph).Variabili
            CType(x.Current, Label).BackColor = c.PenColor
            CType(x.Current, Label).Visible = True
            Dim moreColori As Boolean = x.MoveNext()
            CType(y.Current, Label).Text = c.VarName
            CType(y.Current, Label).Visible = True
            If Not (y.MoveNext() AndAlso moreColori) Then Exit For
        Next
        Me.BackColor = Color.White
        Me.AsseX.Width = Me.Width - 50
        Me.AsseX.Top = Me.Height - 20
        Me.AsseX.Left = 20
        Me.AsseY.Height = Me.Height - 40
        Me.AsseY.Top = 20
        Me.AsseY.Left = 20

        Me.Label1.Top = Me.Height - 20
        Me.Label1.Left = 20


    End Sub

    Friend Overrides Sub SelezioneVariabili()
        Dim a As VariableCollection
        ' A graph with no variables gets a fresh empty collection to edit; the object is changed
        ' only if the dialog returns OK.
        If CType(mJObject, jTrendGraph).Variabili Is Nothing Then
            a = New VariableCollection
        Else
            a = CType(mJObject, jTrendGraph).Variabili
        End If
        Dim frm As New frmVarN(a, tipoApplet.TrendPanel)
        frm.Text = "Editor Variabili"
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            CType(mJObject, jTrendGraph).Variabili = frm.Variabili
            Me.RefreshCtl()
            If Not Me.ParentForm Is Nothing Then CType(Me.ParentForm, frmHTMLMain).Modificato = True
        End If
    End Sub

    Protected Overrides Sub DisegnaBordo(ByVal errore As Boolean)
        ' Painting on a CreateGraphics surface happens outside the normal paint cycle, so the
        ' border is lost on the next repaint.
        Using g As Graphics = Me.CreateGraphics
            If errore = True Then
                g.DrawRectangle(Pens.Red, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            Else
                g.DrawRectangle(Pens.Black, New Rectangle(0, 0, Me.Width - 1, Me.Height - 1))
            End If
        End Using
    End Sub

    Protected Overrides Function ControllaVariabili() As Boolean
        ' Every variable is checked, and the result is True if at least one fails CheckNameExists;
        ' an empty collection gives False.
        Dim ret As Boolean = False
        For Each v As Variabile In mJObject.Variabili
            If Not CheckNameExists(v) Then ret = True
        Next
        Return ret
    End Function
End Class
End Namespace
