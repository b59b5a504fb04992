' Describes a control that carries several images, each with a from/to value range, plus a
' variable name, and writes them as MULTIMAGE_ PARAM lines. Entries are ValoreImmagine items in a
' ValoreImmagineList, whose Add links each item back to its list. Through that link, setting
' IsDefault on one item clears it on the others. GetHTML also resizes every named image from the
' project's Images folder to the control's size and saves it into the HTML folder under the name
' it sends, so Progetto and its folder must be set whenever an entry names an image.
Imports System.Drawing.Bitmap
Imports Dratefen.Win

Namespace ZNET.HTML
    <Serializable()> _
    Public Class jMultiImage
        Inherits ObjectBase

        <Serializable()> _
            Public Class ValoreImmagineList
            Inherits List(Of ValoreImmagine)
            ''' <summary>
            ''' Overloads, not Overrides: Container is set only when Add is called through a
            ''' ValoreImmagineList reference. Items added through a List(Of ValoreImmagine)
            ''' reference or by AddRange keep Container Nothing.
            ''' </summary>
            Public Overloads Sub Add(ByVal item As ValoreImmagine)
                MyBase.Add(item)
                item.Container = Me
            End Sub
        End Class
        <Serializable()> _
            Public Class ValoreImmagine

            Public ValoreDa As Double = 0
            Public ValoreA As Double = 0
            Public Immagine As String = String.Empty
            ''' <summary>
            ''' Changed through IsDefault, which keeps at most one default among the items of a
            ''' container.
            ''' </summary>
            Private mDefault As Boolean = False

            Public Sub New()
                Me.New(0, 0, String.Empty, False)
            End Sub

            Public Sub New(ByVal valDa As Double, ByVal valA As Double, ByVal img As String, ByVal isdefault As Boolean)
                ValoreDa = valDa
                ValoreA = valA
                Immagine = img
                ' This runs before the item is in any list, so no other entry is cleared here.
                Me.IsDefault = isdefault
            End Sub
            <System.Xml.Serialization.XmlIgnore()> _
            Public Property Container() As ValoreImmagineList
                Get
                    Return mContainer
                End Get
                Set(ByVal Value As ValoreImmagineList)
                    mContainer = Value
                End Set
            End Property
            Private mContainer As ValoreImmagineList
            Public Property IsDefault() As Boolean
                Get
                    Return mDefault
                End Get
                Set(ByVal Value As Boolean)
                    ' Only a True value touches siblings. Every other entry in the same list is
                    ' set False, which re-enters this setter with False and goes no further. An
                    ' entry with no Container is set on its own.
                    If Value Then
                        If mContainer IsNot Nothing Then
                            For Each ele As ValoreImmagine In mContainer
                                If Not ele Is Me Then
                                    ele.IsDefault = False
                                End If
                            Next
                        End If
                    End If
                    mDefault = Value
                End Set
            End Property
        End Class

        ''' <summary>
        ''' Never Nothing, because the Images setter substitutes an empty list for any value it
        ''' rejects.
        ''' </summary>
        Private mImages As New ValoreImmagineList
        Private mVariabile As Variabile


        ''' <summary>
        ''' The value parameter is a String; the Double range bounds and the Boolean True passed
        ''' below are converted to text implicitly.
        ''' </summary>
        Private Function Parameter2HTML(ByVal name As String, ByVal value As String) As String
            Return "<PARAM NAME=""MULTIMAGE_" & name & """ VALUE=""" & value & """>" & vbCrLf
        End Function

        ''' <summary>
        ''' Entries are numbered from 0 in list order, with i and the entry number joined by a dash.
        ''' For example, the second entry of control 3, naming pump.png, goes out as
        ''' MULTIMAGE_FILE3-1 with value pump_3.png.
        ''' </summary>
        Public Function GetHTML(ByVal i As Integer) As String
            Dim strHTML As New Text.StringBuilder
            strHTML.Append(Parameter2HTML("X" & i, Left.ToString))
            strHTML.Append(Parameter2HTML("Y" & i, Top.ToString))
            strHTML.Append(Parameter2HTML("W" & i, Width.ToString))
            strHTML.Append(Parameter2HTML("H" & i, Height.ToString))
            Dim cont As Integer = 0
            Dim img As Image
            Dim ridimensionata As Bitmap
            For Each el In mImages

                strHTML.Append(Parameter2HTML("FILE" & i & "-" & cont, IO.Path.GetFileNameWithoutExtension(el.Immagine) & "_" & i & IO.Path.GetExtension(el.Immagine)))
                strHTML.Append(Parameter2HTML("VALUEFROM" & i & "-" & cont, el.ValoreDa))
                strHTML.Append(Parameter2HTML("VALUETO" & i & "-" & cont, el.ValoreA))
                ' DEFAULT is sent only for the default entry; the other entries send no such line.
                If el.IsDefault Then
                    strHTML.Append(Parameter2HTML("DEFAULT" & i & "-" & cont, True))
                End If

                ' Entries with no image still send FILE, VALUEFROM and VALUETO but produce no
                ' file.
                If el.Immagine.Length > 0 Then
                    'Carica l'immagine e ridimensionala
                    img = Image.FromFile(IO.Path.Combine(Progetto.Cartella, "Images", el.Immagine))
                    ' Stretches the image to the control's current Width and Height. The _i suffix
                    ' in the saved name keeps apart the copies of one image made for different
                    ' controls.
                    ridimensionata = New Bitmap(img, Width, Height)
                    ridimensionata.Save(IO.Path.Combine(Progetto.Cartella, "HTML", IO.Path.GetFileNameWithoutExtension(el.Immagine) & "_" & i & IO.Path.GetExtension(el.Immagine)))
                End If

                cont += 1
            Next

            strHTML.Append(Parameter2HTML("VARNAME" & i, Me.Variabile.VarLabel))
            Return strHTML.ToString
        End Function

        <System.Xml.Serialization.XmlIgnore()> _
        <System.ComponentModel.Browsable(False)> _
        Public Overrides Property Variabili() As VariableCollection
            Get
                Return Nothing
            End Get
            Set(ByVal Value As VariableCollection)
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnore()> _
        <System.ComponentModel.Browsable(False)> _
        Public Overrides Property Variabile() As Variabile
            Get
                Return mVariabile
            End Get
            Set(ByVal Value As Variabile)
                mVariabile = Value
            End Set
        End Property

        <GlobalizedCategoryAttribute("Aspetto", TableName:="ZNET.HTML.PropGridCategorie")> _
                <System.ComponentModel.Editor(GetType(jMultiImageEditor), GetType(System.Drawing.Design.UITypeEditor))> _
        Public Property Images() As ValoreImmagineList
            Get
                Return mImages
            End Get
            Set(ByVal Value As ValoreImmagineList)
                'controllo
                If Value IsNot Nothing AndAlso Value.Count > 0 Then
                    If Progetto IsNot Nothing Then
                        mImages = Value

                    Else
                        mImages = New ValoreImmagineList
                    End If
                Else
                    mImages = New ValoreImmagineList
                End If
            End Set
        End Property

        Public Sub New()
            Tipo = tipoApplet.MultiImage
            Width = 200
            Height = 100
            ' Gives VARNAME in GetHTML a non-null variable until something else is assigned.
            mVariabile = New Variabile
        End Sub


    End Class
End Namespace
