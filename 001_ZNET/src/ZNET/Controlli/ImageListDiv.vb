' Supplies a keyed image list to SandBar toolbars through the designer's extender mechanism.
' Construction creates the list, then calls the subclass's Initialize to fill it. The designer
' shows an ImageList Boolean on each toolbar; SetImageList turns it into an assignment of this
' shared list, and GetImageList reads it back by comparing references. The list belongs to this
' component and is disposed with it.
Imports TD.SandBar
Imports System.ComponentModel

Namespace ZNET.Controlli
<ProvideProperty("ImageList", GetType(Control))> _
Friend MustInherit Class ImageListDiv
    Inherits System.ComponentModel.Component
    Implements IExtenderProvider

#Region " Component Designer generated code "

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
            If disposing AndAlso mImageList IsNot Nothing Then
                mImageList.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Initialize()
    End Sub

    ''' <summary>
    ''' MyClass.New calls this class's own parameterless constructor, so the list is filled before
    ''' the component joins the container, which then disposes it along with its other components.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyClass.New()

        '
        'Required for Windows.Forms Class Composition Designer support
        '
        If (Not container Is Nothing) Then
            container.Add(Me)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Called during base construction, before any subclass field initializers run, so an override
    ''' sees its own fields at their default values.
    ''' </summary>
    Protected MustOverride Sub Initialize()

#Region " Mie modifiche "
    Private mImageList As New ImageList
    Public ReadOnly Property ImageList() As ImageList
        Get
            Return mImageList
        End Get
    End Property

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Sub AddIcon(ByVal icon As Icon)
        ' The Icon(Icon, Size) constructor picks the source image nearest to the list's size; the
        ' temporary icon is disposed when the Using block ends.
        Using resized As New Icon(icon, mImageList.ImageSize)
            mImageList.Images.Add(resized)
        End Using
    End Sub

    Protected Sub AddIcon(ByVal key As String, ByVal icon As Icon)
        Using resized As New Icon(icon, mImageList.ImageSize)
            mImageList.Images.Add(key, resized)
        End Using
    End Sub
    Public Function CanExtend(ByVal target As Object) As Boolean Implements IExtenderProvider.CanExtend
        Return TypeOf target Is ToolBar
    End Function

    Public Sub SetImageList(ByVal ctrl As Control, ByVal val As Boolean)
        Dim tools As ToolBar
        If TypeOf ctrl Is ToolBar Then
            tools = CType(ctrl, ToolBar)
            If val Then
                tools.ImageList = ImageList
            Else
                tools.ImageList = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when the toolbar holds this exact instance, and any other control gives
    ''' False. DefaultValue False means the designer writes the property only when it is True.
    ''' </summary>
    <System.ComponentModel.LocalizableAttribute(True), System.ComponentModel.DefaultValueAttribute(False)> _
    Public Function GetImageList(ByVal ctrl As Control) As Boolean
        Dim ImgList As ImageList = Nothing
        If TypeOf ctrl Is ToolBar Then
            ImgList = CType(ctrl, ToolBar).ImageList
        End If
        Return ImgList Is ImageList
    End Function

#End Region

End Class
End Namespace
