' A dialog that edits a jMultiImage: up to ten image entries, each with an image, a from/to value
' range and a default flag, plus a variable picked in SelVar. On load, toFrm copies the object's
' first ten images into the ten fixed selector controls and its variable into SelVar. Pressing
' btnChiudi runs fromFrm, which rebuilds the image list from all ten controls, and then returns
' OK. The DefaultChanged handler clears the default flag on every control except the one just
' marked. The caller reads the result through Impostazioni.
Namespace ZNET.HTML
Friend Class frmSelMultiImages


    ''' <summary>
    ''' The object being edited, as passed to the constructor, so fromFrm writes into the caller's
    ''' instance. If Nothing was passed, a new instance is created on close and can only be reached
    ''' through Impostazioni.
    ''' </summary>
    Private mJMultiImage As jMultiImage

#Region "New"
    Public Sub New(ByVal o As jMultiImage, Optional ByVal onlyImages As Boolean = False)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        mJMultiImage = o

        ' When only images are wanted, the variable selector is hidden and the form is shrunk to a
        ' fixed height of 488.
        If onlyImages = True Then
            SelVar.Visible = False
            Me.Height = 488
        End If

    End Sub
#End Region

#Region "Form"

    Private Sub frmSelMultiImages_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Res.CommonRes.IconWebEditor
        toFrm()
    End Sub
#End Region

#Region "Metodi privati"
    Private Sub toFrm()
        ' Carica le informazioni nel form
        If Not mJMultiImage Is Nothing Then
            ' Each block below fills one control only if the list has an entry at that index. For
            ' example, three images fill controls 1 to 3 and leave 4 to 10 as they were. Entries
            ' past the tenth are never shown, and because fromFrm clears the list, they are lost
            ' on close.
            Dim ctl As ctlSelezionaImmagine
            Dim imDefSet As Boolean = False
            With mJMultiImage
                If .Images.Count > 0 Then
                    ctl = CtlSelezionaImmagine1
                    restoreImagesEntry(ctl, .Images(0))
                    If .Images(0).IsDefault Then imDefSet = True
                End If

                If .Images.Count > 1 Then
                    ctl = CtlSelezionaImmagine2
                    restoreImagesEntry(ctl, .Images(1))
                    If .Images(1).IsDefault Then imDefSet = True
                End If

                If .Images.Count > 2 Then
                    ctl = CtlSelezionaImmagine3
                    restoreImagesEntry(ctl, .Images(2))
                    If .Images(2).IsDefault Then imDefSet = True
                End If

                If .Images.Count > 3 Then
                    ctl = CtlSelezionaImmagine4
                    restoreImagesEntry(ctl, .Images(3))
                    If .Images(3).IsDefault Then imDefSet = True
                End If

                If .Images.Count > 4 Then
                    ctl = CtlSelezionaImmagine5
                    restoreImagesEntry(ctl, .Images(4))
                    If .Images(4).IsDefault Then imDefSet = True
                End If

                If .Images.Count > 5 Then
                    ctl = CtlSelezionaImmagine6
                    restoreImagesEntry(ctl, .Images(5))
                    If .Images(5).IsDefault Then imDefSet = True
                End If

                If .Images.Count > 6 Then
                    ctl = CtlSelezionaImmagine7
                    restoreImagesEntry(ctl, .Images(6))
                    If .Images(6).IsDefault Then imDefSet = True
                End If

                If .Images.Count > 7 Then
                    ctl = CtlSelezionaImmagine8
                    restoreImagesEntry(ctl, .Images(7))
                    If .Images(7).IsDefault Then imDefSet = True
                End If

                If .Images.Count > 8 Then
                    ctl = CtlSelezionaImmagine9
                    restoreImagesEntry(ctl, .Images(8))
                    If .Images(8).IsDefault Then imDefSet = True
                End If

                If .Images.Count > 9 Then
                    ctl = CtlSelezionaImmagine10
                    restoreImagesEntry(ctl, .Images(9))
                    If .Images(9).IsDefault Then imDefSet = True
                End If

                ' If no loaded entry is flagged as default, the first control becomes the default.
                ' Setting it can raise DefaultChanged, which clears the other controls.
                If Not imDefSet AndAlso .Images.Count > 0 Then
                    ' Nessuna immagine è impostata come default e ci sono delle immagini
                    ' in questo caso seleziona la prima come immagine di default
                    CtlSelezionaImmagine1.Default = True
                End If

                ' In DesignMode non carica la GUI della variabile
                If Not DesignMode Then
                    ' SelVar.flag is held True only while Variabile is assigned, and is reset
                    ' before Edit is called.
                    SelVar.flag = True
                    SelVar.Variabile = .Variabile
                    SelVar.flag = False

                    SelVar.Edit(True)
                End If

            End With
        End If
    End Sub
    Private Sub fromFrm()
        ' Carica le informazioni presenti nel form
        If mJMultiImage Is Nothing Then mJMultiImage = New jMultiImage
        With mJMultiImage
            ' The list is emptied and then refilled with exactly one entry per control, in control
            ' order. The result therefore always has ten entries, including ones for controls the
            ' user left untouched.
            .Images.Clear()
            addImagesEntry(CtlSelezionaImmagine1)
            addImagesEntry(CtlSelezionaImmagine2)
            addImagesEntry(CtlSelezionaImmagine3)
            addImagesEntry(CtlSelezionaImmagine4)
            addImagesEntry(CtlSelezionaImmagine5)
            addImagesEntry(CtlSelezionaImmagine6)
            addImagesEntry(CtlSelezionaImmagine7)
            addImagesEntry(CtlSelezionaImmagine8)
            addImagesEntry(CtlSelezionaImmagine9)
            addImagesEntry(CtlSelezionaImmagine10)
            .Variabile = SelVar.Variabile
        End With
    End Sub
    Private Sub restoreImagesEntry(ByVal ctl As ctlSelezionaImmagine, ByVal img As jMultiImage.ValoreImmagine)
        ctl.Immagine = img.Immagine
        ctl.ValoreDa = img.ValoreDa
        ctl.ValoreA = img.ValoreA
        ctl.Default = img.IsDefault
    End Sub
    ''' <summary>
    ''' Builds a new entry from the control's from value, to value, image and default flag, in that
    ''' constructor order, and appends it. The Nothing check lets this work even if it is called
    ''' before fromFrm creates the object.
    ''' </summary>
    Private Sub addImagesEntry(ByVal ctl As ctlSelezionaImmagine)
        If mJMultiImage Is Nothing Then mJMultiImage = New jMultiImage
        mJMultiImage.Images.Add(New jMultiImage.ValoreImmagine(ctl.ValoreDa, ctl.ValoreA, ctl.Immagine, ctl.Default))
    End Sub

    Private Sub btnChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiudi.Click
        ' The form's values are copied into the object before DialogResult is set, so the caller
        ' sees the edits once the dialog closes.
        fromFrm()
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

