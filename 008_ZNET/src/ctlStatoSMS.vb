Imports Landador.Controlli
Imports Landador.Utils
Imports Landador.Extensions
Imports ZNET.TestiNs
Namespace Finestre

Public Class ctlStatoSMS

    ''' <summary>
    ''' TWS instance whose variable lookups drive the name checks and which is passed to the
    ''' selection dialog; set in ToCtl.
    ''' </summary>
    Private mTWS As TWS
    Private mStatoSMS As StatiSMS
    Private mIndex As Integer
    ''' <summary>
    ''' Guards init so the list building and pattern setup run once, even though both the
    ''' constructor and ToCtl call it.
    ''' </summary>
    Private mInitOK As Boolean = False
    ''' <summary>
    ''' Label text captured from the designer once, so repeated ToCtl calls append the number to the
    ''' base rather than to a previous result.
    ''' </summary>
    Private mLblCMDBase As String
    Private mEP As New ErrorProvider(Me)

    ''' <summary>
    ''' The three lists are built from the controls numbered 0 onward and are read in step by index,
    ''' so row i of each list belongs together.
    ''' </summary>
    Private mTxtVariabile As List(Of RegExTextBox2)
    Private mTxtDescrizione As List(Of RegExTextBox2)
    Private mBtnVariabile As List(Of Button)

    Public Sub New()
        InitializeComponent()
        init()
    End Sub

#Region "PROPRIETÀ"

    ''' <summary>
    ''' True only if, in every row, both boxes match their patterns and the variable name resolves;
    ''' the loop stops at the first failing row.
    ''' </summary>
    Public ReadOnly Property IsOK As Boolean
        Get
            If Me.DesignMode Then Return True
            Dim isall As Boolean = True
            For index As Integer = 0 To mTxtVariabile.Count - 1
                isall = isall AndAlso mTxtVariabile.Item(index).IsValid AndAlso mTxtDescrizione.Item(index).IsValid AndAlso isVarOK(mTxtVariabile.Item(index).Text)
                If Not isall Then Exit For
            Next
            Return isall
        End Get
    End Property

#End Region

