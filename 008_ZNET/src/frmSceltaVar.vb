' Shows a dialog where the user picks one variable from the PLC or from one of the project's
' modules. Load fills the left list with a PLC entry, then any RTU modules, then the other
' modules, and mModuli mirrors that list minus the PLC entry. Each selection change rebuilds the
' grid's dataset and mVariabili from the chosen variable source, filtered by the flags passed to
' the constructor. Mouse and key handlers keep one grid row selected and the OK button in step
' with it. Callers read Modulo, Variabile or VariabileSelezionata after the dialog returns OK.
Imports ZNET.Variabili
Imports ZNET.TestiNs
Imports ZNET.Moduli
Imports Res
Public Class frmSceltaVar
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The flags only take effect during Load and list changes: ana shows non-bit variables, bool
    ''' shows BY_BIT variables and DLO bits, isIsagraf hides variables whose IsIsaGraf is false,
    ''' isRTU lists the target's RTU modules.
    ''' </summary>
    Public Sub New(ByVal tws As TWS, ByVal ana As Boolean, ByVal bool As Boolean, Optional ByVal isIsagraf As Boolean = True, Optional ByVal isRTU As Boolean = True)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        mTWS = tws
        mBool = bool
        mAna = ana
        mIsIsagraf = isIsagraf
        mIsRTU = isRTU
        'Add any initialization after the InitializeComponent() call 

    End Sub


    Private mTWS As TWS
    Private mBool As Boolean   'Per sapere se questa maschera deve visionare le variabili booleane e quindi lo start di indirizzo
    Private mAna As Boolean
    Private mIsIsagraf As Boolean
    Private mIsRTU As Boolean
    ''' <summary>
    ''' Holds modules in the same order as lbModuli, shifted by one, because list entry 0 is the
    ''' PLC.
    ''' </summary>
    Private mModuli As New List(Of Moduli.Modulo)
    ''' <summary>
    ''' Holds variables in the order their rows were added to the dataset; bit rows are appended
    ''' after these and have no entry here.
    ''' </summary>
    Private mVariabili As New List(Of Variabili.Variable)
#Region " Windows Form Designer generated code "

    Public ReadOnly Property Modulo() As Moduli.Modulo
        Get




            ' SelectedIndex is -1 when nothing is selected, and entry 0 is the PLC, which is not a module.
            If Me.lbModuli.SelectedIndex <= 0 Then
                Return Nothing
            Else
                ' For example, list entry 3 maps to mModuli(2).
                Return mModuli(Me.lbModuli.SelectedIndex - 1)

            End If

        End Get
    End Property
    ''' <summary>
    ''' Returns the raw list index, so 0 means the PLC and -1 means no selection.
    ''' </summary>
    Public ReadOnly Property IndexModulo() As Integer
        Get
            Return Me.lbModuli.SelectedIndex
        End Get
    End Property
    Public ReadOnly Property Variabile() As Variabili.Variable
        Get
            ' The grid row must fall inside mVariabili, so bit rows, which come after the
            ' variables, give Nothing.
            If (Me.lbModuli.SelectedIndex <> -1 AndAlso Me.grd.SelectedRows.Count <> 0 AndAlso Me.grd.Row < mVariabili.Count) = False Then
                Return Nothing
            Else

                ' Relies on grid rows keeping the order in which the variables were added.
                Return mVariabili(Me.grd.Row)

            End If
        End Get
    End Property

