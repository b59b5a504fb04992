' Fills the unit-of-measure combos for the two Y axes from the checked pens, and enables each
' axis's controls only when at least one checked pen uses that axis. addUdm scans mPenne and sets
' mPrimoAsse and mSecondoAsse. While it repopulates the combos it sets mUpdateCtl, so that
' cmbUdm_SelectedIndexChanged does not redraw the chart during the rebuild.
Imports Landador
Imports Landador.Extensions
Imports C1.Win.C1FlexGrid
Namespace ZNET
Partial Public Class TrendControl
    Inherits UserControl

    Private Sub addUdm()

        Dim vUdm1 As New List(Of String)
        Dim vUdm2 As New List(Of String)
        Dim p As Penna

        mPrimoAsse = False
        mSecondoAsse = False
        ' Unchecked pens are ignored. A checked pen with a blank unit still marks its axis as
        ' used, so an axis can be enabled while its combo list is empty.
        For Each p In mPenne
            If p.Checked Then
                If p.SecondoAsse Then
                    ' List.Contains compares case-sensitively, so "bar" and "BAR" would both be
                    ' listed.
                    If p.UdM.IsNotEmptyOrWhiteSpace AndAlso Not vUdm2.Contains(p.UdM) Then
                        vUdm2.Add(p.UdM)
                    End If
                    mSecondoAsse = True
                Else
                    If p.UdM.IsNotEmptyOrWhiteSpace AndAlso Not vUdm1.Contains(p.UdM) Then
                        vUdm1.Add(p.UdM)
                    End If
                    mPrimoAsse = True
                End If
            End If
        Next
        mUpdateCtl = True
        ' The current text is saved before Clear and assigned back afterwards, so the user's
        ' choice is kept when the lists are rebuilt.
        Dim text As String = cmbUdm1.Text
        cmbUdm1.Items.Clear()
        cmbUdm1.Items.AddRange(vUdm1.ToArray)
        cmbUdm1.Text = text
        text = cmbUdm2.Text
        cmbUdm2.Items.Clear()
        cmbUdm2.Items.AddRange(vUdm2.ToArray)
        cmbUdm2.Text = text
        mUpdateCtl = False

        gbFS1.Enabled = mPrimoAsse
        gbIS1.Enabled = mPrimoAsse
        cmbUdm1.Enabled = mPrimoAsse

        gbFS2.Enabled = mSecondoAsse
        gbIS2.Enabled = mSecondoAsse
        cmbUdm2.Enabled = mSecondoAsse

        ' These handlers are called directly with Nothing for both sender and arguments whenever
        ' one axis has no checked pens.
        If Not mSecondoAsse Then
            modifica_AsseY1(Nothing, Nothing)
        End If
        If Not mPrimoAsse Then
            modifica_AsseY2(Nothing, Nothing)
        End If
    End Sub

    Private Sub cmbUdm_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cmbUdm2.SelectedIndexChanged, cmbUdm1.SelectedIndexChanged
        ' Only changes made by the user, not the repopulation in addUdm, redraw the chart.
        If Not mUpdateCtl Then
            aggiornaGraficoGlobale(False)
        End If
    End Sub

    Private Sub chkShowVIVF_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkShowVIVF.CheckedChanged
        Try
            With grdPenne
                ' Grid columns 10 and 11 are shown or hidden together. Any exception is swallowed,
                ' which leaves the columns as they were.
                .Cols(10).Visible = chkShowVIVF.Checked
                .Cols(11).Visible = chkShowVIVF.Checked
            End With
        Catch ex As Exception
        End Try
    End Sub

End Class
End Namespace
