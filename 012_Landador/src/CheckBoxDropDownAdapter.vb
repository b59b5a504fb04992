' Presents a WinForms CheckBox through IDropDownDisplayAdapter. The checked state stands for the
' drop-down appearance, and the color and text pass straight through to the box.
Imports System.Windows.Forms
Imports Landador.Controlli

Friend NotInheritable Class CheckBoxDropDownAdapter
    Implements IDropDownDisplayAdapter
    Public Property Color() As System.Drawing.Color Implements IDropDownDisplayAdapter.Color
        Get
            Return _checkBox.BackColor
        End Get
        Set(ByVal value As System.Drawing.Color)
            _checkBox.BackColor = value
            ' The foreground is set to the inverted back color so the text stays readable on any
            ' background. The getter reports only the back color.
            _checkBox.ForeColor = ColorPicker.GetInvertedColor(value)
        End Set
    End Property

    Public Event DropDownAppearanceChanged As System.EventHandler Implements IDropDownDisplayAdapter.DropDownAppearanceChanged

    Public Property HasDropDownAppearance() As Boolean Implements IDropDownDisplayAdapter.HasDropDownAppearance
        Get
            Return _checkBox.Checked
        End Get
        Set(ByVal value As Boolean)
            _checkBox.Checked = value
        End Set
    End Property

    Public Property Text() As String Implements IDropDownDisplayAdapter.Text
        Get
            Return _checkBox.Text
        End Get
        Set(ByVal value As String)
            _checkBox.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the wrapped CheckBox itself, so changes made to it directly show up in these
    ''' properties.
    ''' </summary>
    Public ReadOnly Property Adaptee() As Control Implements IDropDownDisplayAdapter.Adaptee
        Get
            Return _checkBox
        End Get
    End Property

    ''' <summary>
    ''' Every property reads and writes this box, and the adapter keeps no state of its own.
    ''' </summary>
    Private WithEvents _checkBox As CheckBox

End Class
