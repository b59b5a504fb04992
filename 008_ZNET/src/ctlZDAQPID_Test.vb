' Shows live readings from a ZDAQPID module and lets the user set its manual output. Checking
' chkAggiorna starts a loop on the shared async operation object: each Completed event shows the
' returned module, then starts either a write of a changed manual output or another read, so only
' one operation runs at a time. Unchecking cancels the operation, and the loop ends at the next
' Completed event, which also removes the handler. The Enter event picks the panels, labels and
' units that match the module's input type and function mode.
Imports ZNET.Moduli

''' <summary>
''' Questo usercontrol visualizza i dati relativi alle segnature ricevute da uno ZADQPID.
''' Implementa l'interfaccia IctlModuloTest che supporta la "CancelTest" che viene invocata quando l'utente cancell il TestModulo.
''' </summary>
''' <remarks></remarks>
Public Class ctlZDAQPID_Test
    Implements IctlModuloTest

    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Moduli.Modulo
    ''' <summary>
    ''' Set when the user edits txtOutManual. The next Completed event clears it and sends a write
    ''' instead of a read.
    ''' </summary>
    Private mUsciteModificate As Boolean = False
    ''' <summary>
    ''' Error LEDs in the order GetControlList returns them. Index i mirrors d.Errors(i) in
    ''' aggiornaDati.
    ''' </summary>
    Private mLedArray As List(Of Led)

    Public Sub New(ByVal t As TWS, ByVal m As Moduli.Modulo, ByVal l As Landador.McLog.Log)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        mTws = t
        mLog = l
        mModulo = m

        'popolo la lista coi led
        mLedArray = Landador.Utils.ControlUtils.GetControlList(Of Led)(gbErrori, ledErrore0)

    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.EditorBrowsable(Global.System.ComponentModel.EditorBrowsableState.Never), System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get

            ' In the designer there is no runtime configuration, so the property gives Nothing
            ' rather than touching Config.
            If (Me.DesignMode) Then
                Return Nothing
            End If

            ' The object comes from Config, not from this control, so the Completed handler has to
            ' be removed when a loop ends.
            Return Config.OperazioniAsincrone
        End Get
    End Property


    Private Sub scriviUscite()
        Try
            Dim d As ZDAQPID = CType(mModulo, ZDAQPID)
            ' The manual output is copied into the module before the write starts, so that value
            ' is what gets sent.
            d.OUT_Manual = txtOutManual.Value

            ' Its completion raises the same Completed event as a read, so OA_Completed carries
            ' the loop on after a write.
            OpAsincrona.BeginScriviUsciteModulo2(mModulo, mModulo)
        Catch ex As Exception
            mLog.WriteError(ex.Message)
        End Try
    End Sub

    Private Sub aggiornaDati(ByVal m As Moduli.Modulo)
        Dim d As ZDAQPID = CType(m, ZDAQPID)

        Try


            ' This assumes d.Errors has at least as many entries as there are LEDs.
            For i As Integer = 0 To mLedArray.Count - 1
                mLedArray(i).ColoreRosso = d.Errors(i)
            Next

            ' Two fixed decimals, so for example 3.14159 shows as "3.14" and 2 shows as "2.00".
            Dim f As String = "0.00"

            'aggiorno i dati sui segnali
            Me.lblCJ.Text = d.CJ.ToString(f)
            Me.lblTC.Text = d.TC.ToString(f)
            Me.lblTCT.Text = d.TCT.ToString(f)
            Me.lblRTDO.Text = d.RTDO.ToString(f)
            Me.lblRTD.Text = d.RTD.ToString(f)
            Me.lblmA.Text = d.mA.ToString(f)
            Me.lblV.Text = d.V.ToString(f)
            Me.lblRTD3.Text = d.RTD3.ToString(f)
            Me.lblRTD4.Text = d.RTD4.ToString(f)
            Me.lblPOT.Text = d.POT.ToString(f)
            Me.lblPV.Text = d.PV.ToString(f)
            Me.lblOUT.Text = d.OUT.ToString(f)

            Me.lblInPercent.Text = d.IN_Percent.ToString(f)
            Me.lblPV_F.Text = d.PV_F.ToString(f)
            Me.lblOUT_F.Text = d.OUT_F.ToString(f)


            ' Only the first refresh after a start copies the module's manual output into the
            ' editor. Later refreshes leave what the user typed alone.
            If (mFirstUpdate) Then
                mFirstUpdate = False

                Me.txtOutManual.Value = d.OUT_Manual
            End If

        Catch ex As Exception
            mLog.Scrivi(ex.Message, Landador.McLog.TipoLog.ErroreGenerico)
        End Try
    End Sub

    ''' <summary>
    ''' Set back to True on each start, so every new loop seeds txtOutManual again.
    ''' </summary>
    Private mFirstUpdate As Boolean = True
    Private Sub chkAggiorna_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged
        ps.AutoIncrement = chkAggiorna.Checked
        ps.Visible = chkAggiorna.Checked

        If (chkAggiorna.Checked) Then

            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.FineTest

            mFirstUpdate = True

            ' The handler is added only when a loop starts and removed in OA_Completed once the
            ' box is unchecked, so it is attached at most once per loop.
            AddHandler OpAsincrona.Completed, AddressOf OA_Completed
            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, mModulo.GetNewModulo)

        Else

            ' Stays disabled until OA_Completed handles the cancelled operation and removes the
            ' handler. Without this, a quick re-check could add a second handler while the old
            ' operation is still pending.
            chkAggiorna.Enabled = False

            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest

            OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub OA_Completed(sender As Object, e As EventArgs)
        'visualizzo il risultato (per primo, perchè voglio che ai messaggi generati dallo scrivi seguano quelli generati da aggiorna
        'sennò la lista non è più in sync. coi messaggi
        If (OpAsincrona.ModuloResult IsNot Nothing) Then
            ' A result can be Nothing, for example after a cancel, and then the display keeps its
            ' last values.
            aggiornaDati(OpAsincrona.ModuloResult)
        End If

        'continuo

        If (chkAggiorna.Checked) Then
            'divido perchè è la stessa CB quella che scriveUscite;
            If (mUsciteModificate) Then
                mUsciteModificate = False
                ' The write takes this cycle's turn. Reading starts again at the next Completed
                ' event.
                scriviUscite()
            Else
                ' A new module instance is passed in to receive the read, while mModulo stays the
                ' source.
                OpAsincrona.BeginAggiornaDatiModulo2(mModulo, mModulo.GetNewModulo)
            End If
        Else
            'tolgo l'handler
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            ' The loop is fully stopped now, so the user may start it again.
            chkAggiorna.Enabled = True
        End If
    End Sub

    Private Sub uscite_modificate(sender As Object, e As EventArgs) Handles txtOutManual.ValueChanged
        ' Only a flag is set here. The write waits for the current operation to finish so two
        ' operations never overlap.
        mUsciteModificate = True
    End Sub

    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        ' Unchecking runs chkAggiorna_CheckedChanged, which already cancels. The check below
        ' cancels again if an operation is still running.
        chkAggiorna.Checked = False

        If (OpAsincrona.IsRunning) Then
            OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub ctl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        chkAggiorna.Image = Risorse.AppRes.Z_Online
        chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest

        'mostro il pannello giusto
        pnlTC.Left = pnlRes.Left
        ' Both panels sit in the same place. ctl_Enter then shows at most one of them for the
        ' current input type.
        pnlTC.Top = pnlRes.Top
    End Sub

    Private Sub ctl_Enter(sender As Object, e As EventArgs) Handles Me.Enter
        ' This runs each time the control gets focus, so changes to the module's settings are
        ' reflected then.
        Dim d As ZDAQPID = CType(mModulo, ZDAQPID)
        'disabilito/edisabilito la visualizzazione della valvola in modo manuale
        Dim manualEnabled As Boolean = ZDAQPID.IsManual(d.FuncMode)
        ' The manual output can only be edited when the function mode is manual.
        txtOutManual.Enabled = manualEnabled

        'etichette uscite
        Dim r As DS.TabelleLinguaDS.ZDAQPID_TipoUscitaRow = Config.TabLingua.ZDAQPID_TipoUscita.FindByID(d.OutType)

        If (ZDAQPID.IsDO(d.FuncMode)) Then
            ' In DO mode the output is always shown in percent, whatever unit the output type row
            ' gives.
            lblOUT_FUdm.Text = "%"
        Else
            lblOUT_FUdm.Text = r.Udm
        End If

        'etichette ingressi
        Dim riga As DS.TabelleLinguaDS.ZDAQPID_TipoIngressoRow = Config.TabLingua.ZDAQPID_TipoIngresso.FindByID(d.InType)
        ' The input-type name is set first because several cases below wrap it, for example
        ' "Temperature (name)".
        lblPV_FLbl.Text = riga.Nome
        lblPV_FUdm.Text = riga.Udm


        ' Input types not listed below leave the panels and RTD labels as they were before.
        Select Case d.InType

            Case ZDAQPID.InTypeEnum.NTC5K, ZDAQPID.InTypeEnum.NTC10K
                pnlRes.Visible = False
                pnlTC.Visible = False

            Case ZDAQPID.InTypeEnum.mVDC100
                pnlRes.Visible = False
                pnlTC.Visible = False
                lblPV_FLbl.Text = TestiNs.TestiLoc.Common.Tensione + " (" + lblPV_FLbl.Text + ")"

            Case ZDAQPID.InTypeEnum.Percent
                pnlRes.Visible = False
                pnlTC.Visible = False
                lblPV_FLbl.Text = TestiNs.TestiLoc.Moduli.Percentuale + " (" + lblPV_FLbl.Text + ")"

            Case ZDAQPID.InTypeEnum.J, _
                ZDAQPID.InTypeEnum.K, _
                ZDAQPID.InTypeEnum.L, _
                ZDAQPID.InTypeEnum.N, _
                ZDAQPID.InTypeEnum.R, _
                ZDAQPID.InTypeEnum.S, _
                ZDAQPID.InTypeEnum.T, _
                ZDAQPID.InTypeEnum.U
                pnlRes.Visible = False
                pnlTC.Visible = True
                lblPV_FLbl.Text = TestiNs.TestiLoc.Moduli.Temperatura + " (" + lblPV_FLbl.Text + ")"


            Case ZDAQPID.InTypeEnum.Pt100_2W, _
                ZDAQPID.InTypeEnum.Ni100_2W, _
                ZDAQPID.InTypeEnum.Pt500_2W, _
                ZDAQPID.InTypeEnum.Pt1000_2W
                pnlRes.Visible = True
                pnlTC.Visible = False
                ' A 2-wire input shows neither RTD3 nor RTD4, a 3-wire one shows RTD3 only, and a
                ' 4-wire one shows both.
                lblRTD3.Visible = False
                lblRTD3lbl.Visible = False
                lblRTD3Udm.Visible = False
                lblRTD4.Visible = False
                lblRTD4Lbl.Visible = False
                lblRTD4Udm.Visible = False
                lblPV_FLbl.Text = TestiNs.TestiLoc.Moduli.Temperatura + " (" + lblPV_FLbl.Text + ")"

            Case ZDAQPID.InTypeEnum.Pt100_3W, _
                ZDAQPID.InTypeEnum.Ni100_3W, _
                ZDAQPID.InTypeEnum.Pt500_3W, _
                ZDAQPID.InTypeEnum.Pt1000_3W
                pnlRes.Visible = True
                pnlTC.Visible = False

                lblRTD3.Visible = True
                lblRTD3lbl.Visible = True
                lblRTD3Udm.Visible = True
                lblRTD4.Visible = False
                lblRTD4Lbl.Visible = False
                lblRTD4Udm.Visible = False
                lblPV_FLbl.Text = TestiNs.TestiLoc.Moduli.Temperatura + " (" + lblPV_FLbl.Text + ")"

            Case ZDAQPID.InTypeEnum.Pt100_4W, _
                ZDAQPID.InTypeEnum.Ni100_4W, _
                ZDAQPID.InTypeEnum.Pt500_4W, _
                ZDAQPID.InTypeEnum.Pt1000_4W
                pnlRes.Visible = True
                pnlTC.Visible = False
                lblRTD3.Visible = True
                lblRTD3lbl.Visible = True
                lblRTD3Udm.Visible = True
                lblRTD4.Visible = True
                lblRTD4Lbl.Visible = True
                lblRTD4Udm.Visible = True
                lblPV_FLbl.Text = TestiNs.TestiLoc.Moduli.Temperatura + " (" + lblPV_FLbl.Text + ")"

        End Select
    End Sub

End Class
