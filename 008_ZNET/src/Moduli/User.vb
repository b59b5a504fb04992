' Builds a module whose variables, registers and bits come either from a generic layout or from a
' named user module definition. The constructor looks the definition up in the project settings
' first and then in the global configuration, deep-clones its collections and points each clone
' back at this instance. Status register, register address and baud rate always read as 0 and
' ignore writes. CopiaConfigurazione copies scan settings and variable data only from a module
' with the same type and type name.
Imports Landador.Extensions
Imports Landador.Testi
Imports ZNET.TestiNs


Namespace Moduli
  Public Class USER
    Inherits Modulo


    Public Sub New(ByVal tipoModuloUser As String, ByVal impModuliUserPrj As ImpostazioniUser)
      ' An empty name, "Generico" or "Generic" selects the generic layout with a block size of 4.
      If tipoModuloUser = String.Empty OrElse tipoModuloUser = "Generico" OrElse tipoModuloUser = "Generic" Then
        Tipo = Config.TipoModulo.GENERICO
        NomeTipo = TestiLoc.frmMain.Generico
        BloccoMax = 4
      Else
        Tipo = Config.TipoModulo.USER
        Dim iModuloUser As ImpostazioniModulo = impModuliUserPrj.GetModulo(tipoModuloUser)
        ' Project settings take priority over the global definitions.
        If iModuloUser Is Nothing Then iModuloUser = Config.ImpostazioniModuliUser.GetModulo(tipoModuloUser)
        If iModuloUser IsNot Nothing Then
          NomeTipo = iModuloUser.NomeTipo
          BloccoMax = iModuloUser.BloccoMax
          Inverted = iModuloUser.Inverted
          ' Cloning gives each instance its own collections, so the loops below can rebind Modulo
          ' without touching the shared definition.
          mVariables = iModuloUser.Variables.DeepClone()
          Registri = iModuloUser.Registri.DeepClone()
          mBits = iModuloUser.Bits.DeepClone()
          For Each Var As Variabili.Variable In Variables
            Var.Modulo = Me
          Next
          For Each Var As Variabili.VariableBit In Bits
            Var.Modulo = Me
          Next
        Else
          Throw New Exception(TestiLoc.Moduli.ErrTipoModuloNonTrovato.FormatWith(tipoModuloUser))
        End If
      End If
    End Sub

    Public Overrides ReadOnly Property StatusRegister() As Int32
      Get
        Return 0
      End Get
    End Property

    Public Overrides Property IndirizzoReg() As Int32
      Get
        Return 0
      End Get
      Set(ByVal value As Int32)

      End Set
    End Property

    Public Overrides Property BaudRate() As Int32
      Get
        Return 0
      End Get
      Set(ByVal value As Int32)

      End Set
    End Property

    Public Overrides Sub CopiaConfigurazione(m As Modulo)
      If Tipo = m.Tipo AndAlso NomeTipo = m.NomeTipo Then
        ScanRate = m.ScanRate
        ScanRateOnError = m.ScanRateOnError
        BloccoMax = m.BloccoMax
        If Tipo = Config.TipoModulo.GENERICO Then
          ' Only generic modules replace their variable list with clones of the source's list.
          mVariables.Clear()
          mVariables.AddRange(m.Variables.DeepClone())
        End If
        If Tipo = Config.TipoModulo.GENERICO OrElse Tipo = Config.TipoModulo.USER Then
          ' Variables are paired by index, so m needs at least as many variables as this module.
          For i As Integer = 0 To Variables.Count - 1
            mVariables(i).Modulo = Me
            mVariables(i).Nome = Me.GetVariableName(m.Variables(i).Nome)
            m.Variables(i).CopiaTo(mVariables(i))
          Next
        End If
      End If
    End Sub

    Public Function ToString() As String
      Dim s As String
      If Tipo = Config.TipoModulo.GENERICO Then
        s = TestiLoc.frmMain.Generico
      Else
        s = NomeTipo
      End If
      ' Index is zero-based, so Index 0 shows as "n.1".
      Return " " & s & " - n." & Index + 1 & " - " & TestiComuni.Indirizzo & " " & Indirizzo
    End Function

  End Class
End Namespace
