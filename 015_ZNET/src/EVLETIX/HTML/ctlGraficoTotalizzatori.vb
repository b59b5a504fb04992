Namespace EVLETIX.HTML
Partial Friend Class ctlGraficoTotalizzatori

    ''' <summary>
    ''' This is a one-shot flag, cleared by the next OnResize. Only that resize is kept; any other
    ''' resize is reverted to the model's size.
    ''' </summary>
    Private _ResizeFromPage As Boolean = False
    Public WriteOnly Property ResizeFromPage() As Boolean
        Set(ByVal Value As Boolean)
            _ResizeFromPage = Value
        End Set
    End Property
    Public Sub New(ByRef o As jGraficoTotalizzatori)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        mJObject = o

        'visualizzazione
        Me.BackColor = Color.White
        Me.Location = New Point(o.Left, o.Top)
        Me.Size = New Size(o.Width, o.Height)

    End Sub


    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        If _ResizeFromPage Then
            'vengo dal resize della pagina modificato...
            _ResizeFromPage = False

            If Not (mJObject Is Nothing) Then

                With mJObject
                    .Height = Me.Height
                    .Width = Me.Width
                End With
                If Not (Me.ParentForm Is Nothing) Then
                    CType(Me.ParentForm, frmHTMLMain).Modificato = True
                End If
                Me.Refresh()
            End If
        Else
            'il ridimensionamento è arrivato da codice...

            If Not (mJObject Is Nothing) Then

                With mJObject
                    ' Setting Height re-enters OnResize, which restores both dimensions. The
                    ' recursion stops once the control matches the model.
                    Me.Height = .Height
                    Me.Width = .Width
                End With
                Me.Refresh()
            End If

        End If

    End Sub

    ''' <summary>
    ''' Position is locked to the model: any move is undone, so the chart moves only through
    ''' mJObject.Left and Top.
    ''' </summary>
    Protected Overrides Sub OnLocationChanged(ByVal e As System.EventArgs)
        If Not (mJObject Is Nothing) Then

            With mJObject
                Me.Left = .Left
                Me.Top = .Top
            End With
            If Not (Me.ParentForm Is Nothing) Then
                CType(Me.ParentForm, frmHTMLMain).Refresh()
            End If
            ' Parent must be a ctlPagina, or this cast throws. The control is reselected in its
            ' overlay after every location change once it has a parent.
            If Not (Me.Parent Is Nothing) Then
                CType(Me.Parent, ctlPagina).Overlay.SelectControl(Me, True)
            End If
            Me.Refresh()

        End If
    End Sub
    Friend Overrides Sub RefreshCtl()
        MyBase.RefreshCtl()
        Me.Refresh()
    End Sub
    Public Overrides Sub Refresh()
        MyBase.Refresh()
        Me.BackColor = Color.White

    End Sub

    Friend Overrides Sub SelezioneVariabili()

    End Sub

    Protected Overrides Sub DisegnaBordo(ByVal errore As Boolean)

    End Sub

    ''' <summary>
    ''' Always False, so this chart never shows an error border and binds no variable.
    ''' </summary>
    Protected Overrides Function ControllaVariabili() As Boolean
        Return False
    End Function
End Class
End Namespace
