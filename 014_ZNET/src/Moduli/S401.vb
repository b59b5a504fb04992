' Maps the configuration registers held in the inherited Registri collection onto typed
' properties, and copies them to and from the dsS401 DataSet used for editing. The register space
' is a header of seven option registers followed by fixed-size slots: 20 readings of 13 registers,
' 10 functions of 22, 10 writes of 4, and 30 display slots of one byte each packed two per
' register. Each slot accessor takes a 1-based slot number, checks it, and reads or writes bytes
' and single bits at fixed offsets inside the slot; a slot counts as free when its marker byte is
' 255. ToDataSet loads the used slots into rows and rebuilds the lookup tables, the Remove methods
' delete rows while renumbering references, and FromDataSet writes the rows back to slots 1..Count
' and clears the rest. Data IDs link the parts: 0-19 name reading rows and 20-29 function rows,
' and writes, views and function inputs store these IDs.
Imports System.Text
Imports ZNET.DataRec
Imports ZNET.Modbus
Imports Landador.Utils.Converter

Namespace Moduli
    ''' <summary>
    ''' Each slot accessor below computes its register as region start + slot size × (slot - 1) +
    ''' field offset. The field offsets are literals spread through the accessors, so a layout
    ''' change has to be made in every accessor that touches the field.
    ''' </summary>
    Public Class S401
        Inherits Modulo

        ''' <summary>
        ''' Numbered to match the two-bit code in bits 11-12 of a write slot's register +2 (bits 3-4
        ''' of its high byte), so S_TriggerMode can cast the extracted bits straight to this type:
        ''' Bool1 = 00, Bool0 = 01, UserWord = 10, AssociatedValue = 11.
        ''' </summary>
        Public Enum TriggerModeEnum As Integer
            Bool1
            Bool0
            UserWord
            AssociatedValue
        End Enum
        ''' <summary>
        ''' Numbered to match bits 8-9 of a write slot's register +2, which S_OutputType casts
        ''' directly. Code 0 is Bool here, while in InputTypeEnum code 0 is Int_16 and Bool is 1, so
        ''' the two enums cannot be converted into each other by value.
        ''' </summary>
        Public Enum OutputTypeEnum As Integer
            Bool
            Int_16
            Int_32
            Float
        End Enum
        ''' <summary>
        ''' Two-bit code kept in bits 5-6 of a display slot's byte and cast directly by V_ViewMode:
        ''' 0 is Automatico, 1 to 3 are CifreDecimali_1 to CifreDecimali_3.
        ''' </summary>
        Public Enum ViewModeEnum As Integer
            Automatico
            CifreDecimali_1
            CifreDecimali_2
            CifreDecimali_3
        End Enum
        ''' <summary>
        ''' Matches bits 0-1 of a reading slot's flag byte (register +1, low byte): Int_16 = 00,
        ''' Bool = 01, Int_32 = 10, Float = 11. Only Bool is treated as boolean by UpdateDataSet and
        ''' setAddress; the other three share the integer path.
        ''' </summary>
        Public Enum InputTypeEnum As Integer
            Int_16
            Bool
            Int_32
            Float
        End Enum
        ''' <summary>
        ''' Register indexes of the header fields and the start of each slot region. The header
        ''' fields 0-6 take one register each; the regions then start at LETTURE = 7, FUNZIONI =
        ''' 267, SCRITTURE = 487 and VIEW = 527, and the view region takes 15 registers, so the map
        ''' reaches register 541.
        ''' </summary>
        Public Enum NReg As Integer
            MACHINE_ID '0
            ''' <summary>
            ''' High byte is the slave address (IndirizzoReg); the low byte carries the parity in
            ''' bits 0-1 (Parità), whose setter keeps the upper six bits.
            ''' </summary>
            SLAVE_ADDR
            ''' <summary>
            ''' High byte is BaudRate, low byte RitardoComunicazione; both are stored as they are,
            ''' with no scaling.
            ''' </summary>
            SLAVE_BAUDR
            ''' <summary>
            ''' High byte is the master timeout in steps of 10; low byte carries MasterParity in
            ''' bits 0-1, packed the same way as Parità.
            ''' </summary>
            MASTER_TIMEOUT
            MASTER_BAUDR
            ''' <summary>
            ''' High byte holds the language in bits 0-4 and the display code in bits 5-7; low byte
            ''' holds the contrast level multiplied by 17.
            ''' </summary>
            DISPLAY_SETUP
            ''' <summary>
            ''' High byte nonzero means autoscroll is on; low byte is the interval returned by
            ''' AutoscrollSeconds.
            ''' </summary>
            AUTOSCROLL
            LETTURE = 7 '20 letture x 13 registri
            FUNZIONI = LETTURE + 260 '10 funzioni x 22 registri
            SCRITTURE = FUNZIONI + 220 '10 scritture x 4 registri
            VIEW = SCRITTURE + 40 '30 slot
        End Enum

        ''' <summary>
        ''' The region starts in NReg are written with the literal sizes 260, 220 and 40 rather than
        ''' computed from these constants, so changing a count or a slot size needs both places
        ''' edited.
        ''' </summary>
        Public Const NUM_LETTURE As Integer = 20
        ''' <summary>
        ''' A reading slot holds: +0 high byte slave address, +0 low and +1 high the 16-bit register
        ''' address, +1 low the flag byte, +2/+3 offset, +4/+5 scale, +6..+9 eight description
        ''' bytes, +10..+12 high five unit bytes, and +12 low a padding byte kept at zero.
        ''' </summary>
        Public Const NUM_REGISTRI_LETTURA As Integer = 13
        Public Const NUM_FUNZIONI As Integer = 10
        ''' <summary>
        ''' A function slot holds: +0 operation code and input 1, +1 inputs 2 and 3, +2 high flag
        ''' bits, then bytes packed without gaps from +2 low onward: offset (4 bytes), scale (4),
        ''' description (8), unit (5 up to +12 low), +13 high threshold flags, then four 4-byte
        ''' limits from +13 low to +21 high; +21 low is padding.
        ''' </summary>
        Public Const NUM_REGISTRI_FUNZIONI As Integer = 22
        Public Const NUM_SCRITTURE As Integer = 10
        ''' <summary>
        ''' A write slot holds: +0 high slave address, +0 low and +1 high the address as type digit
        ''' × 10000 + address, +1 low the data ID, +2 high flag bits, +2 low and +3 high either the
        ''' alarm word or a zero and a bit number, and +3 low padding.
        ''' </summary>
        Public Const NUM_REGISTRI_SCRITTURE As Integer = 4
        Public Const NUM_OPERAZIONI_VIEW As Integer = 1
        Public Const NUM_VIEW As Integer = 30
        ''' <summary>
        ''' Thirty one-byte display slots fill 15 registers. This constant is also used as bit index
        ''' 15 in V_ViewEnabled and as register offset 15 of the high hysteresis in a function slot,
        ''' so its value cannot change without moving those fields too.
        ''' </summary>
        Public Const NUM_REGISTRI_VIEW As Integer = 15

#Region " Declarations "
        ''' <summary>
        ''' Created once with the object and returned as is by DataSetS401, so the rows callers edit
        ''' through that property are the ones FromDataSet writes into the registers.
        ''' </summary>
        Private mDS As New dsS401
#End Region

        ''' <summary>
        ''' Returns a new, empty list on every call; no print parameters are collected for this
        ''' class.
        ''' </summary>
        Public Overrides Function ParametriStampa() As System.Collections.ArrayList
            Dim res As New ArrayList

            Return res
        End Function

