' Provides toolbars with one shared, pre-filled ImageList through the designer's extender
' mechanism. An abstract component owns the list and lets a subclass fill it during construction.
' It adds a Boolean ImageList property to each SandBar toolbar, which links that toolbar to the
' shared list or unlinks it. Construction runs New, then InitializeComponent, then the subclass's
' Initialize. Initialize must set the image size before calling AddIcon, because each icon is
' resized to the list's current ImageSize. MyImageList is the concrete version, with 16x16, 32-bit
' icons stored under string keys.
Imports System.ComponentModel

Namespace Controlli
''' <summary>
''' ProvideProperty("ImageList") makes the designer pair GetImageList and SetImageList into one
''' extender property on the controls that CanExtend accepts.
''' </summary>
<ProvideProperty("ImageList", GetType(System.Windows.Forms.Control))> Friend MustInherit Class ImageListDiv
    Inherits System.ComponentModel.Component
    Implements System.ComponentModel.IExtenderProvider

    Sub New()
        MyBase.New()

        'This call is required by the Component Designer.
        InitializeComponent()
    End Sub

    'Component overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
            ' The list is owned by this component and is disposed along with it, so toolbars that
            ' hold it must not outlive the component.
            If disposing AndAlso mImageList IsNot Nothing Then
                mImageList.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Component Designer
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        ' MyClass.New calls this class's parameterless constructor without virtual dispatch, so
        ' the list is already filled when the component joins the container.
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        If Not (container Is Nothing) Then
            container.Add(Me)
        End If
    End Sub

    ''' <summary>
    ''' VB runs this initializer right after MyBase.New and before InitializeComponent, so
    ''' Initialize always finds a live list.
    ''' </summary>
    Private mImageList As New ImageList
    ''' <summary>
    ''' The same instance lasts for the component's lifetime, which the identity test in
    ''' GetImageList depends on.
    ''' </summary>
    Public ReadOnly Property ImageList() As ImageList
        Get
            Return mImageList
        End Get
    End Property

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Initialize()
    End Sub

    Protected MustOverride Sub Initialize()

    Protected Sub AddIcon(ByVal icon As System.Drawing.Icon)
        ' New Icon(icon, size) picks the frame closest to the requested size, so a multi-size icon
        ' contributes its 16x16 frame when ImageSize is 16x16. The temporary icon is disposed once
        ' it has been added.
        Using resized As New Icon(icon, mImageList.ImageSize)
            mImageList.Images.Add(resized)
        End Using
    End Sub

    Protected Sub AddIcon(ByVal key As String, ByVal icon As System.Drawing.Icon)
        Using resized As New Icon(icon, mImageList.ImageSize)
            ' Keyed entries let toolbar items ask for an image by name, and the index still
            ' follows call order.
            mImageList.Images.Add(key, resized)
        End Using
    End Sub

    Public Function CanExtend(ByVal o As Object) _
      As Boolean _
      Implements System.ComponentModel.IExtenderProvider.CanExtend
        ' Only SandBar toolbars get the extender property; other controls are not offered it.
        Return TypeOf o Is TD.SandBar.ToolBar
    End Function

    Public Sub SetImageList(ByVal ctrl As System.Windows.Forms.Control, ByVal val As Boolean)
        ' True links the toolbar to the shared list and False clears its list; non-toolbar
        ' controls are silently ignored.
        If TypeOf ctrl Is TD.SandBar.ToolBar Then
            Dim elCtrl As TD.SandBar.ToolBar = CType(ctrl, TD.SandBar.ToolBar)
            If val Then
                elCtrl.ImageList = ImageList
            Else
                elCtrl.ImageList = Nothing
            End If
        End If
    End Sub
    ''' <summary>
    ''' With DefaultValue(False), the designer writes the property only for toolbars that are
    ''' linked.
    ''' </summary>
    <DefaultValue(False), Localizable(True)> _
    Public Function GetImageList(ByVal ctrl As System.Windows.Forms.Control) As Boolean
        Dim val As System.Windows.Forms.ImageList = Nothing
        If TypeOf ctrl Is TD.SandBar.ToolBar Then
            val = CType(ctrl, TD.SandBar.ToolBar).ImageList
        End If
        ' This is a reference comparison, so it is True only when the toolbar holds this exact
        ' list; it is False for non-toolbars, whose value stays Nothing.
        Return val Is ImageList
    End Function

End Class

