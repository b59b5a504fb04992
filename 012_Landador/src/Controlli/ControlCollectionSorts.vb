' Supplies the two IComparer orderings used to sort control collections: one by control Name, and
' one by the short name of each object's runtime type.
Imports System.Collections
Imports System.Windows.Forms

Namespace Controlli
    Public Class ControlCollectionNameSort
        Implements IComparer
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Dim Retval As Integer = 0

            ' Uses Visual Basic string comparison; when the names are equal, Retval stays 0.
            If CType(x, Control).Name > CType(y, Control).Name Then Retval = 1
            If CType(y, Control).Name > CType(x, Control).Name Then Retval = -1

            Return Retval
        End Function
    End Class

    Public Class ControlCollectionTypeSort
        Implements IComparer
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Dim Retval As Integer = 0

            ' Only Type.Name is compared, so types with the same name from different namespaces
            ' compare as equal.
            If x.[GetType].Name > y.[GetType].Name Then Retval = 1
            If y.[GetType].Name > x.[GetType].Name Then Retval = -1

            Return Retval
        End Function
    End Class
End Namespace
