' Runs an interactive test panel for a Z10DOUT module. A polling loop reads the module and shows
' its status flags, ten outputs, diagnostics, shorted and hot bits and voltage on LEDs and check
' boxes. It writes the outputs back when the user changes a check box. The Completed event of the
' async operation object drives the loop: the toggle starts a read, and OA_Completed then starts
' either another read or, when mUsciteModificate is set, a write. Each finished operation
' re-enters OA_Completed. Unchecking the toggle, or an operation that fails or is cancelled,
' unhooks the handler and ends the loop.
Imports ZNET.Controlli
Namespace Moduli.Controlli
Partial Public Class ctlZ10DOUT_Test
    Implements IctlModuloTest


    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Global.ZNET.Moduli.Modulo
    ''' <summary>
    ''' Set by any output check box change. It tells OA_Completed to write the outputs instead of
    ''' reading, and stops aggiornaDati from overwriting the user's choices.
    ''' </summary>
    Private mUsciteModificate As Boolean = False

#Region "Costruttore e Load"
    Public Sub New(ByVal t As TWS, ByVal m As Global.ZNET.Moduli.Modulo, ByVal l As Landador.McLog.Log)
        MyBase.New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        mTws = t
        mLog = l
        mModulo = m

        ' Walks ten controls from Uscita1 in tab order with GetNextControl. The ten check boxes
        ' must follow each other in tab order or DirectCast throws; every loop below relies on the
        ' same rule for its group.
        Dim ctlTest As Control = Me.Uscita1
        For Ndx As Integer = 0 To 9
            AddHandler DirectCast(ctlTest, CheckBox).CheckedChanged, AddressOf uscite_modificate
            ctlTest = Me.GetNextControl(ctlTest, True)
        Next

    End Sub
#End Region


    '*** Operazioni Asincrone ************************
    <System.ComponentModel.DesignerSerializationVisibility( _
        System.ComponentModel.DesignerSerializationVisibility.Hidden), _
        System.ComponentModel.Browsable(False), _
        System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Never)> _
    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' Con Try.. Catch.. Finally non funziona in design ed è qualche millisconodo
            If DesignMode Then
                ' Every caller here uses the result without a null check, so those paths work only
                ' at run time.
                Return Nothing
            End If

            Return Config.OperazioniAsincrone
        End Get
    End Property
    '*************************************************

