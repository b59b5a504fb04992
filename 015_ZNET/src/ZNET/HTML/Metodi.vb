' Converts colors to and from a one-letter-prefixed string and to an RGB hex string, reorders a
' page's object list, and maps tipoApplet values to model objects and their designer controls.
' selectObject creates a fresh model object for a chosen type. selectApplet wraps an existing
' model object in its matching control, placed and sized from the object's Left, Top, Width and
' Height. CopyObject copies property values between two instances by reflection.
Imports System.Drawing

Namespace ZNET.HTML
Friend Module Metodi
    ''' <summary>
    ''' Prepended by selectObject to the tag name of every module object it creates, so "-4-TC"
    ''' becomes "Z-4-TC".
    ''' </summary>
    Private Const PREFISSO As String = "Z"

    ''' <summary>
    ''' Conversione del color in stringa
    ''' il color viene convertito usando un prefisso per indicare
    ''' se e' un colore nominale o standard (s)
    ''' </summary>
    Function Color2String(ByVal c As Color) As String
        ' Known colors are stored by name with an "i" prefix, e.g. Red gives "iRed". Other colors
        ' are stored as the signed ARGB integer with an "s" prefix, e.g. Color.FromArgb(255, 0,
        ' 128, 0) gives "s-16744448".
        If c.IsKnownColor Then
            Return "i" & c.Name
        Else
            Return "s" & c.ToArgb.ToString
        End If
    End Function

    ''' <summary>
    ''' Conversione della stringa data in Color
    ''' la stringa viene convertita usando un prefisso per indicare
    ''' se e' un colore nominale o standard (s)
    ''' </summary>
    Function String2Color(ByVal s As String) As System.Drawing.Color
        Dim c As String
        Dim i As Integer

        ' For strings longer than one character, the prefix is dropped. Only "s" leads to a
        ' numeric parse; any other prefix is treated as a name, so "iRed" returns
        ' Color.FromName("Red"). Integer.Parse throws if the text after "s" is not an integer. A
        ' one-character string is passed whole to FromName.
        If s.Length > 1 Then
            c = s.Substring(1, s.Length - 1)
            If s(0) = "s"c Then
                i = Integer.Parse(c)
                Return Color.FromArgb(i)
            Else
                Return Color.FromName(c)
            End If
        Else
            Return Drawing.Color.FromName(s)
        End If
    End Function

    Function GetHexColor(ByVal ColorObj As Color) As String
        Dim rHex As String
        Dim gHex As String
        Dim bHex As String

        ' Hex returns uppercase digits without leading zeros, so each channel is padded to two
        ' digits and the result is always six characters, e.g. R=10, G=255, B=0 gives "0AFF00".
        ' The alpha channel is not included.
        rHex = Hex(ColorObj.R)
        rHex = rHex.PadLeft(2, "0")

        gHex = Hex(ColorObj.G)
        gHex = gHex.PadLeft(2, "0")

        bHex = Hex(ColorObj.B)
        bHex = bHex.PadLeft(2, "0")

        Return rHex & gHex & bHex
    End Function

    ''' <summary>
    ''' The object is removed first so that reinserting it moves it rather than adding a second
    ''' entry. False appends it at the end of Oggetti; True inserts it at index 0.
    ''' </summary>
    Public Function zOrder(ByVal p As Page, ByVal o As ObjectBase, ByVal BringToFront As Boolean) As Boolean
        Select Case BringToFront
            Case False
                p.Oggetti.Remove(o)
                p.Oggetti.Add(o)
            Case True
                p.Oggetti.Remove(o)
                p.Oggetti.Insert(0, o)
        End Select
    End Function

    Friend Function selectApplet(ByVal o As ObjectBase) As ctlBase
        Dim ctl As ctlBase = Nothing

        ' Each DirectCast requires the runtime type of o to match its Tipo, otherwise an
        ' InvalidCastException is thrown. All module types share ctlModulo and differ only in the
        ' jModulo they carry. o.Tipo must be one of the listed values, because ctl stays Nothing
        ' otherwise and the Location assignment below fails.
        Select Case o.Tipo
            Case tipoApplet.BarGraph
                ctl = New ctlBarGraph(DirectCast(o, jBarGraph))
            Case tipoApplet.Immagine
                ctl = New ctlImage(DirectCast(o, jImage))
            Case tipoApplet.Label
                ctl = New ctlLabel(DirectCast(o, jLabel))
            Case tipoApplet.LabelPanel
                ctl = New ctlLabelPanel(DirectCast(o, jLabelPanel))
            Case tipoApplet.PlotGraph
                ctl = New ctlPlotGraph(DirectCast(o, jPlotGraph))
            Case tipoApplet.TrendGraph
                ctl = New ctlTrendGraph(DirectCast(o, jTrendGraph))
            Case tipoApplet.VarPanel
                ctl = New ctlVarPanel(DirectCast(o, jVarPanel))
            Case tipoApplet.Led
                ctl = New ctlLed(DirectCast(o, jLed))
            Case tipoApplet.ACPMsimulator
                ctl = New ctlACPM(DirectCast(o, jACPMsimulator))
            Case tipoApplet.ZDIN, tipoApplet.ZDOUT, tipoApplet.ZDAQ, tipoApplet.ZPID, tipoApplet.Z10DIN, tipoApplet.Z10DOUT, tipoApplet.Z4RTD, tipoApplet.Z4TC, tipoApplet.Z8AI, tipoApplet.Z3AO, tipoApplet.Z4AI, tipoApplet.Z3RTD, tipoApplet.ZDIO
                ctl = New ctlModulo(DirectCast(o, jModulo))
            Case tipoApplet.WebcamImage
                ctl = New ctlWebcamImages(DirectCast(o, jWebcamImages))
            Case tipoApplet.ButtonToggle
                ctl = New ctlButtonToggle(DirectCast(o, jButtonToggle))
            Case tipoApplet.GraficoTotalizzatori
                ctl = New ctlGraficoTotalizzatori(DirectCast(o, jGraficoTotalizzatori))
            Case tipoApplet.MultiImage
                ctl = New ctlMultiImage(DirectCast(o, jMultiImage))
        End Select

        ' The control takes its screen position and size from the model object's stored geometry.
        ctl.Location = New Point(o.Left, o.Top)
        ctl.Size = New Size(o.Width, o.Height)

        Return ctl
    End Function

    Friend Function selectObject(ByVal data As tipoApplet) As ObjectBase
        Dim o As ObjectBase = Nothing

        ' Module types all produce a jModulo with its Tipo, a tag name suffix and ModuleIndex 1.
        ' The prefix is added after the Select. The other types use their parameterless
        ' constructors. data must be a listed value, since o stays Nothing otherwise and the type
        ' check below fails.
        Select Case data
            Case tipoApplet.BarGraph
                o = New jBarGraph()
            Case tipoApplet.Immagine
                o = New jImage()
            Case tipoApplet.Label
                o = New jLabel()
            Case tipoApplet.LabelPanel
                o = New jLabelPanel()
            Case tipoApplet.PlotGraph
                o = New jPlotGraph()
            Case tipoApplet.TrendGraph
                o = New jTrendGraph()
            Case tipoApplet.VarPanel
                o = New jVarPanel()
            Case tipoApplet.Led
                o = New jLed()
            Case tipoApplet.ZDIN
                o = New jModulo()
                With DirectCast(o, jModulo)
                    .Tipo = tipoApplet.ZDIN
                    .TagName = "-D-IN"
                    .ModuleIndex = 1
                End With
            Case tipoApplet.ZDOUT
                o = New jModulo()
                With DirectCast(o, jModulo)
                    .Tipo = tipoApplet.ZDOUT
                    .TagName = "-D-OUT"
                    .ModuleIndex = 1
                End With
            Case tipoApplet.ZDAQ
                o = New jModulo()
                With DirectCast(o, jModulo)
                    .Tipo = tipoApplet.ZDAQ
                    .TagName = "-DAQ"
                    .ModuleIndex = 1
                End With
            Case tipoApplet.ZPID
                o = New jModulo()
                With DirectCast(o, jModulo)
                    .Tipo = tipoApplet.ZPID
                    .TagName = "-PID"
                    .ModuleIndex = 1
                End With
            Case tipoApplet.ACPMsimulator
                o = New jACPMsimulator()
            Case tipoApplet.Z10DIN
                o = New jModulo()
                With DirectCast(o, jModulo)
                    .Tipo = tipoApplet.Z10DIN
                    .TagName = "-10-D-IN"
                    .ModuleIndex = 1
                End With
            Case tipoApplet.Z10DOUT
                o = New jModulo()
                With DirectCast(o, jModulo)
                    .Tipo = tipoApplet.Z10DOUT
                    .TagName = "-10-D-OUT"
                    .ModuleIndex = 1
                End With
            Case tipoApplet.Z4RTD
                o = New jModulo()
                With DirectCast(o, jModulo)
                    .Tipo = tipoApplet.Z4RTD
                    .TagName = "-4-RTD"
                    .ModuleIndex = 1
                End With
            Case tipoApplet.Z4TC
                o = New jModulo()
                With DirectCast(o, jModulo)
                    .Tipo = tipoApplet.Z4TC
                    .TagName = "-4-TC"
                    .ModuleIndex = 1
                End With
            Case tipoApplet.Z8AI
                o = New jModulo()
                With DirectCast(o, jModulo)
                    .Tipo = tipoApplet.Z8AI
                    .TagName = "-8-AI"
                    .ModuleIndex = 1
                End With
            Case tipoApplet.Z3AO
                o = New jModulo()
                With DirectCast(o, jModulo)
                    .Tipo = tipoApplet.Z3AO
                    .TagName = "-3-AO"
                    .ModuleIndex = 1
                End With
            Case tipoApplet.Z4AI
                o = New jModulo()
                With DirectCast(o, jModulo)
                    .Tipo = tipoApplet.Z4AI
                    .TagName = "-4-AI"
                    .ModuleIndex = 1
                End With
            Case tipoApplet.Z3RTD
                o = New jModulo()
                With DirectCast(o, jModulo)
                    .Tipo = tipoApplet.Z3RTD
                    .TagName = "-3-RTD"
                    .ModuleIndex = 1
                End With
            Case tipoApplet.ZDIO
                o = New jModulo()
                With DirectCast(o, jModulo)
                    .Tipo = tipoApplet.ZDIO
                    .TagName = "-D-IO"
                    .ModuleIndex = 1
                End With
            Case tipoApplet.WebcamImage
                o = New jWebcamImages()
            Case tipoApplet.ButtonToggle
                o = New jButtonToggle()
            Case tipoApplet.GraficoTotalizzatori
                o = New jGraficoTotalizzatori()
            Case tipoApplet.MultiImage
                o = New jMultiImage()
        End Select

        ' The exact-type comparison means only objects whose runtime type is jModulo itself get
        ' the prefix; a subclass of jModulo would not.
        If o.GetType Is GetType(jModulo) Then
            DirectCast(o, jModulo).TagName = PREFISSO & DirectCast(o, jModulo).TagName
        End If

        Return o
    End Function

    ''' <summary>
    ''' Only public instance properties of ObjectType that have a setter are copied, so both
    ''' instances must be of a type that has those properties. Values are assigned as returned by
    ''' the getter, so reference-type values end up shared by the two instances rather than
    ''' duplicated.
    ''' </summary>
    Sub CopyObject(ByVal ObjectType As Type, ByVal ExistingInstance As Object, ByRef NewInstance As Object)
        Dim p As System.Reflection.PropertyInfo
        Dim Props() As System.Reflection.PropertyInfo

        Props = ObjectType.GetProperties(System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.Public)

        For Each p In Props
            If p.CanWrite Then
                p.SetValue(NewInstance, p.GetValue(ExistingInstance, Nothing), Nothing)
            End If
        Next
    End Sub
End Module
End Namespace
