' Keeps the module buttons in pnlAlto, the master button and the delete-module menu in step with
' the modules of PlcTWS. inizializzaModuli sets up the master button by project type, creates one
' button per RTU module and per ordinary module, then calls AggiornaModuli. AggiornaModuli rebinds
' every button and menu entry by position and retitles open module forms. The list mPulsanti is
' the shared state: RTU buttons sit right after index 0 and ordinary buttons follow, so adding and
' removing must keep that layout.
#Region "Option compiler"
Option Explicit On
Option Strict On
#End Region

Imports ZNET.Cnf
Imports ZNET.Users
Imports ZNET.TabMenu
Imports ZNET.StringheEssenzialiZNET
Imports ZNET.Moduli
Imports Landador.Utility.frmHelp
Imports TD.SandBar
Imports Landador.Controlli

Imports Landador.Utility

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Implements IAggiornaModuli

#Region "Variabili private e procedure associate"

#Region "Form"
#End Region
#End Region

#Region "Implementazione interfacce"
#Region "IAggiornaModuli"
    ''' <summary>
    ''' RTU buttons go in at index 1, ahead of ordinary ones, with only the double-click handler and
    ''' no context menu, drag handlers or delete-menu entry. Adding RTU1 then RTU2 leaves RTU2 at
    ''' index 1, but AggiornaModuli then binds index 1 to ModuloRTU1 and index 2 to ModuloRTU2.
    ''' </summary>
    Public Sub AggiungiModuloRTU(ByVal m As Modulo)
        Dim p As New Controlli.ButtonModulo(m)
        mPulsanti.Insert(1, p)
        pnlAlto.Controls.Add(p)
        AddHandler p.DoppioClick, AddressOf moduliDoppioClick
    End Sub

    ''' <summary>
    ''' Shows the master button at the left margin and enables only the remove-master entry.
    ''' EliminaModuloMaster undoes each step, parking the button hidden one width to the left of the
    ''' margin.
    ''' </summary>
    Private Sub aggiungiModuloMaster(ByVal m As Modulo)
        mPulsanteTWS.Modulo = m
        mPulsanteTWS.Left = MARGINE_PULSANTI
        mPulsanteTWS.Visible = True
        mnuEliminaMaster.Enabled = True
        mnuAggiungiMaster.Enabled = False
    End Sub

    Public Sub EliminaModuloMaster()
        mPulsanteTWS.Modulo = Nothing
        mPulsanteTWS.Left = MARGINE_PULSANTI - mPulsanteTWS.Width
        mPulsanteTWS.Visible = False
        mnuEliminaMaster.Enabled = False
        mnuAggiungiMaster.Enabled = True
    End Sub

    ''' <summary>
    ''' Appends a button to mPulsanti and a delete-menu entry to mnuEliminaModulo, so both lists
    ''' share an order that EliminaModulo and AggiornaModuli rely on. The label uses Index + 1, so
    ''' Index 0 reads as module 1.
    ''' </summary>
    Public Sub AggiungiModulo(ByVal m As Modulo)
        Dim p As New Controlli.ButtonModulo(m)
        mb.SetSandBarMenu(p, cmElimina)
        mPulsanti.Add(p)
        pnlAlto.Controls.Add(p)
        mnuEliminaModulo.Items.Add(Landador.Testi.TestiComuni.Modulo & " " & CStr(m.Index + 1) & ": " & m.StrNomeIndirizzo, AddressOf mnuEliminaModulo_Click)
        AddHandler p.DoppioClick, AddressOf moduliDoppioClick
        AddHandler p.StartDrag, AddressOf ModuliStartDrag
        AddHandler p.DragOver, AddressOf ModuliDragOver
        AddHandler p.DragDrop, AddressOf moduliDragDrop
    End Sub

    ''' <summary>
    ''' Drops the button at index 1 and only the handler AggiungiModuloRTU attached; Dispose also
    ''' takes the control off pnlAlto.
    ''' </summary>
    Public Sub EliminaModuloRTU()
        Dim p As Controlli.ButtonModulo
        p = mPulsanti.Item(1)
        RemoveHandler p.DoppioClick, AddressOf moduliDoppioClick
        p.Dispose()
        mPulsanti.RemoveAt(1)
    End Sub

    ''' <summary>
    ''' Removes the newest ordinary module: the last button and the last delete-menu entry,
    ''' detaching every handler AggiungiModulo added.
    ''' </summary>
    Public Sub EliminaModulo()
        Dim p As Controlli.ButtonModulo = mPulsanti.Item(mPulsanti.Count - 1)
        RemoveHandler p.DoppioClick, AddressOf moduliDoppioClick
        RemoveHandler p.StartDrag, AddressOf ModuliStartDrag
        RemoveHandler p.DragOver, AddressOf ModuliDragOver
        RemoveHandler p.DragDrop, AddressOf moduliDragDrop
        p.Dispose()
        mPulsanti.RemoveAt(mPulsanti.Count - 1)
        Dim i As MenuItemBase = mnuEliminaModulo.Items.Item(mnuEliminaModulo.Items.Count - 1)
        RemoveHandler i.Activate, AddressOf mnuEliminaModulo_Click
        mnuEliminaModulo.Items.Remove(i)
    End Sub

    ''' <summary>
    ''' Rebinds existing buttons by position without creating or removing any. mPulsanti must
    ''' already hold index 0, the RTU buttons and one button per module, and mnuEliminaModulo one
    ''' entry per module. posizionaPulsanti lays the buttons out at the end.
    ''' </summary>
    Public Sub AggiornaModuli() Implements IAggiornaModuli.AggiornaModuli
        AggiornaTV()

        Dim i As Integer = 1

        Dim m As Modulo
        Dim itemMenu As MenuItemBase
        Dim p As Controlli.ButtonModulo
        Dim offset As Integer


        ' In a MULTI_TARGET project the master button is left as it is, keeping its master module.
        If (PlcTWS.TipoProgetto = Config.TipiProgetto.AUTONOMO) Then
            mPulsanteTWS.Modulo = Nothing
            mPulsanteTWS.TWS = PlcTWS
        End If

        ' offset counts RTU buttons: 1 for an RTU target, 2 for Z_RTU_FULL.
        If PlcTWS.IsRTU Then
            offset += 1
            m = PlcTWS.ModuloRTU1
            p = mPulsanti.Item(1)
            p.Modulo = m
            p.Text = "Base"
            If Not m.RefForm Is Nothing Then
                m.RefForm.Text = m.ToString()
            End If
            If PlcTWS.Target = TWS.TargetType.Z_RTU_FULL Then
                offset += 1
                m = PlcTWS.ModuloRTU2
                p = mPulsanti.Item(2)
                p.Modulo = m
                p.Text = "Esp"
                If Not m.RefForm Is Nothing Then
                    m.RefForm.Text = m.ToString()
                End If
            End If
        End If

        For Each m In PlcTWS.Moduli
            ' Module buttons come after index 0 and the RTU buttons. With a Z_RTU_FULL target offset
            ' is 2, so the first module (i = 1) uses index 3.
            p = mPulsanti.Item(i + offset)
            p.Modulo = m
            p.Text = m.Indirizzo.ToString()
            ' Menu entries start at 0, so module i uses entry i - 1.
            itemMenu = mnuEliminaModulo.Items.Item(i - 1)
            itemMenu.Text = Landador.Testi.TestiComuni.Modulo & " " & CStr(m.Index + 1) & ": " & m.StrNomeIndirizzo

            i += 1
            If Not m.RefForm Is Nothing Then
                m.RefForm.Text = m.ToString()
            End If
        Next

        posizionaPulsanti()
    End Sub

    Private Sub inizializzaModuli()

        With PlcTWS

            Select Case .TipoProgetto
                Case Config.TipiProgetto.AUTONOMO
                    With mPulsanteTWS
                        .TWS = PlcTWS
                        .Modulo = Nothing
                        .Left = MARGINE_PULSANTI
                        .Visible = True
                    End With


                    If .IsRTU Then
                        AggiungiModuloRTU(.ModuloRTU1)
                        If .Target = TWS.TargetType.Z_RTU_FULL Then
                            AggiungiModuloRTU(.ModuloRTU2)
                        End If
                    End If

                Case Config.TipiProgetto.MULTI_TARGET
                    ' Without a master the button is hidden one width left of the margin and only
                    ' add-master is enabled. With one it is shown bound to ModuloMaster.
                    If .ModuloMaster Is Nothing Then
                        With mPulsanteTWS
                            .TWS = Nothing
                            .Modulo = Nothing
                            .Left = MARGINE_PULSANTI - .Width
                            .Visible = False
                        End With
                        mnuEliminaMaster.Enabled = False
                        mnuAggiungiMaster.Enabled = True
                    Else
                        mPulsanteTWS.Left = MARGINE_PULSANTI
                        mPulsanteTWS.Visible = True
                        mPulsanteTWS.Modulo = .ModuloMaster
                        mnuEliminaMaster.Enabled = True
                        mnuAggiungiMaster.Enabled = False
                    End If

            End Select


            ' Ordinary buttons are appended after the RTU buttons, in the order of .Moduli.
            For Each m As Modulo In .Moduli
                AggiungiModulo(m)
            Next

        End With

        ' Runs last so every button created above exists before it binds labels and positions.
        AggiornaModuli()

    End Sub

#End Region

    'end IAggiorna

#End Region

#Region "Windows Form Designer generated code"


#End Region

End Class 'fine della classe
