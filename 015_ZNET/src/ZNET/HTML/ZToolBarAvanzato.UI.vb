' Offers a palette of buttons from which the user drags new page elements. Pressing a button, once
' CtlContainer has been assigned, builds a new instance of the matching ObjectBase subclass and
' starts a copy drag that carries only that instance's Tipo value. Hovered buttons turn pale green
' and go back to the standard control color when the pointer leaves, showing which item is about
' to be dragged.
Imports System.Windows.Forms

Namespace ZNET.HTML
Friend Class ZToolBarAvanzato

    Public Sub New()
        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        'Da aggiungere dopo la chiamata a InitializeComponent()
    End Sub

#Region " Codice proprio "

#End Region

#Region " Classi "
    ''' <summary>
    ''' The owner must set this before dragging works. While it is Nothing, every MouseDown handler
    ''' does nothing, and within this class it acts only as that check.
    ''' </summary>
    Private mCtlContainer As ctlPagina
    Public Property CtlContainer() As ctlPagina
        Get
            Return mCtlContainer
        End Get
        Set(ByVal Value As ctlPagina)
            mCtlContainer = Value
        End Set
    End Property
#End Region

#Region " Eventi "
    Private Sub btnBar_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnBar.MouseDown
        ' The drag starts on MouseDown rather than Click, so the user can press and drag in a
        ' single gesture.
        If Not mCtlContainer Is Nothing Then
            Nuovo(New jBarGraph)
        End If
    End Sub
    Private Sub btnLblPanel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnLblPanel.MouseDown
        If Not mCtlContainer Is Nothing Then
            Nuovo(New jLabelPanel)
        End If
    End Sub

    Private Sub btnVarPanel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnVarPanel.MouseDown
        If Not mCtlContainer Is Nothing Then
            Nuovo(New jVarPanel)
        End If
    End Sub
    Private Sub btnGraphTrend_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnGraphTrend.MouseDown
        If Not mCtlContainer Is Nothing Then
            Nuovo(New jTrendGraph)
        End If
    End Sub
    Private Sub btnLed_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnLed.MouseDown
        If Not mCtlContainer Is Nothing Then
            Nuovo(New jLed)
        End If
    End Sub
    Private Sub btnACPM_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If Not mCtlContainer Is Nothing Then
            Nuovo(New jACPMsimulator)
        End If
    End Sub
    Private Sub btnToggle_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnToggle.MouseDown
        If Not mCtlContainer Is Nothing Then
            Nuovo(New jButtonToggle)
        End If
    End Sub
    Private Sub btnMultiImage_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnMultiImage.MouseDown
        If Not mCtlContainer Is Nothing Then
            Nuovo(New jMultiImage)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Control.DoDragDrop blocks until the drag is dropped or cancelled. The drop target receives
    ''' the Tipo value as its data, and this class does not keep the instance the caller built.
    ''' </summary>
    Private Sub Nuovo(ByVal o As ObjectBase)
        DoDragDrop(o.Tipo, DragDropEffects.Copy)
    End Sub

    Private Sub btn_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVarPanel.MouseEnter, btnLblPanel.MouseEnter, btnBar.MouseEnter, btnGraphTrend.MouseEnter, btnLed.MouseEnter, btnToggle.MouseEnter, btnMultiImage.MouseEnter
        ' The cast holds because only buttons are listed in the Handles clause.
        CType(sender, System.Windows.Forms.Button).BackColor = System.Drawing.Color.PaleGreen
    End Sub

    Private Sub btn_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVarPanel.MouseLeave, btnLblPanel.MouseLeave, btnBar.MouseLeave, btnGraphTrend.MouseLeave, btnLed.MouseLeave, btnToggle.MouseLeave, btnMultiImage.MouseLeave
        ' SystemColors.Control restores the system's default button face instead of a fixed color,
        ' so the button follows the current theme.
        CType(sender, System.Windows.Forms.Button).BackColor = System.Drawing.SystemColors.Control
    End Sub
End Class
End Namespace
