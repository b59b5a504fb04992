Namespace Controlli

    ''' <summary>
    ''' Presents an existing control as a drop down button. The wrapped control is exposed read-only
    ''' through Adaptee. CheckBoxDropDownAdapter implements this around a CheckBox.
    ''' </summary>
    Public Interface IDropDownDisplayAdapter
        ''' <summary>
        ''' Color used to render the <see cref="IDropDownDisplayAdapter"></see>
        ''' </summary>
        Property Color() As Color
        ''' <summary>
        ''' Text used instead of the adapter's bare text
        ''' </summary>
        Property Text() As String
        ''' <summary>
        ''' Indicates whether the control mimics the appereance of publicly visible DropDown control
        ''' </summary>
        Property HasDropDownAppearance() As Boolean
        ''' <summary>
        ''' Indicates that the adapter should update his appearance
        ''' </summary>
        Event DropDownAppearanceChanged As EventHandler
        ''' <summary>
        ''' Read-Only
        ''' </summary>
        ReadOnly Property Adaptee() As Control
    End Interface


End Namespace