#Region " New additionals properties for DataSet"
        ''' <summary>
        ''' Hands out the live DataSet, not a copy: callers edit its tables, then call FromDataSet
        ''' to push the rows into the registers.
        ''' </summary>
        Public ReadOnly Property DataSetS401() As dsS401
            Get
                Return mDS
            End Get
        End Property
        ''' <summary>
        ''' Rebuilds the lookup tables from the current Letture and Funzioni rows. The key of each
        ''' lookup row is a data ID: reading row r gets ID r and function row f gets f +
        ''' NUM_LETTURE, so IDs are row positions and change whenever a row is removed. Needs
        ''' calling again after rows are added, removed or renamed; ToDataSet calls it at its end.
        ''' </summary>
        Public Sub UpdateDataSet()
            With mDS
                .InputID1_Bool.Clear()
                .InputID2_Bool.Clear()
                .InputID3_Bool.Clear()
                .InputID1_Int.Clear()
                .InputID2_Int.Clear()
                .InputID3_Int.Clear()
                ' Each reading goes into one group only: Bool inputs into the three _Bool tables,
                ' every other input type into the three _Int tables, and the three tables of a
                ' group receive identical rows.
                For i As Integer = 0 To .Letture.Count - 1
                    Dim row As dsS401.LettureRow = .Letture(i)
                    If row.InputType = InputTypeEnum.Bool Then
                        .InputID1_Bool.AddInputID1_BoolRow(i, row.Description)
                        .InputID2_Bool.AddInputID2_BoolRow(i, row.Description)
                        .InputID3_Bool.AddInputID3_BoolRow(i, row.Description)
                    Else
                        .InputID1_Int.AddInputID1_IntRow(i, row.Description)
                        .InputID2_Int.AddInputID2_IntRow(i, row.Description)
                        .InputID3_Int.AddInputID3_IntRow(i, row.Description)
                    End If
                    row = Nothing
                Next
                ' Committing leaves the rebuilt lookup rows Unchanged, so they carry no pending
                ' edits into later change tracking.
                .InputID1_Bool.AcceptChanges()
                .InputID2_Bool.AcceptChanges()
                .InputID3_Bool.AcceptChanges()
                .InputID1_Int.AcceptChanges()
                .InputID2_Int.AcceptChanges()
                .InputID3_Int.AcceptChanges()

                ' InputID lists readings as 0..Count-1 and functions from NUM_LETTURE onward even
                ' when fewer than 20 readings exist, leaving a gap: 3 readings and 2 functions
                ' give IDs 0, 1, 2, 20 and 21.
                .InputID.Clear()
                For i As Integer = 0 To .Letture.Count - 1
                    .InputID.AddInputIDRow(i, .Letture(i).Description)
                Next
                For i As Integer = 0 To .Funzioni.Count - 1
                    .InputID.AddInputIDRow(i + NUM_LETTURE, .Funzioni(i).Description)
                Next
                .InputID.AcceptChanges()
            End With
        End Sub
        ''' <summary>
        ''' Loads the DataSet from the registers. Each table is cleared and refilled from the used
        ''' slots only, in slot order, with free slots skipped, then committed so every row is
        ''' Unchanged. Float and integer forms of offset, scale and limits are both copied because
        ''' they read the same register bytes; the row keeps the flag that says which form is
        ''' meaningful.
        ''' </summary>
        Public Overloads Sub ToDataSet()

            Dim i As Integer
            With Me

#Region " Letture "

                mDS.Letture.Clear()
                For i = 1 To NUM_LETTURE
                    ' A reading slot is used when its slave address byte is not 255, the value
                    ' AzzeraLettura leaves there.
                    If .L_Enabled(i) Then
                        ' L_RegType and L_Address give the decoded type and address that
                        ' FromDataSet hands back to setAddress, so those decoders and setAddress
                        ' must stay exact inverses for a load and save to leave the registers
                        ' unchanged.
                        mDS.Letture.AddLettureRow( _
                            .L_SlaveAddress(i), _
                            .L_Address(i), _
                            .L_RegType(i), _
                            .L_InputType(i), _
                            .L_IsMSWfirst(i), _
                            .L_IsScaleTypeInt32(i), _
                            .L_IsOffsetTypeInt32(i), _
                            .L_IsAverageEnabled(i), _
                            .L_OffsetFloat(i), _
                            .L_OffsetLong(i), _
                            .L_ScaleFloat(i), _
                            .L_ScaleLong(i), _
                            .L_Description(i), _
                            .L_Unit(i) _
                        )
                    End If
                Next
                mDS.Letture.AcceptChanges()
#End Region

#Region " Funzioni "

                mDS.Funzioni.Clear()
                For i = 1 To NUM_FUNZIONI
                    ' A function slot is used when its operation code byte is not 255.
                    If .F_Enabled(i) Then
                        mDS.Funzioni.AddFunzioniRow( _
                            .F_OperationCode(i), _
                            .F_InputID1(i), _
                            .F_InputID2(i), _
                            .F_InputID3(i), _
                            .F_IsThresholdEnabled(i), _
                            .F_IsScaleTypeInt32(i), _
                            .F_IsOffsetTypeInt32(i), _
                            .F_IsOutTypeBoolean(i), _
                            .F_OffsetFloat(i), _
                            .F_OffsetLong(i), _
                            .F_ScaleFloat(i), _
                            .F_ScaleLong(i), _
                            .F_Description(i), _
                            .F_Unit(i), _
                            .F_HI_THR_ENABLED(i), _
                            .F_HI_THR_IsInt32(i), _
                            .F_HI_HYST_ENABLED(i), _
                            .F_HI_HYST_IsInt32(i), _
                            .F_LO_THR_ENABLED(i), _
                            .F_LO_THR_IsInt32(i), _
                            .F_LO_HYST_ENABLED(i), _
                            .F_LO_HYST_IsInt32(i), _
                            .F_HI_THR_Float(i), _
                            .F_HI_THR_Long(i), _
                            .F_HI_HYST_Float(i), _
                            .F_HI_HYST_Long(i), _
                            .F_LO_THR_Float(i), _
                            .F_LO_THR_Long(i), _
                            .F_LO_HYST_Float(i), _
                            .F_LO_HYST_Long(i) _
                        )
                    End If
                Next
                mDS.Funzioni.AcceptChanges()
#End Region

#Region " Scritture "

                mDS.Scritture.Clear()
                For i = 1 To NUM_SCRITTURE
                    ' A write slot is used when its slave address is not 255. Both S_NumBit and
                    ' S_AlarmWord go into the row although they share register +3's high byte;
                    ' FromDataSet picks which one to store back.
                    If .S_Enabled(i) Then
                        mDS.Scritture.AddScrittureRow( _
                            .S_SlaveAddress(i), _
                            .S_Address(i), _
                            .S_RegType(i), _
                            .S_DataID(i), _
                            .S_TriggerEnabled(i), _
                            .S_Is_THR_LO(i), _
                            .S_TriggerMode(i), _
                            .S_IsMSWfirst(i), _
                            .S_OutputType(i), _
                            .S_NumBit(i), _
                            .S_AlarmWord(i) _
                        )
                    End If
                Next
                mDS.Scritture.AcceptChanges()
#End Region

#Region " Display "

                mDS.View.Clear()
                For i = 1 To NUM_VIEW
                    ' The row keeps the slot's enable bit, mode and data ID but not its slot
                    ' number; FromDataSet places view rows into slots 1..Count in row order.
                    If .V_Enabled(i) Then
                        mDS.View.AddViewRow( _
                            .V_ViewEnabled(i), _
                            .V_ViewMode(i), _
                            .V_DataID(i) _
                        )
                    End If
                Next
                mDS.View.AcceptChanges()
#End Region

            End With

            ' Runs after all four tables are loaded because the combined InputID list needs both
            ' Letture and Funzioni.
            Me.UpdateDataSet()
        End Sub
        ''' <summary>
        ''' Writes the DataSet back into the registers. In each table row k (0-based) goes to slot k
        ''' + 1, so rows are packed from slot 1 and every slot after the last row is cleared: with 3
        ''' Letture rows, slots 1-3 are written and slots 4-20 get AzzeraLettura. More rows than
        ''' slots make the slot check throw part way through, after the earlier slots have been
        ''' written.
        ''' </summary>
        Public Overloads Sub FromDataSet()

            Dim i As Integer
            Dim funzRow As dsS401.FunzioniRow
            Dim letturaRow As dsS401.LettureRow
            Dim scritturaRow As dsS401.ScrittureRow
            With Me

#Region " Letture "

                ' Committing first drops rows marked Deleted and accepts edits, so Count and the
                ' row indexer see only live rows; reading the columns of a deleted row would
                ' throw.
                mDS.Letture.AcceptChanges()
                For i = 1 To mDS.Letture.Count
                    letturaRow = mDS.Letture(i - 1)
                    .L_SlaveAddress(i) = letturaRow.SlaveAddress
                    ' The input type has to be stored before setAddress, which reads L_InputType
                    ' back from the register to choose between the coil and the register
                    ' encodings.
                    .L_InputType(i) = letturaRow.InputType
                    ' setAddress stores type and address together as the 16-bit register address
                    ' plus the two window flags in the flag byte; there is no separate type field
                    ' in a reading slot.
                    .setAddress(i, letturaRow.Type, letturaRow.Address)
                    .L_IsAverageEnabled(i) = letturaRow.IsAverageEnabled
                    .L_IsMSWfirst(i) = letturaRow.IsMSWfirst
                    .L_IsOffsetTypeInt32(i) = letturaRow.IsOffsetTypeInt32
                    .L_IsScaleTypeInt32(i) = letturaRow.IsScaleTypeInt32
                    ' Float and integer offsets share registers +2 and +3, so only the form
                    ' selected by the flag is written; writing both would leave whichever came
                    ' last.
                    If letturaRow.IsOffsetTypeInt32 Then
                        .L_OffsetLong(i) = letturaRow.OffsetLong
                    Else
                        .L_OffsetFloat(i) = letturaRow.OffsetFloat
                    End If
                    If letturaRow.IsScaleTypeInt32 Then
                        .L_ScaleLong(i) = letturaRow.ScaleLong
                    Else
                        .L_ScaleFloat(i) = letturaRow.ScaleFloat
                    End If
                    .L_Description(i) = letturaRow.Description
                    .L_Unit(i) = letturaRow.Udm
                Next
                ' Clears every slot after the last row so entries left from an earlier
                ' configuration no longer count as used.
                For i = mDS.Letture.Count + 1 To NUM_LETTURE
                    .AzzeraLettura(i)
                Next
#End Region

#Region " Funzioni "

                ' Functions follow the same pattern: commit, write row k into slot k + 1, clear
                ' the remaining slots.
                mDS.Funzioni.AcceptChanges()
                For i = 1 To mDS.Funzioni.Count
                    funzRow = mDS.Funzioni(i - 1)
                    .F_OperationCode(i) = funzRow.OperationCode
                    .F_InputID1(i) = funzRow.InputID1
                    .F_InputID2(i) = funzRow.InputID2
                    .F_InputID3(i) = funzRow.InputID3
                    ' This first flag setter meets a cleared slot's register +2 high byte at 255
                    ' and resets it to 0, so the flag bits written after it start from a clean
                    ' byte.
                    .F_IsScaleTypeInt32(i) = funzRow.IsScaleTypeInt32
                    .F_IsOffsetTypeInt32(i) = funzRow.IsOffsetTypeInt32
                    .F_IsOutTypeBoolean(i) = funzRow.IsOutTypeBoolean
                    If funzRow.IsOffsetTypeInt32 Then
                        .F_OffsetLong(i) = funzRow.OffsetLong
                    Else
                        .F_OffsetFloat(i) = funzRow.OffsetFloat
                    End If
                    If funzRow.IsScaleTypeInt32 Then
                        .F_ScaleLong(i) = funzRow.ScaleLong
                    Else
                        .F_ScaleFloat(i) = funzRow.ScaleFloat
                    End If
                    .F_Description(i) = funzRow.Description
                    .F_Unit(i) = funzRow.Udm
                    .F_IsThresholdEnabled(i) = funzRow.IsThresholdEnabled
                    ' The eight threshold enable and type bits written below fill every bit of
                    ' register +13's high byte, so that byte needs no reset.
                    .F_HI_THR_ENABLED(i) = funzRow.HI_THR_ENABLED
                    .F_HI_THR_IsInt32(i) = funzRow.HI_THR_IsInt32
                    ' Each limit shares four bytes between its float and integer forms; the
                    ' IsInt32 flag just written picks which form is stored.
                    If funzRow.HI_THR_IsInt32 Then
                        .F_HI_THR_Long(i) = funzRow.HI_THR_Long
                    Else
                        .F_HI_THR_Float(i) = funzRow.HI_THR_Float
                    End If
                    .F_LO_THR_ENABLED(i) = funzRow.LO_THR_ENABLED
                    .F_LO_THR_IsInt32(i) = funzRow.LO_THR_IsInt32
                    If funzRow.LO_THR_IsInt32 Then
                        .F_LO_THR_Long(i) = funzRow.LO_THR_Long
                    Else
                        .F_LO_THR_Float(i) = funzRow.LO_THR_Float
                    End If
                    .F_HI_HYST_ENABLED(i) = funzRow.HI_HYST_ENABLED
                    .F_HI_HYST_IsInt32(i) = funzRow.HI_HYST_IsInt32
                    If funzRow.HI_HYST_IsInt32 Then
                        .F_HI_HYST_Long(i) = funzRow.HI_HYST_Long
                    Else
                        .F_HI_HYST_Float(i) = funzRow.HI_HYST_Float
                    End If
                    .F_LO_HYST_ENABLED(i) = funzRow.LO_HYST_ENABLED
                    .F_LO_HYST_IsInt32(i) = funzRow.LO_HYST_IsInt32
                    If funzRow.LO_HYST_IsInt32 Then
                        .F_LO_HYST_Long(i) = funzRow.LO_HYST_Long
                    Else
                        .F_LO_HYST_Float(i) = funzRow.LO_HYST_Float
                    End If
                Next
                For i = mDS.Funzioni.Count + 1 To NUM_FUNZIONI
                    .AzzeraFunzione(i)
                Next
#End Region

#Region " Scritture "

                ' Writes follow the same commit, fill and clear pattern as the tables above.
                mDS.Scritture.AcceptChanges()
                For i = 1 To mDS.Scritture.Count
                    scritturaRow = mDS.Scritture(i - 1)
                    .S_SlaveAddress(i) = scritturaRow.SlaveAddress
                    ' The type is set first so that the address is combined with this row's type.
                    .S_RegType(i) = scritturaRow.Type
                    .S_Address(i) = scritturaRow.Address
                    .S_DataID(i) = scritturaRow.Data_ID
                    .S_TriggerEnabled(i) = scritturaRow.TriggerEnabled
                    .S_Is_THR_LO(i) = scritturaRow.Is_THR_LO
                    .S_TriggerMode(i) = scritturaRow.TriggerMode
                    ' Output type and the MSW flag are stored before the test below, which reads
                    ' both back from the register rather than from the row.
                    .S_OutputType(i) = scritturaRow.OutputType
                    .S_IsMSWfirst(i) = scritturaRow.IsMSWfirst
                    ' For a Bool output with bit 10 set, register +3's high byte takes a bit
                    ' number and the S_NumBit setter zeroes register +2's low byte; in every other
                    ' case those same two bytes take the 16-bit alarm word.
                    If .S_OutputType(i) = OutputTypeEnum.Bool AndAlso .S_IsMSWfirst(i) Then
                        .S_NumBit(i) = scritturaRow.NumBit
                    Else
                        .S_AlarmWord(i) = scritturaRow.AlarmWord
                    End If
                Next
                ' Clears the write slots after the last row.
                For i = mDS.Scritture.Count + 1 To NUM_SCRITTURE
                    .AzzeraScrittura(i)
                Next
