' Description attribute whose text is looked up by key in the shared resource manager when the
' attribute is constructed.
Imports System.Windows.Forms

Friend NotInheritable Class LocalizedDescriptionAttribute

    Inherits System.ComponentModel.DescriptionAttribute

    Sub New(ByVal str As String)
        MyBase.New(ResourceHolder.GetSharedResourceManager().GetString(str))
    End Sub

End Class