#End Region

    Private Sub frm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Icon = CommonRes.IconZNET
        Me.grd.Columns("Nome").Caption = TestiLoc.IntestazioniTabelle.Nome
        Me.grd.Columns("Descrizione").Caption = TestiLoc.IntestazioniTabelle.Descrizione
        Me.grd.Columns("UdM").Caption = TestiLoc.IntestazioniTabelle.UdM
        Me.grd.Columns("TipoDato").Caption = TestiLoc.IntestazioniTabelle.TipoDato
        ' Entry 0 is always the PLC's own variables, which is why module indices are offset by
        ' one.
        Me.lbModuli.Items.Add(TestiLoc.frmMain.VariabiliPLC)
        If mIsRTU Then
            ' RTU modules go right after the PLC entry: one for RTU_1_2, two for RTU_1_N.
            If mTWS.Target = TWS.TargetType.RTU_1_2 OrElse mTWS.Target = TWS.TargetType.RTU_1_N Then
                Dim mod_1 As Moduli.Modulo = mTWS.ModuloRTU1
                Me.lbModuli.Items.Add(mod_1.Indirizzo.ToString.PadLeft(2) & " - " & mod_1.NomeTipo)
                mModuli.Add(mod_1)
                If mTWS.Target = TWS.TargetType.RTU_1_N Then
                    Dim mod_2 As Moduli.Modulo = mTWS.ModuloRTU2
                    Me.lbModuli.Items.Add(mod_2.Indirizzo.ToString.PadLeft(2) & " - " & mod_2.NomeTipo)
                    mModuli.Add(mod_2)
                End If
            End If
        End If
        Dim mod__ As Moduli.Modulo
        For Each mod__ In mTWS.Moduli
            Me.lbModuli.Items.Add(mod__.Indirizzo.ToString.PadLeft(2) & " - " & mod__.NomeTipo)
            mModuli.Add(mod__)
        Next

        ' Setting the index raises SelectedIndexChanged, which fills the grid with the PLC
        ' variables.
        lbModuli.SelectedIndex = 0
        Me.Width -= 1
        Me.Height += 1
    End Sub
   
    Private Sub lbModuli_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lbModuli.SelectedIndexChanged
        ' Both the dataset and mVariabili are cleared together so that grid rows and list entries
        ' stay aligned.
        Me.mDsVar.Clear()
        mVariabili.Clear()
        ' With nothing selected the grid stays empty and only the OK button state is refreshed.
        If Me.lbModuli.SelectedItems.Count = 0 Then GoTo AbilitaOk
        Dim mVars As Variabili.Variables
        Dim mVarsBit As Variabili.VariablesBit
        If Me.lbModuli.SelectedIndex = 0 Then
            mVars = mTWS.Variables
            ' The PLC has no bit collection, so the bit pass below is skipped for it.
            mVarsBit = Nothing
        Else
            If mIsRTU AndAlso (mTWS.Target = TWS.TargetType.RTU_1_2 OrElse mTWS.Target = TWS.TargetType.RTU_1_N) AndAlso Me.lbModuli.SelectedIndex = 1 Then
                mVars = mTWS.ModuloRTU1.Variables
                mVarsBit = mTWS.ModuloRTU1.Bits
            ElseIf mIsRTU AndAlso mTWS.Target = TWS.TargetType.RTU_1_N AndAlso Me.lbModuli.SelectedIndex = 2 Then
                mVars = mTWS.ModuloRTU2.Variables
                mVarsBit = mTWS.ModuloRTU2.Bits
            Else
                'Modulo selezionato : 
                Dim temp As Integer = 0
                If mIsRTU Then
                    If mTWS.Target = TWS.TargetType.RTU_1_2 OrElse mTWS.Target = TWS.TargetType.RTU_1_N Then
                        temp = 1
                        If mTWS.Target = TWS.TargetType.RTU_1_N Then temp = 2
                    End If
                End If
                ' For example, with an RTU_1_N target and entry 4 selected, the index is 4 - 1 - 2
                ' = 1 in mTWS.Moduli.
                mVars = mTWS.Moduli.Item(Me.lbModuli.SelectedIndex - 1 - temp).Variables
                mVarsBit = mTWS.Moduli.Item(Me.lbModuli.SelectedIndex - 1 - temp).Bits
            End If
        End If
        Dim Var As Variable
        For Each Var In mVars
            With Var
                ' Variables without a name are skipped, and when mIsIsagraf is set only IsIsaGraf
                ' variables pass.
                If String.IsNullOrEmpty(.Nome) = False AndAlso (.IsIsaGraf OrElse Not mIsIsagraf) Then 'Aggiunto anche le variabili buffer
                    ' mBool and mAna are tested independently, so with both set every named
                    ' variable is listed.
                    If mBool Then
                        If (.TipoDato = TipiDatoVar.BY_BIT) Then ' Non aggiungo le variabili digitali non buffer poiche exsite una maschera apposita
                            Me.mDsVar.SceltaVar.AddSceltaVarRow(.IsPlcINI, .Indirizzo, .ID, .TipoDato.ToString, .Nome, .Descrizione, .UdM, 0)
                            mVariabili.Add(Var)
                        End If
                    End If
                    If mAna Then
                        If (.TipoDato <> TipiDatoVar.BY_BIT) Then
                            Me.mDsVar.SceltaVar.AddSceltaVarRow(.IsPlcINI, .Indirizzo, .ID, .TipoDato.ToString, .Nome, .Descrizione, .UdM, 0)
                            mVariabili.Add(Var)
                        End If
                    End If
                End If
            End With
        Next


        ' Only DLO bits are listed, shown as Boolean with IsPlcINI set to True and an empty unit.
        If mBool AndAlso Not mVarsBit Is Nothing Then
            Dim Var2 As VariableBit
            For Each Var2 In mVarsBit
                With Var2
                    If .IsDLO = True Then
                        Me.mDsVar.SceltaVar.AddSceltaVarRow(True, .Indirizzo, .ID, "Boolean", .Nome, .Descrizione, String.Empty, 0)
                    End If
                End With
            Next
        End If

AbilitaOk:
        ' Any previous grid selection decides the initial OK state after the rebuild.
        Me.btnOK.Enabled = (Me.grd.SelectedRows.Count > 0)
    End Sub

    ''' <summary>
    ''' Double-clicking the grid and pressing OK both close the dialog, but only when a row is
    ''' selected.
    ''' </summary>
    Private Sub selezioneVariabile(ByVal sender As Object, ByVal e As System.EventArgs) Handles grd.DoubleClick, btnOK.Click


        If Me.grd.SelectedRows.Count > 0 Then Me.DialogResult = Windows.Forms.DialogResult.OK


    End Sub
    Public ReadOnly Property VariabileSelezionata() As String
        Get
            If grd.SelectedRows.Count > 0 Then
                ' Returns the text of the grid's first column for the current row.
                Return grd.Columns(0).Text ' Colonna indirizzo contiene la variabile selezionata
            Else : Return String.Empty
            End If
        End Get
     
    End Property

    ''' <summary>
    ''' Replaces the selection with the row under the pointer, or with nothing if the click missed
    ''' every cell.
    ''' </summary>
    Private Sub grd_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grd.MouseUp
        With Me.grd
            .SelectedRows.Clear()
            Dim RowContaining, ColContaining As Integer
            If .CellContaining(e.X, e.Y, RowContaining, ColContaining) Then

                .SelectedRows.Add(RowContaining)
            End If
            btnOK.Enabled = .SelectedRows.Count > 0
        End With
    End Sub

    Private Sub grd_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles grd.KeyUp
        With Me.grd
            .SelectedRows.Clear()
            ' Keyboard navigation moves the current row, so it becomes the single selected row.
            If .Row >= 0 Then .SelectedRows.Add(.Row)
            btnOK.Enabled = .SelectedRows.Count > 0
        End With
    End Sub
End Class
