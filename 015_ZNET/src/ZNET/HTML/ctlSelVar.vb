Namespace ZNET.HTML
''' <summary>
''' Picks one variable of the Z-NET project for an element: name, address (TWS), pen colour and a
''' button that opens frmSelVar on the variables that suit the element type (Tipo). A new choice
''' raises TextChanged unless flag is set (flag is set by the callers while they load a variable);
''' the same variable set again (the designer's Nothing) raises none.
''' </summary>
Friend Class ctlSelVar
    Inherits System.Windows.Forms.UserControl

#Region "Dichiarazioni"
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblNome As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblTWS As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblColore As System.Windows.Forms.Label
    Friend WithEvents btnSeleziona As System.Windows.Forms.Button

    ''' <summary>True while a caller loads a variable: no TextChanged is raised.</summary>
    Public flag As Boolean

    Private mVariabile As Variabile
    Private mTipo As tipoApplet
#End Region

#Region "Costruttori"
    Public Sub New()
        MyBase.New()
        ' The size comes first: the anchored children keep their distances from this size.
        Me.Size = New Size(284, 82)
        Label1 = New Label : lblNome = New Label : Label4 = New Label : lblTWS = New Label
        Label2 = New Label : lblColore = New Label : btnSeleziona = New Button
        Label1.Text = "Variabile" : Label1.SetBounds(4, 6, 70, 18)
        lblNome.BorderStyle = BorderStyle.Fixed3D : lblNome.SetBounds(78, 4, 170, 20)
        lblNome.Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right
        btnSeleziona.Text = "..." : btnSeleziona.SetBounds(252, 3, 28, 22)
        btnSeleziona.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Label4.Text = "Indirizzo" : Label4.SetBounds(4, 32, 70, 18)
        lblTWS.BorderStyle = BorderStyle.Fixed3D : lblTWS.SetBounds(78, 30, 170, 20)
        lblTWS.Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Right
        Label2.Text = "Colore" : Label2.SetBounds(4, 58, 70, 18)
        lblColore.BorderStyle = BorderStyle.FixedSingle : lblColore.SetBounds(78, 56, 40, 20)
        lblColore.BackColor = Color.Black
        Me.Controls.AddRange(New Control() {Label1, lblNome, btnSeleziona, Label4, lblTWS, Label2, lblColore})
    End Sub
#End Region

#Region "Proprietà"
    ''' <summary>Element type: decides which variables frmSelVar lists.</summary>
    Public Property Tipo() As tipoApplet
        Get
            Return mTipo
        End Get
        Set(ByVal value As tipoApplet)
            mTipo = value
        End Set
    End Property

    <System.ComponentModel.Browsable(False), System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property Variabile() As Variabile
        Get
            Return mVariabile
        End Get
        Set(ByVal value As Variabile)
            Dim nuova As Boolean = value IsNot mVariabile
            mVariabile = value
            If value Is Nothing Then
                ClearLabel()
            Else
                lblNome.Text = value.VarName
                lblTWS.Text = value.VarLabel
                lblColore.BackColor = value.PenColor
            End If
            If nuova AndAlso Not flag Then OnTextChanged(EventArgs.Empty)
        End Set
    End Property
#End Region

#Region "Metodi"
    ''' <summary>True lets the user pick a variable and a colour.</summary>
    Public Sub Edit(ByVal abilita As Boolean)
        btnSeleziona.Enabled = abilita
        lblColore.Enabled = abilita
    End Sub

    Public Sub ClearLabel()
        lblNome.Text = ""
        lblTWS.Text = ""
    End Sub

    ''' <summary>Forgets the variable shown.</summary>
    Public Sub selectNothing()
        mVariabile = Nothing
        ClearLabel()
        If Not flag Then OnTextChanged(EventArgs.Empty)
    End Sub
#End Region

#Region "Eventi"
    Private Sub btnSeleziona_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSeleziona.Click
        Using f As New frmSelVar(mTipo)
            If f.ShowDialog(Me) = DialogResult.OK AndAlso f.Variabile IsNot Nothing Then
                f.Variabile.PenColor = lblColore.BackColor
                Me.Variabile = f.Variabile
            End If
        End Using
    End Sub

    Private Sub lblColore_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblColore.Click
        If Not lblColore.Enabled Then Return
        Using cd As New ColorDialog
            cd.Color = lblColore.BackColor
            If cd.ShowDialog(Me) = DialogResult.OK Then
                lblColore.BackColor = cd.Color
                If mVariabile IsNot Nothing Then mVariabile.PenColor = cd.Color
                If Not flag Then OnTextChanged(EventArgs.Empty)
            End If
        End Using
    End Sub
#End Region

End Class
End Namespace
