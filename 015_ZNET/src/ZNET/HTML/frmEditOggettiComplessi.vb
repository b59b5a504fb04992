' Shows a dialog for editing the layout of a complex object. For a VarPanel it builds a scaled
' preview in pnl with a title label, a value label and a SET button. These are placed in a
' SelectionUIOverlay so the user can move and resize them. On OK, the sizes and positions are
' copied back into the same object. The constructor order matters: the overlay is created and
' shown, toFrm fills it, then it is brought to front and told initialisation is complete. The
' selection handler is attached only after all of that.
Imports System.Windows.Forms

Namespace ZNET.HTML
Public Class frmEditOggettiComplessi

#Region " COSTRUTTORE "

    Public Sub New()
        Me.New(Nothing)
    End Sub

    ''' <summary>
    ''' The object passed in is kept and later edited in place by fromFrm. toFrm reads its Tipo
    ''' immediately, so the layout is built from it during construction.
    ''' </summary>
    Public Sub New(ByVal o As ObjectBase)
        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent()
        mObject = o
        ' The overlay covers the whole of pnlEdit and is anchored on all four sides, so it keeps
        ' covering the editing area when the form is resized.
        mOverlay = New SelectionUIOverlay(pnl, Nothing)
        mOverlay.Bounds = pnlEdit.Bounds
        mOverlay.Anchor = AnchorStyles.Bottom + AnchorStyles.Left + AnchorStyles.Right + AnchorStyles.Top
        pnlEdit.Controls.Add(mOverlay)
        mOverlay.Show()
        Me.toFrm()
        Me.mOverlay.BringToFront()
        Me.mOverlay.InitCompleted()
        Me.Focus()
        AddHandler mOverlay.SelectedControlChanged, AddressOf Me.Overlay_SelectedControlChanged
    End Sub

    Public Property Overlay() As SelectionUIOverlay
        Get
            Return mOverlay
        End Get
        Set(ByVal value As SelectionUIOverlay)
            mOverlay = value
        End Set
    End Property
#End Region

