''' <summary>
''' Contract with one parameterless method, CancelTest, that implementers must provide.
''' </summary>
Public Interface IctlModuloTest
    Sub CancelTest()
End Interface