#End Region

#Region " Display "

                mDS.View.AcceptChanges()
                ' Row i goes to slot i + 1. The three fields cover different bits of the slot byte
                ' (bit 7, bits 0-4, bits 5-6), so a slot cleared to 255 ends fully defined
                ' whatever the order of the three writes.
                For i = 0 To mDS.View.Count - 1
                    .V_ViewEnabled(i + 1) = mDS.View(i).Enabled
                    .V_DataID(i + 1) = mDS.View(i).Data_ID
                    .V_ViewMode(i + 1) = mDS.View(i).Mode
                Next
                ' The loop runs over 0-based positions, so Count..NUM_VIEW-1 clears slots Count +
                ' 1 through 30.
                For i = mDS.View.Count To NUM_VIEW - 1
                    .AzzeraView(i + 1)
                Next
#End Region

            End With
        End Sub
        ''' <summary>
        ''' Removes function row index (0-based) and keeps the references to later functions valid.
        ''' Its data ID is index + NUM_LETTURE: writes and the view using that ID are removed, and
        ''' writes and views with higher IDs are decremented to match the packed slots FromDataSet
        ''' will produce. Example: removing row 2 deletes what uses ID 22, and a write using ID 25
        ''' then uses 24.
        ''' </summary>
        Public Sub RemoveFunzione(ByVal index As Integer)
            Dim vr As dsS401.ViewRow
            With mDS
                ' Walks backwards because RemoveScrittura deletes the row outright and shifts
                ' later rows down; a forward loop would skip the row after each removal.
                For i As Integer = .Scritture.Count - 1 To 0 Step -1
                    If .Scritture(i).Data_ID = index + NUM_LETTURE Then
                        RemoveScrittura(i)
                    End If
                Next
                ' Renumbering comes after the removals so the loop above compares against the IDs
                ' as they were before any shift.
                For Each sr As dsS401.ScrittureRow In .Scritture
                    If sr.Data_ID > index + NUM_LETTURE Then sr.Data_ID -= 1
                Next
                ' FindByData_ID returns the view row keyed by this ID, or Nothing when the
                ' function is not on the display.
                vr = .View.FindByData_ID(index + NUM_LETTURE)
                If vr IsNot Nothing Then
                    .View.RemoveViewRow(vr)
                End If
                ' Reading IDs are below NUM_LETTURE and so never above index + NUM_LETTURE; only
                ' views of later functions move down.
                For Each vr In .View
                    If vr.Data_ID > index + NUM_LETTURE Then _
                        vr.Data_ID -= 1
                Next
                .View.AcceptChanges()
                ' Rows.RemoveAt deletes the row at once instead of marking it Deleted, so the
                ' following function rows move up one position, in step with the decremented IDs.
                .Funzioni.Rows.RemoveAt(index)
                .Funzioni.AcceptChanges()
            End With
        End Sub
        ''' <summary>
        ''' Removes reading row index (0-based) and everything that depends on it: writes that
        ''' output it, functions that take it as any of their three inputs (through RemoveFunzione,
        ''' which also removes that function's writes and view), and the view showing it. Remaining
        ''' reading IDs above index then move down by one; with readings 0-4, removing 2 makes a
        ''' write that used 4 use 3.
        ''' </summary>
        Public Sub RemoveLettura(ByVal index As Integer)
            Dim vr As dsS401.ViewRow
            With mDS
                For i As Integer = .Scritture.Count - 1 To 0 Step -1
                    If .Scritture(i).Data_ID = index Then
                        RemoveScrittura(i)
                    End If
                Next
                ' Backwards for the same reason as the write loop: RemoveFunzione deletes the row
                ' and shifts the rows after it, which have already been checked.
                For i As Integer = .Funzioni.Count - 1 To 0 Step -1
                    If .Funzioni(i).InputID1 = index OrElse _
                       .Funzioni(i).InputID2 = index OrElse _
                       .Funzioni(i).InputID3 = index Then
                        RemoveFunzione(i)
                    End If
                Next
                For Each fr As dsS401.FunzioniRow In .Funzioni
                    ' 255 marks an unused input and is left alone; any other input above index
                    ' moves down by one.
                    If fr.InputID1 > index AndAlso fr.InputID1 <> 255 Then fr.InputID1 -= 1
                    If fr.InputID2 > index AndAlso fr.InputID2 <> 255 Then fr.InputID2 -= 1
                    If fr.InputID3 > index AndAlso fr.InputID3 <> 255 Then fr.InputID3 -= 1
                Next
                For Each sr As dsS401.ScrittureRow In .Scritture
                    ' Only writes of reading IDs (below NUM_LETTURE) shift; writes that output a
                    ' function keep their ID.
                    If sr.Data_ID > index AndAlso sr.Data_ID < NUM_LETTURE Then sr.Data_ID -= 1
                Next
                vr = .View.FindByData_ID(index)
                If vr IsNot Nothing Then
                    .View.RemoveViewRow(vr)
                End If
                For Each vr In .View
                    ' Views follow the same rule: function IDs stay, reading IDs above index move
                    ' down.
                    If vr.Data_ID > index AndAlso vr.Data_ID < NUM_LETTURE Then vr.Data_ID -= 1
                Next
                .View.AcceptChanges()
                ' The reading row goes last, after every reference to it has been removed or
                ' renumbered.
                .Letture.Rows.RemoveAt(index)
                .Letture.AcceptChanges()
            End With
        End Sub
        ''' <summary>
        ''' Deletes the write row outright; writes have no data ID of their own, so nothing needs
        ''' renumbering afterwards.
        ''' </summary>
        Public Sub RemoveScrittura(ByVal index As Integer)
            With mDS
                .Scritture.Rows.RemoveAt(index)
                .Scritture.AcceptChanges()
            End With
        End Sub
#End Region

#Region " Registri Opzioni "
        ''' <summary>
        ''' Overrides the base property with a constant; no register of this class backs it.
        ''' </summary>
        Public Overrides ReadOnly Property StatusRegister() As Integer
            Get
                Return 0
            End Get
        End Property
        ''' <summary>
        ''' Slave address and BaudRate are stored raw in high bytes, so values must fit in one byte.
        ''' </summary>
        Public Overrides Property IndirizzoReg() As Integer
            Get
                Return Me.Registri(NReg.SLAVE_ADDR).HiByte
            End Get
            Set(ByVal Value As Integer)
                Me.Registri(NReg.SLAVE_ADDR).HiByte = Value
            End Set
        End Property
        Public Property Parità() As Integer
            Get
                ' Parity is bits 0-1 of the low byte: a low byte of 13 reads as 13 Mod 4 = 1.
                Return Me.Registri(NReg.SLAVE_ADDR).LoByte Mod 4
            End Get
            Set(ByVal Value As Integer)
                ' bd keeps the upper six bits and the new parity is added, not masked, so only 0-3
                ' fit: with a low byte of 13 and Value 2, bd = 3 and the byte becomes 2 + 12 = 14.
                Dim bd As Integer = Me.Registri(NReg.SLAVE_ADDR).LoByte \ 4
                Me.Registri(NReg.SLAVE_ADDR).LoByte = Value + bd * 4
            End Set
        End Property
        'BAUDRATE
        Public Overrides Property BaudRate() As Integer
            Get
                Return Me.Registri(NReg.SLAVE_BAUDR).HiByte
            End Get
            Set(ByVal Value As Integer)
                Me.Registri(NReg.SLAVE_BAUDR).HiByte = Value
            End Set
        End Property
        ''' <summary>
        ''' Unlike MasterDelayTx, this delay is stored without scaling.
        ''' </summary>
        Public Property RitardoComunicazione() As Integer
            Get
                Return Me.Registri(NReg.SLAVE_BAUDR).LoByte
            End Get
            Set(ByVal Value As Integer)
                Me.Registri(NReg.SLAVE_BAUDR).LoByte = Value
            End Set
        End Property
        'MASTER
        Public Property MasterTimeout() As Integer
            Get
                ' Stored in steps of 10 with integer division: 250 stores 25 and reads back 250,
                ' 255 also stores 25 and reads back 250; the range is 0 to 2550.
                Return Me.Registri(NReg.MASTER_TIMEOUT).HiByte * 10
            End Get
            Set(ByVal Value As Integer)
                Me.Registri(NReg.MASTER_TIMEOUT).HiByte = Value \ 10
            End Set
        End Property
        Public Property MasterParity() As Integer
            Get
                ' Same packing as Parità, but on register MASTER_TIMEOUT's low byte; the setter
                ' keeps bits 2-7.
                Return Me.Registri(NReg.MASTER_TIMEOUT).LoByte Mod 4
            End Get
            Set(ByVal Value As Integer)
                Dim bd As Integer = Me.Registri(NReg.MASTER_TIMEOUT).LoByte \ 4
                Me.Registri(NReg.MASTER_TIMEOUT).LoByte = Value + bd * 4
            End Set
        End Property
        Public Property MasterBaudRate() As Integer
            Get
                Return Me.Registri(NReg.MASTER_BAUDR).HiByte
            End Get
            Set(ByVal Value As Integer)
                Me.Registri(NReg.MASTER_BAUDR).HiByte = Value
            End Set
        End Property
        Public Property MasterDelayTx() As Integer
            Get
                ' Stored in steps of 10 like MasterTimeout, so 0 to 2550 and truncated to a
                ' multiple of 10.
                Return Me.Registri(NReg.MASTER_BAUDR).LoByte * 10
            End Get
            Set(ByVal Value As Integer)
                Me.Registri(NReg.MASTER_BAUDR).LoByte = Value \ 10
            End Set
        End Property

        Public Property ContrastoDisplay() As Integer
            Get
                ' The level is stored as Value × 17, which repeats it in both nibbles (8 → 136 =
                ' &H88, 15 → 255). Reading divides by 17 and falls back to 8 for anything outside
                ' 1-15, such as a zero byte.
                Dim res As Integer = Me.Registri(NReg.DISPLAY_SETUP).LoByte \ 17
                If res < 1 OrElse res > 15 Then
                    res = 8
                End If
                Return res
            End Get
            Set(ByVal Value As Integer)
                ' Out-of-range levels become 8 before storing, the same default the getter
                ' reports.
                If Value < 1 OrElse Value > 15 Then
                    Value = 8
                End If
                Me.Registri(NReg.DISPLAY_SETUP).LoByte = Value * 17
            End Set
        End Property
        Public Property Lingua() As Integer
            Get
                ' Language is bits 0-4 of the high byte; bits 5-7 belong to Visualizzazione.
                Return Me.Registri(NReg.DISPLAY_SETUP).HiByte And &H1F
            End Get
            Set(ByVal Value As Integer)
                ' 2 ^ 5 - 1 is 31, so only the low five bits of Value are kept; a Value above 255
                ' makes CByte throw before masking.
                Dim val As Byte = CByte(Value) And 2 ^ 5 - 1
                ' And binds tighter than Or, so this is (high byte And &HE0) Or val: the display
                ' bits stay and the language bits are replaced.
                Me.Registri(NReg.DISPLAY_SETUP).HiByte = Me.Registri(NReg.DISPLAY_SETUP).HiByte And &HE0 Or val
            End Set
        End Property
        Public Property Visualizzazione() As Integer
            Get
                ' The display code sits in bits 5-7 of the high byte and is reported in reverse:
                ' code 0 → 3, 1 → 2, 2 → 1; codes 3-7 are treated as 0 and read as 3.
                Dim res As Integer = Me.Registri(NReg.DISPLAY_SETUP).HiByte >> 5
                If res < 0 OrElse res > 2 Then
                    res = 0
                End If
                Select Case res
                    Case 0 : Return 3
                    Case 1 : Return 2
                    Case 2 : Return 1
                End Select
            End Get
            Set(ByVal Value As Integer)
                ' Values outside 1-3 become 3, then are turned back into the stored code (1 → 2, 2
                ' → 1, 3 → 0); Value 1 thus puts 2 in bits 5-7, which is &H40 in the high byte.
                If Value < 1 OrElse Value > 3 Then Value = 3
                Select Case Value
                    Case 1 : Value = 2
                    Case 2 : Value = 1
                    Case 3 : Value = 0
                End Select
                Dim val As Byte = (CByte(Value) And 7) << 5
                ' The language bits 0-4 are kept while the three display bits are replaced.
                Me.Registri(NReg.DISPLAY_SETUP).HiByte = Me.Registri(NReg.DISPLAY_SETUP).HiByte And &H1F Or val
            End Set
        End Property

        Public Property AutoscrollEnabled() As Boolean
            Get
                ' Any nonzero high byte reads as enabled, while the setter only ever writes 0 or
                ' 1.
                Return Me.Registri(NReg.AUTOSCROLL).HiByte <> 0
            End Get
            Set(ByVal Value As Boolean)
                If Value Then
                    Me.Registri(NReg.AUTOSCROLL).HiByte = 1
                Else
                    Me.Registri(NReg.AUTOSCROLL).HiByte = 0
                End If
            End Set
        End Property
        Public Property AutoscrollSeconds() As Integer
            Get
                Return Me.Registri(NReg.AUTOSCROLL).LoByte
            End Get
            Set(ByVal Value As Integer)
                ' Clamped to the byte range before storing, so 300 becomes 255 and -5 becomes 0.
                If Value < 0 Then Value = 0
                If Value > 255 Then Value = 255
                Me.Registri(NReg.AUTOSCROLL).LoByte = Value
            End Set
        End Property
#End Region

#Region " Registri Letture "
        ''' <summary>
        ''' Slot numbers are 1-based. Every reading accessor calls this, directly or through another
        ''' accessor, so a bad number throws a plain Exception before any register index is
        ''' computed.
        ''' </summary>
        Private Sub checkL(ByVal i As Integer)
            If i < 1 OrElse i > NUM_LETTURE Then
                Throw New Exception("Errore query di lettura (1-20):" & i)
            End If
        End Sub
        ''' <summary>
        ''' Counts used slots from slot 1 up to the first free one, so a free slot in the middle
        ''' hides the used slots after it: slots 1, 2 and 4 used gives 2. FromDataSet packs rows
        ''' from slot 1, which keeps this count equal to the row count.
        ''' </summary>
        Public ReadOnly Property NumeroLetture() As Integer
            Get
                For i As Integer = 1 To NUM_LETTURE
                    If Not Me.L_Enabled(i) Then Return i - 1
                Next
                Return NUM_LETTURE
            End Get
        End Property
        ''' <summary>
        ''' Fills all 13 registers with &amp;HFFFF, which puts 255 in the slave address byte and so
        ''' marks the slot free.
        ''' </summary>
        Public Sub AzzeraLettura(ByVal i As Integer)
            checkL(i)
            For z As Integer = 0 To 12
                Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + z).ValoreUnsigned = 65535
            Next
            ' LETTURE + 13 × i - 1 is the slot's last register (+12); for slot 1 that is register
            ' 19. Its low byte is the unit padding byte, zeroed here as the unit setter also does.
            Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * i - 1).LoByte = 0
        End Sub
        ''' <summary>
        ''' Default property, so indexing the object with i asks whether reading slot i is used.
        ''' </summary>
        Default Public ReadOnly Property L_Enabled(ByVal i As Integer) As Boolean
            Get
                checkL(i)
                Return Me.L_SlaveAddress(i) <> 255
            End Get
        End Property
        Public Property L_SlaveAddress(ByVal i As Integer) As Byte
            Get
                checkL(i)
                Return Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1)).HiByte
            End Get
            Set(ByVal Value As Byte)
                checkL(i)
                Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1)).HiByte = Value
            End Set
        End Property

        ''' <summary>
        ''' The 16-bit address straddles two registers: its high byte is register +0's low byte and
        ''' its low byte is register +1's high byte; 40100 (&amp;H9CA4) stores &amp;H9C and
        ''' &amp;HA4.
        ''' </summary>
        Public Property L_RegAddress(ByVal i As Integer) As UInt16
            Get
                checkL(i)
                Dim val As UInt16
                SetHiByte(val, Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1)).LoByte)
                SetLoByte(val, Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 1).HiByte)
                Return val
            End Get
            Set(ByVal Value As UInt16)
                checkL(i)
                Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1)).LoByte = HiByte(Value)
                Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 1).HiByte = LoByte(Value)
            End Set
        End Property
        ''' <summary>
        ''' Stores a type and address as L_RegAddress plus QuerySetup3/4. Bool inputs keep the raw
        ''' address for output coils and add 10000 otherwise. Non-Bool input registers store address
        ''' - 1, so address must be at least 1. Holding registers fold into 40001-65535 through
        ''' three windows: up to 25535 add 40000, up to 51070 add 14465 with flag 3, higher
        ''' addresses subtract 11070 with flag 4. Example: 30000 → 44465 with flag 3.
        ''' </summary>
        Private Sub setAddress(ByVal i As Integer, ByVal regType As TipoVariabiliModbus, ByVal address As Integer)
            If L_InputType(i) = InputTypeEnum.Bool Then
                ' Bool inputs never use the address windows, so both flags are cleared.
                L_QuerySetup3(i) = False
                L_QuerySetup4(i) = False
                If regType = TipoVariabiliModbus.modbusOutputCoil Then
                    L_RegAddress(i) = address
                Else
                    L_RegAddress(i) = address + 10000
                End If
            Else
                If regType = TipoVariabiliModbus.modbusInputRegister Then
                    L_RegAddress(i) = address - 1
                    L_QuerySetup3(i) = False
                    L_QuerySetup4(i) = False
                ElseIf address <= 25535 Then
                    address += 40000
                    L_RegAddress(i) = address
                    L_QuerySetup3(i) = False
                    L_QuerySetup4(i) = False
                ElseIf address <= 51070 Then
                    address += 14465
                    L_RegAddress(i) = address
                    L_QuerySetup3(i) = True
                    L_QuerySetup4(i) = False
                Else
                    address -= 11070
                    L_RegAddress(i) = address
                    L_QuerySetup3(i) = False
                    L_QuerySetup4(i) = True
                End If
            End If
        End Sub
        ''' <summary>
        ''' Derives the type from the stored address alone: Bool up to 10000 is an output coil and
        ''' above an input coil; other inputs up to 40000 are input registers and above holding
        ''' registers. For a type to read back unchanged, output-coil addresses must stay at 10000
        ''' or below and input-register addresses at 40001 or below.
        ''' </summary>
        Public ReadOnly Property L_RegType(ByVal i As Integer) As TipoVariabiliModbus
            Get
                If L_InputType(i) = InputTypeEnum.Bool Then
                    If L_RegAddress(i) <= 10000 Then
                        Return TipoVariabiliModbus.modbusOutputCoil
                    Else
                        Return TipoVariabiliModbus.modbusInputCoil
                    End If
                Else
                    If L_RegAddress(i) <= 40000 Then
                        Return TipoVariabiliModbus.modbusInputRegister
                    Else
                        Return TipoVariabiliModbus.modbusOutputRegister
                    End If
                End If
            End Get
        End Property
        ''' <summary>
        ''' Inverse of setAddress. Bool: a stored 0 reads as 1, and 10000 is removed from input-coil
        ''' addresses. Input registers: stored values 30001-40000 read as 30000-based, lower ones
        ''' add back the 1 setAddress removed. Holding registers: the flags add 25535 or 51070
        ''' before 40000 is removed, e.g. stored 44465 with flag 3 gives 44465 + 25535 - 40000 =
        ''' 30000.
        ''' </summary>
        Public ReadOnly Property L_Address(ByVal i As Integer) As Integer
            Get
                Dim res As Integer = L_RegAddress(i)
                If L_InputType(i) = InputTypeEnum.Bool Then
                    If res = 0 Then
                        Return 1
                    ElseIf res <= 10000 Then
                        Return res
                    Else
                        Return res - 10000
                    End If
                ElseIf res <= 40000 Then
                    If res > 30000 Then
                        res -= 30000
                    Else
                        res += 1
                    End If
                    Return res
                Else
                    If Me.L_QuerySetup3(i) AndAlso Not Me.L_QuerySetup4(i) Then
                        res += 25535
                    ElseIf Not Me.L_QuerySetup3(i) AndAlso Me.L_QuerySetup4(i) Then
                        res += 51070
                    End If
                    res -= 40000
                    Return res
                End If
            End Get
        End Property

        ''' <summary>
        ''' Bits 0-1 of the flag byte. Registro's indexer addresses bit n of the register, 0-7 in
        ''' the low byte and 8-15 in the high byte, which is why the setter's bits 0 and 1 are
        ''' exactly what the getter reads as LoByte And 3.
        ''' </summary>
        Public Property L_InputType(ByVal i As Integer) As InputTypeEnum
            Get
                checkL(i)
                Dim b1 As Byte = Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 1).LoByte
                Return CType(b1 And 3, InputTypeEnum)
            End Get
            Set(ByVal Value As InputTypeEnum)
                checkL(i)
                Dim reg As Registro = Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 1)
                ' Setting the two bits one by one leaves the other six flags of the byte as they
                ' were.
                Select Case Value
                    Case InputTypeEnum.Int_16
                        reg(0) = False
                        reg(1) = False
                    Case InputTypeEnum.Bool
                        reg(0) = True
                        reg(1) = False
                    Case InputTypeEnum.Int_32
                        reg(0) = False
                        reg(1) = True
                    Case InputTypeEnum.Float
                        reg(0) = True
                        reg(1) = True
                End Select
            End Set
        End Property
        Public Property L_IsMSWfirst(ByVal i As Integer) As Boolean
            Get
                checkL(i)
                Return Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 1)(2)
            End Get
            Set(ByVal Value As Boolean)
                checkL(i)
                Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 1)(2) = Value
            End Set
        End Property
        ''' <summary>
        ''' Bits 3 and 4 are the holding-register window flags written by setAddress and read by
        ''' L_Address; changing them alone changes the address L_Address reports.
        ''' </summary>
        Public Property L_QuerySetup3(ByVal i As Integer) As Boolean
            Get
                checkL(i)
                Return Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 1)(3)
            End Get
            Set(ByVal Value As Boolean)
                checkL(i)
                Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 1)(3) = Value
            End Set
        End Property
        Public Property L_QuerySetup4(ByVal i As Integer) As Boolean
            Get
                checkL(i)
                Return Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 1)(4)
            End Get
            Set(ByVal Value As Boolean)
                checkL(i)
                Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 1)(4) = Value
            End Set
        End Property
        ''' <summary>
        ''' Inverted bit: bit 5 set means a float scale, so a cleared slot (all bits 1) reads as not
        ''' Int32; bit 6 works the same way for the offset.
        ''' </summary>
        Public Property L_IsScaleTypeInt32(ByVal i As Integer) As Boolean
            Get
                checkL(i)
                Return Not Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 1)(5)
            End Get
            Set(ByVal Value As Boolean)
                checkL(i)
                Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 1)(5) = Not Value
            End Set
        End Property
        Public Property L_IsOffsetTypeInt32(ByVal i As Integer) As Boolean
            Get
                checkL(i)
                Return Not Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 1)(6)
            End Get
            Set(ByVal Value As Boolean)
                checkL(i)
                Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 1)(6) = Not Value
            End Set
        End Property
        ''' <summary>
        ''' Bit 7 of the flag byte, the last of the eight flags it holds.
        ''' </summary>
        Public Property L_IsAverageEnabled(ByVal i As Integer) As Boolean
            Get
                checkL(i)
                Return Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 1)(7)
            End Get
            Set(ByVal Value As Boolean)
                checkL(i)
                Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 1)(7) = Value
            End Set
        End Property
        ''' <summary>
        ''' The offset occupies registers +2 (high word) and +3 (low word); L_OffsetLong reads the
        ''' same two registers as an integer, so both properties show one stored value and the Int32
        ''' flag says which reading is meaningful.
        ''' </summary>
        Public Property L_OffsetFloat(ByVal i As Integer) As Single
            Get
                checkL(i)
                Return Shorts_To_Single(Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 3).Valore, Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 2).Valore)
            End Get
            Set(ByVal Value As Single)
                checkL(i)
                Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 3).Valore = LoShort(Value)
                Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 2).Valore = HiShort(Value)
            End Set
        End Property
        Public Property L_OffsetLong(ByVal i As Integer) As Integer
            Get
                checkL(i)
                Return Shorts_To_Integer(Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 3).Valore, Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 2).Valore)
            End Get
            Set(ByVal Value As Integer)
                checkL(i)
                Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 3).Valore = LoShort(Value)
                Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 2).Valore = HiShort(Value)
            End Set
        End Property
        ''' <summary>
        ''' The scale uses registers +4 (high word) and +5 (low word), shared with L_ScaleLong in
        ''' the same way.
        ''' </summary>
        Public Property L_ScaleFloat(ByVal i As Integer) As Single
            Get
                checkL(i)
                Return Shorts_To_Single(Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 5).Valore, Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 4).Valore)
            End Get
            Set(ByVal Value As Single)
                checkL(i)
                Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 5).Valore = LoShort(Value)
                Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 4).Valore = HiShort(Value)
            End Set
        End Property
        Public Property L_ScaleLong(ByVal i As Integer) As Integer
            Get
                checkL(i)
                Return Shorts_To_Integer(Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 5).Valore, Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 4).Valore)
            End Get
            Set(ByVal Value As Integer)
                checkL(i)
                Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 5).Valore = LoShort(Value)
                Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 4).Valore = HiShort(Value)
            End Set
        End Property

        ''' <summary>
        ''' Eight characters in registers +6 to +9, high byte first. The getter skips zero bytes
        ''' rather than stopping at them and trims spaces; the setter pads with spaces or cuts to
        ''' eight and stores Asc codes, so "Temp" is stored as "Temp    " and reads back as "Temp".
        ''' </summary>
        Public Property L_Description(ByVal i As Integer) As String
            Get
                checkL(i)
                Dim testo As String = String.Empty
                Dim b As Byte
                For z As Integer = 0 To 3
                    b = Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 6 + z).HiByte
                    If b > 0 Then testo &= Chr(b)
                    b = Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 6 + z).LoByte
                    If b > 0 Then testo &= Chr(b)
                Next
                Return testo.Trim
            End Get
            Set(ByVal Value As String)
                checkL(i)
                Value = Value.PadRight(8, " "c).Substring(0, 8)
                For z As Integer = 0 To 3
                    Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 6 + z).HiByte = Asc(Value(2 * z))
                    Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 6 + z).LoByte = Asc(Value(2 * z + 1))
                Next
            End Set
        End Property
        ''' <summary>
        ''' Five characters: registers +10 and +11 fully and +12's high byte, whose low byte the
        ''' setter zeroes. Both directions go through the getUnitChar/getUnitByte whitelist, so
        ''' other characters are stored as 0 and vanish on reading: "m/s#" stores m, /, s, 0 and a
        ''' space and reads back "m/s".
        ''' </summary>
        Public Property L_Unit(ByVal i As Integer) As String
            Get
                Dim b As Byte
                checkL(i)
                Dim sb As String = String.Empty
                b = Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 10).HiByte
                sb &= getUnitChar(b)
                b = Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 10).LoByte
                sb &= getUnitChar(b)

                b = Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 11).HiByte
                sb &= getUnitChar(b)
                b = Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 11).LoByte
                sb &= getUnitChar(b)

                b = Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 12).HiByte
                sb &= getUnitChar(b)

                Return sb.Trim
            End Get
            Set(ByVal Value As String)
                checkL(i)
                Dim j As Integer
                Value = Value.PadRight(5, " "c).Substring(0, 5)
                Dim b(4) As Byte
                For j = 0 To 4
                    b(j) = getUnitByte(Value(j))
                Next
                Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 10).HiByte = b(0)
                Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 10).LoByte = b(1)

                Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 11).HiByte = b(2)
                Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 11).LoByte = b(3)

                Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 12).HiByte = b(4)
                Me.Registri(NReg.LETTURE + NUM_REGISTRI_LETTURA * (i - 1) + 12).LoByte = 0
            End Set
        End Property

        ''' <summary>
        ''' Turns one stored unit byte into text; only listed values give a character and anything
        ''' else, including 0 and 255, gives an empty string, so a cleared slot reads as no unit.
        ''' &amp;HE0-&amp;HEE and 167 are decoded with code page 437; the ASCII set and 178/179 go
        ''' through Chr, the reverse of getUnitByte.
        ''' </summary>
        Private Function getUnitChar(ByVal b As Byte) As String
            Select Case b
                Case &HE0 To &HEE '224-238
                    Return Encoding.GetEncoding(437).GetString(New Byte() {b})
                Case 167
                    Return Encoding.GetEncoding(437).GetString(New Byte() {b})

                Case 39 To 41, 32
                    Return Chr(b)
                Case 178, 179
                    Return Chr(b)
                Case 65 To 90
                    Return Chr(b)
                Case 97 To 122
                    Return Chr(b)
                Case 95
                    Return Chr(b)
                Case 47
                    Return Chr(b)
                Case 37
                    Return Chr(b)

                Case Else
                    Return String.Empty
            End Select
        End Function
        ''' <summary>
        ''' Reverse of getUnitChar for one character: the symbols in the first two cases are encoded
        ''' with code page 437, the ASCII set and the superscripts via Asc, and any other character
        ''' leaves res at {0} and returns 0, which getUnitChar drops.
        ''' </summary>
        Private Function getUnitByte(ByVal c As Char) As Byte
            Dim res As Byte() = New Byte() {0}
            Dim unitCharArray() As Char = {c}
            Select Case c
                Case "α", "ß"
                    res = Encoding.GetEncoding(437).GetBytes(unitCharArray)
                Case "Γ", "π", "Σ", "σ", "µ", "τ", "Φ", "Θ", "Ω", "δ", "∞", "φ", "ε", "º"
                    res = Encoding.GetEncoding(437).GetBytes(unitCharArray)
                ' Asc and Chr both use the current ANSI code page, so these characters round-trip
                ' through getUnitChar.
                Case " ", "'", "(", ")"
                    Return Asc(c)
                Case "²", "³"
                    Return Asc(c)
                Case "A" To "Z"
                    Return Asc(c)
                Case "a" To "z"
                    Return Asc(c)
                Case "%"
                    Return Asc(c)
                Case "_"
                    Return Asc(c)
                Case "/"
                    Return Asc(c)
            End Select
            Return res(0)
        End Function


