' Runs an interactive test of a ZDIN module from a user control. Checking chkAggiorna starts a
' chain of asynchronous operations on OpAsincrona, and its Completed handler drives the loop. Each
' completion shows the input bits, overflow LEDs and totals, then starts either a pending output
' write or the next read. The send buttons stage new totals in the module's registers and set
' mUsciteModificate, which the loop uses to choose a write over a read. Unchecking cancels the
' operation and keeps the checkbox disabled until the handler sees the cancel.
Imports Landador.Utils
Imports System.ComponentModel
Imports System.ComponentModel.Design
Imports System.IO.Ports

Namespace Moduli.Controlli
Public Class ctlZDIN_Test
    Implements IctlModuloTest

    Private mTws As TWS
    Private mLog As Landador.McLog.Log
    Private mModulo As Modulo
    Private mUsciteModificate As Boolean = False
    Private mBtnSend As List(Of Button)
    Private mTxtNewValueTot As List(Of Landador.Controlli.NumericUpDownEx)

#Region " COSTRUTTORE "

    Public Sub New(ByVal t As TWS, ByVal m As Modulo, ByVal l As Landador.McLog.Log)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata InitializeComponent().
        mTws = t
        mLog = l
        mModulo = m

        ' btnSend_Click looks up mTxtNewValueTot by the digit at the end of the button name, so
        ' both lists must follow the same numbering as the control names.
        mBtnSend = ControlUtils.GetControlList(Of Button)(gbIngressi, btnSend0)
        mTxtNewValueTot = ControlUtils.GetControlList(Of Landador.Controlli.NumericUpDownEx)(gbIngressi, txtNewValueTot0)
        Dim z As ZDIN = mModulo
        For i As Int32 = 0 To mBtnSend.Count - 1
            AddHandler mBtnSend(i).Click, AddressOf btnSend_Click
            ' Clears every write flag so no total is written until its send button sets it.
            z.TotToWrite(i) = False
        Next
    End Sub

#End Region

#Region " PROPRIETA' "

    Public ReadOnly Property OpAsincrona() As AsyncOp
        Get
            ' Returns Nothing in the designer, so the configuration is never touched at design
            ' time.
            If DesignMode Then
                Return Nothing
            End If
            Return Config.OperazioniAsincrone
        End Get
    End Property

#End Region

