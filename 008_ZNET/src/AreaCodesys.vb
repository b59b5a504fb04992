Namespace TWS5

''' <summary>
''' Members take implicit values 0, 1, 2 in declaration order, so reordering renumbers them.
''' </summary>
Public Enum AreaCodesys
    M 'Merker Variable
    I 'Eingäng
    Q 'Ausgäng
End Enum

End Namespace
