' A Windows Forms control that tests an RTU2 module. Ticking the update checkbox starts an
' asynchronous read, and each completion refreshes the inputs, the counters, the analog readings
' and, unless the user has edited them, the outputs. A user edit sets a shared flag, so the next
' completion writes the outputs instead of reading again. Unticking cancels the operation, and the
' checkbox stays disabled until a completion reports the error or cancel and detaches the handler.
Imports Landador.Extensions
Imports ZNET.Controlli
Public Class ctlRTU2_Test
    Implements IctlModuloTest

    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Moduli.Modulo
    ''' <summary>
    ''' Set only by uscite_modificate. It stops aggiornaDati from overwriting the outputs and makes
    ''' OA_Completed write them.
    ''' </summary>
    Private mUsciteModificate As Boolean = False

    Public Sub New(ByVal t As TWS, ByVal m As Moduli.Modulo, ByVal l As Landador.McLog.Log)
        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()



        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        mTws = t
        mLog = l
        mModulo = m
        ' The slider range comes from register 21, the same register scriviUscite fills from
        ' Output1.Value.
        Output1.Minimum = m.Registri(21).Min
        Output1.Maximum = m.Registri(21).Max
    End Sub

    <System.ComponentModel.Browsable(False), System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' The designer hosts the control without configuration, so it gets no operation.
            If Me.DesignMode Then
                Return Nothing
            Else
                Return Config.OperazioniAsincrone
            End If
        End Get
    End Property

    Private Sub scriviUscite()
        Dim c As Control
        Dim i As Integer
        Dim is2 As Int32
        Try
            c = Uscita1
            ' GetNextControl walks the tab order from Uscita1, so the four output checkboxes must
            ' be consecutive in it. Bit i mirrors the i-th box, so Uscita1 and Uscita3 checked
            ' give bits 0 and 2, or 5.
            For i = 0 To 3
                Landador.Utils.Converter.SetBit(is2, i, CType(c, CheckBoxONOFF).Checked)
                c = Me.GetNextControl(c, True)
            Next

            mModulo.Registri(22).Valore = is2

            mModulo.Registri(21).Valore = Output1.Value
            OpAsincrona.BeginScriviUsciteModulo2(mModulo, mModulo)
        Catch ex As Exception
            mLog.Scrivi(ex.Message, Landador.McLog.TipoLog.Errore)
        End Try
    End Sub

    Private Sub aggiornaDati(ByVal m As Moduli.Modulo)
        Dim mm As Moduli.RTU2 = m
        Dim usc As Control
        Dim i As Integer

        ' Setting Checked and Output1 below raises the change events that set mUsciteModificate.
        ' Restoring the saved value at the end keeps this refresh from counting as a user edit.
        Dim salvaStato As Boolean = mUsciteModificate
        'aggiorno stati degli ingressi
        usc = Ingresso1
        ' The eight input checkboxes must follow Ingresso1 in tab order, as must the eight counter
        ' labels after lblTot1.
        For i = 0 To 7
            CType(usc, CheckBoxONOFF).Checked = mm.StatoDI(i)
            usc = Me.GetNextControl(usc, True)
        Next
        usc = lblTot1
        For i = 0 To 7
            ' The counters are registers 12 to 19, shown unsigned.
            CType(usc, Label).Text = mm.Registri(12 + i).ValoreUnsigned.ToString
            usc = Me.GetNextControl(usc, True)
        Next
        If Not mUsciteModificate Then
            'se le uscite non sono state toccate aggiorno mostrando quelle sul mod
            usc = Uscita1
            For i = 0 To 3
                CType(usc, CheckBoxONOFF).Checked = mm.ValoreDO(i)
                usc = Me.GetNextControl(usc, True)
            Next
        End If
        lblValore1.Text = mm.Registri(Moduli.RTU2.NReg.MIS_AI1).Valore.ToString
        lblValore2.Text = mm.Registri(Moduli.RTU2.NReg.MIS_AI2).Valore.ToString

        If Not mUsciteModificate Then
            Dim a As Short = mm.Registri(Moduli.RTU2.NReg.VAL_PWM).Valore

            ' Clamps the PWM reading to the slider range. With a range of 0 to 100, a reading of
            ' 150 would show as 100.
            If a < Output1.Minimum Then
                a = Output1.Minimum
            End If
            If a > Output1.Maximum Then
                a = Output1.Maximum
            End If

            ControlExtensions.SetValue(Output1, a)
        End If
        mUsciteModificate = salvaStato
    End Sub

    Private Sub chkAggiorna_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged
        ps.AutoIncrement = chkAggiorna.Checked
        ps.Visible = chkAggiorna.Checked
        If chkAggiorna.Checked Then
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.FineTest
            AddHandler OpAsincrona.Completed, AddressOf OA_Completed
            Dim mod2 As Moduli.Modulo = mModulo.GetNewModulo
            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, mod2)
        Else
            ' Stays disabled until OA_Completed sees the cancel, so a new test cannot start while
            ' the old operation is still ending.
            chkAggiorna.Enabled = False
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
            OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub OA_Completed(ByVal sender As Object, ByVal e As EventArgs)
        If OpAsincrona.ErrorOrCancel Then
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            chkAggiorna.Enabled = True
        Else
            ' A completion without a result skips the refresh but still chains the next step.
            If OpAsincrona.ModuloResult IsNot Nothing Then
                aggiornaDati(OpAsincrona.ModuloResult)
            End If
            If chkAggiorna.Checked Then
                ' Pending output edits take priority over the next read. The flag is cleared
                ' first, so edits made during the write are caught again.
                If mUsciteModificate Then
                    mUsciteModificate = False
                    scriviUscite()
                Else
                    Dim mod2 As Moduli.Modulo = mModulo.GetNewModulo
                    OpAsincrona.BeginAggiornaDatiModulo2(mModulo, mod2)
                End If
            Else
                RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
                chkAggiorna.Enabled = True
            End If
        End If

    End Sub

    Private Sub uscite_modificate(ByVal sender As Object, ByVal e As EventArgs) Handles Output1.ValueChanged, _
    Uscita2.CheckedChanged, Uscita4.CheckedChanged, Uscita3.CheckedChanged, Uscita1.CheckedChanged
        mUsciteModificate = True
    End Sub

    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        ' Unchecking runs chkAggiorna_CheckedChanged, which already cancels if the box was
        ' checked. The IsRunning test covers any operation still running otherwise.
        chkAggiorna.Checked = False
        If OpAsincrona.IsRunning Then
            OpAsincrona.Cancel()
        End If

    End Sub

    Private Sub ctl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        chkAggiorna.Image = Risorse.AppRes.Z_Online
        chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
    End Sub

End Class
