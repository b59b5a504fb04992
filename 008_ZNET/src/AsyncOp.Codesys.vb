Imports Landador.Utils

''' <summary>
''' The import from Codesys of the older version: the project's Codesys configuration exported and read
''' back into its modules (the older main window's "from Codesys" button).
''' </summary>
Partial Public Class AsyncOp

#Region "From Codesys"

    Public Sub BeginFromCodesys()
        If IsRunning Then Throw New Landador.Background.AlreadyRunningException()
        mOperazione = Operazione.FromCodesys
        mTrovaModuloResult = Config.TipoModulo.NONE
        Start()
        mStato.Percent = 0
        mStato.Show(TestiNs.TestiLoc.Common.CodesysImport, Landador.Background.WindowOptions.Window)
    End Sub
    ''' <summary>
    ''' Runs the same export as ToCodesys, but the parsed modules are only handed to
    ''' mTWS.ImportConfiguration. Nothing is written back to the project.
    ''' </summary>
    Private Sub FromCodesys()
        Codesys.CodesysHelper.CheckCodesysProject(mTWS)
        Codesys.CodesysHelper.ExportConfiguration(mTWS)
        If (IO.File.Exists(mTWS.ParametriTws5.PLC_CONFIGURATION_Export_File)) Then
            Dim txt As String = FileUtils.ReadFromFile(mTWS.ParametriTws5.PLC_CONFIGURATION_Export_File)
            Dim plcconf As New Codesys.PLC_CONFIGURATION(txt)
            If plcconf.IsDuplicateAddress Then
                plcconf.DeleteDuplicateAddress()
            End If
            Dim l As List(Of Moduli.Modulo) = plcconf.GetModules
            Dim oldmodulescount As Integer = mTWS.Moduli.Count
            mTWS.ImportConfiguration(l)
        Else
            Throw New Exception(TestiNs.TestiLoc.frmMain.FileNonEsisteFormat(mTWS.ParametriTws5.PLC_CONFIGURATION_Export_File))

        End If
    End Sub

#End Region

End Class