#End Region

#Region " Registri Funzioni "
        ''' <summary>
        ''' Function slot numbers run from 1 to 10; every function accessor calls this first.
        ''' </summary>
        Private Sub checkF(ByVal i As Integer)
            If i < 1 OrElse i > NUM_FUNZIONI Then
                Throw New Exception("Errore numero funzione (1-10):" & i)
            End If
        End Sub
        ''' <summary>
        ''' Counts used function slots from slot 1 up to the first free one, as NumeroLetture does
        ''' for readings.
        ''' </summary>
        Public ReadOnly Property NumeroFunzioni() As Integer
            Get
                For i As Integer = 1 To NUM_FUNZIONI
                    If Not Me.F_Enabled(i) Then Return i - 1
                Next
                Return NUM_FUNZIONI
            End Get
        End Property

        ''' <summary>
        ''' Fills the 22 registers with &amp;HFFFF, leaving operation code 255 (free), all three
        ''' inputs at 255 and every flag bit set; then zeroes the low byte of FUNZIONI + 22 × i - 1,
        ''' the slot's +21 padding byte after the last limit.
        ''' </summary>
        Public Sub AzzeraFunzione(ByVal i As Integer)
            checkF(i)
            For z As Integer = 0 To 21
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + z).ValoreUnsigned = 65535
            Next
            Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * i - 1).LoByte = 0
        End Sub
        Public ReadOnly Property F_Enabled(ByVal i As Integer) As Boolean
            Get
                checkF(i)
                Return Me.F_OperationCode(i) <> 255
            End Get
        End Property

        Public Property F_OperationCode(ByVal i As Integer) As Byte
            Get
                checkF(i)
                Return Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1)).HiByte
            End Get
            Set(ByVal Value As Byte)
                checkF(i)
                Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1)).HiByte = Value
            End Set
        End Property
        ''' <summary>
        ''' Each input byte holds a data ID (readings 0-19, functions from 20) or 255 for an unused
        ''' input, the value RemoveLettura leaves untouched when renumbering.
        ''' </summary>
        Public Property F_InputID1(ByVal i As Integer) As Byte
            Get
                checkF(i)
                Return Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1)).LoByte
            End Get
            Set(ByVal Value As Byte)
                checkF(i)
                Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1)).LoByte = Value
            End Set
        End Property
        Public Property F_InputID2(ByVal i As Integer) As Byte
            Get
                checkF(i)
                Return Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 1).HiByte
            End Get
            Set(ByVal Value As Byte)
                checkF(i)
                Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 1).HiByte = Value
            End Set
        End Property
        Public Property F_InputID3(ByVal i As Integer) As Byte
            Get
                checkF(i)
                Return Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 1).LoByte
            End Get
            Set(ByVal Value As Byte)
                checkF(i)
                Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 1).LoByte = Value
            End Set
        End Property

        ''' <summary>
        ''' Bit 15 of register +2. Like the three flag setters after it, the setter first turns a
        ''' high byte of 255, as left by AzzeraFunzione, into 0 so unset bits do not stay 1; a high
        ''' byte with any other value keeps its other bits.
        ''' </summary>
        Public Property F_IsThresholdEnabled(ByVal i As Integer) As Boolean
            Get
                checkF(i)
                Return Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 2)(15)
            End Get
            Set(ByVal Value As Boolean)
                checkF(i)
                Dim reg As Registro = Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 2)
                If reg.HiByte = 255 Then reg.HiByte = 0
                reg(15) = Value
            End Set
        End Property
        Public Property F_IsScaleTypeInt32(ByVal i As Integer) As Boolean
            Get
                checkF(i)
                ' Bit 13 set means a float scale, bit 14 a float offset and bit 8 a non-Boolean
                ' output, hence the Not in these getters and setters.
                Return Not Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 2)(13)
            End Get
            Set(ByVal Value As Boolean)
                checkF(i)
                Dim reg As Registro = Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 2)
                If reg.HiByte = 255 Then reg.HiByte = 0
                reg(13) = Not Value
            End Set
        End Property
        Public Property F_IsOffsetTypeInt32(ByVal i As Integer) As Boolean
            Get
                checkF(i)
                Return Not Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 2)(14)
            End Get
            Set(ByVal Value As Boolean)
                checkF(i)
                Dim reg As Registro = Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 2)
                If reg.HiByte = 255 Then reg.HiByte = 0
                reg(14) = Not Value
            End Set
        End Property
        Public Property F_IsOutTypeBoolean(ByVal i As Integer) As Boolean
            Get
                checkF(i)
                Return Not Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 2)(8)
            End Get
            Set(ByVal Value As Boolean)
                checkF(i)
                Dim reg As Registro = Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 2)
                If reg.HiByte = 255 Then reg.HiByte = 0
                reg(8) = Not Value
            End Set
        End Property

        ''' <summary>
        ''' The offset is four bytes packed across register boundaries, most significant first: +2
        ''' low, +3 high, +3 low, +4 high. An integer &amp;H12345678 stores &amp;H12, &amp;H34,
        ''' &amp;H56, &amp;H78 in that order; the getter rebuilds the low word from +3 low and +4
        ''' high and the high word from +2 low and +3 high.
        ''' </summary>
        Public Property F_OffsetFloat(ByVal i As Integer) As Single
            Get
                checkF(i)
                Dim b1 As Short, b2 As Short
                b1 = Bytes_To_Short(Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 4).HiByte, _
                                  Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 3).LoByte)
                b2 = Bytes_To_Short(Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 3).HiByte, _
                                  Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 2).LoByte)
                Return Shorts_To_Single(b1, b2)
            End Get
            Set(ByVal Value As Single)
                checkF(i)
                Dim l1 As Short = LoShort(Value), _
                    l2 As Short = HiShort(Value)
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 4).HiByte = LoByte(l1)
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 3).LoByte = HiByte(l1)
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 3).HiByte = LoByte(l2)
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 2).LoByte = HiByte(l2)
            End Set
        End Property
        ''' <summary>
        ''' Same four bytes as F_OffsetFloat, read as an integer.
        ''' </summary>
        Public Property F_OffsetLong(ByVal i As Integer) As Integer
            Get
                checkF(i)
                Dim l1 As Short = Bytes_To_Short(Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 4).HiByte, _
                                  Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 3).LoByte)
                Dim l2 As Short = Bytes_To_Short(Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 3).HiByte, _
                                  Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 2).LoByte)
                Return Shorts_To_Integer(l1, l2)
            End Get
            Set(ByVal Value As Integer)
                checkF(i)
                Dim l1 As Short = LoShort(Value), _
                    l2 As Short = HiShort(Value)
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 4).HiByte = LoByte(l1)
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 3).LoByte = HiByte(l1)
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 3).HiByte = LoByte(l2)
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 2).LoByte = HiByte(l2)
            End Set
        End Property
        ''' <summary>
        ''' The scale takes the next four bytes, +4 low through +6 high, in the same
        ''' most-significant-first order.
        ''' </summary>
        Public Property F_ScaleFloat(ByVal i As Integer) As Single
            Get
                checkF(i)
                Dim b1 As Short, b2 As Short
                b1 = Bytes_To_Short(Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 6).HiByte, _
                                  Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 5).LoByte)
                b2 = Bytes_To_Short(Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 5).HiByte, _
                                  Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 4).LoByte)
                Return Shorts_To_Single(b1, b2)
            End Get
            Set(ByVal Value As Single)
                checkF(i)
                Dim l1 As Short = LoShort(Value), _
                    l2 As Short = HiShort(Value)
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 6).HiByte = LoByte(l1)
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 5).LoByte = HiByte(l1)
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 5).HiByte = LoByte(l2)
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 4).LoByte = HiByte(l2)
            End Set
        End Property
        Public Property F_ScaleLong(ByVal i As Integer) As Integer
            Get
                checkF(i)
                Dim l1 As Short = Bytes_To_Short(Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 6).HiByte, _
                                  Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 5).LoByte)
                Dim l2 As Short = Bytes_To_Short(Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 5).HiByte, _
                                  Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 4).LoByte)
                Return Shorts_To_Integer(l1, l2)
            End Get
            Set(ByVal Value As Integer)
                checkF(i)
                Dim l1 As Short = LoShort(Value), _
                    l2 As Short = HiShort(Value)
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 6).HiByte = LoByte(l1)
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 5).LoByte = HiByte(l1)
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 5).HiByte = LoByte(l2)
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 4).LoByte = HiByte(l2)
            End Set
        End Property

        ''' <summary>
        ''' Eight characters packed from +6 low to +10 high, right after the scale, with the same
        ''' zero skipping, padding and trimming as L_Description.
        ''' </summary>
        Public Property F_Description(ByVal i As Integer) As String
            Get
                checkF(i)
                Dim testo As String = String.Empty
                Dim b As Byte
                b = Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 6 + 0).LoByte
                If b > 0 Then testo &= Chr(b)

                b = Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 6 + 1).HiByte
                If b > 0 Then testo &= Chr(b)
                b = Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 6 + 1).LoByte
                If b > 0 Then testo &= Chr(b)

                b = Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 6 + 2).HiByte
                If b > 0 Then testo &= Chr(b)
                b = Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 6 + 2).LoByte
                If b > 0 Then testo &= Chr(b)

                b = Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 6 + 3).HiByte
                If b > 0 Then testo &= Chr(b)
                b = Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 6 + 3).LoByte
                If b > 0 Then testo &= Chr(b)

                b = Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 6 + 4).HiByte
                If b > 0 Then testo &= Chr(b)
                Return testo.Trim
            End Get
            Set(ByVal Value As String)
                checkF(i)
                Value = Value.PadRight(8, " "c).Substring(0, 8)
                Dim b(7) As Byte
                For j As Integer = 0 To 7
                    b(j) = Asc(Value(j))
                Next
                Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 6 + 0).LoByte = b(0)
                Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 6 + 1).HiByte = b(1)
                Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 6 + 1).LoByte = b(2)
                Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 6 + 2).HiByte = b(3)
                Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 6 + 2).LoByte = b(4)
                Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 6 + 3).HiByte = b(5)
                Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 6 + 3).LoByte = b(6)
                Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 6 + 4).HiByte = b(7)
            End Set
        End Property
        ''' <summary>
        ''' Five unit bytes from +10 low to +12 low through the same whitelist as L_Unit; unlike a
        ''' reading slot there is no padding byte after them.
        ''' </summary>
        Public Property F_Unit(ByVal i As Integer) As String
            Get
                checkF(i)
                Dim sb As String = String.Empty
                Dim b As Byte
                b = Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 10 + 0).LoByte
                sb &= getUnitChar(b)
                b = Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 10 + 1).HiByte
                sb &= getUnitChar(b)
                b = Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 10 + 1).LoByte
                sb &= getUnitChar(b)
                b = Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 10 + 2).HiByte
                sb &= getUnitChar(b)
                b = Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 10 + 2).LoByte
                sb &= getUnitChar(b)

                Return sb.Trim
            End Get
            Set(ByVal Value As String)
                checkF(i)
                Dim j As Integer
                Value = Value.PadRight(5, " "c).Substring(0, 5)
                Dim b(4) As Byte
                For j = 0 To 4
                    b(j) = getUnitByte(Value(j))
                Next
                Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 10 + 0).LoByte = b(0)
                Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 10 + 1).HiByte = b(1)
                Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 10 + 1).LoByte = b(2)
                Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 10 + 2).HiByte = b(3)
                Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 10 + 2).LoByte = b(4)
            End Set
        End Property
        ''' <summary>
        ''' Register +13's high byte holds four enable/type pairs: bits 15/14 high threshold, 13/12
        ''' high hysteresis, 11/10 low threshold, 9/8 low hysteresis. Each type bit is set for a
        ''' float, hence the Not in the IsInt32 properties.
        ''' </summary>
        Public Property F_HI_THR_ENABLED(ByVal i As Integer) As Boolean
            Get
                checkF(i)
                Return Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 13)(15)
            End Get
            Set(ByVal Value As Boolean)
                checkF(i)
                Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 13)(15) = Value
            End Set
        End Property
        Public Property F_HI_THR_IsInt32(ByVal i As Integer) As Boolean
            Get
                checkF(i)
                Return Not Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 13)(14)
            End Get
            Set(ByVal Value As Boolean)
                checkF(i)
                Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 13)(14) = Not Value
            End Set
        End Property
        Public Property F_HI_HYST_ENABLED(ByVal i As Integer) As Boolean
            Get
                checkF(i)
                Return Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 13)(13)
            End Get
            Set(ByVal Value As Boolean)
                checkF(i)
                Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 13)(13) = Value
            End Set
        End Property
        Public Property F_HI_HYST_IsInt32(ByVal i As Integer) As Boolean
            Get
                checkF(i)
                Return Not Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 13)(12)
            End Get
            Set(ByVal Value As Boolean)
                checkF(i)
                Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 13)(12) = Not Value
            End Set
        End Property
        Public Property F_LO_THR_ENABLED(ByVal i As Integer) As Boolean
            Get
                checkF(i)
                Return Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 13)(11)
            End Get
            Set(ByVal Value As Boolean)
                checkF(i)
                Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 13)(11) = Value
            End Set
        End Property
        Public Property F_LO_THR_IsInt32(ByVal i As Integer) As Boolean
            Get
                checkF(i)
                Return Not Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 13)(10)
            End Get
            Set(ByVal Value As Boolean)
                checkF(i)
                Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 13)(10) = Not Value
            End Set
        End Property
        Public Property F_LO_HYST_ENABLED(ByVal i As Integer) As Boolean
            Get
                checkF(i)
                Return Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 13)(9)
            End Get
            Set(ByVal Value As Boolean)
                checkF(i)
                Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 13)(9) = Value
            End Set
        End Property
        Public Property F_LO_HYST_IsInt32(ByVal i As Integer) As Boolean
            Get
                checkF(i)
                Return Not Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 13)(8)
            End Get
            Set(ByVal Value As Boolean)
                checkF(i)
                Me.Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + 13)(8) = Not Value
            End Set
        End Property

        ''' <summary>
        ''' Each of the four limits takes four bytes, most significant first, starting at the low
        ''' byte of register delta: 13 for the high threshold, 15 high hysteresis, 17 low threshold,
        ''' 19 low hysteresis, so they follow each other without gaps up to +21 high.
        ''' </summary>
        Public Property F_HI_THR_Float(ByVal i As Integer) As Single
            Get
                checkF(i)
                Dim sh As Short
                Dim sl As Short
                ' The offset 13 comes from NUM_REGISTRI_LETTURA's value; that constant only serves
                ' as a number here, so changing it would move this field.
                Dim delta As Integer = NUM_REGISTRI_LETTURA
                sl = Bytes_To_Short(Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 2).HiByte, _
                                  Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 1).LoByte)
                sh = Bytes_To_Short(Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 1).HiByte, _
                                  Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 0).LoByte)
                Return Shorts_To_Single(sl, sh)
            End Get
            Set(ByVal Value As Single)
                checkF(i)
                Dim low As Short = LoShort(Value)
                Dim high As Short = HiShort(Value)
                Dim delta As Integer = NUM_REGISTRI_LETTURA
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 2).HiByte = LoByte(low)
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 1).LoByte = HiByte(low)
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 1).HiByte = LoByte(high)
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 0).LoByte = HiByte(high)
            End Set
        End Property
        ''' <summary>
        ''' Same four bytes as F_HI_THR_Float read as an integer; FromDataSet writes only the form
        ''' chosen by F_HI_THR_IsInt32.
        ''' </summary>
        Public Property F_HI_THR_Long(ByVal i As Integer) As Integer
            Get
                checkF(i)
                Dim sh As Short
                Dim sl As Short
                Dim delta As Integer = NUM_REGISTRI_LETTURA
                sl = Bytes_To_Short(Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 2).HiByte, _
                                  Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 1).LoByte)
                sh = Bytes_To_Short(Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 1).HiByte, _
                                  Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 0).LoByte)
                Return Shorts_To_Integer(sl, sh)
            End Get
            Set(ByVal Value As Integer)
                checkF(i)
                Dim low As Short = LoShort(Value)
                Dim high As Short = HiShort(Value)
                Dim delta As Integer = NUM_REGISTRI_LETTURA
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 2).HiByte = LoByte(low)
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 1).LoByte = HiByte(low)
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 1).HiByte = LoByte(high)
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 0).LoByte = HiByte(high)
            End Set
        End Property
        Public Property F_HI_HYST_Float(ByVal i As Integer) As Single
            Get
                checkF(i)
                Dim sh As Short
                Dim sl As Short
                ' NUM_REGISTRI_VIEW supplies the offset 15, placing the high hysteresis right
                ' after the high threshold bytes.
                Dim delta As Integer = NUM_REGISTRI_VIEW
                sl = Bytes_To_Short(Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 2).HiByte, _
                        Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 1).LoByte)
                sh = Bytes_To_Short(Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 1).HiByte, _
                        Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 0).LoByte)
                Return Shorts_To_Single(sl, sh)
            End Get
            Set(ByVal Value As Single)
                checkF(i)
                Dim low As Short = LoShort(Value)
                Dim high As Short = HiShort(Value)
                Dim delta As Integer = NUM_REGISTRI_VIEW
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 2).HiByte = LoByte(low)
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 1).LoByte = HiByte(low)
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 1).HiByte = LoByte(high)
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 0).LoByte = HiByte(high)
            End Set
        End Property
        Public Property F_HI_HYST_Long(ByVal i As Integer) As Integer
            Get
                checkF(i)
                Dim sh As Short
                Dim sl As Short
                Dim delta As Integer = NUM_REGISTRI_VIEW
                sl = Bytes_To_Short(Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 2).HiByte, _
                        Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 1).LoByte)
                sh = Bytes_To_Short(Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 1).HiByte, _
                        Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 0).LoByte)
                Return Shorts_To_Integer(sl, sh)
            End Get
            Set(ByVal Value As Integer)
                checkF(i)
                Dim low As Short = LoShort(Value)
                Dim high As Short = HiShort(Value)
                Dim delta As Integer = NUM_REGISTRI_VIEW
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 2).HiByte = LoByte(low)
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 1).LoByte = HiByte(low)
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 1).HiByte = LoByte(high)
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 0).LoByte = HiByte(high)
            End Set
        End Property

        Public Property F_LO_THR_Float(ByVal i As Integer) As Single
            Get
                checkF(i)
                Dim sh As Short
                Dim sl As Short
                ' Offset 17 puts the low threshold right after the high hysteresis bytes.
                Dim delta As Integer = 17
                sl = Bytes_To_Short(Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 2).HiByte, _
                        Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 1).LoByte)
                sh = Bytes_To_Short(Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 1).HiByte, _
                        Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 0).LoByte)
                Return Shorts_To_Single(sl, sh)
            End Get
            Set(ByVal Value As Single)
                checkF(i)
                Dim low As Short = LoShort(Value)
                Dim high As Short = HiShort(Value)
                Dim delta As Integer = 17
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 2).HiByte = LoByte(low)
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 1).LoByte = HiByte(low)
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 1).HiByte = LoByte(high)
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 0).LoByte = HiByte(high)
            End Set
        End Property
        Public Property F_LO_THR_Long(ByVal i As Integer) As Integer
            Get
                checkF(i)
                Dim sh As Short
                Dim sl As Short
                Dim delta As Integer = 17
                sl = Bytes_To_Short(Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 2).HiByte, _
                        Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 1).LoByte)
                sh = Bytes_To_Short(Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 1).HiByte, _
                        Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 0).LoByte)
                Return Shorts_To_Integer(sl, sh)
            End Get
            Set(ByVal Value As Integer)
                checkF(i)
                Dim low As Short = LoShort(Value)
                Dim high As Short = HiShort(Value)
                Dim delta As Integer = 17
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 2).HiByte = LoByte(low)
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 1).LoByte = HiByte(low)
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 1).HiByte = LoByte(high)
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 0).LoByte = HiByte(high)
            End Set
        End Property

        Public Property F_LO_HYST_Float(ByVal i As Integer) As Single
            Get
                checkF(i)
                Dim sh As Short
                Dim sl As Short
                ' Offset 19 makes the low hysteresis end at +21 high, leaving +21 low as the
                ' padding byte AzzeraFunzione zeroes.
                Dim delta As Integer = 19
                sl = Bytes_To_Short(Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 2).HiByte, _
                        Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 1).LoByte)
                sh = Bytes_To_Short(Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 1).HiByte, _
                        Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 0).LoByte)
                Return Shorts_To_Single(sl, sh)
            End Get
            Set(ByVal Value As Single)
                checkF(i)
                Dim low As Short = LoShort(Value)
                Dim high As Short = HiShort(Value)
                Dim delta As Integer = 19
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 2).HiByte = LoByte(low)
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 1).LoByte = HiByte(low)
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 1).HiByte = LoByte(high)
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 0).LoByte = HiByte(high)
            End Set
        End Property
        Public Property F_LO_HYST_Long(ByVal i As Integer) As Integer
            Get
                checkF(i)
                Dim sh As Short
                Dim sl As Short
                Dim delta As Integer = 19
                sl = Bytes_To_Short(Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 2).HiByte, _
                        Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 1).LoByte)
                sh = Bytes_To_Short(Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 1).HiByte, _
                        Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 0).LoByte)
                Return Shorts_To_Integer(sl, sh)
            End Get
            Set(ByVal Value As Integer)
                checkF(i)
                Dim low As Short = LoShort(Value)
                Dim high As Short = HiShort(Value)
                Dim delta As Integer = 19
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 2).HiByte = LoByte(low)
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 1).LoByte = HiByte(low)
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 1).HiByte = LoByte(high)
                Registri(NReg.FUNZIONI + NUM_REGISTRI_FUNZIONI * (i - 1) + delta + 0).LoByte = HiByte(high)
            End Set
        End Property
