Imports System.Threading
Imports Dratefen.Controlli
Imports Dratefen.Finestre
Imports Dratefen.Testi
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The shared texts and pictures every part reads (Res.CommonRes, TestiCommon, Icons), the image
''' list the designers attach, and the About and Update dialogs ZNET opens.
''' </summary>
Public Class RisorseTests

    ''' <summary>
    ''' Runs body on its own STA thread, as the program's UI thread is.
    ''' </summary>
    Private Shared Sub SuThreadUI(ByVal body As Action)
        ' Stores any exception from body so it can be rethrown on the test thread, where xUnit
        ' reports it. It is not left to escape on the worker thread.
        Dim errore As Exception = Nothing
        Dim t As New Thread(Sub()
                                Try
                                    body()
                                Catch ex As Exception
                                    errore = ex
                                End Try
                            End Sub)
        ' The apartment state must be set before Start. Windows Forms controls and dialogs expect
        ' a single-threaded apartment.
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        ' The 60 second limit makes a form that never returns fail the test instead of hanging the
        ' run.
        Assert.True(t.Join(TimeSpan.FromSeconds(60)), "UI thread did not finish")
        ' The captured exception becomes the inner exception, so its message and stack trace are
        ' kept.
        If errore IsNot Nothing Then Throw New Exception("UI thread failed", errore)
    End Sub

    <Fact>
    Public Sub CommonRes_TestiEIconeSiRisolvono()
        Assert.Equal("Z-NET4", Res.CommonRes.ZNET_Name)
        Assert.NotNull(Res.CommonRes.IconZNET)
        Assert.NotNull(Res.CommonRes.LogoAboutZNET)
        Assert.NotNull(Global.Icons.Open_01)
        ' VersioneZNET is a format string: its {0} receives the version, so "4.2" yields "Versione
        ' 4.2".
        Assert.Equal("Versione 4.2", String.Format(TestiCommon.VersioneZNET, "4.2"))
        ' AppRes2 pairs the i-th project extension with the i-th project type name.
        Assert.Equal(Res.CommonRes.ZNET_EXT.Split(";"c).Length, Res.CommonRes.ZNET_ProjectTypeName.Split(";"c).Length)
    End Sub

    <Fact>
    Public Sub CommonRes_InfoDaLaRigaDelDataRecorder()
        ' DR's AssemblyVersion reads this table and takes the row of its AppID, 1001.
        Dim ds As New DataSet()
        ' Info holds XML text, and ReadXml turns each repeated element into rows of a table, here
        ' the Application table.
        ds.ReadXml(New IO.StringReader(Res.CommonRes.Info))
        ' Select filters on the AppID column, and Assert.Single then requires exactly one matching
        ' row.
        Dim righe As DataRow() = ds.Tables("Application").Select("AppID = 1001")

        Assert.Single(righe)
        Assert.Equal(Res.CommonRes.ZNET_EXT_DR, righe(0)("Extension"))
        Assert.Equal(Res.CommonRes.DRFileName, righe(0)("FileName"))
    End Sub

    <Fact>
    Public Sub ZnetImageList_DaLeImmaginiAMenuEBarre()
        SuThreadUI(Sub()
                       Using il As New ZnetImageList()
                           Dim ts As New ToolStrip()
                           Dim mi As New ToolStripMenuItem("Apri")
                           ' SetImageList attaches il's own ImageList instance to the strip, which
                           ' the Assert.Same below checks. SetImageKeyTSI then takes the menu
                           ' item's image from the "Open" key.
                           il.SetImageList(ts, True)
                           il.SetImageKeyTSI(mi, "Open")

                           Assert.Same(il.ImageList, ts.ImageList)
                           Assert.NotNull(mi.Image)
                           Assert.True(il.ImageList.Images.ContainsKey("IconaApp"))
                       End Using
                   End Sub)
    End Sub

    <Fact>
    Public Sub FrmAbout_SiApreEMarcaIlLinkInfo()
        SuThreadUI(Sub()
                       Using frm As New frmAbout()
                           frm.ApplicationName = "Z-NET4"
                           frm.Info = "Guida: http://www.dratefen.example/znet4 in linea"
                           frm.Show()
                           ' DoEvents lets the form's pending Load and layout messages run, so the
                           ' link area is in place before it is read.
                           Application.DoEvents()

                           Dim info As LinkLabel = CType(frm.Controls("lblInfo"), LinkLabel)
                           ' The link starts at 7, the length of "Guida: ", and spans exactly the
                           ' URL, so the form marks only the URL found inside Info.
                           Assert.Equal(7, info.LinkArea.Start)
                           Assert.Equal("http://www.dratefen.example/znet4".Length, info.LinkArea.Length)
                           ' The window title ends with the ApplicationName set above.
                           Assert.EndsWith("Z-NET4", frm.Text)
                       End Using
                   End Sub)
    End Sub

    <Fact>
    Public Sub FrmUpdate_ScaricaRestituisceOK()
        SuThreadUI(Sub()
                       Using frm As New frmUpdate()
                           frm.lbl.Text = String.Format(TestiCommon.UpdateNewVersion, "4.2.1.0")
                           frm.Show()
                           ' PerformClick raises the Download button's Click, which leaves the
                           ' dialog's result at OK.
                           frm.btnDownload.PerformClick()

                           Assert.Equal(DialogResult.OK, frm.DialogResult)
                       End Using
                   End Sub)
    End Sub

End Class
