' Helpers for variable data types: one fills a combo box with the types allowed for a bit or a
' non-bit variable, and two size each type in registers and bytes.
Imports ZNET.Variabili

Namespace Variabili
Public Module Functions

    ''' <summary>
    ''' Returns early when the list already has the expected shape (one item for bool, several
    ''' otherwise), so the current selection is kept; only the count is checked, not the items.
    ''' </summary>
    Public Sub AddDataType(ByVal cmb As ComboBox, ByVal bool As Boolean)
        With cmb
            If bool Then
                If .Items.Count = 1 Then Return
            Else
                If .Items.Count > 1 Then Return
            End If
            .Items.Clear()
            If bool Then
                .Items.Add(TipiDatoVar.BOOL)
            Else
                .Items.Add(TipiDatoVar.INT)
                .Items.Add(TipiDatoVar.UINT)
                .Items.Add(TipiDatoVar.DINT)
                .Items.Add(TipiDatoVar.UDINT)
                .Items.Add(TipiDatoVar.REAL)
                .Items.Add(TipiDatoVar.LREAL)
                .Items.Add(TipiDatoVar.LINT)
                .Items.Add(TipiDatoVar.ULINT)
            End If
            .SelectedIndex = 0
            ' A bool variable can only be BOOL, so the combo box is locked.
            .Enabled = Not bool
        End With
    End Sub

#Region "tipoDato"

    ''' <summary>
    ''' Register counts are bytes/2 rounded up, except that the one-byte types count as one
    ''' register; e.g. a STRING of length 5 needs (5+1)\2 = 3. Types not listed return 0.
    ''' </summary>
    Public Function GetNumeroRegistri(ByVal tipo As TipiDatoVar, ByVal lunghezza As Integer) As Integer
        Select Case tipo
            Case TipiDatoVar.BOOL : Return 1
            Case TipiDatoVar.INT, TipiDatoVar.UINT : Return 1
            Case TipiDatoVar.DINT, TipiDatoVar.UDINT : Return 2
            Case TipiDatoVar.REAL : Return 2
            Case TipiDatoVar.LREAL : Return 4
            Case TipiDatoVar.STRING : Return (lunghezza + 1) \ 2
            Case TipiDatoVar.TIME : Return 2
            Case TipiDatoVar.LINT, TipiDatoVar.ULINT : Return 4
            Case TipiDatoVar.SINT, TipiDatoVar.USINT : Return 1
        End Select
    End Function

    ''' <summary>
    ''' STRING uses its length directly; types not listed return 0.
    ''' </summary>
    Public Function GetNumeroByte(ByVal tipo As TipiDatoVar, ByVal lunghezza As Integer) As Integer
        Select Case tipo
            Case TipiDatoVar.BOOL : Return 1
            Case TipiDatoVar.INT, TipiDatoVar.UINT : Return 2
            Case TipiDatoVar.DINT, TipiDatoVar.UDINT : Return 4
            Case TipiDatoVar.REAL : Return 4
            Case TipiDatoVar.LREAL : Return 8
            Case TipiDatoVar.STRING : Return lunghezza
            Case TipiDatoVar.TIME : Return 4
            Case TipiDatoVar.LINT, TipiDatoVar.ULINT : Return 8
            Case TipiDatoVar.SINT, TipiDatoVar.USINT : Return 1
        End Select
    End Function


#End Region

End Module
End Namespace
