' A Windows Forms user control for editing a set of SMS settings: five phone numbers and sixteen
' command rows. The rows are reached by walking the tab order with GetNextControl from txtNumTel0
' and txtCmd0. init validates each text box and wires its handlers. TwsToCtl loads the TWS data
' into the boxes, and CtlToTws writes the edited text back into the same arrays. IsOK validates
' every field and also enables or clears each row's dependent controls, so a wizard can poll it
' after each TextChanged.
Option Explicit On
Option Strict Off

Imports Landador.Controlli

Public Class ctlSMSCmd
    'Proprietà del controllo
    Private mTWS As TWS
    ''' <summary>
    ''' Set by TwsToCtl and read by IsOK and CtlToTws, so TwsToCtl must run before either is used
    ''' outside design mode.
    ''' </summary>
    Private mCmdSMS As TWS.CmdSMS
    ''' <summary>
    ''' Guards init so handlers are attached once, although both Load and TwsToCtl call it.
    ''' </summary>
    Private initOK As Boolean = False
    ''' <summary>
    ''' Shows each text box's validation message, set or cleared by modificato.
    ''' </summary>
    Private EP As New ErrorProvider(Me)

    'Evento OK in Wizard
    Public ReadOnly Property IsOK() As Boolean
        Get
            Dim Kontr As Control
            Dim i As Integer
            Dim numOK As Boolean
            Dim str As String

            If Me.DesignMode Then
                Return True
            End If

            ' Results are combined with AndAlso, so once one field fails, later IsValid calls are
            ' skipped, but the enabling and clearing below still run for every row.
            numOK = True
            Kontr = Me.txtNumTel0()
            For i = 0 To 4
                numOK = numOK AndAlso DirectCast(Kontr, RegExTextBox2).IsValid()
                Kontr = Me.GetNextControl(Kontr, True)
            Next

            Kontr = Me.txtCmd0
            ' Each command row is four consecutive tab stops: command box, variable box, variable
            ' button, then a summary control.
            For i = 0 To 15
                numOK = numOK AndAlso DirectCast(Kontr, RegExTextBox2).IsValid
                Dim abilita As Boolean = (Kontr.Text.Length > 0)
                str = Kontr.Text

                Kontr = Me.GetNextControl(Kontr, True)
                If abilita Then
                    Kontr.Enabled = True
                    ' An active command also needs a valid, non-empty variable.
                    numOK = numOK AndAlso DirectCast(Kontr, RegExTextBox2).IsValid AndAlso (Kontr.Text.Length > 0)
                    Kontr = Me.GetNextControl(Kontr, True)
                    Kontr.Enabled = True
                    Kontr = Me.GetNextControl(Kontr, True)
                    ' With Codice "AB" and command "LUCE", the summary reads "AB LUCE ON".
                    Kontr.Text = mCmdSMS.Codice & " " & str & " ON"
                Else
                    ' Clearing an unused variable box fires its TextChanged and so modificato.
                    Kontr.Text = ""
                    Kontr.Enabled = False
                    Kontr = Me.GetNextControl(Kontr, True)
                    Kontr.Enabled = False
                    Kontr = Me.GetNextControl(Kontr, True)
                    Kontr.Text = ""
                End If

                Kontr = Me.GetNextControl(Kontr, True)
            Next
            ' Returning True or False does not undo the enabling and clearing done above.
            Return numOK
        End Get
    End Property

    'Trasferimento dati tra Test System e il controllo
    Public Sub TwsToCtl(ByVal t As TWS)
        If Me.DesignMode Then
            Exit Sub
        End If

        ' Runs before the loops, so pattern checks and handlers are already in place when the text
        ' is assigned.
        init()
        Dim Kontr As Control
        Dim buffcmd As TWS.CmdSMS
        Dim i As Integer

        mTWS = t
        mCmdSMS = mTWS.ComandiSMS

        buffcmd = mCmdSMS

        Kontr = Me.txtNumTel0
        For i = 0 To 4
            Kontr.Text = buffcmd.NumeriTelefonici(i)
            Kontr = Me.GetNextControl(Kontr, True)
        Next

        Kontr = Me.txtCmd0
        For i = 0 To 15
            Kontr.Text = buffcmd.Comandi(i)
            Kontr = Me.GetNextControl(Kontr, True)
            Kontr.Text = buffcmd.Variabili(i)
            Kontr = Me.GetNextControl(Kontr, True)
            ' Skips the button and the summary control to reach the next row's command box.
            Kontr = Me.GetNextControl(Kontr, True)
            Kontr = Me.GetNextControl(Kontr, True)
        Next

        buffcmd = Nothing
    End Sub
    Public Sub CtlToTws()
        If Me.DesignMode Then
            Exit Sub
        End If

        Dim Kontr As Control
        Dim buffcmd As TWS.CmdSMS
        Dim i As Integer

        buffcmd = mCmdSMS

        Kontr = Me.txtNumTel0
        For i = 0 To 4
            buffcmd.NumeriTelefonici(i) = Kontr.Text
            Kontr = Me.GetNextControl(Kontr, True)
        Next

        Kontr = Me.txtCmd0
        ' Uses the same tab-order walk as TwsToCtl, so index i maps to the same boxes in both
        ' directions.
        For i = 0 To 15
            buffcmd.Comandi(i) = Kontr.Text
            Kontr = Me.GetNextControl(Kontr, True)
            buffcmd.Variabili(i) = Kontr.Text
            Kontr = Me.GetNextControl(Kontr, True)
            Kontr = Me.GetNextControl(Kontr, True)
            Kontr = Me.GetNextControl(Kontr, True)
        Next

        buffcmd = Nothing
    End Sub

    'Gestione di pressione tasto
    Private Sub modificato(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.DesignMode Then
            Exit Sub
        End If

        ' Sets or clears the error icon, then re-raises TextChanged on the whole control so its
        ' host can re-check IsOK.
        If TypeOf sender Is RegExTextBox2 Then
            Dim k As RegExTextBox2 = CType(sender, RegExTextBox2)
            If k.IsValid Then
                Me.EP.SetError(k, "")
            Else
                Me.EP.SetError(k, k.GetErrorMessage())
            End If
        End If

        Me.OnTextChanged(e)
    End Sub

    'pulsante per selezionare le variabili
    Private Sub btnVariabile_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        If Me.DesignMode Then
            Exit Sub
        End If

        Dim sel As New Finestre.frmSceltaVar(mTWS, False, True, True)
        If sel.ShowDialog() = DialogResult.OK Then
            Dim b As Control = CType(sender, Control)
            ' Stepping backwards from the button gives the variable box of its row, which receives
            ' the chosen name.
            b = Me.GetNextControl(b, False)
            b.Text = sel.VariabileSelezionata
        End If
    End Sub

    'Gestione del conrollo
    Private Sub init()
        If Me.DesignMode Then
            Exit Sub
        End If

        'Operazione sulle textbox
        If initOK Then
            Return
        End If
        initOK = True

        Dim Kontr As Control
        Dim i As Integer

        Kontr = Me.txtNumTel0
        For i = 0 To 4
            ' An optional leading plus and up to 15 digits; an empty number also matches.
            DirectCast(Kontr, RegExTextBox2).Pattern = "^(\+?\d{0,15})$"
            DirectCast(Kontr, RegExTextBox2).ErrorMessage = TestiNs.TestiLoc.Common.MsgErrTel
            AddHandler Kontr.TextChanged, AddressOf modificato
            Kontr = Me.GetNextControl(Kontr, True)
        Next

        Kontr = Me.txtCmd0
        For i = 0 To 15
            ' Commands take up to 15 word characters and variables up to 32; both may be empty
            ' here, and IsOK adds the non-empty rule for variables.
            DirectCast(Kontr, RegExTextBox2).Pattern = "^(\w{0,15})$"
            DirectCast(Kontr, RegExTextBox2).ErrorMessage = TestiNs.TestiLoc.Common.MsgErrCmd
            AddHandler Kontr.TextChanged, AddressOf modificato
            Kontr = Me.GetNextControl(Kontr, True)

            DirectCast(Kontr, RegExTextBox2).Pattern = "^(\w{0,32})$"
            DirectCast(Kontr, RegExTextBox2).ErrorMessage = TestiNs.TestiLoc.Common.MsgErrVar
            AddHandler Kontr.TextChanged, AddressOf modificato
            Kontr = Me.GetNextControl(Kontr, True)
            ' The third control in each row is the button that opens the variable picker.
            AddHandler Kontr.Click, AddressOf btnVariabile_Click
            Kontr = Me.GetNextControl(Kontr, True)
            Kontr = Me.GetNextControl(Kontr, True)
        Next

    End Sub
    Private Sub Closing()
        If Me.DesignMode Then
            Exit Sub
        End If

        Dim Kontr As Control
        Dim i As Integer

        ' Walks the controls exactly as init does, so each added handler is removed; initOK is
        ' left unchanged.
        Kontr = Me.txtNumTel0
        For i = 0 To 4
            RemoveHandler Kontr.TextChanged, AddressOf modificato
            Kontr = Me.GetNextControl(Kontr, True)
        Next

        Kontr = Me.txtCmd0
        For i = 0 To 15
            RemoveHandler Kontr.TextChanged, AddressOf modificato
            Kontr = Me.GetNextControl(Kontr, True)
            RemoveHandler Kontr.TextChanged, AddressOf modificato
            Kontr = Me.GetNextControl(Kontr, True)
            RemoveHandler Kontr.Click, AddressOf btnVariabile_Click
            Kontr = Me.GetNextControl(Kontr, True)
            Kontr = Me.GetNextControl(Kontr, True)
        Next

    End Sub

    Private Sub ctl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.init()
    End Sub

End Class