Friend Class MyImageList
    Inherits ImageListDiv

    Protected Overrides Sub Initialize()
        With ImageList
            ' Size and color depth are set before any AddIcon call, because AddIcon resizes each
            ' icon to ImageSize.
            .ImageSize = New System.Drawing.Size(16, 16)
            .ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
            .TransparentColor = System.Drawing.Color.Transparent
        End With

#Region "Icone ImageList"

        ' The call order fixes the indices: "New" is 0, "Open" is 1, and so on down the list.
        AddIcon("New", Global.Icons.New_01)
        AddIcon("Open", Global.Icons.Open_01)
        AddIcon("Save", Global.Icons.Save_01)
        AddIcon("SaveAll", Global.Icons.Save_02)
        AddIcon("SaveAs", Global.Icons.Save_06)
        AddIcon("Cut", Global.Icons.Cut_02)
        AddIcon("Paste", Global.Icons.Paste_01)
        AddIcon("Help", Global.Icons.Help_06)
        AddIcon("Exit", Global.Icons.Exit_01)
        AddIcon("DeleteBlack", Global.Icons.Delete_01)
        AddIcon("DeleteRed", Global.Icons.Delete_02)
        AddIcon("Info", Global.Icons.Info_01)
        AddIcon("Back", Global.Icons.Back_02)
        AddIcon("Forward", Global.Icons.Forward_02)
        AddIcon("BackRed", Global.Icons.Back_03)
        AddIcon("ForwardRed", Global.Icons.Forward_03)
        AddIcon("Connect", Global.Icons.Connect_01)
        AddIcon("Disconnect", Global.Icons.Connect_02)
        AddIcon("Close", Global.Icons.Close_02)
        AddIcon("Clipboard", Global.Icons.Clipboard_01)
        AddIcon("Find_01", Global.Icons.Search_01)
        ' "Find_01" and "Find_02" are added from the same source icon, producing two separate
        ' entries with different keys and indices.
        AddIcon("Find_02", Global.Icons.Search_01)
        AddIcon("Find_03", Global.Icons.Binocolo_02)
        AddIcon("Refresh", Global.Icons.Refresh_01)
        AddIcon("Alto", Risorse.IconeApp.Alto)
        AddIcon("Basso", Risorse.IconeApp.Basso)
        AddIcon("Sinistra", Risorse.IconeApp.Sinistra)
        AddIcon("Dispositivo", Risorse.IconeApp.Dispositivo)
        AddIcon("IsaGraf", Risorse.IconeApp.IsaGraf)
        AddIcon("Movicon", Risorse.IconeApp.Movicon)
        AddIcon("GeneraIsaGraf", Risorse.IconeApp.GeneraIsaGraf)
        AddIcon("DownloadIsaGraf", Risorse.IconeApp.DownloadIsaGraf)
        AddIcon("OPCServer", Res.CommonRes.IconOPCServer)
        AddIcon("DataRecorder", Res.CommonRes.IconDataRecorder)
        AddIcon("HtmlEditor", Res.CommonRes.IconWebEditor)
        AddIcon("IconaApp", Res.CommonRes.IconZNET)
        AddIcon("Compila", Global.Icons.Build_03)
        AddIcon("Download", Global.Icons.Download_01)
        AddIcon("Copy", Global.Icons.Copy_01)
        AddIcon("Print_Preview", Global.Icons.Print_Preview_01)
        AddIcon("Print", Global.Icons.Printer_01)
        AddIcon("Property", Global.Icons.Property_01)
        AddIcon("Plus", Global.Icons.Plus_01)
        AddIcon("Minus", Global.Icons.Minus_01)
        AddIcon("Wizard", Global.Icons.Wizard_01)
        AddIcon("Options", Global.Icons.Options_02)
        AddIcon("Wsom1edt", Risorse.IconeApp.Wsom1edt)
        AddIcon("Wscm1eth", Risorse.IconeApp.Wscm1eth)
        AddIcon("Down", Global.Icons.Down_05)
        AddIcon("Up", Global.Icons.Up_05)
        AddIcon("Left", Global.Icons.Left_01)
        AddIcon("Right", Global.Icons.Right_04)
        AddIcon("OPCServerIO", Res.CommonRes.IconModnet)
        AddIcon("Zip", Global.Icons.Box_02)
        AddIcon("TrendViewer", Res.CommonRes.IconTrendViewer)
        AddIcon("Codesys", Risorse.IconeApp.Codesys)

#End Region

    End Sub
End Class
End Namespace
