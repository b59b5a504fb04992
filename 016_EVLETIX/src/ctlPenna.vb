' User control for a single pen, made of a channel combo box bound to a DataView, a colour label,
' a visibility check box and a values label. Picking a channel caches that row's name, scale
' limits, description and unit. Every change of channel, colour or visibility raises the control's
' own TextChanged, so a container can follow all three through one event. Clicking the values
' label opens a FinestraOpzioni dialog built from the cached channel data and the mDati of the
' TrendControl three parents up. ListaCanali has to be set before a channel can be chosen.
Imports Landador.Utility

Friend Class ctlPenna
    Inherits System.Windows.Forms.UserControl

#Region " Dichiarazione Variabili e Proprietà "

    Private mListaCanali As DataView
    Friend mValori As FinestraOpzioni

    Public ReadOnly Property Descrizione() As String
        Get
            Return mDescrizione
        End Get
    End Property
    Public ReadOnly Property EndScale() As Double
        Get
            Return mEndScale
        End Get
    End Property
    Public ReadOnly Property BeginScale() As Double
        Get
            Return mBeginScale
        End Get
    End Property
    Public ReadOnly Property UdM() As String
        Get
            Return mUdM
        End Get
    End Property
    ''' <summary>
    ''' The grey background shows the values label cannot be clicked.
    ''' </summary>
    Friend WriteOnly Property frmValoriEnabled() As Boolean
        Set(ByVal value As Boolean)
            lblValori.Enabled = value
            If value Then
                lblValori.BackColor = Color.White
            Else
                lblValori.BackColor = Color.LightGray
            End If
        End Set
    End Property

    ''' <summary>
    ''' Setting this fires cmbPenna's SelectedValueChanged handler, which refreshes the cached
    ''' channel fields. A value of -1 leaves the old fields in place.
    ''' </summary>
    Public Property IndiceCanaleSelezionato() As Integer
        Set(ByVal value As Integer)
            cmbPenna.SelectedIndex = value
        End Set
        Get
            Return cmbPenna.SelectedIndex
        End Get
    End Property

    Private mCanale, mDescrizione, mUdM As String
    Private mBeginScale, mEndScale As Double
    Public ReadOnly Property Canale() As String
        Get
            Return mCanale
        End Get
    End Property
    ''' <summary>
    ''' Written by cbVisible_CheckedChanged, but Checked reads the check box directly instead.
    ''' </summary>
    Private mChecked As Boolean
    Public Property Checked() As Boolean
        Get
            Return cbVisible.Checked
        End Get
        Set(ByVal value As Boolean)
            cbVisible.Checked = value
        End Set
    End Property
    Public Property NomePenna() As String
        Get
            Return GroupBox1.Text
        End Get
        Set(ByVal value As String)
            GroupBox1.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing is stored but leaves the combo's previous DataSource untouched. DisplayMember "Name"
    ''' is the same column later read into mCanale.
    ''' </summary>
    Public Property ListaCanali() As DataView
        Get
            Return mListaCanali
        End Get
        Set(ByVal valori As DataView)
            mListaCanali = valori
            If valori Is Nothing Then
                Exit Property
            Else
                Me.cmbPenna.DataSource = valori
                cmbPenna.DisplayMember = "Name" 'prendiamo la colonna del sottolivello
            End If
        End Set
    End Property
    Public Property ColorePenna() As Color
        Get
            Return lblColore.BackColor
        End Get
        Set(ByVal value As Color)
            lblColore.BackColor = value
        End Set
    End Property

    ''' <summary>
    ''' The pen's position is its TabIndex, so it depends on the tab order given by the container.
    ''' </summary>
    Public ReadOnly Property Indice() As Integer
        Get
            Return TabIndex
        End Get
    End Property

#End Region

#Region " New "

    Public Sub New()
        MyBase.New()

        'Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
    End Sub

#End Region

    ''' <summary>
    ''' A null or empty name clears the text and hides the pen. Otherwise the text is set for the
    ''' combo to match against its items, and the pen is shown.
    ''' </summary>
    Public Sub SetCanale(ByVal nome As String)
        If String.IsNullOrEmpty(nome) Then
            cmbPenna.Text = String.Empty
            Me.Checked = False
        Else
            cmbPenna.Text = nome
            Me.Checked = True
        End If
    End Sub
    ''' <summary>
    ''' The dialog opens on the current colour. Only OK applies a new one, which is then reported
    ''' through OnTextChanged.
    ''' </summary>
    Private Sub lblColore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblColore.Click
        Dim frmColore As New ColorDialog
        frmColore.Color = DirectCast(sender, Label).BackColor
        If frmColore.ShowDialog = DialogResult.OK Then
            DirectCast(sender, Label).BackColor = frmColore.Color
            Me.OnTextChanged(e)
        End If
    End Sub
    Private Sub lblValori_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblValori.Click
        ' Reaches the TrendControl three levels up the parent chain for its data.
        Dim frmValori As New FinestraOpzioni(DirectCast(Me.Parent.Parent.Parent, TrendControl).mDati, mCanale, lblColore.BackColor, Me, mDescrizione, mUdM, mBeginScale, mEndScale)
        frmValori.ShowDialog()
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here.
        frmValori.Dispose()
    End Sub

#Region " Gestione Cambio Canali "
    Private Sub cmbPenna_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPenna.SelectedValueChanged
        ' Happens when the list is cleared or rebound, and the cached fields keep the previous
        ' channel.
        If cmbPenna.SelectedIndex = -1 Then Exit Sub
        ' With no ValueMember set, SelectedValue is the bound DataRowView itself, so each column
        ' is read from it by name.
        mCanale = CStr(DirectCast(cmbPenna.SelectedValue, DataRowView)("Name"))
        mBeginScale = CDbl(DirectCast(cmbPenna.SelectedValue, DataRowView)("BeginningScale"))
        mEndScale = CDbl(DirectCast(cmbPenna.SelectedValue, DataRowView)("EndScale"))
        mDescrizione = CStr(DirectCast(cmbPenna.SelectedValue, DataRowView)("Description"))
        mUdM = CStr(DirectCast(cmbPenna.SelectedValue, DataRowView)("UdM"))
        Me.OnTextChanged(e)
    End Sub
#End Region

    Private Sub cbVisible_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbVisible.CheckedChanged
        mChecked = cbVisible.Checked
        ' Visibility changes are reported like channel and colour changes.
        Me.OnTextChanged(e)
    End Sub
End Class
