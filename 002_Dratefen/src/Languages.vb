' Defines two language choices, each pinned to an explicit integer value.
Imports Landador.Utility
Imports System.Reflection

<System.Reflection.Obfuscation(Exclude:=True)>
Public Enum Languages
  ''' <summary>
  ''' Explicit values keep each number fixed even if members are reordered.
  ''' </summary>
  Italiano = 0
  English = 1
End Enum
