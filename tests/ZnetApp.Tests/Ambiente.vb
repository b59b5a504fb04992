''' <summary>
''' The program keeps its settings under the user's configuration folder: the tests give it a folder
''' of their own, before the first use of Config.
''' </summary>
Friend Module Ambiente

    Private mCartella As String

    Friend Sub Prepara()
        If mCartella IsNot Nothing Then Return
        mCartella = IO.Path.Combine(IO.Path.GetTempPath(), "ZnetApp.Tests." & Guid.NewGuid.ToString("N"))
        IO.Directory.CreateDirectory(mCartella)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", mCartella)
    End Sub

End Module
