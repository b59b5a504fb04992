' Shows a jModulo at a fixed 130x350 size, with a background image chosen from resources by the
' module's Tipo and labels for its index and tag name. The index label is moved to a per-type
' position to match each background. Moving the control updates the model and sets Modificato on
' the parent frmHTMLMain, while the size is held constant. ControllaVariabili returns False.
Namespace ZNET.HTML
Friend Class ctlModulo

    Public Sub New(ByVal o As jModulo)
        InitializeComponent()

        mJObject = o
        lblNumModulo.Text = o.ModuleIndex.ToString
        lblNome.Text = o.TagName
        ' The resource key is the enum member's name, so tipoApplet.PotFlow looks up PotFlow. A
        ' type with no matching resource gets Nothing from GetObject and shows no background.
        Me.BackgroundImage = CType(Risorse.ImmModuli.ResourceManager.GetObject(o.Tipo.ToString), Bitmap)
        ' Several types share a position; for example, LabelPanel, MIXAbit and both PSM types use
        ' 57,257. Types not listed keep the designer's position.
        Select Case o.Tipo
            Case tipoApplet.PotFlow
                lblNumModulo.Location = New Point(52, 181)
            Case tipoApplet.EtoB
                lblNumModulo.Location = New Point(57, 37)
            Case tipoApplet.ProcessBar
                lblNumModulo.Location = New Point(57, 277)
            Case tipoApplet.LabelPanel
                lblNumModulo.Location = New Point(57, 257)
            Case tipoApplet.LED
                lblNumModulo.Location = New Point(53, 182)
            Case tipoApplet.MIXAbit
                lblNumModulo.Location = New Point(57, 257)
            Case tipoApplet.SHDM
                lblNumModulo.Location = New Point(52, 182)
            Case tipoApplet.AxB
                lblNumModulo.Location = New Point(52, 182)
            Case tipoApplet.FIlter
                lblNumModulo.Location = New Point(52, 182)
            Case tipoApplet.XTicker
                lblNumModulo.Location = New Point(52, 182)
            Case tipoApplet.PSM_DigIngr_Par
                lblNumModulo.Location = New Point(57, 257)
            Case tipoApplet.PSM_DigIngr_SCons_Alarm
                lblNumModulo.Location = New Point(57, 257)
            Case tipoApplet.ConfAuto_SHDM
                lblNumModulo.Location = New Point(52, 281)
        End Select
    End Sub

    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)

        ' Any resize snaps back to 130x350. Setting the same size again raises no further resize,
        ' so this cannot loop. The model's Width and Height are not updated here.
        Me.Size = New Size(130, 350)

    End Sub

    Protected Overrides Sub OnLocationChanged(ByVal e As System.EventArgs)
        If Not mJObject Is Nothing Then
            Dim o As ObjectBase
            o = mJObject
            o.Left = Me.Left
            o.Top = Me.Top
            If Not Me.ParentForm Is Nothing Then
                CType(Me.ParentForm, frmHTMLMain).Modificato = True
            End If
        End If
    End Sub

    Friend Overrides Sub RefreshCtl()
        MyBase.RefreshCtl()
        With CType(mJObject, jModulo)
            ' Only the labels are refreshed. The background image and label position stay as the
            ' constructor set them, even if Tipo changes.
            lblNumModulo.Text = .ModuleIndex.ToString
            lblNome.Text = .TagName
        End With
    End Sub

    Protected Overrides Function ControllaVariabili() As Boolean
        Return False
    End Function



End Class
End Namespace