#End Region

#Region " Registri Scritture "
        ''' <summary>
        ''' Write slot numbers run from 1 to 10; every write accessor calls this, directly or
        ''' through S_RegAddress.
        ''' </summary>
        Private Sub checkS(ByVal i As Integer)
            If i < 1 OrElse i > NUM_SCRITTURE Then
                Throw New Exception("Errore numero scrittura (1-10):" & i)
            End If
        End Sub
        ''' <summary>
        ''' Counts used write slots from slot 1 up to the first free one.
        ''' </summary>
        Public ReadOnly Property NumeroScritture() As Integer
            Get
                For i As Integer = 1 To NUM_SCRITTURE
                    If Not Me.S_Enabled(i) Then Return i - 1
                Next
                Return NUM_SCRITTURE
            End Get
        End Property
        ''' <summary>
        ''' Fills the four registers with &amp;HFFFF so the slave byte 255 marks the slot free, then
        ''' zeroes the low byte of SCRITTURE + 4 × i - 1, the slot's +3 padding byte.
        ''' </summary>
        Public Sub AzzeraScrittura(ByVal i As Integer)
            checkS(i)
            For z As Integer = 0 To 3
                Registri(NReg.SCRITTURE + NUM_REGISTRI_SCRITTURE * (i - 1) + z).ValoreUnsigned = 65535
            Next
            Me.Registri(NReg.SCRITTURE + NUM_REGISTRI_SCRITTURE * i - 1).LoByte = 0
        End Sub
        Public ReadOnly Property S_Enabled(ByVal i As Integer) As Boolean
            Get
                checkS(i)
                Return Me.S_SlaveAddress(i) <> 255
            End Get
        End Property
        Public Property S_SlaveAddress(ByVal i As Integer) As Byte
            Get
                checkS(i)
                Return Me.Registri(NReg.SCRITTURE + NUM_REGISTRI_SCRITTURE * (i - 1)).HiByte
            End Get
            Set(ByVal Value As Byte)
                checkS(i)
                Me.Registri(NReg.SCRITTURE + NUM_REGISTRI_SCRITTURE * (i - 1)).HiByte = Value
            End Set
        End Property

        ''' <summary>
        ''' Same split as L_RegAddress: the high byte lives in register +0's low byte and the low
        ''' byte in register +1's high byte.
        ''' </summary>
        Public Property S_RegAddress(ByVal i As Integer) As UInt16
            Get
                checkS(i)
                Dim val As UInt16
                SetHiByte(val, Me.Registri(NReg.SCRITTURE + NUM_REGISTRI_SCRITTURE * (i - 1)).LoByte)
                SetLoByte(val, Me.Registri(NReg.SCRITTURE + NUM_REGISTRI_SCRITTURE * (i - 1) + 1).HiByte)
                Return val
            End Get
            Set(ByVal Value As UInt16)
                checkS(i)
                Me.Registri(NReg.SCRITTURE + NUM_REGISTRI_SCRITTURE * (i - 1)).LoByte = HiByte(Value)
                Me.Registri(NReg.SCRITTURE + NUM_REGISTRI_SCRITTURE * (i - 1) + 1).HiByte = LoByte(Value)
            End Set
        End Property
        ''' <summary>
        ''' The stored address is decimal: type digit × 10000 + address. Stored 40123 formats as
        ''' "40123", giving type 4 and address 123. The setter keeps the current address, so an
        ''' address above 9999 carries into the type digit, and a total above 65535 makes CUShort
        ''' throw.
        ''' </summary>
        Public Property S_RegType(ByVal i As Integer) As TipoVariabiliModbus
            Get
                Dim st As String = S_RegAddress(i).ToString("00000")
                Return CType(Integer.Parse(st.Substring(0, 1)), TipoVariabiliModbus)
            End Get
            Set(ByVal Value As TipoVariabiliModbus)
                S_RegAddress(i) = CUShort(Value * 10000 + S_Address(i))
            End Set
        End Property
        ''' <summary>
        ''' Returns the last four decimal digits of the stored address; the setter keeps whatever
        ''' type digit is stored now.
        ''' </summary>
        Public Property S_Address(ByVal i As Integer) As Integer
            Get
                Dim st As String = S_RegAddress(i).ToString("00000")
                Return Integer.Parse(st.Substring(1))
            End Get
            Set(ByVal Value As Integer)
                ' A cleared slot stores 65535, read as type 6 and address 5535, so setting the
                ' address before the type computes 60000 + address and overflows above 5535;
                ' FromDataSet sets the type first.
                S_RegAddress(i) = CUShort(S_RegType(i) * 10000 + Value)
            End Set
        End Property

        ''' <summary>
        ''' Data ID of the value this write outputs, a reading (0-19) or a function (from 20),
        ''' renumbered by RemoveLettura and RemoveFunzione.
        ''' </summary>
        Public Property S_DataID(ByVal i As Integer) As Byte
            Get
                checkS(i)
                Return Me.Registri(NReg.SCRITTURE + NUM_REGISTRI_SCRITTURE * (i - 1) + 1).LoByte
            End Get
            Set(ByVal Value As Byte)
                checkS(i)
                Me.Registri(NReg.SCRITTURE + NUM_REGISTRI_SCRITTURE * (i - 1) + 1).LoByte = Value
            End Set
        End Property

        ''' <summary>
        ''' Bit 15 of register +2; the setter also clears bit 14, so the 1 left there by
        ''' AzzeraScrittura does not survive.
        ''' </summary>
        Public Property S_TriggerEnabled(ByVal i As Integer) As Boolean
            Get
                checkS(i)
                Return Me.Registri(NReg.SCRITTURE + NUM_REGISTRI_SCRITTURE * (i - 1) + 2)(15)
            End Get
            Set(ByVal Value As Boolean)
                checkS(i)
                Me.Registri(NReg.SCRITTURE + NUM_REGISTRI_SCRITTURE * (i - 1) + 2)(15) = Value
                Me.Registri(NReg.SCRITTURE + NUM_REGISTRI_SCRITTURE * (i - 1) + 2)(14) = False
            End Set
        End Property
        Public Property S_Is_THR_LO(ByVal i As Integer) As Boolean
            Get
                checkS(i)
                Return Me.Registri(NReg.SCRITTURE + NUM_REGISTRI_SCRITTURE * (i - 1) + 2)(13)
            End Get
            Set(ByVal Value As Boolean)
                checkS(i)
                Me.Registri(NReg.SCRITTURE + NUM_REGISTRI_SCRITTURE * (i - 1) + 2)(13) = Value
            End Set
        End Property
        ''' <summary>
        ''' Bits 11-12 of register +2, read as bits 3-4 of its high byte; VB shifts before And, so
        ''' the getter computes (h &gt;&gt; 3) And 3.
        ''' </summary>
        Public Property S_TriggerMode(ByVal i As Integer) As TriggerModeEnum
            Get
                checkS(i)
                Dim h As Byte = Me.Registri(NReg.SCRITTURE + NUM_REGISTRI_SCRITTURE * (i - 1) + 2).HiByte
                Return CType(h >> 3 And 3, TriggerModeEnum)
            End Get
            Set(ByVal Value As TriggerModeEnum)
                checkS(i)
                Dim reg As Registro = Me.Registri(NReg.SCRITTURE + NUM_REGISTRI_SCRITTURE * (i - 1) + 2)
                Select Case Value
                    Case TriggerModeEnum.Bool1
                        reg(11) = False
                        reg(12) = False
                    Case TriggerModeEnum.Bool0
                        reg(11) = True
                        reg(12) = False
                    Case TriggerModeEnum.UserWord
                        reg(11) = False
                        reg(12) = True
                    Case TriggerModeEnum.AssociatedValue
                        reg(11) = True
                        reg(12) = True
                End Select
            End Set
        End Property
        ''' <summary>
        ''' Bit 10 also selects, for Bool outputs, whether FromDataSet stores a bit number or an
        ''' alarm word.
        ''' </summary>
        Public Property S_IsMSWfirst(ByVal i As Integer) As Boolean
            Get
                checkS(i)
                Return Me.Registri(NReg.SCRITTURE + NUM_REGISTRI_SCRITTURE * (i - 1) + 2)(10)
            End Get
            Set(ByVal Value As Boolean)
                checkS(i)
                Me.Registri(NReg.SCRITTURE + NUM_REGISTRI_SCRITTURE * (i - 1) + 2)(10) = Value
            End Set
        End Property
        ''' <summary>
        ''' Bits 8-9 of register +2, the low two bits of its high byte; only those two bits change.
        ''' </summary>
        Public Property S_OutputType(ByVal i As Integer) As OutputTypeEnum
            Get
                checkS(i)
                Dim h As Byte = Me.Registri(NReg.SCRITTURE + NUM_REGISTRI_SCRITTURE * (i - 1) + 2).HiByte
                Return CType(h And 3, OutputTypeEnum)
            End Get
            Set(ByVal Value As OutputTypeEnum)
                checkS(i)
                Dim reg As Registro = Me.Registri(NReg.SCRITTURE + NUM_REGISTRI_SCRITTURE * (i - 1) + 2)
                Select Case Value
                    Case OutputTypeEnum.Bool
                        reg(8) = False
                        reg(9) = False
                    Case OutputTypeEnum.Int_32
                        reg(8) = False
                        reg(9) = True
                    Case OutputTypeEnum.Int_16
                        reg(8) = True
                        reg(9) = False
                    Case OutputTypeEnum.Float
                        reg(8) = True
                        reg(9) = True
                End Select
            End Set
        End Property
        ''' <summary>
        ''' The bit number lives in register +3's high byte; the setter zeroes register +2's low
        ''' byte, the other half of the alarm word that shares these bytes.
        ''' </summary>
        Public Property S_NumBit(ByVal i As Integer) As Byte
            Get
                checkS(i)
                Return Me.Registri(NReg.SCRITTURE + NUM_REGISTRI_SCRITTURE * (i - 1) + 3).HiByte
            End Get
            Set(ByVal Value As Byte)
                checkS(i)
                Me.Registri(NReg.SCRITTURE + NUM_REGISTRI_SCRITTURE * (i - 1) + 3).HiByte = Value
                Me.Registri(NReg.SCRITTURE + NUM_REGISTRI_SCRITTURE * (i - 1) + 2).LoByte = 0
            End Set
        End Property
        ''' <summary>
        ''' Sixteen-bit word stored high byte first across register +2's low byte and register +3's
        ''' high byte: &amp;H1234 puts &amp;H12 in +2 low and &amp;H34 in +3 high.
        ''' </summary>
        Public Property S_AlarmWord(ByVal i As Integer) As Int16
            Get
                checkS(i)
                Return Bytes_To_Short(Me.Registri(NReg.SCRITTURE + NUM_REGISTRI_SCRITTURE * (i - 1) + 3).HiByte, Me.Registri(NReg.SCRITTURE + NUM_REGISTRI_SCRITTURE * (i - 1) + 2).LoByte)
            End Get
            Set(ByVal Value As Int16)
                checkS(i)
                Me.Registri(NReg.SCRITTURE + NUM_REGISTRI_SCRITTURE * (i - 1) + 3).HiByte = LoByte(Value)
                Me.Registri(NReg.SCRITTURE + NUM_REGISTRI_SCRITTURE * (i - 1) + 2).LoByte = HiByte(Value)
            End Set
        End Property
