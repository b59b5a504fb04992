Imports Xunit
Imports ZNET.DataRec

''' <summary>The data recorder's tables as ZNET's channel and alarm pages use them.</summary>
Public Class DataRecTests

    ''' <summary>
    ''' Adds a channel with thresholds 90/80/20/10 and output alarm type High, and returns its row.
    ''' The unit ID 1 and the tipoDato given must exist in the recorder's UdM and DataType tables,
    ''' because the views look the names up there.
    ''' </summary>
    Private Shared Function canale(ByVal dr As DataRecorder, ByVal nome As String, ByVal tipoDato As Integer) As DataRecDS.ChannelsRow
        Dim r As DataRecDS.ChannelsRow = dr.Tabelle.Channels.NewChannelsRow
        r.Name = nome
        r.Description = nome
        r.SlaveNumber = 1
        r.Address = 1
        r.Bit = 0
        r.Enabled = True
        r.IDDataType = tipoDato
        r.IDUdM = 1
        r.IDRegisterType = 4
        r.ISFormula = False
        r.AlarmEnabled = True
        r.Inverted = False
        r.HighHigh = 90
        r.High = 80
        r.Low = 20
        r.LowLow = 10
        r.OutputEnable = True
        r.OutputChannel = "Allarme"
        r.OutputDelay = 5
        r.OutputRetain = False
        r.OutputAlarmType = AlarmTypes.High
        dr.Tabelle.Channels.AddChannelsRow(r)
        Return r
    End Function

    <Fact>
    Public Sub NuovoDataRecorder_SalvatoERiletto_ScaricaAccantoAlFile()
        ' The folder is not created here. Save must create it, or the Delete in the Finally would
        ' fail.
        Dim cartella As String = IO.Path.Combine(IO.Path.GetTempPath(), "datarec_" & Guid.NewGuid.ToString("N"))
        Dim file As String = IO.Path.Combine(cartella, "Linea1" & Res.CommonRes.ZNET_EXT_DR)
        Try
            Dim dr As New DataRecorder()
            canale(dr, "Pressione", 1)
            dr.Save(file)
            Dim r As DataRecorder = DataRecorder.Restore(file)
            ' The restored recorder's download folder is Download, next to the saved file.
            Assert.Equal(IO.Path.Combine(cartella, "Download"), r.CartellaDownload)
            Assert.Equal("Pressione", r.Tabelle.Channels(0).Name)
        Finally
            IO.Directory.Delete(cartella, True)
        End Try
    End Sub

    <Fact>
    Public Sub VistaCanali_CopiaIColonneEINomiCollegati()
        Dim dr As New DataRecorder
        canale(dr, "Temperatura", 2)
        ' With False, the view holds the channel, and its unit and data type names are looked up
        ' from the IDs.
        Dim vista As ViewDS.ChannelsViewDataTable = dr.GetChannelsView(False)
        Assert.Equal(1, vista.Count)
        Assert.Equal("Temperatura", vista(0).Name)
        Assert.Equal(80.0, vista(0).High)
        Assert.Equal(dr.Tabelle.UdM.FindByIDUdM(1).Name, vista(0).UdMName)
        Assert.Equal(dr.Tabelle.DataType.FindByIDDataType(2).Name, vista(0).DataTypeName)
        ' With True, the same table gives no rows.
        Assert.Equal(0, dr.GetChannelsView(True).Count)
    End Sub

    <Fact>
    Public Sub VistaAllarmi_SoglieETipoAllarme()
        Dim dr As New DataRecorder
        canale(dr, "Livello", 2)
        canale(dr, "Pompa", 0)
        Dim vista As ViewDS.AlarmsViewDataTable = dr.GetAlarmsView()
        Assert.Equal(2, vista.Count)
        ' The alarms view holds the High threshold as the text "80", while the channels view holds
        ' the number 80.0.
        Assert.Equal("80", vista(0).High)
        Assert.Equal(Configuration.TipiAllarme.FindByID(AlarmTypes.High).Nome, vista(0).OutputAlarmType)
        ' A digital channel (data type 0) carries no thresholds.
        Assert.True(vista(1).IsHighNull)
        Assert.True(vista(1).IsOutputAlarmTypeNull)
    End Sub

    <Fact>
    Public Sub CanaleCercatoPerNome()
        Dim dr As New DataRecorder
        Dim r As DataRecDS.ChannelsRow = canale(dr, "Portata", 1)
        ' Same checks that the row itself is returned; a name that is not in the table gives
        ' Nothing.
        Assert.Same(r, dr.FindChannelByName("Portata"))
        Assert.Null(dr.FindChannelByName("Assente"))
    End Sub

End Class