#Region "METODI PUBBLICI"

    ''' <summary>
    ''' Binds the control to the SMS state at the given index, which must have at least as many
    ''' Variabili and Descrizioni entries as there are rows.
    ''' </summary>
    Public Sub ToCtl(ByVal t As TWS, ByVal index As Integer)
        If Me.DesignMode Then Return
        init()
        mTWS = t
        mIndex = index
        mStatoSMS = mTWS.Telecontrollo.ImpostazioniSMS.StatiSMS(mIndex)

        With mStatoSMS
            ' The addition runs before the string join, so index 2 shows the base text followed by
            ' "3".
            lblCMD.Text = mLblCMDBase & mIndex + 1
            For i As Integer = 0 To mTxtVariabile.Count - 1
                mTxtVariabile(i).Text = .Variabili(i)
                mTxtDescrizione(i).Text = .Descrizioni(i)
            Next
        End With

        lblComando.Text = mTWS.Telecontrollo.ImpostazioniSMS.Codice & " SET" & mIndex + 1
    End Sub

    ''' <summary>
    ''' Writes the boxes back into the state bound by the last ToCtl, so ToCtl must be called first.
    ''' </summary>
    Public Sub FromCtl()
        If Me.DesignMode Then Return

        With mStatoSMS
            For i As Integer = 0 To mTxtVariabile.Count - 1
                .Variabili(i) = mTxtVariabile.Item(i).Text
                .Descrizioni(i) = mTxtDescrizione.Item(i).Text
            Next
        End With

    End Sub

#End Region

#Region "GESTIONE EVENTI CONTROLLI"

    ''' <summary>
    ''' An empty message clears the provider icon; the control's own TextChanged is then raised so a
    ''' container can re-read IsOK.
    ''' </summary>
    Private Sub modificato(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDescrizione0.TextChanged, txtDescrizione1.TextChanged, txtDescrizione2.TextChanged, txtDescrizione3.TextChanged
        If Me.DesignMode Then Return
        If TypeOf sender Is RegExTextBox2 Then
            With CType(sender, RegExTextBox2)
                If .IsValid Then
                    mEP.SetError(CType(sender, Control), String.Empty) 'elimine the previous error
                Else
                    mEP.SetError(CType(sender, Control), .GetErrorMessage)
                End If
            End With
        End If
        Me.OnTextChanged(e)
    End Sub

    ''' <summary>
    ''' The pattern is checked first; only a well-formed name is then looked up, and an unknown name
    ''' gets a message that includes the typed text.
    ''' </summary>
    Private Sub modificatoVariabile(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVariabile0.TextChanged, txtVariabile1.TextChanged, txtVariabile2.TextChanged, txtVariabile3.TextChanged
        If Me.DesignMode Then Return
        If TypeOf sender Is RegExTextBox2 Then
            With CType(sender, RegExTextBox2)
                If .IsValid Then
                    If Not isVarOK(CType(sender, TextBox).Text) Then
                        mEP.SetError(CType(sender, Control), TestiLoc.Allarme.NomeVariabileErrato.FormatWith(CType(sender, TextBox).Text))
                    Else
                        mEP.SetError(CType(sender, Control), String.Empty) 'elimine the previous error
                    End If
                Else
                    mEP.SetError(CType(sender, Control), .GetErrorMessage)
                End If
            End With
        End If
        Me.OnTextChanged(e)
    End Sub

    Private Sub btnVariabile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVariabile0.Click, btnVariabile1.Click, btnVariabile2.Click, btnVariabile3.Click
        If Me.DesignMode Then Return

        ' The dialog is disposed by Using whether or not a variable is chosen.
        Using f As New Finestre.frmSceltaVar(mTWS, True, True, True)
            If f.ShowDialog = DialogResult.OK Then
                ' The row comes from the button name's suffix, so btnVariabile2 writes into row 2;
                ' this depends on the designer names.
                Dim index As Integer = CType(CType(sender, Button).Name.Replace("btnVariabile", String.Empty), Integer)
                mTxtVariabile(index).Text = f.VariabileSelezionata
            End If
        End Using
    End Sub

#End Region

#Region "METODI PRIVATI"

    Private Sub init()
        If Me.DesignMode Then Return
        If mInitOK Then Return
        mTxtVariabile = ControlUtils.GetControlList(Of RegExTextBox2)(Me, Me.txtVariabile0)
        mBtnVariabile = ControlUtils.GetControlList(Of Button)(Me, Me.btnVariabile0)
        mTxtDescrizione = ControlUtils.GetControlList(Of RegExTextBox2)(Me, Me.txtDescrizione0)
        mLblCMDBase = lblCMD.Text
        For index As Integer = 0 To mTxtVariabile.Count - 1
            ' Allows zero to 32 word characters, so an empty name passes here and in isVarOK.
            mTxtVariabile(index).Pattern = "^(\w{0,32})$"
            mTxtVariabile(index).ErrorMessage = TestiLoc.Common.MsgErrVar
            ' Any characters up to 32; the empty message means a failing description shows no
            ' error text.
            mTxtDescrizione(index).Pattern = "^(.{0,32})$"
            mTxtDescrizione(index).ErrorMessage = String.Empty
        Next
        mInitOK = True
    End Sub

    Private Sub ctl_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Empty names count as valid; otherwise the name must resolve, tried in turn, as a TWS
    ''' variable, a TWS bit variable or a Telecontrollo variable.
    ''' </summary>
    Private Function isVarOK(nomeVar As String) As Boolean
        If String.IsNullOrEmpty(nomeVar) Then Return True
        If mTWS.GetVariabileFromName(nomeVar) IsNot Nothing Then Return True
        If mTWS.GetVariabileBitFromName(nomeVar) IsNot Nothing Then Return True
        If mTWS.Telecontrollo.GetVariabileFromName(nomeVar) IsNot Nothing Then Return True
        Return False
    End Function

#End Region

End Class
End Namespace
