''' <summary>
''' Contract exposing a modified flag, a data-validity flag and a Salva method.
''' </summary>
Public Interface IChiusura

    Property Modificato As Boolean
    ReadOnly Property DatiOK As Boolean

    Sub Salva()
End Interface
