' Stand-in for MSXML 4.0's DOM (msxml4.dll: DOMDocument40, IXMLDOMNode, IXMLDOMNodeList...), over System.Xml.
Imports System.Xml
Namespace MSXML2
    Public Enum tagDOMNodeType
        NODE_ELEMENT = 1
        NODE_TEXT = 3
    End Enum

    Public Class IXMLDOMNode
        Protected Node As XmlNode

        Friend Sub New(Node As XmlNode)
            Me.Node = Node
        End Sub

        Friend Shared Function Wrap(Node As XmlNode) As IXMLDOMNode
            Return If(Node Is Nothing, Nothing, New IXMLDOMNode(Node))
        End Function

        Public ReadOnly Property nodeName As String
            Get
                Return Node.Name
            End Get
        End Property

        Public ReadOnly Property baseName As String
            Get
                Return Node.LocalName
            End Get
        End Property

        ' The text of the node and all below it.
        Public ReadOnly Property text As String
            Get
                Return Node.InnerText
            End Get
        End Property

        Public ReadOnly Property xml As String
            Get
                Return Node.OuterXml
            End Get
        End Property

        ' Null for elements and the document, as in MSXML.
        Public ReadOnly Property nodeValue As Object
            Get
                Return If(Node.Value, CObj(DBNull.Value))
            End Get
        End Property

        ' Nodes carry no data types here, so the typed value is the text.
        Public ReadOnly Property nodeTypedValue As Object
            Get
                Return text
            End Get
        End Property

        ' The XML declaration counts as a processing instruction and white space as text, as in MSXML.
        Public ReadOnly Property nodeType As tagDOMNodeType
            Get
                Select Case Node.NodeType
                    Case XmlNodeType.XmlDeclaration : Return CType(XmlNodeType.ProcessingInstruction, tagDOMNodeType)
                    Case XmlNodeType.Whitespace, XmlNodeType.SignificantWhitespace : Return tagDOMNodeType.NODE_TEXT
                    Case Else : Return CType(Node.NodeType, tagDOMNodeType)
                End Select
            End Get
        End Property

        Public ReadOnly Property nodeTypeString As String
            Get
                Select Case CType(nodeType, XmlNodeType)
                    Case XmlNodeType.CDATA : Return "cdatasection"
                    Case XmlNodeType.EntityReference : Return "entityreference"
                    Case XmlNodeType.ProcessingInstruction : Return "processinginstruction"
                    Case XmlNodeType.DocumentType : Return "documenttype"
                    Case XmlNodeType.DocumentFragment : Return "documentfragment"
                    Case Else : Return CType(nodeType, XmlNodeType).ToString().ToLowerInvariant()
                End Select
            End Get
        End Property

        Public ReadOnly Property childNodes As IXMLDOMNodeList
            Get
                Return New IXMLDOMNodeList(Node.ChildNodes)
            End Get
        End Property

        Public ReadOnly Property firstChild As IXMLDOMNode
            Get
                Return Wrap(Node.FirstChild)
            End Get
        End Property

        Public ReadOnly Property nextSibling As IXMLDOMNode
            Get
                Return Wrap(Node.NextSibling)
            End Get
        End Property

        ' Nothing for nodes that hold no attributes, such as the document.
        Public ReadOnly Property attributes As IXMLDOMNamedNodeMap
            Get
                Return If(Node.Attributes Is Nothing, Nothing, New IXMLDOMNamedNodeMap(Node.Attributes))
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Unlike MSXML's node list, this one has no nextNode or reset, so only length, item and For
    ''' Each reach the nodes.
    ''' </summary>
    Public Class IXMLDOMNodeList
        Implements IEnumerable
        Private ReadOnly Nodes As XmlNodeList

        Friend Sub New(Nodes As XmlNodeList)
            Me.Nodes = Nodes
        End Sub

        Public ReadOnly Property length As Integer
            Get
                Return Nodes.Count
            End Get
        End Property

        ' Nothing past the end.
        Public Function item(index As Integer) As IXMLDOMNode
            Return IXMLDOMNode.Wrap(Nodes.Item(index))
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return Nodes.Cast(Of XmlNode)().Select(Function(n) IXMLDOMNode.Wrap(n)).GetEnumerator()
        End Function
    End Class

    Public Class IXMLDOMNamedNodeMap
        Private ReadOnly Map As XmlAttributeCollection

        Friend Sub New(Map As XmlAttributeCollection)
            Me.Map = Map
        End Sub

        Public ReadOnly Property length As Integer
            Get
                Return Map.Count
            End Get
        End Property

        Public Function getNamedItem(name As String) As IXMLDOMNode
            Return IXMLDOMNode.Wrap(Map.GetNamedItem(name))
        End Function
    End Class

    ''' <summary>
    ''' Only errorCode and reason are kept here; MSXML's parse error also gives line, linepos,
    ''' srcText, url and filepos, which this stub lacks.
    ''' </summary>
    Public Class IXMLDOMParseError
        Public ReadOnly Property errorCode As Integer
        Public ReadOnly Property reason As String

        Friend Sub New(errorCode As Integer, reason As String)
            Me.errorCode = errorCode
            Me.reason = reason
        End Sub
    End Class

    Public Class DOMDocument40
        Inherits IXMLDOMNode

        Public Property async As Boolean = True
        Public Property resolveExternals As Boolean
        Public ReadOnly Property parseError As New IXMLDOMParseError(0, "")

        Public Sub New()
            MyBase.New(New XmlDocument())
        End Sub

        ' Loading is always synchronous. On a parse error the document is left empty and parseError tells why.
        Public Function loadXML(bstrXML As String) As Boolean
            Dim doc As New XmlDocument With {.XmlResolver = If(resolveExternals, New XmlUrlResolver(), Nothing)}
            Try
                doc.LoadXml(bstrXML)
                _parseError = New IXMLDOMParseError(0, "")
            Catch ex As XmlException
                doc = New XmlDocument()
                ' errorCode here is the HResult of the .NET XmlException, not one of MSXML's own
                ' parse error codes, so only whether it is zero carries over.
                _parseError = New IXMLDOMParseError(ex.HResult, ex.Message)
            End Try
            Node = doc
            Return parseError.errorCode = 0
        End Function

        Public Function getElementsByTagName(tagName As String) As IXMLDOMNodeList
            Return New IXMLDOMNodeList(CType(Node, XmlDocument).GetElementsByTagName(tagName))
        End Function
    End Class

    Public Class DOMDocument40Class
        Inherits DOMDocument40
    End Class
End Namespace
