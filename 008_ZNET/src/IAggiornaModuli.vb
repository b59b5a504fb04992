''' <summary>
''' Contract with one parameterless method, AggiornaModuli, for implementers to run on demand.
''' </summary>
Public Interface IAggiornaModuli
    Sub AggiornaModuli()
End Interface