#Region " EVENTI DEI CONTROLLI "

    Private Sub chkAggiorna_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAggiorna.CheckedChanged
        ' Reset is only offered while the loop is stopped, because resetOverflow does nothing
        ' while an operation is running.
        btnResetOverflow.Enabled = Not chkAggiorna.Checked

        For i As Int32 = 0 To mBtnSend.Count - 1
            mBtnSend(i).Enabled = chkAggiorna.Checked
        Next

        ps.AutoIncrement = chkAggiorna.Checked
        ps.Visible = chkAggiorna.Checked
        If chkAggiorna.Checked Then
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.FineTest

            '************ Per aggiornamento automatico *********
            AddHandler OpAsincrona.Completed, AddressOf OA_Completed

            '************ Inizio lettura prima volta *********
            Dim newModulo As Modulo = mModulo.GetNewModulo
            ' The handler is attached before this first read, so its completion starts the loop.
            OpAsincrona.BeginAggiornaDatiModulo2(mModulo, newModulo)
        Else
            chkAggiorna.Enabled = False     'resta disabilitato per rischio danni(es. impulso solenodi), si riabilita dopo completamento aggiornamento
            chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest

            OpAsincrona.Cancel()
        End If
    End Sub

    Private Sub scriviUscite()
        Try
            OpAsincrona.BeginScriviUsciteModulo2(mModulo, mModulo)
        Catch ex As Exception
            mLog.WriteError(ex.Message)
        End Try
    End Sub

    Private Sub aggiornaDati(ByVal m As Modulo)
        Dim i As Int32
        Dim ctrl As Control = Nothing

        Try
            ' Register 1 packs inputs 1 to 5 in bits 0 to 4 and their overflow flags in bits 8 to
            ' 12. For example, a value of 0x0102 checks Ingresso2 and turns Overflow1 red.
            Dim bits As Int32 = m.Registri(1).Valore
            For i = 0 To 4
                ControlUtils.ControlFromName(gbIngressi, "Ingresso" & CStr(i + 1), ctrl)
                CType(ctrl, CheckBox).Checked = Converter.GetBit(bits, i)

                ControlUtils.ControlFromName(gbIngressi, "Overflow" & CStr(i + 1), ctrl)
                CType(ctrl, ZNET.Controlli.Led).ColoreRosso = Converter.GetBit(bits, i + 8)
            Next

            Dim tot As Int32
            For i = 1 To 5
                ' Totals 1 to 5 are held in registers 2 to 6, so i = 1 reads Registri(2).
                tot = m.Registri(2 + i - 1).ValoreUnsigned
                ControlUtils.ControlFromName(gbIngressi, "lblTot" & CStr(i), ctrl)
                ctrl.Text = tot.ToString()
            Next

        Catch ex As Exception
            mLog.WriteError(ex.Message)
        End Try
    End Sub

    Private Sub resetOverflow()
        If Not OpAsincrona.IsRunning Then
            Dim newModulo As Modulo = mModulo.GetNewModulo
            ' Register 1 is zeroed on a copy of the module, and only register index 1 is written
            ' back.
            newModulo.Registri(1).ValoreUnsigned = 0
            OpAsincrona.BeginScriviRegistro(newModulo, mModulo, 1, True)
            If Not OpAsincrona.ErrorOrCancel Then
                mLog.WriteInfo("Reset Overflows OK.")
            End If
        End If
    End Sub

    Private Sub OA_Completed(ByVal sender As Object, ByVal e As EventArgs)
        ' Setting Checked to False raises CheckedChanged, which disables the checkbox. Enabled
        ' must therefore be restored after it.
        If OpAsincrona.ErrorOrCancel Then
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            chkAggiorna.Checked = False
            chkAggiorna.Enabled = True
            Exit Sub
        End If

        '************ Aggiorna dati nella gui durante il loop automatico *********
        If OpAsincrona.ModuloResult IsNot Nothing Then
            aggiornaDati(OpAsincrona.ModuloResult)
        ElseIf OpAsincrona.OperazioneCorrente <> AsyncOp.Operazione.ScriviUsciteModulo2 Then
            CancelTest()
        End If

        '************ Da qui in avanti entra ad ogni ciclo 

        If chkAggiorna.Checked Then

            ' A pending write takes this cycle's place, so writes and reads never run at the same
            ' time.
            If mUsciteModificate Then
                mUsciteModificate = False
                scriviUscite()
            Else
                Dim newModulo As Modulo = mModulo.GetNewModulo
                OpAsincrona.BeginAggiornaDatiModulo2(mModulo, newModulo)
            End If

        Else
            ' This branch is reached when the cancelled operation completes. Detaching the handler
            ' here ends the loop.
            RemoveHandler OpAsincrona.Completed, AddressOf OA_Completed
            chkAggiorna.Enabled = True
        End If

    End Sub

    Private Sub uscite_modificate(ByVal sender As Object, ByVal e As System.EventArgs)
        mUsciteModificate = True
    End Sub

#End Region

#Region " METODI PUBBLICI "

    Public Sub CancelTest() Implements IctlModuloTest.CancelTest
        chkAggiorna.Checked = False
        ' Unchecking already cancels through CheckedChanged, so IsRunning stops a second Cancel.
        If OpAsincrona.IsRunning Then
            OpAsincrona.Cancel()
        End If
    End Sub

#End Region

#Region "Gestione form"

    Private Sub ctl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        chkAggiorna.Image = Risorse.AppRes.Z_Online
        chkAggiorna.Text = TestiNs.TestiLoc.frmModuli.InizioTest
    End Sub

    Private Sub ctl_Enter(sender As Object, e As EventArgs) Handles Me.Enter

    End Sub

#End Region

    Private Sub btnSend_Click(sender As Object, e As EventArgs)
        Dim n As String = CType(sender, Control).Name
        ' For "btnSend3", index is 3, which targets Registri(5) and mTxtNewValueTot(3). Only one
        ' trailing digit is read.
        Dim index As Integer = CInt(n.Substring(n.Length - 1))
        Dim z As ZDIN = mModulo
        ' Decimal.ToUInt16 throws when the value is outside 0 to 65535.
        mModulo.Registri(2 + index).ValoreUnsigned = Decimal.ToUInt16(mTxtNewValueTot(index).Value)
        z.TotToWrite(index) = True
        ' The buttons are enabled only while the loop runs, so this flag is picked up at the next
        ' completion.
        mUsciteModificate = True
    End Sub

    Private Sub btnResetOverflow_Click(sender As Object, e As EventArgs) Handles btnResetOverflow.Click
        resetOverflow()
    End Sub


End Class
End Namespace
