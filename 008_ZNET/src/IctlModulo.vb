''' <summary>
''' Contract for controls that copy a Moduli.Modulo into themselves and back, and report validity.
''' </summary>
Public Interface IctlModulo
    Sub ModuloToCtl(ByVal m As Moduli.Modulo)
    Sub CtlToModulo(ByVal m As Moduli.Modulo)

    ReadOnly Property IsOK() As Boolean
End Interface