#End Region

#Region "Metodi publici"

    ''' <summary>
    ''' Before btnChiudi is pressed, this returns the object as it was passed in, which may be
    ''' Nothing.
    ''' </summary>
    Public ReadOnly Property Impostazioni() As jMultiImage
        Get
            Return mJMultiImage
        End Get
    End Property
#End Region


    Private Sub CtlSelezionaImmagine_DefaultChanged(ByVal sender As ctlSelezionaImmagine, ByVal value As Boolean) Handles CtlSelezionaImmagine1.DefaultChanged, CtlSelezionaImmagine10.DefaultChanged, CtlSelezionaImmagine2.DefaultChanged, CtlSelezionaImmagine3.DefaultChanged, CtlSelezionaImmagine4.DefaultChanged, CtlSelezionaImmagine5.DefaultChanged, CtlSelezionaImmagine6.DefaultChanged, CtlSelezionaImmagine7.DefaultChanged, CtlSelezionaImmagine8.DefaultChanged, CtlSelezionaImmagine9.DefaultChanged
        ' Only a control becoming default triggers the reset. Unticking a control changes nothing,
        ' so ending up with no default is possible. For example, ticking control 4 sets Default to
        ' False on controls 1 to 3 and 5 to 10.
        If value Then
            updateDefaultSelection(sender, CtlSelezionaImmagine1)
            updateDefaultSelection(sender, CtlSelezionaImmagine2)
            updateDefaultSelection(sender, CtlSelezionaImmagine3)
            updateDefaultSelection(sender, CtlSelezionaImmagine4)
            updateDefaultSelection(sender, CtlSelezionaImmagine5)
            updateDefaultSelection(sender, CtlSelezionaImmagine6)
            updateDefaultSelection(sender, CtlSelezionaImmagine7)
            updateDefaultSelection(sender, CtlSelezionaImmagine8)
            updateDefaultSelection(sender, CtlSelezionaImmagine9)
            updateDefaultSelection(sender, CtlSelezionaImmagine10)

        End If
    End Sub

    Private Sub updateDefaultSelection(ByVal sender As ctlSelezionaImmagine, ByVal ctl As ctlSelezionaImmagine)
        ' The comparison is by reference with Is, so only the control that raised the event keeps
        ' its flag.
        If Not sender Is ctl Then ctl.Default = False
    End Sub

End Class
End Namespace
