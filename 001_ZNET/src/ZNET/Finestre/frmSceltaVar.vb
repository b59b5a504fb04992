' Dialog for choosing variables from a TWS: the module list is filled on load, and each selection
' in it rebuilds the SceltaVar table in DsVar with the named, enabled variables and bits of that
' source. The OK button and a grid double-click copy the selected rows into mSelectedRows. Callers
' read RigheSelezionate, IndiceModulo and Bit only after that point. Before then the row list is
' empty. IndiceModulo and the selection handler both rely on the same list layout: a leading PLC
' entry, an optional RTU1 entry, then one entry per module.
Imports ZNET
Imports Landador.Extensions

Namespace ZNET.Finestre
Public Class frmSceltaVar

   Private mTWS As TWS
   Private mSelectedRows As New List(Of ZNET.DS.DsVariabili.SceltaVarRow)

   Public Sub New(tws As TWS, onlyOne As Boolean)
      Me.InitializeComponent()
      mTWS = tws

      If onlyOne Then
         ' With whole-row selection only one row can be picked, so getSelectedRows takes its
         ' single RowSel branch.
         gridVar.SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row
      End If
   End Sub

   Private Sub frm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
      Dim mod1 As Moduli.Modulo

      Icon = Res.CommonRes.IconZNET

      With gridVar

         .Styles("Fixed").BackColor = GradientColor1

         ' Doubles the header row height so the captions have room for two lines.
         .Rows(0).Height = .Rows(0).HeightDisplay * 2

         .Cols("Nome").Caption = TestiNs.TestiLoc.IntestazioniTabelle.Nome
         .Cols("TipoDato").Caption = TestiNs.TestiLoc.IntestazioniTabelle.TipoDato
         .Cols("Descrizione").Caption = TestiNs.TestiLoc.IntestazioniTabelle.Descrizione
      End With

      If mTWS.TipoProgetto = Config.TipiProgetto.Sigla1 Then
         lbModuli.Items.Add("PLC")
         If mTWS.IsRTU1 Then
            lbModuli.Items.Add(mTWS.ModuloRTU1.NomeTipo)
         End If
      End If

      For Each mod1 In mTWS.Moduli

         lbModuli.Items.Add(mod1.Indirizzo.ToString.PadLeft(2) & " - " & mod1.NomeTipo)

      Next

      If lbModuli.Items.Count > 0 Then
         lbModuli.SelectedIndex = 0
      End If

      Width -= 1
      Height += 1

   End Sub

   Private Sub lbModuli_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbModuli.SelectedIndexChanged
      Dim v As Variabili.Variable
      Dim list As List(Of Variabili.Variable)
      Dim l As Integer

      ' Clears the table first, so every list selection shows only the chosen source's rows.
      DsVar.Clear()

      If lbModuli.SelectedItems.Count > 0 Then

         ' With IsZNET, entry 0 is the PLC and lists only the TWS's own OPC variables.
         If mTWS.IsZNET AndAlso lbModuli.SelectedIndex = 0 Then
            list = mTWS.Variables
            For Each v In list
               With v
                  If .Nome.IsNotEmptyOrWhiteSpace AndAlso .Enabled AndAlso .IsOPC Then
                     DsVar.SceltaVar.AddSceltaVarRow(False, .Indirizzo, .ID, .TipoDato.ToString,
                                                     .Nome, .Descrizione, .UdM, .Index).Variabile = v
                  End If
               End With
            Next
         Else

            l = lbModuli.SelectedIndex
            Dim mod1 As Moduli.Modulo = Nothing
            ' Turns the list index into a Moduli index by removing the PLC and RTU1 entries.
            ' Example with IsZNET and IsRTU1: index 3 becomes 2, is not 0, becomes 1, and
            ' Moduli(1) is used.
            If mTWS.IsZNET Then l -= 1
            If mTWS.IsRTU1 Then
               If l = 0 Then
                  mod1 = mTWS.ModuloRTU1
               Else
                  l -= 1
               End If
            End If
            If mod1 Is Nothing Then mod1 = mTWS.Moduli(l)

            list = mod1.Variables
            For Each v In list
               With v
                  If .Nome.IsNotEmptyOrWhiteSpace AndAlso .Enabled Then
                     ' Under IsZNET only OPC variables are offered, otherwise every named, enabled
                     ' one.
                     If .IsOPC OrElse Not mTWS.IsZNET Then
                        DsVar.SceltaVar.AddSceltaVarRow(False, .Indirizzo, .ID, .TipoDato.ToString,
                                                     .Nome, .Descrizione, .UdM, .Index).Variabile = v
                     End If
                  End If
               End With
            Next

            Dim varbit As Variabili.VariablesBit = mod1.Bits
            If Not varbit Is Nothing Then
               For l = 0 To varbit.Count - 1
                  With varbit(l)
                     If .Nome <> String.Empty AndAlso .Enabled Then
                        If .IsOPC OrElse Not mTWS.IsZNET Then
                           ' Bit rows store their position l in Bits as Index, which the Bit
                           ' property later uses to look the entry up.
                           DsVar.SceltaVar.AddSceltaVarRow(True, .Indirizzo, .ID, Variabili.TipiDatoVar.Bit.ToString,
                                                     .Nome, .Descrizione, String.Empty, l).VariableBit = varbit(l)
                        End If
                     End If
                  End With
               Next
            End If

         End If

      End If

      ' The grid contents have just been replaced, so the OK button state is refreshed.
      btnOK.Enabled = gridVar.Selection.IsValid

   End Sub


   Private Sub selezioneVariabile(ByVal sender As Object, ByVal e As System.EventArgs) _
           Handles btnOK.Click, gridVar.DoubleClick

      If gridVar.Selection.IsValid Then
         getSelectedRows()
         Me.DialogResult = DialogResult.OK
      End If

   End Sub

   Private Sub gridVar_AfterSelChange(sender As Object, e As C1.Win.C1FlexGrid.RangeEventArgs) Handles gridVar.AfterSelChange
      btnOK.Enabled = gridVar.Selection.IsValid
   End Sub

   Public ReadOnly Property RigheSelezionate As List(Of DS.DsVariabili.SceltaVarRow)
      Get
         Return mSelectedRows
      End Get
   End Property

   ''' <summary>
   ''' Returns -1 for the PLC entry, -2 for the RTU1 entry, and -3 when there is no valid selection.
   ''' Otherwise it returns the Moduli index. Example with IsZNET and IsRTU1: index 3 gives 3 - 2 =
   ''' 1.
   ''' </summary>
   Public ReadOnly Property IndiceModulo As Integer
      Get
         If gridVar.Selection.IsValid Then
            If mTWS.IsZNET AndAlso lbModuli.SelectedIndex = 0 Then
               Return -1
            Else
               Dim l As Integer = 0
               If mTWS.IsZNET Then l += 1
               If mTWS.IsRTU1 Then
                  If lbModuli.SelectedIndex = 1 Then Return -2
                  l = 2
               End If
               Return lbModuli.SelectedIndex - l
            End If
         End If

         Return -3

      End Get
   End Property

   ''' <summary>
   ''' Default property. For an Enabled selected row it returns the Bit of the entry at the row's
   ''' Index in the module given by IndiceModulo; otherwise -1.
   ''' </summary>
   Default Public ReadOnly Property Bit(i As Integer) As Integer
      Get
         Dim row = mSelectedRows(i)
         If row.Enabled Then
            Return mTWS.Moduli(IndiceModulo).Bits(row.Index).Bit
         Else
            Return -1
         End If
      End Get
   End Property


   Private Function getSceltaVarRow(row As Integer) As ZNET.DS.DsVariabili.SceltaVarRow
      ' Grid rows are bound to the table, so each row's DataRowView gives back its SceltaVarRow.
      Return CObj(CType(gridVar.Rows(row).DataSource, DataRowView).Row)
   End Function

   Private Sub getSelectedRows()
      Dim i As Integer

      With gridVar

         mSelectedRows.Clear()

         If .SelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Row Then
            mSelectedRows.Add(getSceltaVarRow(.RowSel))
         Else
            ' Starts after the fixed header rows, so only data rows are collected.
            For i = .Rows.Fixed To .Rows.Count - 1
               If .Rows(i).Selected Then
                  mSelectedRows.Add(getSceltaVarRow(i))
               End If
            Next
         End If
      End With

   End Sub

End Class
End Namespace
