Imports Landador.Background

Public Class frmUpdate

    ''' <summary>
    ''' Events from this object drive the form: completion parses the result and failure shows an
    ''' error text.
    ''' </summary>
    Private WithEvents mHttp As New Http(Me)
    Private mAppVer As Update.ApplicationUpdate

    Private Sub mHttp_Error(ByVal sender As Object, ByVal e As Landador.Background.MsgEventArgs) Handles mHttp.Error

    End Sub

    Private Sub mHttp_Failed(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs) Handles mHttp.Failed
        lbl.Text = TestiNs.TestiLoc.Common.UpdateError
    End Sub

    Private Sub mHttp_CommandCompleted(ByVal sender As Object, ByVal e As CommandCompletedEventArgs) Handles mHttp.CommandCompleted
        Try
            ' The downloaded text is turned back into UTF-8 bytes so the settings reader can load
            ' it from a stream; a parse error shows its message and leaves mAppVer Nothing, which
            ' ends the handler below.
            Dim memStream As New System.IO.MemoryStream(System.Text.Encoding.UTF8.GetBytes(e.Result))
            mAppVer = Update.ApplicationUpdate.Restore(memStream)
            memStream.Close()
            memStream.Dispose()
        Catch ex As Exception
            lbl.Text = ex.Message
        End Try
        If mAppVer Is Nothing Then Exit Sub
        ' Versions become major*1000000 + minor*1000 + build, with build 0 counted as 100; release
        ' 3.12 is 3012100 and its beta 5 is 3012005, so a release outranks its betas numbered
        ' below 100.
        Dim VerNet2 As Long = Landador.Configurazione.App.VersioneMaggiore * 1000000 + Landador.Configurazione.App.VersioneMinore * 1000
        If Landador.Configurazione.App.Build = 0 Then
            VerNet2 += 100
        Else
            VerNet2 += Landador.Configurazione.App.Build
        End If
        Dim ver As Long = mAppVer.MaiorVersion * 1000000 + mAppVer.MinorVersion * 1000
        If mAppVer.Beta = 0 Then
            ver += 100
        Else
            ver += mAppVer.Beta
        End If

        If VerNet2 < ver Then
            lbl.Text = TestiNs.TestiLoc.Common.UpdateNewVersion
            ' The minor number is shown with two digits, so 3.5 reads 3.05.
            btnDownload.Text = "Download ZNET3 " & mAppVer.MaiorVersion & "." & mAppVer.MinorVersion.ToString("00")
            If mAppVer.Beta > 0 Then
                btnDownload.Text += " (Beta " & mAppVer.Beta & ")"
            End If
            btnDownload.Visible = True
        Else
            lbl.Text = TestiNs.TestiLoc.Common.UpdateNoNewVersion
        End If


    End Sub

    Private Sub mHttp_Cancelled(ByVal sender As Object, ByVal e As System.EventArgs) Handles mHttp.Cancelled

    End Sub



    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = ZNET.Res.CommonRes.IconZNET
        lbl.Text = TestiNs.TestiLoc.Common.UpdateCheck
        ' The check runs through mHttp, and its result arrives in mHttp_CommandCompleted.
        mHttp.BeginDownloadAppVer()

    End Sub

    Private Sub btnChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiudi.Click
        ' Cancels only when a check is still running.
        If mHttp.IsRunning Then
            mHttp.Cancel()
        End If
    End Sub

    Private Sub btnDownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDownload.Click
        If mAppVer Is Nothing Then Exit Sub
        Dim downloadUri As Uri = Nothing
        ' Only absolute http or https addresses are handed to Process.Start, and anything else
        ' makes the click do nothing.
        If Uri.TryCreate(mAppVer.Url, UriKind.Absolute, downloadUri) AndAlso _
            (downloadUri.Scheme = Uri.UriSchemeHttp OrElse downloadUri.Scheme = Uri.UriSchemeHttps) Then
            Process.Start(downloadUri.AbsoluteUri)
        End If
    End Sub


End Class
