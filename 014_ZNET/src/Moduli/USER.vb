' Builds a module whose variables, registers and bits come from a user module configuration chosen
' by name, or a generic module when no name is given. The constructor is the only place this state
' is filled, and CopiaConfigurazione and ToString then rely on the Tipo and NomeTipo it sets. The
' register overrides return fixed zeros and the print list is empty, so callers using the base
' Modulo members get neutral values for this kind of module.
Imports ZNET.DataRec
Imports ZNET.Variabili
Imports ZNET.TestiNs

Namespace Moduli
    Public Class USER : Inherits Modulo

        Public Sub New(ByVal tipoModuloUser As String)
            MyBase.New()

            ' An empty name and both spellings "Generico" and "Generic" take the generic branch.
            ' That branch sets no Variables, Registri or Bits here and caps BloccoMax at 4.
            If tipoModuloUser = String.Empty OrElse tipoModuloUser = "Generico" OrElse tipoModuloUser = "Generic" Then
                Me.Tipo = TipoModulo.Generico
                Me.NomeTipo = TestiLoc.frmMain.Generico
                Me.BloccoMax = 4
            Else
                Me.Tipo = TipoModulo.User

                ' Any other name must exist in the configuration. Otherwise construction fails
                ' with the localized not-found message rather than leaving a half-filled module.
                If Config.ConfigurazioneModuleIsPresent(tipoModuloUser) Then
                    Dim info As ImpostazioniModulo = Config.ImpostazioniModuliUser.GetModulo(tipoModuloUser)

                    Me.NomeTipo = info.NomeTipo
                    Me.BloccoMax = info.BloccoMax

                    Me.Inverted = info.Inverted
                    Me.Variables = info.Variables.DeepClone
                    Me.Registri = info.Registri.DeepClone
                    Me.Bits = info.Bits.DeepClone
                    Dim v As ZNET.Variabili.Variable
                    ' Each variable and bit is given this instance as its Modulo, so they refer
                    ' back to the module that holds them.
                    For Each v In Me.Variables
                        v.Modulo = Me
                    Next

                    Dim vb As ZNET.Variabili.VariableBit
                    For Each vb In Me.Bits
                        vb.Modulo = Me
                    Next
                Else
                    Throw New System.Exception(TestiLoc.Moduli.ErrTipoModuloNonTrovatoFormat(tipoModuloUser))
                End If
            End If
        End Sub

        Public Overrides ReadOnly Property StatusRegister() As Integer
            Get
                Return 0
            End Get
        End Property

        Public Overrides Property IndirizzoReg() As Integer
            Get
                Return 0
            End Get
            Set(ByVal Value As Integer)
            End Set
        End Property

        Public Overrides Property BaudRate() As Integer
            Get
                Return 0
            End Get
            Set(ByVal Value As Integer)
            End Set
        End Property

        Public Overrides Function ParametriStampa() As System.Collections.ArrayList
            Dim lista As New System.Collections.ArrayList

            Return lista
        End Function

        Public Overrides Sub CopiaConfigurazione(ByVal m As Modulo)
            ' Nothing is copied unless both type and type name match. Variables are paired by
            ' position, so differing counts skip the whole copy, including ScanRate and BloccoMax.
            If Me.Tipo = m.Tipo AndAlso Me.NomeTipo = m.NomeTipo Then
                ' Copia solo variabili. Inverted e registri vengono già inizializzati con i valori di default in
                ' New()
                If Me.Variables.Count <> m.Variables.Count Then
                    Exit Sub
                End If

                ScanRate = m.ScanRate
                BloccoMax = m.BloccoMax

                Dim i As Integer
                ' m is the source and Me the target: variable i of m is copied into variable i of
                ' this module.
                For i = 0 To Me.Variables.Count - 1
                    m.Variables(i).CopiaTo(Me.Variables(i))
                Next
            End If
        End Sub

        Public Function ToString() As String
            Dim nt As String
            If Tipo <> TipoModulo.User Then
                nt = TestiLoc.frmMain.Generico
            Else
                nt = NomeTipo
            End If

            ' Index + 1 is computed before concatenation because + binds tighter than &. So Index
            ' 0 with Indirizzo 5 yields " <name> - n.1 - <label> 5".
            Return " " & nt & " - n." & Index + 1 & " - " & Landador.Testi.TestiComuni.Indirizzo & " " & Indirizzo
        End Function


    End Class

End Namespace
