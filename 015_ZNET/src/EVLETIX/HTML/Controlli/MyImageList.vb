Imports System.ComponentModel

Namespace EVLETIX.HTML.Controlli
''' <summary>
''' Extender that gives every SandBar bar of the web editor a Boolean "ImageList" property. Setting it
''' to True attaches this component's shared image list; menu and toolbar items pick their image by index.
''' </summary>
<ProvideProperty("ImageList", GetType(System.Windows.Forms.Control))> Friend Class MyImageList
    Inherits System.ComponentModel.Component
    Implements System.ComponentModel.IExtenderProvider

#Region "Costruttori"

    Public Sub New()
        MyBase.New()
        Initialize()
    End Sub

    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyClass.New()
        If Not (container Is Nothing) Then
            container.Add(Me)
        End If
    End Sub

#End Region

    Private mImageList As New ImageList

    ''' <summary>
    ''' One list per instance, shared by reference among every bar that sets the property.
    ''' </summary>
    Public ReadOnly Property ImageList() As ImageList
        Get
            Return mImageList
        End Get
    End Property

    ''' <summary>
    ''' The designer of frmHTMLMain refers to the images by index: the adding order is the index.
    ''' </summary>
    Private Sub Initialize()
        With mImageList
            .ImageSize = New System.Drawing.Size(16, 16)
            .ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
            .TransparentColor = System.Drawing.Color.Transparent
        End With

#Region "Icone ImageList"
        AddIcon("New", Global.Icons.New_01)                 '0  nuova pagina
        AddIcon("Open", Global.Icons.Open_01)
        AddIcon("Save", Global.Icons.Save_01)               '2  salva pagina
        AddIcon("SaveAll", Global.Icons.Save_02)            '3  salva progetto
        AddIcon("SaveAs", Global.Icons.Save_06)
        AddIcon("Cut", Global.Icons.Cut_02)
        AddIcon("Paste", Global.Icons.Paste_01)             '6  incolla
        AddIcon("Help", Global.Icons.Help_06)               '7  guida
        AddIcon("Exit", Global.Icons.Exit_01)               '8  esci
        AddIcon("DeleteBlack", Global.Icons.Delete_01)
        AddIcon("DeleteRed", Global.Icons.Delete_02)        '10 elimina
        AddIcon("Info", Global.Icons.Info_01)               '11 log
        AddIcon("Back", Global.Icons.Back_02)
        AddIcon("Forward", Global.Icons.Forward_02)
        AddIcon("BackRed", Global.Icons.Back_03)
        AddIcon("ForwardRed", Global.Icons.Forward_03)
        AddIcon("Connect", Global.Icons.Connect_01)
        AddIcon("Disconnect", Global.Icons.Connect_02)
        AddIcon("Close", Global.Icons.Close_02)
        AddIcon("Clipboard", Global.Icons.Clipboard_01)
        AddIcon("Find_01", Global.Icons.Search_01)
        AddIcon("Find_02", Global.Icons.Search_01)
        AddIcon("Find_03", Global.Icons.Binocolo_02)
        AddIcon("Refresh", Global.Icons.Refresh_01)
        AddIcon("Copy", Global.Icons.Copy_01)               '24 copia
        AddIcon("Up", Global.Icons.Up_05)                   '25 porta su
        AddIcon("Down", Global.Icons.Down_05)               '26 porta giù
        AddIcon("Property", Global.Icons.Property_01)       '27 variabili/proprietà
        AddIcon("Print_Preview", Global.Icons.Print_Preview_01) '28 anteprima
        AddIcon("Download", Global.Icons.Download_01)       '29 scarica
        AddIcon("Compila", Global.Icons.Build_03)           '30 genera HTML
        AddIcon("About", Global.Icons.Info_01)              '31 informazioni su
        AddIcon("HtmlEditor", Res.CommonRes.IconWebEditor)
        AddIcon("DownloadAll", Global.Icons.Download_01)    '33 scarica tutto
        AddIcon("Options", Global.Icons.Options_02)         '34 opzioni
#End Region
    End Sub

    ''' <summary>
    ''' A missing picture (empty resource) keeps its place with a blank image, so the indexes stay.
    ''' </summary>
    Private Sub AddIcon(ByVal key As String, ByVal icon As System.Drawing.Icon)
        If icon Is Nothing Then
            mImageList.Images.Add(key, New System.Drawing.Bitmap(mImageList.ImageSize.Width, mImageList.ImageSize.Height))
        Else
            mImageList.Images.Add(key, New System.Drawing.Icon(icon, mImageList.ImageSize))
        End If
    End Sub

    Public Function CanExtend(ByVal o As Object) As Boolean Implements System.ComponentModel.IExtenderProvider.CanExtend
        Return TypeOf o Is TD.SandBar.ToolBar OrElse TypeOf o Is TD.SandBar.MenuBar
    End Function

    ''' <summary>
    ''' True attaches the shared list and False detaches it (toolbars and the menu bar).
    ''' </summary>
    Public Sub SetImageList(ByVal ctrl As System.Windows.Forms.Control, ByVal val As Boolean)
        Dim lista As ImageList = Nothing
        If val Then lista = mImageList
        If TypeOf ctrl Is TD.SandBar.ToolBar Then
            CType(ctrl, TD.SandBar.ToolBar).ImageList = lista
        ElseIf TypeOf ctrl Is TD.SandBar.MenuBar Then
            CType(ctrl, TD.SandBar.MenuBar).ImageList = lista
        End If
    End Sub

    <DefaultValue(False)> _
    Public Function GetImageList(ByVal ctrl As System.Windows.Forms.Control) As Boolean
        If TypeOf ctrl Is TD.SandBar.ToolBar Then Return CType(ctrl, TD.SandBar.ToolBar).ImageList Is mImageList
        If TypeOf ctrl Is TD.SandBar.MenuBar Then Return CType(ctrl, TD.SandBar.MenuBar).ImageList Is mImageList
        Return False
    End Function

End Class
End Namespace
