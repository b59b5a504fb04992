' Describes a fixed-size module on the page and produces its own DIV and APPLET markup, unlike the
' indexed controls that only emit PARAM lines. Width and Height are re-declared only to hide them
' from the property grid; they still read and write the ObjectBase values. GetHTML uses Tipo from
' ObjectBase both as the applet class and as the prefix of the DIV id, and passes ModuleIndex and
' TagName as parameters.
Namespace ZNET.HTML
    Public Class jModulo
        Inherits ObjectBase

        Private mTag_Name As String
        Private mMod_Ind As Integer

        ''' <summary>
        ''' Sets the designer size only; GetHTML writes a 130 by 350 applet whatever these values
        ''' are.
        ''' </summary>
        Public Sub New()
            Width = 130
            Height = 350
        End Sub
        <System.ComponentModel.Browsable(False)> _
        Public Overrides Property Variabile() As Variabile
            Get
                Return Nothing
            End Get
            Set(ByVal Value As Variabile)
            End Set
        End Property
        <System.ComponentModel.Browsable(False)> _
        Public Overrides Property Variabili() As VariableCollection
            Get
                Return Nothing
            End Get
            Set(ByVal Value As VariableCollection)
            End Set
        End Property
        <System.ComponentModel.Browsable(False)> _
        Public Shadows Property Width() As Integer
            Get
                Return MyBase.Width
            End Get
            Set(ByVal Value As Integer)
                MyBase.Width = Value
            End Set
        End Property
        <System.ComponentModel.Browsable(False)> _
        Public Shadows Property Height() As Integer
            Get
                Return MyBase.Height
            End Get
            Set(ByVal Value As Integer)
                MyBase.Height = Value
            End Set
        End Property
        <GlobalizedCategoryAttribute("Aspetto", TableName:="ZNET.HTML.PropGridCategorie")> _
        Public Property TagName() As String
            Get
                Return mTag_Name
            End Get
            Set(ByVal Value As String)
                mTag_Name = Value
            End Set
        End Property

        <GlobalizedCategoryAttribute("Aspetto", TableName:="ZNET.HTML.PropGridCategorie")> _
        Public Property ModuleIndex() As Integer
            Get
                Return mMod_Ind
            End Get
            Set(ByVal Value As Integer)
                mMod_Ind = Value
            End Set
        End Property

        Public Function GetHTML() As String
            Dim strHTML As New Text.StringBuilder
            ' The DIV is shifted 80 px down and 125 px right of the stored position, so Top 10 and
            ' Left 20 give top: 90px; left: 145px. Its id is Tipo's text followed by ModuleIndex.
            strHTML.Append("<DIV style=""position: absolute; width: 100px; height: 100px; top: " & CType(Top + 80, String) & "px; left: " & CType(Left + 125, String) & "px"" id=""" & Tipo.ToString & ModuleIndex & """>" & vbCrLf)
            strHTML.Append("<APPLET height=""350"" width=""130"" code=""" & Tipo.ToString & """ archive=""APPLET.JAR"">" & vbCrLf)
            strHTML.Append("<PARAM NAME=""MOD_IND"" VALUE=""" & ModuleIndex & """>" & vbCrLf)
            ' A TagName that was never assigned is Nothing and is concatenated as an empty VALUE.
            strHTML.Append("<PARAM NAME=""TAG_NAME"" VALUE=""" & TagName & """>" & vbCrLf)
            strHTML.Append("</APPLET>" & vbCrLf)
            strHTML.Append("</DIV>" & vbCrLf)
            strHTML.Append(vbCrLf)

            Return strHTML.ToString
        End Function

        Private Function selectModule() As String
            Dim str As String = Me.GetType.ToString
            str = str.Remove(0, 1)
            Return str
        End Function
    End Class
End Namespace