#Region " VARIABILI "

    ''' <summary>
    ''' Only fromFrm writes to this object, so properties change only when OK is pressed.
    ''' </summary>
    Private mObject As ObjectBase
    Private mOverlay As SelectionUIOverlay

#End Region

#Region " SUBs/FUNCTIONs "

    Private Sub toFrm()
        Select Case mObject.Tipo
            Case tipoApplet.VarPanel
                Dim vp As jVarPanel = CType(mObject, jVarPanel)

                pnl.Size = New Size(vp.Width, vp.Height)
                ' Centres the preview inside pnlEdit using integer division. For example, a
                ' pnlEdit 600 wide and a panel 200 wide give X = (600 - 200) \ 2 = 200.
                pnl.Location = New Point((pnlEdit.Width - vp.Width) \ 2, (pnlEdit.Height - vp.Height) \ 2)
                pnl.BackColor = vp.BackColor
                pnl.ForeColor = Color.Black
                pnl.BorderStyle = BorderStyle.FixedSingle

                Dim lblTitolo As New Label()
                lblTitolo.Name = "LabelTitolo"
                lblTitolo.Size = New Size(vp.LabelWidth, vp.LabelHeight)
                lblTitolo.Location = New Point(vp.LabelX, vp.LabelY)
                lblTitolo.Text = vp.Label
                lblTitolo.Font = vp.FontLabel
                lblTitolo.ForeColor = vp.ForeColor


                Me.mOverlay.AddControl(lblTitolo)

                Dim lblVar As New Label()
                lblVar.Name = "LabelVar"
                lblVar.Size = New Size(vp.VarWidth, vp.VarHeight)
                lblVar.Location = New Point(vp.VarX, vp.VarY)
                ' Builds a sample value with DecDigit zeros after the point. DecDigit 2 gives
                ' "0.00", and DecDigit 0 replaces the string with plain "0".
                Dim s As String = "0"
                s &= "."
                If vp.DecDigit = 0 Then
                    s = "0"
                Else
                    For i As Integer = 1 To vp.DecDigit
                        s &= "0"
                    Next
                End If
                lblVar.Text = s
                lblVar.BorderStyle = BorderStyle.FixedSingle
                lblVar.BackColor = Color.White
                lblVar.ForeColor = Color.Black
                lblVar.Font = vp.FontVariabile
                ' These handlers keep the SET button beside the value label whenever the label is
                ' dragged or resized in the overlay.
                AddHandler lblVar.LocationChanged, AddressOf Me.lblVar_LocationChanged
                AddHandler lblVar.SizeChanged, AddressOf Me.lblVar_SizeChanged

                Me.mOverlay.AddControl(lblVar)

                Dim btnSet As New Button()
                btnSet.Name = "ButtonSet"
                btnSet.Size = New Size(70, 32)
                ' The button sits 10 pixels right of the value label's right edge, aligned to its
                ' top. Left 20 and Width 100 give X = 130.
                btnSet.Location = New Point(lblVar.Left + lblVar.Width + 10, lblVar.Top)
                btnSet.Text = "SET"
                btnSet.Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
                btnSet.BackColor = SystemColors.ControlDark
                ' A read-only panel still gets the button, only hidden, so the lookups by name in
                ' the handlers still find it.
                btnSet.Visible = Not vp.Read_Only


                Me.mOverlay.AddControl(btnSet)
                ' The variable selector is loaded only at run time. Its flag is raised just while
                ' Variabile is assigned, then lowered before Edit(True) is called.
                If Not Me.DesignMode Then
                    selVar.flag = True
                    selVar.Variabile = vp.Variabile
                    selVar.flag = False
                    selVar.Edit(True)
                End If

                vp = Nothing

        End Select
    End Sub

    ''' <summary>
    ''' Reads the controls back from pnl by the names given in toFrm. Their Left and Top are
    ''' relative to pnl, so they are stored as offsets inside the panel. The handlers are detached
    ''' so that later changes to the label no longer move the button.
    ''' </summary>
    Private Sub fromFrm()
        Select Case mObject.Tipo
            Case tipoApplet.VarPanel
                Dim vp As jVarPanel = CType(mObject, jVarPanel)
                vp.Width = pnl.Width
                vp.Height = pnl.Height
                Dim lblTitolo As Label = CType(pnl.Controls("LabelTitolo"), Label)
                vp.LabelWidth = lblTitolo.Width
                vp.LabelHeight = lblTitolo.Height
                vp.LabelX = lblTitolo.Left
                vp.LabelY = lblTitolo.Top
                Dim lblVar As Label = CType(pnl.Controls("LabelVar"), Label)
                vp.VarWidth = lblVar.Width
                vp.VarHeight = lblVar.Height
                vp.VarX = lblVar.Left
                vp.VarY = lblVar.Top
                RemoveHandler lblVar.LocationChanged, AddressOf Me.lblVar_LocationChanged
                RemoveHandler lblVar.SizeChanged, AddressOf Me.lblVar_SizeChanged
                vp.Variabile = Me.selVar.Variabile
                vp = Nothing

        End Select
    End Sub

#End Region

#Region "OVERLAY"



#End Region

#Region " EVENTs "

    Private Sub frmEditOggettiComplessi_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Both controls are checked because the value label gets this handler before the SET button
    ''' has been added.
    ''' </summary>
    Private Sub lblVar_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If pnl.Controls("LabelVar") IsNot Nothing AndAlso _
        pnl.Controls("ButtonSet") IsNot Nothing Then
            Dim btn As Button = CType(pnl.Controls("ButtonSet"), Button)
            Dim lblVar As Label = CType(pnl.Controls("LabelVar"), Label)
            btn.Location = New Point(lblVar.Left + lblVar.Width + 10, lblVar.Top)
        End If
    End Sub

    Private Sub lblVar_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If pnl.Controls("LabelVar") IsNot Nothing AndAlso pnl.Controls("ButtonSet") IsNot Nothing Then
            Dim btn As Button = CType(pnl.Controls("ButtonSet"), Button)
            Dim lblVar As Label = CType(pnl.Controls("LabelVar"), Label)
            btn.Location = New Point(lblVar.Left + lblVar.Width + 10, lblVar.Top)
        End If
    End Sub

    ''' <summary>
    ''' A selected Button is deselected at once, so the SET button cannot be moved or resized
    ''' directly; its place always follows the value label.
    ''' </summary>
    Private Sub Overlay_SelectedControlChanged(ByVal sender As Object, ByVal e As SelectedControlEventArgs)
        Select Case mObject.Tipo
            Case tipoApplet.VarPanel
                If Me.mOverlay.SelectedControl.GetType() Is GetType(Button) Then
                    Me.mOverlay.SelectControl(Nothing, False)
                End If
        End Select
        Me.mOverlay.BringToFront()
    End Sub

#End Region

    ''' <summary>
    ''' Cancel never calls fromFrm, so only OK changes the edited object.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me.fromFrm()
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAnnulla.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
End Namespace
