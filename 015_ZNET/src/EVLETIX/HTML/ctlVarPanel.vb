' Builds and maintains the editor view of a jVarPanel: a value label, a title label and a SET
' button, laid out from the coordinates, sizes, colours and fonts held in the jVarPanel model. The
' model is the reference: the constructor and RefreshCtl copy it onto the controls. Moving or
' resizing the control copies its bounds back into the model, marks the hosting frmHTMLMain as
' modified and re-runs RefreshCtl. SelezioneVariabili opens the variable editor and refreshes the
' layout when the editor is confirmed.
Namespace EVLETIX.HTML

Partial Class ctlVarPanel
    Inherits ctlBase

    ''' <summary>
    ''' The constructor leaves the value label's colours and font, and the button's visibility, at
    ''' their designer values; only RefreshCtl applies them from the model.
    ''' </summary>
    Public Sub New(ByRef o As jVarPanel)
        MyBase.New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Estendere le proprie istruzioni in fase di inizializzazione dopo la chiamata InitializeComponent.
        mJObject = o
        lblVariabile.Location = New Point(o.VarX, o.VarY)
        lblVariabile.Size = New Size(o.VarWidth, o.VarHeight)
        ' Once the variable has a type, the label shows a zero placeholder with DecDigit decimals;
        ' an untyped variable shows plain "0".
        If o.Variabile.Tipo <> "" Then
            Dim tipoVar As New jVarPanel.varFormat
            Select Case o.Variabile.Tipo
                Case "INT"
                    tipoVar = jVarPanel.varFormat.INT
                Case "FLOAT"
                    tipoVar = jVarPanel.varFormat.FLOAT
            End Select
            Me.lblVariabile.Text = FloatOrInteger(tipoVar, o.DecDigit)
        Else
            Me.lblVariabile.Text = "0"
        End If

        ' The button sits 10 pixels to the right of the value label, e.g. VarX 20 and a label
        ' width of 80 put it at x 110.
        btnSET.Location = New Point(o.VarX + lblVariabile.Width + 10, o.VarY)

        lblTitolo.Location = New Point(o.LabelX, o.LabelY)
        lblTitolo.Size = New Size(o.LabelWidth, o.LabelHeight)
        lblTitolo.Text = o.Label
        lblTitolo.BackColor = o.BackColor
        lblTitolo.ForeColor = o.ForeColor
        lblTitolo.Font = o.FontLabel

        Me.BackColor = o.BackColor
        Location = New Point(o.Left, o.Top)
        Size = New Size(o.Width, o.Height)

    End Sub

    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        ' Events raised before mJObject is assigned in the constructor, such as those during
        ' InitializeComponent, are ignored.
        If Not mJObject Is Nothing Then
            With mJObject
                .Left = Left
                .Top = Top
                .Height = Height
                .Width = Width
            End With
            If Not Me.ParentForm Is Nothing Then
                ' ParentForm must be a frmHTMLMain here, otherwise the cast throws.
                CType(Me.ParentForm, frmHTMLMain).Modificato = True
            End If
            ' RefreshCtl runs only once child controls exist; it sets Location and Size from the
            ' values just copied into the model, so WinForms raises no further change event.
            If Me.Controls.Count <> 0 Then RefreshCtl()
        End If
        MyBase.OnResize(e)
    End Sub

    Protected Overrides Sub OnLocationChanged(ByVal e As System.EventArgs)
        If Not mJObject Is Nothing Then
            With mJObject
                .Left = Left
                .Top = Top
            End With
            If Not Me.ParentForm Is Nothing Then
                CType(Me.ParentForm, frmHTMLMain).Modificato = True
            End If
            If Me.Controls.Count <> 0 Then RefreshCtl()
        End If
        MyBase.OnLocationChanged(e)
    End Sub

    Friend Overrides Sub RefreshCtl()
        Dim mJVar As jVarPanel = CType(mJObject, jVarPanel)
        lblVariabile.Location = New Point(mJVar.VarX, mJVar.VarY)
        lblVariabile.Size = New Size(mJVar.VarWidth, mJVar.VarHeight)
        If mJVar.Variabile.Tipo <> "" Then
            Dim tipoVar As New jVarPanel.varFormat
            Select Case mJVar.Variabile.Tipo
                Case "INT"
                    tipoVar = jVarPanel.varFormat.INT
                Case "FLOAT"
                    tipoVar = jVarPanel.varFormat.FLOAT
            End Select
            Me.lblVariabile.Text = FloatOrInteger(tipoVar, mJVar.DecDigit)
        Else
            Me.lblVariabile.Text = "0"
        End If
        lblVariabile.BackColor = Color.White
        lblVariabile.ForeColor = Color.Black
        lblVariabile.Font = mJVar.FontVariabile
        ' A read-only variable hides the SET button.
        btnSET.Visible = Not mJVar.Read_Only
        btnSET.Location = New Point(mJVar.VarX + lblVariabile.Width + 10, mJVar.VarY)
        lblTitolo.Location = New Point(mJVar.LabelX, mJVar.LabelY)
        lblTitolo.Size = New Size(mJVar.LabelWidth, mJVar.LabelHeight)
        lblTitolo.Text = mJVar.Label
        lblTitolo.BackColor = mJVar.BackColor
        lblTitolo.ForeColor = mJVar.ForeColor
        lblTitolo.Font = mJVar.FontLabel
        Me.BackColor = mJVar.BackColor
        Location = New Point(mJVar.Left, mJVar.Top)
        Size = New Size(mJVar.Width, mJVar.Height)
        mJVar = Nothing
    End Sub

    ''' <summary>
    ''' Builds the placeholder from dec alone: dec 0 gives "0", dec 2 gives "0.00", and a negative
    ''' dec skips the loop and leaves "0.".
    ''' </summary>
    Private Function FloatOrInteger(ByVal tipo As jVarPanel.varFormat, ByVal dec As Integer) As String
        Dim sReturn As String = "0"
        sReturn = sReturn & "."
        If dec = 0 Then
            sReturn = "0"
        Else
            For I As Integer = 1 To dec
                sReturn = sReturn & "0"
            Next
        End If

        Return sReturn
    End Function

    Friend Overrides Sub SelezioneVariabili()
        If Not CType(mJObject, jVarPanel).Variabile Is Nothing Then
            Dim fAddVar As New frmEditOggettiComplessi(mJObject)

            If fAddVar.ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.RefreshCtl()
            End If
            fAddVar.Dispose()
            If Not Me.ParentForm Is Nothing Then
                CType(Me.ParentForm, frmHTMLMain).Modificato = True
            End If
        Else
            ' A missing Variabile is created before the editor opens, so the editor always
            ' receives one; it stays on the model even if the dialog is cancelled.
            CType(mJObject, jVarPanel).Variabile = New Variabile
            Dim fAddVar As New frmEditOggettiComplessi(mJObject)

            If fAddVar.ShowDialog = Windows.Forms.DialogResult.OK Then
                Me.RefreshCtl()
            End If
            fAddVar.Dispose()
            ' The page is marked modified whether the dialog was confirmed or cancelled, while the
            ' layout is refreshed only on OK.
            If Not Me.ParentForm Is Nothing Then
                CType(Me.ParentForm, frmHTMLMain).Modificato = True
            End If
        End If
    End Sub
End Class
End Namespace