#End Region

#Region " Registri Visualizzazione "
        ''' <summary>
        ''' Display slot numbers run from 1 to 30.
        ''' </summary>
        Private Sub checkV(ByVal i As Integer)
            If i < 1 OrElse i > NUM_VIEW Then
                Throw New Exception("Errore visualizzazione (1-30):" & i)
            End If
        End Sub
        ''' <summary>
        ''' Slot i uses byte i - 1 of the view region: even positions the high byte, odd ones the
        ''' low byte of register VIEW + (i - 1) \ 2, so slot 3 is VIEW + 1's high byte and slot 4
        ''' its low byte. Clearing writes 255 into that byte only and leaves the paired slot intact.
        ''' </summary>
        Public Sub AzzeraView(ByVal i As Integer)
            checkV(i)
            i -= 1
            If i Mod 2 = 0 Then
                Me.Registri(NReg.VIEW + i \ 2).HiByte = 255
            Else
                Me.Registri(NReg.VIEW + i \ 2).LoByte = 255
            End If
        End Sub
        ''' <summary>
        ''' A slot is free only when its whole byte is 255; a used slot reaches 255 only with enable
        ''' set, mode 3 and data ID 31.
        ''' </summary>
        Public ReadOnly Property V_Enabled(ByVal i As Integer) As Boolean
            Get
                checkV(i)
                i -= 1
                If i Mod 2 = 0 Then
                    Return Me.Registri(NReg.VIEW + i \ 2).HiByte <> 255
                Else
                    Return Me.Registri(NReg.VIEW + i \ 2).LoByte <> 255
                End If
            End Get
        End Property

        ''' <summary>
        ''' Bit 7 of the slot's byte: register bit 15 (NUM_REGISTRI_VIEW) for a high-byte slot, bit
        ''' 7 for a low-byte slot.
        ''' </summary>
        Public Property V_ViewEnabled(ByVal i As Integer) As Boolean
            Get
                checkV(i)
                i -= 1
                If i Mod 2 = 0 Then
                    Return Me.Registri(NReg.VIEW + i \ 2)(NUM_REGISTRI_VIEW)
                Else
                    Return Me.Registri(NReg.VIEW + i \ 2)(7)
                End If
            End Get
            Set(ByVal Value As Boolean)
                checkV(i)
                i -= 1
                If i Mod 2 = 0 Then
                    Me.Registri(NReg.VIEW + i \ 2)(NUM_REGISTRI_VIEW) = Value
                Else
                    Me.Registri(NReg.VIEW + i \ 2)(7) = Value
                End If
            End Set
        End Property
        ''' <summary>
        ''' Bits 5-6 of the slot's byte, shifted down and masked to two bits.
        ''' </summary>
        Public Property V_ViewMode(ByVal i As Integer) As ViewModeEnum
            Get
                checkV(i)
                i -= 1
                If i Mod 2 = 0 Then
                    Return CType(Me.Registri(NReg.VIEW + i \ 2).HiByte >> 5 And 3, ViewModeEnum)
                Else
                    Return CType(Me.Registri(NReg.VIEW + i \ 2).LoByte >> 5 And 3, ViewModeEnum)
                End If
            End Get
            Set(ByVal Value As ViewModeEnum)
                checkV(i)
                i -= 1
                ' Bits 6-5 of the slot's byte; the enable bit and the data ID are kept.
                If i Mod 2 = 0 Then
                    Me.Registri(NReg.VIEW + i \ 2).HiByte = CByte((Me.Registri(NReg.VIEW + i \ 2).HiByte And &H9F) Or ((Value And 3) << 5))
                Else
                    Me.Registri(NReg.VIEW + i \ 2).LoByte = CByte((Me.Registri(NReg.VIEW + i \ 2).LoByte And &H9F) Or ((Value And 3) << 5))
                End If
            End Set
        End Property
        ''' <summary>
        ''' Bits 0-4 of the slot's byte, so IDs 0-31 fit and larger values are cut to five bits, 33
        ''' storing 1; the setter keeps bits 5-7.
        ''' </summary>
        Public Property V_DataID(ByVal i As Integer) As Byte
            Get
                checkV(i)
                i -= 1
                If i Mod 2 = 0 Then
                    Return Me.Registri(NReg.VIEW + i \ 2).HiByte And 31
                Else
                    Return Me.Registri(NReg.VIEW + i \ 2).LoByte And 31
                End If
            End Get
            Set(ByVal Value As Byte)
                checkV(i)
                i -= 1
                Dim bh As Byte
                If i Mod 2 = 0 Then
                    bh = Me.Registri(NReg.VIEW + i \ 2).HiByte And &HE0
                    Me.Registri(NReg.VIEW + i \ 2).HiByte = bh Or (Value And &H1F)
                Else
                    bh = Me.Registri(NReg.VIEW + i \ 2).LoByte And &HE0
                    Me.Registri(NReg.VIEW + i \ 2).LoByte = bh Or (Value And &H1F)
                End If
            End Set
        End Property
#End Region

    End Class


End Namespace
