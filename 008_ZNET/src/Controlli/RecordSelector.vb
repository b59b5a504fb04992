' A record navigation bar with a caption label and numbered buttons for moving through records,
' adding, deleting, saving, cancelling and refreshing, which reports each press through the single
' ButtonClick event. The constructor gathers the "btn"-prefixed buttons into an array, and the
' click handler turns a button's numeric suffix into a RecordSelectorButtons value, so button
' numbers must follow the enum order. The host calls ButtonsState after each move or edit to
' enable the right buttons. The visibility properties repack the buttons leftward from btn8. A
' CheckBox subclass shows ON or OFF as its text.
Imports ZR = ZNET.Risorse

Namespace Controlli
<System.ComponentModel.ToolboxItem(True), System.ComponentModel.DefaultEvent("ButtonClick")> _
Public Class RecordSelector : Inherits System.Windows.Forms.UserControl

    Public Enum ImageType
        Color
        Classic
    End Enum

    Private mTipoImmagini As ImageType = ImageType.Color

    Private mShowEditButtons As Boolean = True
    Private mShowRefreshButton As Boolean = True

    Private btnArray() As Button

    Public Event ButtonClick(ByVal btn As RecordSelectorButtons)

    <System.ComponentModel.Category("Behavior"), System.ComponentModel.Description("Indicates whether tool tips will be shown."), System.ComponentModel.DefaultValue(GetType(ImageType), "Color")> _
    Public Property TipoImmagini() As ImageType
        Get
            Return mTipoImmagini
        End Get
        Set(ByVal Value As ImageType)
            mTipoImmagini = Value

            ' Until Init has built the array, only the field is stored and no button receives the
            ' image list.
            If btnArray Is Nothing Then Exit Property

            Dim cont As Integer
            Dim il As ImageList

            If mTipoImmagini = ImageType.Color Then
                il = Me.ilColor
            Else
                il = Me.ilClassic
            End If

            For cont = 0 To btnArray.Length - 1

                btnArray(cont).ImageList = il

            Next

        End Set
    End Property

    Public Enum RecordSelectorButtons
        FirstRecord
        PreviousRecord
        NextRecord
        LastRecord
        NewRecord
        DeleteRecord
        Save
        Cancel
        Refresh
    End Enum

    <System.ComponentModel.Browsable(False)> _
    Public Overrides Property Text() As String
        Get
            Return Me.lblLabel.Text
        End Get
        Set(ByVal Value As String)
            Me.lblLabel.Text = Value
        End Set
    End Property

    <System.ComponentModel.Category("Behavior"), System.ComponentModel.Description("Indicates whether the New, Delete, OK, and Cancel butons are visible."), System.ComponentModel.DefaultValue(True)> _
         Public Property ShowEditButtons() As Boolean
        Get
            Return mShowEditButtons
        End Get
        Set(ByVal Value As Boolean)
            mShowEditButtons = Value

            Me.btn4.Visible = Value
            Me.btn5.Visible = Value
            Me.btn6.Visible = Value
            Me.btn7.Visible = Value

            ' Refresh is shown only alongside the edit buttons, so hiding them hides it too.
            If Value = False Then
                Me.ShowRefreshButton = Value
            End If

            posizionaPulsanti()

        End Set
    End Property

    <System.ComponentModel.Category("Behavior"), System.ComponentModel.Description("Indicates whether the New, Delete, OK, and Cancel butons are visible."), System.ComponentModel.DefaultValue(True)> _
    Public Property ShowRefreshButton() As Boolean
        Get
            Return mShowRefreshButton
        End Get
        Set(ByVal Value As Boolean)
            ' Refresh can be on only while edit buttons are shown, so setting True while
            ' ShowEditButtons is False stores False.
            mShowRefreshButton = Value AndAlso Me.ShowEditButtons
            Me.btn8.Visible = mShowRefreshButton

            posizionaPulsanti()

        End Set
    End Property

    ''' <summary>
    ''' Buttons are packed right to left from btn8's position, one btn8 width apart, with an 8-pixel
    ''' gap before btn3; the label fills the width up to 4 pixels before btn2. For example, with
    ''' btn8 at 300 and all buttons 24 wide and shown: btn5 276, btn4 252, btn3 220, btn2 196.
    ''' </summary>
    Private Sub posizionaPulsanti()
        If Me.ShowEditButtons Then

            If Me.ShowRefreshButton Then
                Me.btn5.Left = Me.btn8.Left - Me.btn8.Width
            Else
                Me.btn5.Left = Me.btn8.Left
            End If

            Me.btn4.Left = Me.btn5.Left - Me.btn8.Width

            Me.btn3.Left = Me.btn4.Left - Me.btn3.Width - 8

        Else

            Me.btn3.Left = Me.Width - Me.btn3.Width - 8

        End If

        Me.btn2.Left = Me.btn3.Left - Me.btn3.Width

        Me.lblLabel.Width = Me.btn2.Left - Me.lblLabel.Left - 4
    End Sub

    Public Sub ButtonsState(ByVal edit As Boolean, ByVal ok As Boolean, ByVal position As Integer, ByVal count As Integer, ByVal newOk As Boolean)
        Dim cont As Integer

        ' An empty list or a position outside 0..count-1 disables every button except New, which
        ' follows newOk, and clears the caption. For example, count 0 with position 0 takes this
        ' branch.
        If count < 1 OrElse position < 0 OrElse position > count - 1 Then
            For cont = 0 To btnArray.Length - 1
                btnArray(cont).Enabled = False
            Next
            Me.btnArray(4).Enabled = newOk
            Me.lblLabel.Text = ""
        Else
            ' While editing, navigation, New, Delete and Refresh are off, Cancel is on and Save
            ' follows ok. Otherwise, at position 0 of 5, First and Previous are off and Next and
            ' Last are on.
            Me.btnArray(0).Enabled = Not edit AndAlso position > 0
            Me.btnArray(1).Enabled = Not edit AndAlso position > 0
            Me.btnArray(2).Enabled = Not edit AndAlso position < count - 1
            Me.btnArray(3).Enabled = Not edit AndAlso position < count - 1
            Me.btnArray(4).Enabled = If(edit, False, newOk)
            Me.btnArray(5).Enabled = Not edit
            Me.btnArray(8).Enabled = Not edit
            Me.btnArray(7).Enabled = edit
            Me.btnArray(6).Enabled = If(Not edit, False, ok)
        End If
    End Sub

    Private Sub Init()
        btnArray = Landador.Utils.ControlUtils.GetControlArray(Me, "btn")
    End Sub

    Private Sub btn_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn7.Click, btn1.Click, btn0.Click, btn8.Click, btn6.Click, btn5.Click, btn4.Click, btn3.Click, btn2.Click
        ' The suffix is parsed as the enum value, so "btn3" raises LastRecord; a button named
        ' without a numeric suffix would make CInt throw.
        RaiseEvent ButtonClick(CType(CInt(DirectCast(sender, Button).Name.Replace("btn", "")), RecordSelectorButtons))
    End Sub

    Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Init()
    End Sub

    Private Sub RecordSelector_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' The height is forced back to 36 on every resize.
        Me.Height = 36
    End Sub

End Class

Public Class CheckBoxONOFF : Inherits System.Windows.Forms.CheckBox

    Protected Overrides Sub OnCheckedChanged(ByVal e As EventArgs)
        ' The base call runs first, so CheckedChanged handlers still see the previous text.
        MyBase.OnCheckedChanged(e)

        If Me.Checked Then
            Me.Text = "ON"
        Else
            Me.Text = "OFF"
        End If

    End Sub

End Class
End Namespace