#Region "Metodi Privati"
    ''' <summary>
    ''' Copies the check boxes into bits 0 to 9 of register 2, after clearing the diagnostic LEDs
    ''' and register 3. It then starts an asynchronous write whose completion re-enters OA_Completed
    ''' and resumes polling.
    ''' </summary>
    Private Sub scriviUscite()

        Try

            'Azzero gli allarmi
            Dim ctlTest As Control = Me.Diag1
            For Ndx As Integer = 0 To 9
                DirectCast(ctlTest, Led).ColoreRosso = False
                ctlTest = Me.GetNextControl(ctlTest, True)
            Next
            mModulo.Registri(3).Valore = 0

            'Scrivo le uscite...
            ctlTest = Me.Uscita1
            For Ndx As Integer = 0 To 9
                mModulo.Registri(2).Bit(Ndx) = DirectCast(ctlTest, CheckBox).Checked
                ctlTest = Me.GetNextControl(ctlTest, True)
            Next

            OpAsincrona.BeginScriviUsciteModulo2(mModulo, mModulo)

        Catch ex As Exception
            mLog.Scrivi(ex.Message, Landador.McLog.TipoLog.Errore)
            ' Without a new operation, Completed would not fire again and polling would stall. The
            ' IsRunning check avoids starting a second operation on top of one already running.
            If chkAggiorna.Checked AndAlso Not OpAsincrona.IsRunning Then
                Dim tmpMod As Global.ZNET.Moduli.Modulo = mModulo.GetNewModulo
                OpAsincrona.BeginAggiornaDatiModulo2(mModulo, tmpMod)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Refreshes the panel from a read result. m must be a Z10DOUT or the CType throws, and the
    ''' error is only logged.
    ''' </summary>
    Private Sub aggiornaDati(ByVal m As Global.ZNET.Moduli.Modulo)

        Try

            Dim mc As Global.ZNET.Moduli.Z10DOUT = CType(m, Global.ZNET.Moduli.Z10DOUT)
            Dim ctlTest As Control

            With mc
                'Status
                ledCortocircuito.ColoreRosso = .StatusFlag(Global.ZNET.Moduli.Z10DOUT.STATUS_FLAG.Cortocircuito)
                ledSovratemperatura.ColoreRosso = .StatusFlag(Global.ZNET.Moduli.Z10DOUT.STATUS_FLAG.Sovratemperatura)
                ledErrore.ColoreRosso = .StatusFlag(Global.ZNET.Moduli.Z10DOUT.STATUS_FLAG.Errori)
                ledSottosoglia.ColoreRosso = .StatusFlag(Global.ZNET.Moduli.Z10DOUT.STATUS_FLAG.SottoSoglia)

                'Uscite (le scrivo solo se non non le ho reimpostate !)
                If mUsciteModificate = False Then
                    ctlTest = Me.Uscita1
                    For Ndx As Integer = 0 To 9
                        DirectCast(ctlTest, CheckBox).Checked = Landador.Utils.Converter.GetBit(mc.Registri(Z10DOUT.NReg.OUTPUTS).Valore, Ndx)
                        ctlTest = Me.GetNextControl(ctlTest, True)
                    Next
                    ' Setting Checked above raises CheckedChanged, which sets the flag through
                    ' uscite_modificate. Resetting it stops the loop from writing back values it
                    ' has just read.
                    mUsciteModificate = False
                End If

                'Diagnostica
                ctlTest = Me.Diag1
                For Ndx As Integer = 0 To 9
                    DirectCast(ctlTest, Led).ColoreRosso = Landador.Utils.Converter.GetBit(mc.Registri(Z10DOUT.NReg.DIAGNOSTICS).Valore, Ndx)
                    ctlTest = Me.GetNextControl(ctlTest, True)
                Next

                'Stato I/O
                ctlTest = Me.Shorted1
                For Ndx As Integer = 0 To 9
                    DirectCast(ctlTest, Led).ColoreRosso = Landador.Utils.Converter.GetBit(mc.Registri(Z10DOUT.NReg.SHORTED_OUTPUTS).Valore, Ndx)
                    ctlTest = Me.GetNextControl(ctlTest, True)
                Next
                ctlTest = Me.Hot1
                For Ndx As Integer = 0 To 9
                    DirectCast(ctlTest, Led).ColoreRosso = Landador.Utils.Converter.GetBit(mc.Registri(Z10DOUT.NReg.HOT_OUTPUTS).Valore, Ndx)
                    ctlTest = Me.GetNextControl(ctlTest, True)
                Next

                lblTensione.Text = .Tensione.ToString("F2")

            End With


        Catch ex As Exception
            mLog.WriteError(ex.Message)
        End Try
    End Sub

#End Region

#Region "Handlers/Delegati"

    ''' <summary>
    ''' Checking hooks OA_Completed and issues the first read into a fresh module instance.
    ''' Unchecking requests cancellation; if an operation is in flight, the toggle stays disabled
    ''' until OA_Completed re-enables it.
    ''' </summary>
    Private Sub chkAggiorna_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged

        ps.AutoIncrement = chkAggiorna.Checked
        ps.Visible = chkAggiorna.Checked

        If chkAggiorna.Checked Then
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.FineTest
            AddHandler OpAsincrona.Completed, AddressOf OA_Completed
            Dim tmpMod As Global.ZNET.Moduli.Modulo = mModulo.GetNewModulo
            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, tmpMod)
        Else

            If OpAsincrona.IsRunning Then chkAggiorna.Enabled = False
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
            OpAsincrona.Cancel()

        End If

    End Sub

    ''' <summary>
    ''' Loopa fino a che non gli viene detto di uscire
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub OA_Completed(ByVal sender As Object, ByVal e As EventArgs)

        ' A failed or cancelled operation ends the loop. Removing the handler stops a later
        ' restart from hooking it twice.
        If OpAsincrona.ErrorOrCancel Then
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            chkAggiorna.Enabled = True
            Return
        End If

        If Not OpAsincrona.ModuloResult Is Nothing Then aggiornaDati(OpAsincrona.ModuloResult)

        If chkAggiorna.Checked Then
            'Loop
            If mUsciteModificate Then
                mUsciteModificate = False
                ' The write's completion raises Completed again, so the loop continues from there
                ' and no read is issued now.
                scriviUscite()
                Return
            Else
                Dim tmpMod As Global.ZNET.Moduli.Modulo = mModulo.GetNewModulo
                OpAsincrona.BeginAggiornaDatiModulo2(mModulo, tmpMod)
            End If
        Else
            ' The toggle was unchecked while an operation finished normally, so polling stops
            ' here.
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            chkAggiorna.Enabled = True
        End If

    End Sub

    Private Sub uscite_modificate(ByVal sender As Object, ByVal e As System.EventArgs)
        mUsciteModificate = True
    End Sub

#End Region


#Region "IctlModuloTest"
    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        ' Unchecking runs chkAggiorna_CheckedChanged, which also cancels. The explicit Cancel also
        ' covers a box that was already unchecked, where no event fires.
        chkAggiorna.Checked = False
        If OpAsincrona.IsRunning Then OpAsincrona.Cancel()
    End Sub
#End Region

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Puts the toggle in its idle state with the start-test caption.
        chkAggiorna.Image = Risorse.AppRes.Z_Online
        chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
    End Sub
End Class
End Namespace
