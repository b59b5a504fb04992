' Edits one image entry made of a value range (from, to), an image file name and a default flag.
' Stored values go into the boxes and picture box on Load, and only when Progetto is set. The two
' ValueChanged handlers keep the stored fields in step with the boxes and stop the start from
' going above the end. Chosen image files are copied into the Images folder under
' Progetto.Cartella, and only the file name is kept.
Imports Landador.Utility

Namespace EVLETIX.HTML
Public Class ctlSelezionaImmagine
#Region "Events"
    Event DefaultChanged(ByVal sender As ctlSelezionaImmagine, ByVal value As Boolean)

    Private Sub onDefaultChanged()
        ' Passes the radio button's current state, so listeners get False when it is unchecked as
        ' well as True when it is checked.
        RaiseEvent DefaultChanged(Me, Me.rbDefault.Checked)
    End Sub
#End Region

#Region "Properties"

#Region "Visual"
    ''' <summary>
    ''' Valore iniziale.
    ''' </summary>
    ''' <value></value>
    Public Property ValoreDa() As Double
        Get
            Return mValoreDa
        End Get
        Set(ByVal value As Double)
            ' The field is not written here; it changes through nudValoreDa_ValueChanged. If the
            ' box does not exist, the value is dropped.
            If Me.nudValoreDa IsNot Nothing Then Me.nudValoreDa.Value = value
        End Set
    End Property
    Dim mValoreDa As Double = 0

    ''' <summary>
    ''' Valore finale.
    ''' </summary>
    ''' <value></value>
    Public Property ValoreA() As Double
        Get
            Return mValoreA
        End Get
        Set(ByVal value As Double)
            If Me.nudValoreA IsNot Nothing Then Me.nudValoreA.Value = value
        End Set
    End Property
    Dim mValoreA As Double = 0

    ''' <summary>
    ''' Immagine.
    ''' </summary>
    ''' <value></value>
    Public Property Immagine() As String
        Get
            Return mImmagine
        End Get
        Set(ByVal value As String)
            mImmagine = value
            ' The name is always stored, but the picture only updates when both Progetto and the
            ' picture box exist.
            If Progetto IsNot Nothing AndAlso Me.pbImmagineSelezionata IsNot Nothing Then Me.pbImmagineSelezionata.ImageLocation = IO.Path.Combine(Progetto.Cartella, "Images", mImmagine)
        End Set
    End Property
    Dim mImmagine As String = String.Empty

    ''' <summary>
    ''' Indicates if the Image should be the default image.
    ''' </summary>
    ''' <value></value>
    Public Property [Default]() As Boolean
        Get
            ' There is no backing field; the radio button holds the state.
            Return Me.rbDefault.Checked
        End Get
        Set(ByVal value As Boolean)
            Me.rbDefault.Checked = value
        End Set
    End Property

#End Region

#End Region

    Public Sub New()
        ' Delegates with a range of 0 to 0 and no image.
        Me.New(0, 0, String.Empty)
    End Sub

    Public Sub New(ByVal valoreDa As Double, ByVal valoreA As Double, ByVal immagine As String)
        Me.InitializeComponent()
        ' The values are only stored here; Load puts them in the controls.
        Me.mValoreDa = valoreDa
        Me.mValoreA = valoreA
        Me.mImmagine = immagine
    End Sub

    Private Sub ctlSelezionaImmagine_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        If Progetto IsNot Nothing Then
            If Me.pbImmagineSelezionata IsNot Nothing Then Me.pbImmagineSelezionata.ImageLocation = IO.Path.Combine(Progetto.Cartella, "Images", Me.mImmagine)
            ' The flag stops clamping while the stored pair is restored. For example, with 5 to 3
            ' both values go into the boxes unchanged.
            mUpgrading = True
            If Me.nudValoreDa IsNot Nothing Then Me.nudValoreDa.Value = Me.mValoreDa
            If Me.nudValoreA IsNot Nothing Then Me.nudValoreA.Value = Me.mValoreA
            mUpgrading = False
        End If
    End Sub

    ''' <summary>
    ''' Set while one range box adjusts the other, so the second ValueChanged only records its value
    ''' and does not clamp back, and while Load puts both stored values in the boxes.
    ''' </summary>
    Private mUpgrading As Boolean = False
    Private Sub nudValoreDa_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudValoreDa.ValueChanged
        Me.mValoreDa = Me.nudValoreDa.Value
        If Not mUpgrading Then
            mUpgrading = True
            ' For example, if the start is raised to 10 while the end is 8, the end becomes 10.
            ' Its handler then records 10 but does not clamp back, because the flag is set.
            If nudValoreDa.Value > nudValoreA.Value Then Me.nudValoreA.Value = Me.nudValoreDa.Value
            mUpgrading = False
        End If
    End Sub

    Private Sub nudValoreA_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudValoreA.ValueChanged
        Me.mValoreA = Me.nudValoreA.Value
        If Not mUpgrading Then
            mUpgrading = True
            If nudValoreDa.Value > nudValoreA.Value Then Me.nudValoreDa.Value = Me.nudValoreA.Value
            mUpgrading = False
        End If
    End Sub

    Private Sub btnSelezionaImmagine_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelezionaImmagine.Click
        If ofd.ShowDialog() = DialogResult.OK Then
            ' The name is set before copying, so it stays even if the copy fails.
            mImmagine = System.IO.Path.GetFileName(ofd.FileName)
            Try
                With Progetto
                    If Not System.IO.Directory.Exists(.Cartella & "\Images\") Then System.IO.Directory.CreateDirectory(.Cartella & "\Images\")
                    ' A file already in Images with the same name is kept, and that existing file
                    ' is what gets shown.
                    If Not System.IO.File.Exists(.Cartella & "\Images\" & mImmagine) Then System.IO.File.Copy(ofd.FileName, .Cartella & "\Images\" & mImmagine, True)
                End With
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try
            ' Runs even after an error was shown.
            pbImmagineSelezionata.ImageLocation = IO.Path.Combine(Progetto.Cartella, "Images", mImmagine)
        End If
    End Sub

    Private Sub btnRimuoviImmagine_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRimuoviImmagine.Click
        mImmagine = String.Empty
        ' An empty location leaves the picture box with no image.
        pbImmagineSelezionata.ImageLocation = mImmagine
    End Sub

    Private Sub rbDefault_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDefault.CheckedChanged
        Me.onDefaultChanged()
    End Sub
End Class
End Namespace
