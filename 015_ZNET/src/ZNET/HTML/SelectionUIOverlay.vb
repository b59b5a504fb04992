Imports System.Xml.Serialization

Namespace ZNET.HTML

''' <summary>
''' Argomenti di SelectionUIOverlay.SelectedControlChanged: il controllo ora selezionato.
''' </summary>
Public Class SelectedControlEventArgs
    Inherits EventArgs

    Private mControl As Control

    Public Sub New(ByVal ctl As Control)
        mControl = ctl
    End Sub

    Public ReadOnly Property SelectedControl() As Control
        Get
            Return mControl
        End Get
    End Property
End Class

''' <summary>
''' Design surface of a page (or of the panel of frmEditOggettiComplessi): the elements are children of
''' the host control; the overlay selects them with the mouse, moves them (left button drag), resizes
''' them (drag of the grip at the bottom-right corner), snapping to modMain.DimensioneGriglia, frames the
''' selection on the host, shows it in the property grid and places the applets dropped from the
''' toolboxes. Copy/Paste/Delete work on the selected element of a ctlPagina.
''' The overlay itself takes no room (its size stays 0x0), so the host and its elements stay visible
''' under it; callers still give it bounds, show it and bring it to front.
''' </summary>
Public Class SelectionUIOverlay
    Inherits System.Windows.Forms.Control

#Region "Costanti"
    ''' <summary>Side of the resize grip, in pixels.</summary>
    Private Const GRIP As Integer = 7
#End Region

#Region "Dichiarazioni"
    Private mHost As Control
    Private mPG As PropertyGrid
    Private mSelected As Control
    Private mInit As Boolean

    ' trascinamento
    Private mDrag As Boolean
    Private mResize As Boolean
    Private mStartMouse As Point
    Private mStartBounds As Rectangle

    ''' <summary>The copied element, as XML, and its type.</summary>
    Private mAppunti As String
    Private mTipoAppunti As Type

    Public Event SelectedControlChanged(ByVal sender As Object, ByVal e As SelectedControlEventArgs)
#End Region

#Region "Costruttori"
    Public Sub New(ByVal host As Control, ByVal pg As PropertyGrid)
        MyBase.New()
        mHost = host
        mPG = pg
        mSelected = host
        AddHandler mHost.Paint, AddressOf Host_Paint
        AddHandler mHost.MouseDown, AddressOf Host_MouseDown
        If TypeOf mHost Is ctlPagina Then
            mHost.AllowDrop = True
            AddHandler mHost.DragEnter, AddressOf Host_DragEnter
            AddHandler mHost.DragDrop, AddressOf Host_DragDrop
        End If
    End Sub
#End Region

#Region "Proprietà"
    ''' <summary>The selected element; the host when no element is selected.</summary>
    Public ReadOnly Property SelectedControl() As Control
        Get
            Return mSelected
        End Get
    End Property
#End Region

#Region "Metodi pubblici"
    ''' <summary>Places an element on the host and makes it selectable and movable.</summary>
    Public Sub AddControl(ByVal ctl As Control)
        If Not mHost.Controls.Contains(ctl) Then mHost.Controls.Add(ctl)
        Aggancia(ctl)
        If mInit Then SelectControl(ctl, True)
    End Sub

    ''' <summary>Called once the host holds its elements: selects the host.</summary>
    Public Sub InitCompleted()
        mInit = True
        SelectControl(Nothing, False)
    End Sub

    ''' <summary>
    ''' Selects an element (Nothing = the host). notify True raises SelectedControlChanged.
    ''' </summary>
    Public Sub SelectControl(ByVal ctl As Control, ByVal notify As Boolean)
        If ctl Is Nothing Then ctl = mHost
        mSelected = ctl
        mHost.Invalidate()
        If mPG IsNot Nothing AndAlso mInit Then mPG.SelectedObject = mSelected
        If notify Then RaiseEvent SelectedControlChanged(Me, New SelectedControlEventArgs(mSelected))
    End Sub

    ''' <summary>Redraws the selection frame and the property grid after an element changed.</summary>
    Public Sub RefreshSelection()
        mHost.Invalidate()
        If mSelected IsNot Nothing Then mSelected.Invalidate()
        If mPG IsNot Nothing Then mPG.Refresh()
    End Sub

    ''' <summary>Keeps a copy of the selected page element.</summary>
    Public Sub Copy()
        Dim ctl As ctlBase = TryCast(mSelected, ctlBase)
        If ctl Is Nothing OrElse ctl.JObject Is Nothing Then Return
        mTipoAppunti = ctl.JObject.GetType()
        Using sw As New IO.StringWriter()
            Dim xs As New XmlSerializer(mTipoAppunti)
            xs.Serialize(sw, ctl.JObject)
            mAppunti = sw.ToString()
        End Using
    End Sub

    ''' <summary>Adds a new element made from the copy, moved down-right by one grid step.</summary>
    Public Sub Paste()
        Dim pag As ctlPagina = TryCast(mHost, ctlPagina)
        If pag Is Nothing OrElse mAppunti Is Nothing Then Return
        Dim o As ObjectBase
        Using sr As New IO.StringReader(mAppunti)
            o = CType(New XmlSerializer(mTipoAppunti).Deserialize(sr), ObjectBase)
        End Using
        Dim spost As Size = Passo()
        o.Left += spost.Width
        o.Top += spost.Height
        Dim ctl As ctlBase = Metodi.selectApplet(o)
        If ctl Is Nothing Then Return
        pag.AddControl(ctl)
        SelectControl(ctl, True)
    End Sub

    ''' <summary>Removes the selected element from the host (and so from the page).</summary>
    Public Sub Delete()
        If mSelected Is Nothing OrElse mSelected Is mHost Then Return
        Dim ctl As Control = mSelected
        mHost.Controls.Remove(ctl)
        ctl.Dispose()
        SelectControl(Nothing, True)
    End Sub
