Imports Landador.Extensions
Imports System.Runtime.CompilerServices
Imports Landador.RegularExpressions
Imports Landador.Controlli
Imports Landador.Diagnostica
Imports ZNET.TestiNs

Public Module StratonHelper

    Public Const FileNameWorkbench As String = "W6Main.exe"
    Public Const FileNameUtility As String = "K5B.exe"
    Public Const FileNameExport As String = "Straton.xml"
    Public Const Suffisso_W As String = "_W"
    Public Const Suffisso_CMD As String = "_Cmd"
    ''' <summary>
    ''' The whole value must be 1 to 100 characters, using only letters, digits and the listed
    ''' symbols. Spaces are not allowed.
    ''' </summary>
    Public Const PasswordPattern As String = "^([a-zA-Z0-9-_|!@$%^&*?+{}<>;,:./]{1,100})$"


    ''' <summary>
    ''' This checks only that a Straton path is configured and not blank.
    ''' </summary>
    Public Function IsStratonInstalled() As Boolean
        Return Config.PathStraton.IsNotEmptyOrWhiteSpace()
    End Function

    <Extension()>
    Friend Function GetVarInfoElement(doc As Xml.XmlDocument, type As String, data As String) As Xml.XmlElement
        ' The element is created but not inserted into doc. The caller must append it.
        Dim ret As Xml.XmlElement = doc.CreateElement("varinfo")
        Dim att As Xml.XmlAttribute = doc.CreateAttribute("type")
        att.Value = type
        ret.Attributes.Append(att)

        att = doc.CreateAttribute("data")
        att.Value = data
        ret.Attributes.Append(att)
        Return ret
    End Function
    '
    ' Summary:
    '     Selects the first XmlNode that matches the XPath expression and has the given attribute value.
    '
    ' Parameters:
    '   name XPath expression
    '   attributeName, attributeValue attribute to check (case-insensitive value)
    '
    ' Returns:
    '     The first XmlNode that matches the XPath query or a null reference (Nothing
    '     in Visual Basic) if no matching node is found.
    <Runtime.CompilerServices.Extension()>
    Public Function SelectSingleNode(ByVal node As Xml.XmlNode, ByVal name As String, ByVal attributeName As String, ByVal attributeValue As String) As Xml.XmlNode
        ' Attribute names match exactly, but values are compared lowercased. attributeValue
        ' must not be Nothing. The first match in document order is returned.
        Dim nodes As Xml.XmlNodeList = node.SelectNodes(name)
        For Each nd As Xml.XmlNode In nodes
            Dim attr As Xml.XmlNode = nd.Attributes.GetNamedItem(attributeName)
            If Not attr Is Nothing AndAlso attr.Value.ToLower = attributeValue.ToLower Then
                Return nd
            End If
        Next
        Return Nothing
    End Function


    Public Function GetStringToStraton(s As String) As String
        ' "$" must be doubled first so the "$" added before quotes is not doubled again. For
        ' example, a$'b becomes a$$$'b.
        Return s.Replace("$", "$$").Replace("'", "$'")
    End Function

    <Extension>
    Public Sub SetPasswordPattern(txt As RegExTextBox2)
        With txt
            .RegExType = RegExp.Patterns.PRIVATE_PATTERN
            .RegExMsgType = RegExp.Patterns.PRIVATE_PATTERN
            .Pattern = PasswordPattern
            .ErrorMessage = TestiLoc.TWS.PasswordMessage
        End With

    End Sub
End Module
