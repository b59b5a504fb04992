' Lets the user pick, by ticking list entries, which items a printed report includes. Load copies
' the caller's Boolean array onto the ten entries, and only OK copies the ticks back into that
' same array.
Imports ZNET
Namespace Global.EVLETIX
Public Class frmImpostaReport

    Private mOpzioniStampa As Boolean()

    Sub New(ByVal os As Boolean())
        MyBase.New()
        InitializeComponent()
        ' The array is stored, not copied, so values written on OK are seen by the caller.
        mOpzioniStampa = os
    End Sub

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        With lv.Items
            .Add(TestiNs.TestiLoc.Common.DettagliTWSFormat(Res.CommonRes.PLCName))
            .Add(TestiNs.TestiLoc.Common.DettagliModuli)
            .Add(Landador.Testi.TestiComuni.Variabili)
            .Add("File TWS.INI")
            .Add("File PLC.INI")
            .Add("File VARS.INI")
            .Add("File PASS.INI")
            .Add("File OPC.INI")
            .Add("File IsaGraf")
            .Add("File Movicon")
        End With

        ' Element i maps to the i-th entry added above, so the array may hold at most ten
        ' elements.
        For i As Integer = 0 To mOpzioniStampa.Length - 1
            lv.Items(i).Checked = mOpzioniStampa(i)
        Next

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Ticks set by the select and deselect buttons reach the array only here.
        For i As Integer = 0 To mOpzioniStampa.Length - 1
            mOpzioniStampa(i) = lv.Items(i).Checked
        Next

        Config.SalvaImpostazioniGlobali()
        Close()
    End Sub

    Private Sub btnSeleziona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSeleziona.Click
        For Each lvi As ListViewItem In lv.Items
            lvi.Checked = True
        Next
    End Sub

    Private Sub btnDeseleziona_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeseleziona.Click
        For Each lvi As ListViewItem In lv.Items
            lvi.Checked = False
        Next
    End Sub

End Class
End Namespace
