' Provides two helpers: ZipFile pairs a file name with its raw bytes, and XMLFile builds a UTF-8
' XML document from the top down. AddRootNode must run before AddNode, because AddNode appends to
' CurrentNode, which is Nothing until the root exists. The one-argument AddNode descends into the
' element it creates, while the two-argument form adds a text leaf and stays at the current level.
Namespace WebServiceZip
Public Class ZipFile
    Public Property Filename As String
    Public Property Data As Byte()

    ''' <summary>
    ''' Keeps a reference to the array given, not a copy.
    ''' </summary>
    Public Sub New(sFilename As String, oData() As Byte)
        _Filename = sFilename
        _Data = oData
    End Sub
End Class

Public Class XMLFile

    ''' <summary>
    ''' These fields are public and no method moves back up the tree, so callers reset CurrentNode
    ''' themselves, for example to RootNode, to start a sibling branch.
    ''' </summary>
    Public XMLDocument As System.Xml.XmlDocument
    Public RootNode As System.Xml.XmlNode
    Public CurrentNode As System.Xml.XmlNode
    Public CurrentNameSpace As String

    Public Sub New()
        XMLDocument = New System.Xml.XmlDocument()
        ' DocumentElement is Nothing in a new document, so InsertBefore gets a null reference node
        ' and appends the declaration as the first child.
        Dim xmlDeclaration As System.Xml.XmlDeclaration = XMLDocument.CreateXmlDeclaration("1.0", "utf-8", Nothing)
        XMLDocument.InsertBefore(xmlDeclaration, XMLDocument.DocumentElement)
    End Sub

    ''' <summary>
    ''' A second call fails at AppendChild, since an XmlDocument accepts only one document element.
    ''' </summary>
    Public Function AddRootNode(NodeName As String, XMLNameSpace As String, XSISchemaLocation As String) As System.Xml.XmlNode
        RootNode = XMLDocument.CreateElement(NodeName, XMLNameSpace)
        CurrentNameSpace = XMLNameSpace
        ' An attribute with the xmlns prefix must use the reserved xmlns namespace URI.
        Dim xmlAttribute As System.Xml.XmlAttribute = XMLDocument.CreateAttribute("xmlns", "xsi", "http://www.w3.org/2000/xmlns/")
        xmlAttribute.Value = "http://www.w3.org/2001/XMLSchema-instance"
        RootNode.Attributes.Append(xmlAttribute)
        Dim schemaLocationAttribute As System.Xml.XmlAttribute = XMLDocument.CreateAttribute("xsi", "schemaLocation", "http://www.w3.org/2001/XMLSchema-instance")
        schemaLocationAttribute.Value = XSISchemaLocation
        RootNode.Attributes.Append(schemaLocationAttribute)

        XMLDocument.AppendChild(RootNode)
        CurrentNode = RootNode
        Return RootNode
    End Function

    Public Function AddNode(NodeName As String) As System.Xml.XmlNode
        ' This local shadows the field, so Me.CurrentNode is the parent; the field then advances,
        ' so AddNode("A") followed by AddNode("B", "x") yields <A><B>x</B></A>.
        Dim CurrentNode As System.Xml.XmlNode = XMLDocument.CreateElement(NodeName, CurrentNameSpace)
        Me.CurrentNode.AppendChild(CurrentNode)
        Me.CurrentNode = CurrentNode
        Return CurrentNode
    End Function

    ''' <summary>
    ''' CurrentNode is left unchanged, so repeated calls add siblings under the same parent.
    ''' </summary>
    Public Function AddNode(NodeName As String, NodeValue As String) As System.Xml.XmlNode
        Dim CurrentNode As System.Xml.XmlNode = XMLDocument.CreateElement(NodeName, Me.CurrentNameSpace)
        Dim xmlText As System.Xml.XmlText = XMLDocument.CreateTextNode(NodeValue)
        CurrentNode.AppendChild(xmlText)
        Me.CurrentNode.AppendChild(CurrentNode)
        Return CurrentNode
    End Function
End Class
End Namespace
