' Declares the ctlCalibIntestazione class, which adds no members of its own.
Namespace EVLETIX
Public Class ctlCalibIntestazione

End Class
End Namespace
