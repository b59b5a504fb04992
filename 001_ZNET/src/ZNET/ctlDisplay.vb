' Shows one NumericalDisplay per channel of the page chosen in a combo box, limited to digital or
' non-digital channels according to that page's type. Init binds the combo to the project's Pages
' table and builds the first set of displays. Each later selection change rebuilds the set by
' reusing existing display controls by position, adding new ones and disposing surplus ones, then
' repositions them through modMain.Posiziona. The project's SelectedPage is kept in step with the
' combo, and child TextChanged events are re-raised as this control's own.
Imports ZNET.DataRec

Namespace ZNET
Public Class ctlDisplay
#Region " Costruttori "
    Public Sub New()

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
    End Sub
#End Region

#Region " Proprietà "
#End Region

#Region " Metodi "
#End Region

#Region " Dati membro "
    Const LARG As Integer = 244
    Const ALT As Integer = 80
    Const MARGINE As Integer = 8

    Dim mTables As DataRecDS
    Dim mProgetto As Project
    Dim mPaginaSelezionata As DataRecDS.PagesRow
#End Region

    Public Sub Init(ByVal prj As Project)
        mProgetto = prj
        mTables = mProgetto.DR.Tabelle
        With Me.cmbPagine
            .DisplayMember = "Name"
            .ValueMember = "IDPage"
            .DataSource = mTables.Pages
            .SelectedValue = mProgetto.SelectedPage
        End With

        ' The handler is run once by hand and only attached afterwards, so setting the bindings
        ' above does not trigger it before the displays exist.
        cmbPagine_SelectedValueChanged(Nothing, Nothing)
        AddHandler cmbPagine.SelectedValueChanged, AddressOf cmbPagine_SelectedValueChanged
    End Sub

    Public Sub Modificato(ByVal sender As Object, ByVal e As EventArgs)
        Me.OnTextChanged(e)
    End Sub

    Private Sub ctl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.bp.Blend = New Landador.Controlli.BlendFill(Landador.Controlli.BlendStyle.Horizontal, Render.ToolBarGradientColor2, Render.ToolBarGradientColor1)
    End Sub

    Private Sub btnChiudi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChiudi.Click
        Me.Dispose()
    End Sub

    Private Sub cmbPagine_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If cmbPagine.SelectedValue Is Nothing Then
            If cmbPagine.Items.Count > 0 Then
                cmbPagine.SelectedIndex = 0
            Else
                mProgetto.SelectedPage = 0
                mPaginaSelezionata = Nothing
                Exit Sub
            End If
        End If
        Try
            mProgetto.SelectedPage = CType(Me.cmbPagine.SelectedValue, Integer)
            mPaginaSelezionata = mTables.Pages.FindByIDPage(mProgetto.SelectedPage)
        Catch ex As Exception
            mProgetto.SelectedPage = 0
            mPaginaSelezionata = Nothing
            Exit Sub
        End Try

        Dim bShowDigital As Boolean = mPaginaSelezionata.Type = PageTypes.Digital

        Dim tabCP = mTables.Pages.FindByIDPage(mProgetto.SelectedPage).GetChannelPageRows
        ' The keys are the Ordine values; Array.Sort reorders the rows alongside them, so the
        ' displays follow the page's configured order.
        Dim vSort(tabCP.Length - 1) As Integer
        Dim k As Integer

        For j As Integer = 0 To tabCP.Length - 1
            vSort(j) = tabCP(j).Ordine
        Next
        Array.Sort(vSort, tabCP)

        k = 0
        For j As Integer = 0 To tabCP.Length - 1
            If modMain.ChannelIsDigital(tabCP(j).ChannelsRow) = bShowDigital Then
                Dim disp As NumericalDisplay

                ' Existing controls are reused by position k; only when the page needs more than
                ' are present is a new one created and wired to Modificato.
                If k >= Me.dispContainer.Controls.Count Then
                    disp = New NumericalDisplay
                    disp.BackColor = Color.FromArgb(224, 224, 224)
                    disp.Font = New Font("Tahoma", 8.25!, FontStyle.Regular, GraphicsUnit.Point, 0)
                    disp.Size = New Size(LARG, ALT)
                    disp.Name = "disp" & k
                    Me.dispContainer.Controls.Add(disp)
                    AddHandler disp.TextChanged, AddressOf Modificato
                Else
                    disp = CType(Me.dispContainer.Controls.Item(k), NumericalDisplay)
                End If
                disp.Canale = Progetto.Canali(CStr(tabCP(j).IDChannel))
                k += 1
            End If
        Next
        ' The loop bound is fixed when the loop starts, and each pass removes the current last
        ' control, so surplus displays are removed from the end: with 5 controls and k = 3 it runs
        ' twice.
        For k = k To Me.dispContainer.Controls.Count - 1
            Dim txt As NumericalDisplay = CType(Me.dispContainer.Controls.Item(Me.dispContainer.Controls.Count - 1), NumericalDisplay)
            RemoveHandler txt.TextChanged, AddressOf Modificato
            Me.dispContainer.Controls.Remove(txt)
            txt.Dispose()
        Next
        PosizionaDisplay()
    End Sub

    Private Sub PosizionaDisplay()
        modMain.Posiziona(Me.dispContainer, MARGINE, LARG, ALT, True)
    End Sub
    Private Sub dispContainer_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles dispContainer.Resize
        PosizionaDisplay()
    End Sub
End Class
End Namespace
