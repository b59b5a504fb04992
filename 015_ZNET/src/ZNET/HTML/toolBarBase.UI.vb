' Offers a smaller palette of two buttons. Once CtlContainer is set, a press starts a copy drag
' that carries the Tipo value of a new jLabel or jImage instance, and hovering highlights a button
' in pale green until the pointer leaves.
Imports System.Windows.Forms

Namespace ZNET.HTML
Friend Class toolBarBase

    Public Sub New()
        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
    End Sub

#Region " Codice proprio "

#End Region

#Region " Classi "
    ''' <summary>
    ''' This acts as the gate for dragging: while it is Nothing, pressing a button starts no drag.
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
    Private Sub btnLabel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnLabel.MouseDown
        If Not mCtlContainer Is Nothing Then
            Nuovo(New jLabel)
        End If
    End Sub
    Private Sub btnImage_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnImage.MouseDown
        If Not mCtlContainer Is Nothing Then
            Nuovo(New jImage)
        End If
    End Sub
#End Region

    Private Sub Nuovo(ByVal o As ObjectBase)
        ' The call blocks until the drop or cancel. Only Tipo travels with the drag, and Copy is
        ' the only effect it allows.
        DoDragDrop(o.Tipo, DragDropEffects.Copy)
    End Sub

    Private Sub btn_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLabel.MouseEnter, btnImage.MouseEnter
        ' The cast holds because only the two buttons are wired to this handler.
        CType(sender, System.Windows.Forms.Button).BackColor = System.Drawing.Color.PaleGreen
    End Sub

    Private Sub btn_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLabel.MouseLeave, btnImage.MouseLeave
        CType(sender, System.Windows.Forms.Button).BackColor = System.Drawing.SystemColors.Control
    End Sub
End Class
End Namespace
