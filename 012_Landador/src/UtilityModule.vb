''' <summary>
''' Declares an empty module with no members, so it adds nothing.
''' </summary>
Friend Module UtilityModule

End Module
