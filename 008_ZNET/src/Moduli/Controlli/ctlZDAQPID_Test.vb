' Provides a test panel for a ZDAQPID module: it shows live readings and error LEDs, and lets the
' user set a manual output value. Checking chkAggiorna starts a loop of asynchronous operations on
' the shared Config.OperazioniAsincrone object. Each completion arrives in OA_Completed, which
' updates the display and then queues either another read or, if the manual value was edited, a
' single write. The loop ends on error, on cancel or when the box is unchecked, and the Completed
' handler is then removed. ctl_VisibleChanged sets up the labels and panels from the module's
' configured mode, input type and output type.
Imports Landador.Utility
Imports ZNET.TestiNs
Imports ZNET.Moduli
Imports Landador.Utils
Imports System.ComponentModel
Imports ZNET.AppRes

Namespace Moduli.Controlli
Public Class ctlZDAQPID_Test
    Implements IctlModuloTest

    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Modulo
    ''' <summary>
    ''' Set by txtOutManual.ValueChanged and cleared by OA_Completed, which then queues one write in
    ''' place of the next read, so a write never overlaps a running operation.
    ''' </summary>
    Private mUsciteModificate As Boolean = False
    Private mLedArray As List(Of ZNET.Controlli.Led)


    Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        mTws = t
        mLog = l
        mModulo = m
        mLedArray = ControlUtils.GetControlList(Of ZNET.Controlli.Led)(gbErrori, ledErrore0)
    End Sub

    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public ReadOnly Property OpAsincrona As AsyncOp
        Get
            ' At design time no operation object is returned, so the designer never reaches
            ' Config.
            If DesignMode Then
                Return Nothing
            Else
                Return Config.OperazioniAsincrone
            End If
        End Get
    End Property

    Private Sub scriviUscite()
        Try
            ' The implicit cast from Modulo throws if the module is not a ZDAQPID, and the Catch
            ' below logs that.
            Dim m As ZDAQPID = mModulo
            ' The value is stored on the module object before the write is queued, so the write
            ' carries the new manual output.
            m.OUT_Manual = Convert.ToSingle(txtOutManual.Value)
            ' This completes through OA_Completed, where a null ModuloResult is expected for this
            ' operation and does not stop the test.
            OpAsincrona.BeginScriviUsciteModulo2(mModulo, mModulo)
        Catch ex As Exception
            mLog.WriteError(ex.Message)
        End Try
    End Sub

    Private Sub aggiornaDati(ByVal m As Modulo)
        Dim mZDAQPID As ZDAQPID = m
        Try
            ' LED i shows error bit i, so the list order must match the Errors bit indices.
            For i = 0 To mLedArray.Count - 1
                mLedArray(i).ColoreRosso = mZDAQPID.Errors(i)
            Next

            ' Two fixed decimals, so 12.3456 is shown as 12.35.
            Dim f As String = "0.00"

            lblCJ.Text = mZDAQPID.CJ.ToString(f)
            lblTC.Text = mZDAQPID.TC.ToString(f)
            lblTCT.Text = mZDAQPID.TCT.ToString(f)
            lblRTDO.Text = mZDAQPID.RTDO.ToString(f)
            lblRTD.Text = mZDAQPID.RTD.ToString(f)
            lblmA.Text = mZDAQPID.mA.ToString(f)
            lblV.Text = mZDAQPID.V.ToString(f)

            lblRTD3.Text = mZDAQPID.RTD3.ToString(f)
            lblRTD4.Text = mZDAQPID.RTD4.ToString(f)
            lblPOT.Text = mZDAQPID.POT.ToString(f)
            lblPV.Text = mZDAQPID.PV.ToString(f)

            lblOUT.Text = mZDAQPID.OUT.ToString(f)
            lblInPercent.Text = mZDAQPID.IN_Percent.ToString(f)

            lblPV_F.Text = mZDAQPID.PV_F.ToString(f)
            lblOUT_F.Text = mZDAQPID.OUT_F.ToString(f)

            ' Only the first read after starting fills txtOutManual, so later reads do not
            ' overwrite the user's edits. If this assignment changes the value, ValueChanged fires
            ' and the next cycle writes it back.
            If mFirstUpdate Then
                mFirstUpdate = False
                txtOutManual.Value = mZDAQPID.OUT_Manual
            End If

        Catch ex As Exception
            mLog.WriteError(ex.Message)
        End Try
    End Sub

    Private Sub chkAggiorna_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkAggiorna.CheckedChanged
        ' The progress indicator runs and shows only while the test is active.
        ps.AutoIncrement = chkAggiorna.Checked
        ps.Visible = chkAggiorna.Checked

        If chkAggiorna.Checked Then
            chkAggiorna.Text = TestiLoc.frmModuli.FineTest
            ' Reset so that the first result of this run seeds the manual output field.
            mFirstUpdate = True

            AddHandler OpAsincrona.Completed, AddressOf OA_Completed

            ' A fresh module object receives the read result. mModulo is passed as the source.
            Dim m As Modulo = mModulo.GetNewModulo()

            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, m)

        Else
            ' The box stays disabled until the pending operation completes, and OA_Completed
            ' re-enables it.
            chkAggiorna.Enabled = False
            chkAggiorna.Text = TestiLoc.frmModuli.InizioTest
            OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub OA_Completed(sender As Object, e As EventArgs)
        If OpAsincrona.ErrorOrCancel Then
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            chkAggiorna.Checked = False
            chkAggiorna.Enabled = True
        Else
            ' A result means a read finished. A null result is expected only after a write. Any
            ' other operation with no result stops the test.
            If OpAsincrona.ModuloResult IsNot Nothing Then
                aggiornaDati(OpAsincrona.ModuloResult)
            ElseIf OpAsincrona.OperazioneCorrente <> AsyncOp.Operazione.ScriviUsciteModulo2 Then
                'dopo ScriviUscite non viene ritornato alcun modulo
                CancelTest()
            End If

            ' While the test runs, a pending manual-output write takes priority over the next
            ' read, so at most one operation is queued at a time.
            If chkAggiorna.Checked Then
                If mUsciteModificate Then
                    mUsciteModificate = False
                    scriviUscite()
                Else
                    Dim m As Modulo = mModulo.GetNewModulo()

                    OpAsincrona.BeginAggiornaDatiModulo2(mModulo, m)
                End If
            Else
                ' The user unchecked the box, but the operation still completed normally, so the
                ' loop is ended here.
                RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
                chkAggiorna.Enabled = True
            End If
        End If
    End Sub


    Private Sub uscite_modificate(sender As Object, e As EventArgs) Handles txtOutManual.ValueChanged
        mUsciteModificate = True
    End Sub

    ''' <summary>
    ''' Unchecking raises CheckedChanged, which already requests cancellation. The IsRunning check
    ''' skips Cancel when nothing is in progress.
    ''' </summary>
    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        chkAggiorna.Checked = False
        If OpAsincrona.IsRunning Then
            OpAsincrona.Cancel()
        End If
    End Sub
    ''' <summary>
    ''' Read by aggiornaDati and set to True each time the test starts.
    ''' </summary>
    Dim mFirstUpdate As Boolean = True

    Private Sub ctl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        chkAggiorna.Image = Risorse.AppRes.Z_Online
        chkAggiorna.Text = TestiLoc.frmModuli.InizioTest

        ' pnlTC is placed over pnlRes. The input-type switch in ctl_VisibleChanged shows at most
        ' one of the two.
        pnlTC.Left = pnlRes.Left
        pnlTC.Top = pnlRes.Top
    End Sub

    Private Sub ctl_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
        ' This is recomputed on every visibility change, so the display follows the module's
        ' current configuration.
        With CType(mModulo, ZDAQPID)
            lblMode.Text = Config.GetNomeFromID(Config.TabLingua.ZDAQPID_Mode, .FuncMode)
            ' The manual output can be edited only when the function mode is manual.
            Dim manual As Boolean = ZDAQPID.IsManual(.FuncMode)
            txtOutManual.Enabled = manual

            Dim rOut = Config.TabLingua.ZDAQPID_TipoUscita.FindByID(.OutType)
            lblLimiteUscita.Text = String.Empty
            lblLimiteUscita.BackColor = SystemColors.Control
            ' When ZDAQPID.IsDO is true for the mode, the output is shown as a fixed percentage.
            ' Otherwise the range comes from OUT_SS and OUT_ES with the output type's unit. For
            ' example, OUT_SS 4, OUT_ES 20 and Udm "mA" give "4 mA - 20 mA".
            If ZDAQPID.IsDO(.FuncMode) Then
                lblOUT_FUdm.Text = "%"
                lblRangeUscita.Text = "0,00 % - 100,00 %"
            Else
                lblOUT_FUdm.Text = rOut.Udm
                lblRangeUscita.Text = .OUT_SS & " " & rOut.Udm & " - " & .OUT_ES & " " & rOut.Udm
                ' The limiter range is shown on a window-coloured background only when the limiter
                ' is on. Otherwise the label stays blank in the control colour.
                If .OutputLimiter Then
                    lblLimiteUscita.Text = .LimInf & " " & rOut.Udm & " - " & .LimSup & " " & rOut.Udm
                    lblLimiteUscita.BackColor = SystemColors.Window
                End If
            End If

            Dim rIn = Config.TabLingua.ZDAQPID_TipoIngresso.FindByID(.InType)
            lblRangeIngresso.Text = .IN_SS & " " & rIn.Udm & " - " & .IN_ES & " " & rIn.Udm
            lblPV_FLbl.Text = rIn.Nome
            lblPV_FUdm.Text = rIn.Udm

            ' The input type picks the detail panel and adds the measured quantity's name before
            ' the PV label. Current and voltage inputs keep the plain label.
            Select Case .InType
                Case ZDAQPID.InTypeEnum.Current, ZDAQPID.InTypeEnum.Voltage
                    pnlRes.Visible = False
                    pnlTC.Visible = False

                Case ZDAQPID.InTypeEnum.Millivoltmeter
                    pnlRes.Visible = False
                    pnlTC.Visible = False

                    lblPV_FLbl.Text = ZNET.TestiNs.TestiLoc.Common.Tensione & " (" & lblPV_FLbl.Text & ")"

                Case ZDAQPID.InTypeEnum.Potentiometer
                    pnlRes.Visible = False
                    pnlTC.Visible = False

                    lblPV_FLbl.Text = ZNET.TestiNs.TestiLoc.Moduli.Percentuale & " (" & lblPV_FLbl.Text & ")"

                Case ZDAQPID.InTypeEnum.TC_J, _
                    ZDAQPID.InTypeEnum.TC_K, _
                    ZDAQPID.InTypeEnum.TC_R, _
                    ZDAQPID.InTypeEnum.TC_S, _
                    ZDAQPID.InTypeEnum.TC_T, _
                    ZDAQPID.InTypeEnum.TC_B, _
                    ZDAQPID.InTypeEnum.TC_E, _
                    ZDAQPID.InTypeEnum.TC_N
                    pnlRes.Visible = False
                    pnlTC.Visible = True

                    lblPV_FLbl.Text = ZNET.TestiNs.TestiLoc.Moduli.Temperatura & " (" & lblPV_FLbl.Text & ")"

                ' For RTD inputs, the 2-wire types hide RTD3 and RTD4, the 3-wire types show RTD3
                ' only, and the 4-wire types show both.
                Case ZDAQPID.InTypeEnum.PT100_2wires, ZDAQPID.InTypeEnum.NI100_2wires, ZDAQPID.InTypeEnum.PT500_2wires, ZDAQPID.InTypeEnum.PT1000_2wires
                    pnlRes.Visible = True
                    pnlTC.Visible = False
                    lblRTD3.Visible = False
                    lblRTD3lbl.Visible = False
                    lblRTD3Udm.Visible = False
                    lblRTD4.Visible = False
                    lblRTD4Lbl.Visible = False
                    lblRTD4Udm.Visible = False

                    lblPV_FLbl.Text = ZNET.TestiNs.TestiLoc.Moduli.Temperatura & " (" & lblPV_FLbl.Text & ")"
                Case ZDAQPID.InTypeEnum.PT100_3wires, ZDAQPID.InTypeEnum.NI100_3wires, ZDAQPID.InTypeEnum.PT500_3wires, ZDAQPID.InTypeEnum.PT1000_3wires
                    pnlRes.Visible = True
                    pnlTC.Visible = False
                    lblRTD3.Visible = True
                    lblRTD3lbl.Visible = True
                    lblRTD3Udm.Visible = True
                    lblRTD4.Visible = False
                    lblRTD4Lbl.Visible = False
                    lblRTD4Udm.Visible = False

                    lblPV_FLbl.Text = ZNET.TestiNs.TestiLoc.Moduli.Temperatura & " (" & lblPV_FLbl.Text & ")"

                Case ZDAQPID.InTypeEnum.PT100_4wires, ZDAQPID.InTypeEnum.NI100_4wires, ZDAQPID.InTypeEnum.PT500_4wires, ZDAQPID.InTypeEnum.PT1000_4wires
                    pnlRes.Visible = True
                    pnlTC.Visible = False
                    lblRTD3.Visible = True
                    lblRTD3lbl.Visible = True
                    lblRTD3Udm.Visible = True
                    lblRTD4.Visible = True
                    lblRTD4Lbl.Visible = True
                    lblRTD4Udm.Visible = True

                    lblPV_FLbl.Text = ZNET.TestiNs.TestiLoc.Moduli.Temperatura & " (" & lblPV_FLbl.Text & ")"
            End Select

        End With
    End Sub
End Class
End Namespace
