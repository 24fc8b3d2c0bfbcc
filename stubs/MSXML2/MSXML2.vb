' Stand-in for MSXML2 (the COM library behind DOMDocument60): there is no COM here. It holds only
' the members that the report calls and hands the work to System.Xml.
Imports System.Xml

Namespace MSXML2

    Public Enum DOMNodeType
        NODE_ELEMENT = 1
        NODE_ATTRIBUTE = 2
    End Enum

    Public Interface IXMLDOMNode
        Function appendChild(ByVal newChild As IXMLDOMNode) As IXMLDOMNode
        ReadOnly Property attributes As IXMLDOMNamedNodeMap
        Property Text As String
    End Interface

    Public Interface IXMLDOMAttribute
        Inherits IXMLDOMNode
        Property nodeValue As Object
    End Interface

    Public Interface IXMLDOMProcessingInstruction
        Inherits IXMLDOMNode
    End Interface

    Public Class IXMLDOMNamedNodeMap
        Private ReadOnly m_attributes As XmlAttributeCollection

        Friend Sub New(ByVal attributes As XmlAttributeCollection)
            m_attributes = attributes
        End Sub

        Public Function setNamedItem(ByVal newItem As IXMLDOMNode) As IXMLDOMNode
            m_attributes.SetNamedItem(CType(newItem, DOMNode).Node)
            Return newItem
        End Function
    End Class

    Friend Class DOMNode
        Implements IXMLDOMAttribute, IXMLDOMProcessingInstruction

        Public ReadOnly Node As XmlNode

        Public Sub New(ByVal node As XmlNode)
            Me.Node = node
        End Sub

        Public Function appendChild(ByVal newChild As IXMLDOMNode) As IXMLDOMNode Implements IXMLDOMNode.appendChild
            Node.AppendChild(CType(newChild, DOMNode).Node)
            Return newChild
        End Function

        Public ReadOnly Property attributes As IXMLDOMNamedNodeMap Implements IXMLDOMNode.attributes
            Get
                ' A map is returned even for a node with no attribute collection, so setNamedItem
                ' then fails; MSXML returns null from attributes for such nodes.
                Return New IXMLDOMNamedNodeMap(Node.Attributes)
            End Get
        End Property

        Public Property Text As String Implements IXMLDOMNode.Text
            Get
                Return Node.InnerText
            End Get
            Set(ByVal value As String)
                Node.InnerText = value
            End Set
        End Property

        Public Property nodeValue As Object Implements IXMLDOMAttribute.nodeValue
            Get
                Return Node.Value
            End Get
            Set(ByVal value As Object)
                Node.Value = value
            End Set
        End Property
    End Class

    Public Class DOMDocument60
        Private ReadOnly m_document As New XmlDocument

        Public Function appendChild(ByVal newChild As IXMLDOMNode) As IXMLDOMNode
            m_document.AppendChild(CType(newChild, DOMNode).Node)
            Return newChild
        End Function

        ' The target "xml" is the XML declaration, which System.Xml keeps apart from processing
        ' instructions.
        Public Function createProcessingInstruction(ByVal target As String, ByVal data As String) As IXMLDOMProcessingInstruction
            If target = "xml" Then
                Dim probe As XmlDocument = New XmlDocument
                probe.LoadXml("<?xml " & data & "?><x/>")
                Return New DOMNode(m_document.ImportNode(probe.FirstChild, False))
            End If
            Return New DOMNode(m_document.CreateProcessingInstruction(target, data))
        End Function

        Public Function createNode(ByVal type As DOMNodeType, ByVal name As String, ByVal namespaceURI As String) As IXMLDOMNode
            Return New DOMNode(m_document.CreateNode(CType(type, XmlNodeType), name, namespaceURI))
        End Function

        Public Sub save(ByVal destination As String)
            m_document.Save(destination)
        End Sub
    End Class

End Namespace
