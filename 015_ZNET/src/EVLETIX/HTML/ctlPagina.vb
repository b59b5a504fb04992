' Represents one page of the design surface as a picture box that shows the page's background
' colour and image. It hosts a `SelectionUIOverlay` that lies over the tabbed document. The
' constructor builds one child control per page object through `Metodi.selectApplet` and registers
' each with the overlay. Resizing writes the size back to the `Page` unless `Aggiorna` is
' reloading from it. Adding and removing child controls keeps `Page.Oggetti` in step, and overlay
' selection changes enable or disable the delete and properties buttons on the parent
' `frmHTMLMain`.
Namespace EVLETIX.HTML
Friend Class ctlPagina
    Inherits System.Windows.Forms.PictureBox

    ''' <summary>
    ''' The plot graph sets this when it resized the page itself, so `OnResize` does not push the
    ''' size back to the graph and start a loop.
    ''' </summary>
    Private _ResizeFromPlot As Boolean = False
    Public WriteOnly Property ResizeFromPlot() As Boolean
        Set(ByVal Value As Boolean)
            _ResizeFromPlot = Value
        End Set
    End Property
    Private mPagina As Page
    Private mOverlay As SelectionUIOverlay
    Private mModificata As Boolean
    Public Property Modificata() As Boolean
        Get
            Return mModificata
        End Get
        Set(ByVal Value As Boolean)
            mModificata = Value
        End Set
    End Property
    Public Property Overlay() As SelectionUIOverlay
        Get
            Return mOverlay
        End Get
        Set(ByVal Value As SelectionUIOverlay)
            mOverlay = Value
        End Set
    End Property
    Public ReadOnly Property Pagina() As Page
        Get
            Return mPagina
        End Get
    End Property
    Public Sub New()
        InitializeComponent()
    End Sub
    Public Sub New(ByRef p As Page, ByVal c As TD.SandDock.TabbedDocument, ByVal pg As PropertyGrid)
        InitializeComponent()
        mOverlay = New SelectionUIOverlay(Me, pg)

        ' The overlay covers the whole tabbed document and is anchored on all four sides, so it
        ' follows the document when the document resizes.
        mOverlay.Bounds = c.Bounds
        mOverlay.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top
        c.Controls.Add(mOverlay)
        mOverlay.Show()
        Me.BackColor = p.BackColor
        If p.Image.Length > 0 Then
            Me.Image = New Bitmap(IO.Path.Combine(modMain.Progetto.Cartella, "Images", p.Image))
        End If
        Me.Width = p.Width
        Me.Height = p.Height
        ' `mPagina` is assigned only after width and height are set, so the resizes raised above
        ' return early from `OnResize`.
        mPagina = p
        For Each o As ObjectBase In p.Oggetti 'controlli
            Dim ctl As Control = Metodi.selectApplet(o)
            mOverlay.AddControl(ctl)
        Next
        mOverlay.BringToFront()
        mOverlay.InitCompleted()
        Me.Focus()
        ' The handler is attached last, so selection changes raised synchronously while controls
        ' are being added above are not handled here.
        AddHandler mOverlay.SelectedControlChanged, AddressOf Overlay_SelectedControlChanged
    End Sub
    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)

        If Not Me.mPagina Is Nothing Then
            'pagina
            Select Case mPagina.Tipo
                Case TipoPagina.Immagine
                    ' Image pages clear the flag that a plot may have left set.
                    _ResizeFromPlot = False
                Case TipoPagina.Grafico
                    If Not _ResizeFromPlot Then
                        CType(Me.Controls(0), ctlPlotGraph).ResizeFromPage = True
                        ' The first child is taken to be the graph. It gets the page width and the
                        ' page height minus 40, so an 800×600 page gives an 800×560 graph.
                        ' `ResizeFromPage` is set first so the graph does not resize the page
                        ' back.
                        CType(Me.Controls(0), ctlPlotGraph).Size = New System.Drawing.Size(Me.Size.Width, Me.Size.Height - 40) 'aggiorna il bound del grafico
                    End If
                Case TipoPagina.Report, TipoPagina.ReportPivot
                    ' Report pages always snap back to the size stored in the `Page`, so resizing
                    ' one by hand is undone.
                    Me.Size = New System.Drawing.Size(Me.Pagina.Width, Me.Pagina.Height)

            End Select
            With Me.mPagina
                If Not flag Then
                    .Height = Me.Height
                    .Width = Me.Width
                End If
            End With
            If Not ParentForm Is Nothing Then
                CType(Me.ParentForm, frmHTMLMain).Modificato = True
                CType(Me.ParentForm, frmHTMLMain).Refresh()
            End If
        End If

    End Sub
    Private flag As Boolean = False
    Public Sub Aggiorna()
        With mPagina
            Me.BackColor = .BackColor
            flag = True
            If .Image.Length > 0 Then
                Me.Image = New Bitmap(IO.Path.Combine(modMain.Progetto.Cartella, "Images", .Image))
            Else
                Me.Image = Nothing
            End If

            Me.Width = .Width
            Me.Height = .Height
            flag = False
        End With
    End Sub
    Public Sub AddControl(ByVal ctl As ctlBase)
        Pagina.Oggetti.Add(ctl.JObject)
        mOverlay.AddControl(ctl)

    End Sub
    Private ReadOnly Property ParentForm() As Form
        Get
            If Not Me.Parent Is Nothing Then
                ' The parent is assumed to be a `TabbedDocument`, and its form is returned.
                Return CType(Me.Parent, TD.SandDock.TabbedDocument).ParentForm
            Else
                Return Nothing
            End If
        End Get
    End Property
    Private Sub ctlPagina_ControlRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.ControlEventArgs) Handles Me.ControlRemoved
        ' Every removed child is treated as a `ctlBase`, and its object is taken off the page's
        ' list.
        Me.Pagina.Oggetti.Remove(CType(e.Control, ctlBase).JObject)
    End Sub

    Private Sub Overlay_SelectedControlChanged(ByVal sender As Object, ByVal e As SelectedControlEventArgs)
        ' Only controls whose direct base type is `ctlBase` enable delete. Deeper subclasses and
        ' the page itself fall to the Else branch.
        If mOverlay.SelectedControl.GetType.BaseType Is GetType(ctlBase) Then
            CType(Me.ParentForm, frmHTMLMain).btnElimina.Enabled = True
            ' `ctlImage` and `ctlLabel` get no properties button.
            If (mOverlay.SelectedControl.GetType Is GetType(ctlImage)) OrElse (mOverlay.SelectedControl.GetType Is GetType(ctlLabel)) Then
                CType(Me.ParentForm, frmHTMLMain).btnProprieta.Enabled = False
            Else
                CType(Me.ParentForm, frmHTMLMain).btnProprieta.Enabled = True
            End If

        Else
            If Not ParentForm Is Nothing Then
                CType(Me.ParentForm, frmHTMLMain).btnElimina.Enabled = False
                CType(Me.ParentForm, frmHTMLMain).btnProprieta.Enabled = False
            End If
        End If
        If Not ParentForm Is Nothing Then
            CType(Me.ParentForm, frmHTMLMain).AbilitaTb()
        End If
        ' The overlay is raised again so it stays above the page's controls.
        Me.Overlay.BringToFront()
    End Sub

End Class
End Namespace
