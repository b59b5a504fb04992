' Parses the text of a Codesys configuration export into a global section and a list of module
' entries, then turns the children of the first module into project modules. The constructor cuts
' the text into lines, turns each line into an ID_Value, checks the outer markers, and walks the
' lines with one cursor that each parser moves forward. GetModules reads only the parsed list, so
' it needs an instance that was built successfully. A text without the markers never gets that
' far, because the constructor throws.
Imports Landador.Utils

Namespace Codesys
''' <summary>
''' A Codesys controller configuration read back from the file Codesys exports (PLC CONFIGURATION.EXP),
''' and the project modules it lists: the older main window's import from Codesys.
''' </summary>
Partial Public Class PLC_CONFIGURATION

    Public Sub New(exportFile As String)
        Me.m_GLOBAL = New _GLOBAL
        Me.mModules = New List(Of _MODULE)
        Dim s As String = exportFile

        ' Only CRLF breaks lines, so a text with bare LF line ends stays as one line and fails the
        ' marker check below. Blank lines are dropped, so they never become entries.
        Dim ar() As String = s.Split(New String() {vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        'Ricostruisce dal testo un'array List(data)
        Dim l As New List(Of ID_Value)
        For Each str As String In ar
            l.Add(New ID_Value(str))
        Next

        Dim i As Integer = 0
        ' The first entry must be PLC_CONFIGURATION and the last must be PLC_END. Both are
        ' removed, so the cursor only ever sees the contents between them.
        If l(0).ID = "PLC_CONFIGURATION" AndAlso l(l.Count - 1).ID = "PLC_END" Then
            l.RemoveAt(l.Count - 1)
            l.RemoveAt(0)
            Do
                ' The global parser takes the cursor and returns the index to continue from, so
                ' the module check below looks at the entry after whatever it consumed.
                i = Me.m_GLOBAL.FromString(l, i)

                If l(i).ID = "_MODULE" Then
                    Dim _M As _MODULE = _MODULE.FromString(l, i)
                    ' A module that cannot be parsed ends the whole walk, and the modules already
                    ' added stay in the list.
                    If _M Is Nothing Then Exit Do

                    Me.Modules.Add(_M)
                End If
                ' The cursor moves one entry forward after each pass, and the loop stops once it
                ' goes past the last entry.
                i += 1
            Loop Until i >= l.Count

        Else
            Throw New Exception("File non valido!")
        End If


    End Sub

    ''' <summary>
    ''' Restituisce la lista dei moduli presenti nel progetto corrente
    ''' </summary>
    ''' <returns>Lista dei moduli</returns>
    Public Function GetModules() As List(Of ZNET.Moduli.Modulo)
        ' Returns an empty list when nothing was parsed or when the first module has no children.
        Dim mm As New List(Of ZNET.Moduli.Modulo)
        If Me.mModules.Count > 0 Then
            Dim i, ind As Integer
            Dim tm As Config.TipoModulo
            Dim il As Integer
            Dim mod_i As ZNET.Moduli.Modulo
            ' Only the first parsed module is read. Its children become the project modules, and
            ' any later top-level module is ignored.
            With Me.mModules(0)
                If .Modules.Count > 0 Then
                    For i = 0 To .Modules.Count - 1
                        ' The first parameter of each child is taken as the address that is set on
                        ' the new module.
                        ind = .Modules(i).Parameters(0)
                        tm = Config.TipoModulo.NONE
                        il = 0
                        ' An unrecognised name leaves tm at NONE and the module is skipped, so
                        ' the result can be shorter than the child list. For the analog and
                        ' thermocouple types, the "Dratefen ..." and " 1" names pass 1 to
                        ' GetNewModulo and the bare name passes 0. For example, "Z-4AI 1"
                        ' gives Z4AI with 1 and "Z-4AI" gives Z4AI with 0.
                        Select Case .Modules(i)._MODULE_NAME
                            Case "Dratefen Z-SG", "Z-SG"
                                tm = Config.TipoModulo.ZSG
                            Case "Dratefen Z-DAQ", "Z-DAQ"
                                tm = Config.TipoModulo.ZDAQ
                            Case "Dratefen Z-3AO", "Z-3AO 1"
                                tm = Config.TipoModulo.Z3AO
                                il = 1
                            Case "Z-3AO"
                                tm = Config.TipoModulo.Z3AO
                                il = 0
                            Case "Dratefen Z-D-OUT", "Z-DOUT"
                                tm = Config.TipoModulo.ZDOUT
                            Case "Dratefen Z-PID", "Z-PID"
                                tm = Config.TipoModulo.ZPID
                            Case "Dratefen Z-4TC", "Z-4TC 1"
                                tm = Config.TipoModulo.Z4TC
                                il = 1
                            Case "Z-4TC"
                                tm = Config.TipoModulo.Z4TC
                                il = 0
                            Case "Dratefen Z-4AI", "Z-4AI 1"
                                tm = Config.TipoModulo.Z4AI
                                il = 1
                            Case "Z-4AI"
                                tm = Config.TipoModulo.Z4AI
                                il = 0
                            Case "Dratefen Z-D-IN", "Z-DIN"
                                tm = Config.TipoModulo.ZDIN
                            Case "Dratefen Z-10DIN", "Z-10-DIN"
                                tm = Config.TipoModulo.Z10DIN
                            Case "Dratefen Z-10DOUT", "Z-10-DOUT"
                                tm = Config.TipoModulo.Z10DOUT
                            Case "Dratefen Z-8AI", "Z-8AI 1"
                                tm = Config.TipoModulo.Z8AI
                                il = 1
                            Case "Z-8AI"
                                tm = Config.TipoModulo.Z8AI
                                il = 0
                            Case "Dratefen Z-D-IO", "Z-D-IO"
                                tm = Config.TipoModulo.ZDIO
                            Case "Dratefen Z-203", "Z203"
                                tm = Config.TipoModulo.Z203
                            Case "Dratefen Z-203 1", "Z203 1"
                                tm = Config.TipoModulo.Z203_1
                            Case "Dratefen Z-204", "Z204"
                                tm = Config.TipoModulo.Z204
                            Case "Dratefen Z-4DI-2AI-2DO", "Z-4DI-2AI-2DO"
                                tm = Config.TipoModulo.Z4DI2AI2DO
                            Case "Dratefen Z-4RTD2", "Z-4RTD2"
                                tm = Config.TipoModulo.Z4RTD2
                            Case "Dratefen Z-8TC", "Z-8TC"
                                tm = Config.TipoModulo.Z8TC
                            Case "Dratefen S203TA Full", "S203TA"
                                tm = CType(41, Config.TipoModulo) ' S203TA, built by GetNewModulo(41)
                            Case "S203T"
                                tm = CType(26, Config.TipoModulo) ' S203T, built by GetNewModulo(26)
                        End Select
                        ' Each recognised child yields one new module, built for its type and
                        ' variant and carrying its address. The modules keep the order in which
                        ' the children appear.
                        If tm <> Config.TipoModulo.NONE Then
                            mod_i = Config.ImpostazioniModuli.GetNewModulo(tm, il)
                            mod_i.Indirizzo = ind
                            mm.Add(mod_i)
                        End If
                    Next
                End If
            End With
        End If
        Return mm
    End Function

End Class
End Namespace
