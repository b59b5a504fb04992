Imports System.ComponentModel

Namespace Controlli

    ''' <summary>
    ''' Base delle liste di icone condivise fra i form (riprende l'ImageListDiv di DR e ZNET): la
    ''' classe derivata riempie ImageList in Initialize, chiamato dal costruttore, e SetImageKey dà
    ''' a un pulsante o a un'etichetta la lista e l'immagine di una chiave.
    ''' </summary>
    Public MustInherit Class ImageListBase
        Inherits Component

#Region " Campi "

        Private ReadOnly mImageList As New ImageList

#End Region

#Region " Costruttori "

        Public Sub New()
            Initialize()
        End Sub

#End Region

#Region " Membri "

        ''' <summary>
        ''' Chiamato dal costruttore base, prima del corpo del costruttore derivato: le
        ''' implementazioni possono usare solo i membri della base, come ImageList e AddIcon.
        ''' </summary>
        Protected MustOverride Sub Initialize()

        Public ReadOnly Property ImageList() As ImageList
            Get
                Return mImageList
            End Get
        End Property

        ''' <summary>
        ''' Aggiunge l'icona con la chiave data, ridotta a ImageList.ImageSize (da impostare prima).
        ''' </summary>
        Protected Sub AddIcon(ByVal key As String, ByVal icon As Icon)
            If icon Is Nothing Then Return
            Using resized As New Icon(icon, mImageList.ImageSize)
                mImageList.Images.Add(key, resized)
            End Using
        End Sub

        ''' <summary>
        ''' Mostra sul controllo (pulsante o etichetta) l'immagine della chiave data; una chiave vuota
        ''' toglie l'immagine.
        ''' </summary>
        Public Sub SetImageKey(ByVal ctrl As Control, ByVal key As String)
            If TypeOf ctrl Is ButtonBase Then
                With CType(ctrl, ButtonBase)
                    .ImageList = mImageList
                    .ImageKey = If(key, String.Empty)
                End With
            ElseIf TypeOf ctrl Is Label Then
                With CType(ctrl, Label)
                    .ImageList = mImageList
                    .ImageKey = If(key, String.Empty)
                End With
            End If
        End Sub

        ''' <summary>
        ''' Dà (True) o toglie (False) la lista al controllo, come la proprietà ImageList che il
        ''' designer legge dalle risorse.
        ''' </summary>
        Public Sub SetImageList(ByVal ctrl As Control, ByVal val As Boolean)
            Dim il As ImageList = If(val, mImageList, Nothing)
            If TypeOf ctrl Is ToolStrip Then
                CType(ctrl, ToolStrip).ImageList = il
            ElseIf TypeOf ctrl Is ButtonBase Then
                CType(ctrl, ButtonBase).ImageList = il
            ElseIf TypeOf ctrl Is Label Then
                CType(ctrl, Label).ImageList = il
            End If
        End Sub

        ''' <summary>Come SetImageList, per le icone piccole di una ListView.</summary>
        Public Sub SetSmallImageList(ByVal lv As ListView, ByVal val As Boolean)
            lv.SmallImageList = If(val, mImageList, Nothing)
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then mImageList.Dispose()
            MyBase.Dispose(disposing)
        End Sub

#End Region

    End Class

End Namespace
