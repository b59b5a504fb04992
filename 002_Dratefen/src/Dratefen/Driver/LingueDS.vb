Namespace Dratefen.Driver
Partial Class LingueDS
End Class
End Namespace
