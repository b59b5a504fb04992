' Turns a row of module buttons into drag sources. Pressing the mouse on a button builds a
' jModulo, sets its Tipo to the matching tipoApplet member and starts a copy drag carrying that
' value. A drag starts only once a container has been assigned through CtlContainer, so the host
' must set that property before the toolbar does anything. Two handlers shared by all thirteen
' buttons tint the button under the pointer and restore the system colour when the pointer leaves.
Imports ZNET.HTML
Namespace ZNET.HTML
Friend Class ZtoolbarModuli

    ''' <summary>
    ''' Set by the host through CtlContainer; in this class it is only tested against Nothing, as
    ''' the gate that lets the MouseDown handlers start a drag.
    ''' </summary>
    Private mCtlContainer As ctlPagina

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Replaces every "Z" in the caption, so "Z10DIN" becomes "CC10DIN"; btn must not be Nothing.
    ''' </summary>
    Private Sub Z2CC(ByVal btn As Windows.Forms.Button)
        btn.Text = btn.Text.Replace("Z", "CC")
    End Sub
    'setta il controllo contenitore
    Public Property CtlContainer() As ctlPagina
        Get
            Return mCtlContainer
        End Get
        Set(ByVal value As ctlPagina)
            ' Assigning Nothing turns dragging off again, because every MouseDown handler tests
            ' this field before calling Nuovo.
            mCtlContainer = value
        End Set
    End Property

    ''' <summary>
    ''' Only the Tipo value goes on the drag, not the jModulo itself, so a drop target must read the
    ''' data as a tipoApplet value and accept the Copy effect. DoDragDrop does not return until the
    ''' drag ends.
    ''' </summary>
    Private Sub Nuovo(ByVal o As jModulo)
        Me.DoDragDrop(o.Tipo, DragDropEffects.Copy)
    End Sub

    ''' <summary>
    ''' The drag starts on MouseDown itself, so even a plain click enters the drag loop; the
    ''' handlers below repeat this pattern and differ only in the tipoApplet member they set.
    ''' </summary>
    Private Sub btnZDIN_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnZDIN.MouseDown
        Dim o As New jModulo
        o.Tipo = tipoApplet.ZDIN
        ' With no container assigned, the press is ignored and no drag begins.
        If mCtlContainer IsNot Nothing Then Nuovo(o)
    End Sub
    Private Sub btnZDOUT_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnZDOUT.MouseDown
        Dim o As New jModulo
        o.Tipo = tipoApplet.ZDOUT
        If mCtlContainer IsNot Nothing Then Nuovo(o)
    End Sub
    Private Sub btnZPID_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnZPID.MouseDown
        Dim o As New jModulo
        o.Tipo = tipoApplet.ZPID
        If mCtlContainer IsNot Nothing Then Nuovo(o)
    End Sub
    Private Sub btnZDAQ_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnZDAQ.MouseDown
        Dim o As New jModulo
        o.Tipo = tipoApplet.ZDAQ
        If mCtlContainer IsNot Nothing Then Nuovo(o)
    End Sub
    Private Sub btnZ10DIN_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnZ10DIN.MouseDown
        Dim o As New jModulo
        o.Tipo = tipoApplet.Z10DIN
        If mCtlContainer IsNot Nothing Then Nuovo(o)
    End Sub
    Private Sub btnZ10DOUT_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnZ10DOUT.MouseDown
        Dim o As New jModulo
        o.Tipo = tipoApplet.Z10DOUT
        If mCtlContainer IsNot Nothing Then Nuovo(o)
    End Sub
    Private Sub btnZ4RTD_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnZ4RTD.MouseDown
        Dim o As New jModulo
        o.Tipo = tipoApplet.Z4RTD
        If mCtlContainer IsNot Nothing Then Nuovo(o)
    End Sub
    Private Sub btnZ4TC_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnZ4TC.MouseDown
        Dim o As New jModulo
        o.Tipo = tipoApplet.Z4TC
        If mCtlContainer IsNot Nothing Then Nuovo(o)
    End Sub
    Private Sub btnZ8AI_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnZ8AI.MouseDown
        Dim o As New jModulo
        o.Tipo = tipoApplet.Z8AI
        If mCtlContainer IsNot Nothing Then Nuovo(o)
    End Sub
    Private Sub btnZ3AO_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnZ3AO.MouseDown
        Dim o As New jModulo
        o.Tipo = tipoApplet.Z3AO
        If mCtlContainer IsNot Nothing Then Nuovo(o)
    End Sub
    Private Sub btnZ4AI_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnZ4AI.MouseDown
        Dim o As New jModulo
        o.Tipo = tipoApplet.Z4AI
        If mCtlContainer IsNot Nothing Then Nuovo(o)
    End Sub
    Private Sub btnZ3RTD_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnZ3RTD.MouseDown
        Dim o As New jModulo
        o.Tipo = tipoApplet.Z3RTD
        If mCtlContainer IsNot Nothing Then Nuovo(o)
    End Sub
    Private Sub btnZDIO_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles btnZDIO.MouseDown
        Dim o As New jModulo
        o.Tipo = tipoApplet.ZDIO
        If mCtlContainer IsNot Nothing Then Nuovo(o)
    End Sub
    Private Sub btn_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZDIN.MouseEnter, btnZDOUT.MouseEnter, btnZPID.MouseEnter, btnZDAQ.MouseEnter, _
                                                                                            btnZ10DIN.MouseEnter, btnZ10DOUT.MouseEnter, btnZ4RTD.MouseEnter, btnZ4TC.MouseEnter, _
                                                                                            btnZ8AI.MouseEnter, btnZ3AO.MouseEnter, btnZ4AI.MouseEnter, btnZ3RTD.MouseEnter, _
                                                                                            btnZDIO.MouseEnter
        ' The CType cast succeeds because the Handles list names only Button controls; attaching
        ' another kind of control here would throw.
        CType(sender, Button).BackColor = Color.PaleGreen
    End Sub
    Private Sub btn_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZDIN.MouseLeave, btnZDOUT.MouseLeave, btnZPID.MouseLeave, btnZDAQ.MouseLeave, _
                                                                                            btnZ10DIN.MouseLeave, btnZ10DOUT.MouseLeave, btnZ4RTD.MouseLeave, btnZ4TC.MouseLeave, _
                                                                                            btnZ8AI.MouseLeave, btnZ3AO.MouseLeave, btnZ4AI.MouseLeave, btnZ3RTD.MouseLeave, _
                                                                                            btnZDIO.MouseLeave
        ' Sets the standard control colour rather than the button's earlier colour, so any
        ' BackColor set in the designer is lost after the first hover.
        CType(sender, Button).BackColor = SystemColors.Control

    End Sub
End Class
End Namespace
