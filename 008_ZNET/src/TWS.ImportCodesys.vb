''' <summary>
''' The modules of a project replaced by the ones its Codesys configuration lists (the older main
''' window's import from Codesys).
''' </summary>
Partial Public Class TWS

#Region " Importazione Codesys "

    Public Sub ImportConfiguration(ByVal moduliImportati As List(Of ZNET.Moduli.Modulo))
        Dim i As Integer
        Dim nuoviModuli As List(Of ZNET.Moduli.Modulo)
        Dim indiciNuovi As List(Of Integer)
        Dim indirizzo As Integer
        Dim modImp As ZNET.Moduli.Modulo
        Dim ultimo As Integer

        ' Walks the current modules from last to first, so removing at position i leaves the
        ' positions still to visit unchanged. A module survives only if some imported one has the
        ' same address, type and version.
        For i = mModuli.Count - 1 To 0 Step -1
            Dim trovato As Boolean = False
            Dim modEsistente As ZNET.Moduli.Modulo = mModuli(i)
            For Each modImp In moduliImportati
                If modImp.Indirizzo = modEsistente.Indirizzo AndAlso modImp.Tipo = modEsistente.Tipo AndAlso modImp.Versione = modEsistente.Versione Then
                    trovato = True
                End If
            Next
            modEsistente = Nothing
            If Not trovato Then
                mModuli.Remove(i)
            End If
        Next

        nuoviModuli = New List(Of ZNET.Moduli.Modulo)
        indiciNuovi = New List(Of Integer)
        ultimo = moduliImportati.Count - 1
        For i = 0 To ultimo
            indirizzo = moduliImportati(i).Indirizzo
            ' When IsIndirizzoPresente reports the address, the module AddressToModulo returns for
            ' it is reused in place of the imported copy. Example: existing 1 and 2, imported 2
            ' and 3; 1 is removed, 2 is kept, 3 is added.
            If IsIndirizzoPresente(indirizzo) Then
                nuoviModuli.Add(AddressToModulo(indirizzo))
            Else
                nuoviModuli.Add(moduliImportati(i))
                indiciNuovi.Add(i)
            End If
        Next

        ' The list is rebuilt in the order of the imported list.
        mModuli.Clear()
        For Each modImp In nuoviModuli
            mModuli.Add(modImp)
        Next

        nuoviModuli.Clear()
        indiciNuovi.Clear()
    End Sub

#End Region

End Class