#End Region

#Region "Metodi privati"
    ''' <summary>The overlay covers nothing: see the class remarks.</summary>
    Protected Overrides Sub SetBoundsCore(ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer, ByVal specified As BoundsSpecified)
        MyBase.SetBoundsCore(x, y, 0, 0, specified)
    End Sub

    Private Sub Aggancia(ByVal c As Control)
        AddHandler c.MouseDown, AddressOf Elemento_MouseDown
        AddHandler c.MouseMove, AddressOf Elemento_MouseMove
        AddHandler c.MouseUp, AddressOf Elemento_MouseUp
        For Each figlio As Control In c.Controls
            Aggancia(figlio)
        Next
    End Sub

    ''' <summary>The element of the host that holds c (c itself for a direct child).</summary>
    Private Function Elemento(ByVal c As Control) As Control
        Do While c IsNot Nothing AndAlso c.Parent IsNot mHost
            c = c.Parent
        Loop
        Return c
    End Function

    Private Function Passo() As Size
        Dim g As Size = modMain.DimensioneGriglia
        If g.Width <= 0 OrElse g.Height <= 0 Then g = New Size(1, 1)
        Return g
    End Function

    Private Function Aggancia(ByVal v As Integer, ByVal griglia As Integer) As Integer
        Return CInt(Math.Round(v / griglia)) * griglia
    End Function
#End Region

#Region "Eventi"
    Private Sub Elemento_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        Dim el As Control = Elemento(CType(sender, Control))
        If el Is Nothing Then Return
        If el IsNot mSelected Then SelectControl(el, True)
        If e.Button <> MouseButtons.Left Then Return
        mStartMouse = Control.MousePosition
        mStartBounds = el.Bounds
        Dim p As Point = el.PointToClient(mStartMouse)
        mResize = (p.X >= el.Width - GRIP AndAlso p.Y >= el.Height - GRIP)
        mDrag = Not mResize
    End Sub

    Private Sub Elemento_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs)
        If Not (mDrag OrElse mResize) OrElse e.Button <> MouseButtons.Left Then Return
        Dim el As Control = mSelected
        If el Is Nothing OrElse el Is mHost Then Return
        Dim dx As Integer = Control.MousePosition.X - mStartMouse.X
        Dim dy As Integer = Control.MousePosition.Y - mStartMouse.Y
        Dim g As Size = Passo()
        If mDrag Then
            el.Location = New Point(Math.Max(0, Aggancia(mStartBounds.X + dx, g.Width)), Math.Max(0, Aggancia(mStartBounds.Y + dy, g.Height)))
        Else
            el.Size = New Size(Math.Max(g.Width, Aggancia(mStartBounds.Width + dx, g.Width)), Math.Max(g.Height, Aggancia(mStartBounds.Height + dy, g.Height)))
        End If
        mHost.Invalidate()
    End Sub

    Private Sub Elemento_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs)
        If mDrag OrElse mResize Then
            mDrag = False
            mResize = False
            RefreshSelection()
        End If
    End Sub

    Private Sub Host_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs)
        SelectControl(Nothing, True)
    End Sub

    Private Sub Host_Paint(ByVal sender As Object, ByVal e As PaintEventArgs)
        If mSelected Is Nothing OrElse mSelected Is mHost Then Return
        Dim r As Rectangle = mSelected.Bounds
        r.Inflate(2, 2)
        Using pen As New Pen(Color.Blue)
            pen.DashStyle = Drawing2D.DashStyle.Dash
            e.Graphics.DrawRectangle(pen, r)
        End Using
        e.Graphics.FillRectangle(Brushes.Blue, New Rectangle(r.Right - 3, r.Bottom - 3, 6, 6))
    End Sub

    Private Sub Host_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs)
        If e.Data.GetDataPresent(GetType(tipoApplet)) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    ''' <summary>An applet dropped from a toolbox becomes a new element where it was dropped.</summary>
    Private Sub Host_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs)
        If Not e.Data.GetDataPresent(GetType(tipoApplet)) Then Return
        Dim tipo As tipoApplet = CType(e.Data.GetData(GetType(tipoApplet)), tipoApplet)
        Dim o As ObjectBase = Metodi.selectObject(tipo)
        If o Is Nothing Then Return
        Dim p As Point = mHost.PointToClient(New Point(e.X, e.Y))
        Dim g As Size = Passo()
        o.Left = Aggancia(p.X, g.Width)
        o.Top = Aggancia(p.Y, g.Height)
        Dim ctl As ctlBase = Metodi.selectApplet(o)
        If ctl Is Nothing Then Return
        CType(mHost, ctlPagina).AddControl(ctl)
        SelectControl(ctl, True)
        CType(mHost.FindForm(), frmHTMLMain).Modificato = True
    End Sub
#End Region

End Class
End Namespace
