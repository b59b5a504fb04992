' Lets the user pick a calibration tag for each channel and copies that tag's calibration into the
' channel rows. On load, the grid shows one channel per row and offers the tag names as a
' drop-down in column 1; OK writes each chosen tag's M, Q and date back.
Imports EVLETIX.DataRec
Imports EVLETIX.Calib

Namespace EVLETIX
Friend Class frmImportCalib
    Private mCanali As List(Of DataRecDS.ChannelsRow) = New List(Of DataRecDS.ChannelsRow)
    Private mFileTags As FileTags


    Sub New(ByVal canali As List(Of DataRecDS.ChannelsRow), ByVal fileTags As FileTags)
        InitializeComponent()
        mCanali = canali
        mFileTags = fileTags
    End Sub
    Private Sub frmLoad(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Icon = Res.CommonRes.IconDataRecorder


        With Me.grd
            ' Row 0 is the header, so channel i sits in grid row i+1; three channels give four
            ' rows.
            .Rows.Count = mCanali.Count + 1
            For i As Integer = 0 To mCanali.Count - 1
                .SetData(i + 1, 0, mCanali(i).Name)
            Next
            Dim tagDictionary As New Dictionary(Of String, String)
            ' Dictionary.Add throws if two tags share a name.
            For i As Integer = 0 To mFileTags.Tags.Count - 1
                tagDictionary.Add(mFileTags.Tags(i).Name, mFileTags.Tags(i).Name)
            Next
            grd.Cols(1).DataMap = tagDictionary
        End With

        btnOK.Enabled = True
    End Sub

    Private Sub btnAnnulla_Click(sender As System.Object, e As System.EventArgs) Handles btnAnnulla.Click
        Me.Close()
    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        With Me.grd
            For i As Integer = 0 To mCanali.Count - 1
                Dim Val As Object = .GetData(i + 1, 1)
                ' Rows with no tag chosen keep their current calibration.
                If Val IsNot Nothing Then
                    Dim mtag As Tag = mFileTags.GetTagFromName(Val.ToString)

                    With mCanali(i)
                        ' The tag name is replaced only when the checkbox is ticked, but the
                        ' calibration values are always replaced.
                        If chkSovrascriviTag.Checked Then .Tag = mtag.Name
                        .CalibM = mtag.M
                        .CalibQ = mtag.Q
                        .DataCalibrazione = mtag.Data
                    End With
                End If
            Next
        End With

    End Sub
End Class
End Namespace
