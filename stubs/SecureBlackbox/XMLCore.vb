' Stand-in for SecureBlackbox (stubs/SecureBlackbox): the XML DOM units SBXMLCore and SBXMLUtils,
' handing on to System.Xml. One wrapper object stands for each XmlNode, so wrappers compare with Is.
Imports System.IO
Imports System.Runtime.CompilerServices
Imports System.Text.RegularExpressions
Imports System.Xml

Namespace SBXMLCore
    Public Class TElXMLDOMNode
        Private Shared ReadOnly Wrappers As New ConditionalWeakTable(Of XmlNode, TElXMLDOMNode)

        Friend ReadOnly Property Node As XmlNode

        Protected Sub New(ByVal node As XmlNode)
            Me.Node = node
            Wrappers.Add(node, Me)
        End Sub

        Friend Shared Function Wrap(ByVal node As XmlNode) As TElXMLDOMNode
            Dim found As TElXMLDOMNode = Nothing
            If node Is Nothing OrElse Wrappers.TryGetValue(node, found) Then
                Return found
            End If
            Return If(TypeOf node Is XmlElement, New TElXMLDOMElement(node),
                If(TypeOf node Is XmlDocument, New TElXMLDOMDocument(DirectCast(node, XmlDocument)),
                If(TypeOf node Is XmlDocumentType, New TElXMLDOMDocumentType(node), New TElXMLDOMNode(node))))
        End Function

        Public ReadOnly Property FirstChild As TElXMLDOMNode
            Get
                Return Wrap(Node.FirstChild)
            End Get
        End Property

        Public ReadOnly Property NextSibling As TElXMLDOMNode
            Get
                Return Wrap(Node.NextSibling)
            End Get
        End Property

        Public ReadOnly Property ParentNode As TElXMLDOMNode
            Get
                Return Wrap(Node.ParentNode)
            End Get
        End Property

        Public ReadOnly Property NodeType As Short
            Get
                Return CShort(Node.NodeType)
            End Get
        End Property

        Public ReadOnly Property NodeName As String
            Get
                Return Node.Name
            End Get
        End Property

        Public Function AppendChild(ByVal child As TElXMLDOMNode) As TElXMLDOMNode
            Node.AppendChild(child.Node)
            Return child
        End Function
    End Class

    Public Class TElXMLDOMElement
        Inherits TElXMLDOMNode

        Friend Sub New(ByVal node As XmlNode)
            MyBase.New(node)
        End Sub

        Public Property AttribStrings(ByVal name As String) As String
            Get
                Return DirectCast(Node, XmlElement).GetAttribute(name)
            End Get
            Set(ByVal value As String)
                DirectCast(Node, XmlElement).SetAttribute(name, value)
            End Set
        End Property
    End Class

    Public Class TElXMLDOMDocumentType
        Inherits TElXMLDOMNode

        Friend Sub New(ByVal node As XmlNode)
            MyBase.New(node)
        End Sub

        Public ReadOnly Property SystemId As String
            Get
                Return DirectCast(Node, XmlDocumentType).SystemId
            End Get
        End Property

        ' Parses the document again with the given text as its external DTD, so that entities,
        ' default attributes and ID attributes that the DTD declares take effect.
        Public Sub ResolveExternalDTD(ByVal dtd As String)
            Dim owner = DirectCast(Wrap(Node.OwnerDocument), TElXMLDOMDocument)
            owner.Reload(New DtdResolver(dtd))
        End Sub

        Friend Class DtdResolver
            Inherits XmlResolver

            Private ReadOnly _dtd As String

            Public Sub New(ByVal dtd As String)
                _dtd = dtd
            End Sub

            Public Overrides Function GetEntity(ByVal absoluteUri As Uri, ByVal role As String, ByVal ofObjectToReturn As Type) As Object
                Return New MemoryStream(Text.Encoding.UTF8.GetBytes(_dtd))
            End Function
        End Class
    End Class

    Public Class TElXMLDOMDocument
        Inherits TElXMLDOMNode
        Implements IDisposable

        Private _source As Byte()

        Public Sub New()
            Me.New(New XmlDocument With {.PreserveWhitespace = True})
        End Sub

        Friend Sub New(ByVal document As XmlDocument)
            MyBase.New(document)
        End Sub

        Friend ReadOnly Property Document As XmlDocument
            Get
                Return DirectCast(Node, XmlDocument)
            End Get
        End Property

        Public Sub LoadFromStream(ByVal stream As Stream, Optional ByVal preserveWhitespace As Boolean = True, Optional ByVal keepDocumentType As Boolean = True)
            Using copy As New MemoryStream
                stream.CopyTo(copy)
                _source = copy.ToArray()
            End Using
            Try
                Reload(Nothing)
            Catch ex As XmlException
                ' The external DTD is not read here, and may declare the entities that the document uses:
                ' each reference stays as it stands until ResolveExternalDTD. Without an external DTD, the
                ' reference is refused as before.
                Dim names = Regex.Matches(Text.Encoding.UTF8.GetString(_source), "&([\w.:-]+);").Cast(Of Match).Select(Function(m) m.Groups(1).Value)
                Dim declarations = String.Concat(names.Except({"amp", "lt", "gt", "apos", "quot"}).Select(Function(name) "<!ENTITY " & name & " """">"))
                Document.RemoveAll()
                Using reader As New XmlTextReader(New MemoryStream(_source)) With {.DtdProcessing = DtdProcessing.Parse,
                        .EntityHandling = EntityHandling.ExpandCharEntities, .XmlResolver = New TElXMLDOMDocumentType.DtdResolver(declarations)}
                    Document.Load(reader)
                End Using
            End Try
        End Sub

        Friend Sub Reload(ByVal resolver As XmlResolver)
            Dim settings As New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Parse, .XmlResolver = resolver}
            Document.RemoveAll()
            Using reader = XmlReader.Create(New MemoryStream(_source), settings)
                Document.Load(reader)
            End Using
        End Sub

        Public Sub SaveToStream(ByVal stream As Stream)
            Document.Save(stream)
        End Sub

        Public ReadOnly Property DocumentElement As TElXMLDOMElement
            Get
                Return DirectCast(Wrap(Document.DocumentElement), TElXMLDOMElement)
            End Get
        End Property

        Public ReadOnly Property DocumentType As TElXMLDOMDocumentType
            Get
                Return DirectCast(Wrap(Document.DocumentType), TElXMLDOMDocumentType)
            End Get
        End Property

        Public Function CreateElementNS(ByVal namespaceURI As String, ByVal qualifiedName As String) As TElXMLDOMElement
            Return DirectCast(Wrap(Document.CreateElement(qualifiedName, namespaceURI)), TElXMLDOMElement)
        End Function

        Public Function SelectNodes(ByVal xpath As String, ByVal namespaces As TElXMLNamespaceMap) As TElXMLNodeSet
            Return New TElXMLNodeSet(Document.SelectNodes(xpath, namespaces.ToManager(Document.NameTable)))
        End Function

        ''' <summary>
        ''' Dispose is empty in this stub, so disposing the document releases nothing, whereas the
        ''' library's TElXMLDOMDocument frees its internal resources when disposed.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class TElXMLNamespaceMap
        Private ReadOnly _namespaces As New Dictionary(Of String, String)

        Public Sub AddNamespace(ByVal prefix As String, ByVal uri As String)
            _namespaces(prefix) = uri
        End Sub

        Friend Function ToManager(ByVal names As XmlNameTable) As XmlNamespaceManager
            Dim manager As New XmlNamespaceManager(names)
            For Each pair In _namespaces
                manager.AddNamespace(pair.Key, pair.Value)
            Next
            Return manager
        End Function
    End Class

    Public Class TElXMLNodeSet
        Implements IDisposable

        Private ReadOnly _nodes As XmlNodeList

        Friend Sub New(ByVal nodes As XmlNodeList)
            _nodes = nodes
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _nodes.Count
            End Get
        End Property

        Public ReadOnly Property Node(ByVal index As Integer) As TElXMLDOMNode
            Get
                Return TElXMLDOMNode.Wrap(_nodes(index))
            End Get
        End Property

        ''' <summary>
        ''' Dispose is empty in this stub, so disposing a node set releases nothing, whereas the
        ''' library's node set frees its internal resources when disposed.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace

Namespace SBXMLUtils
    Public Module Unit
        Public Function GetElementId(ByVal element As SBXMLCore.TElXMLDOMElement) As String
            For Each name In {"Id", "ID", "id"}
                Dim value = element.AttribStrings(name)
                If Not String.IsNullOrEmpty(value) Then
                    Return value
                End If
            Next
            Return ""
        End Function

        ' The first element below (or at) the given one with this local name and namespace.
        Public Function FindElementByName(ByVal element As SBXMLCore.TElXMLDOMElement, ByVal localName As String, ByVal namespaceURI As String) As SBXMLCore.TElXMLDOMElement
            Dim node = DirectCast(element.Node, XmlElement)
            If node.LocalName = localName AndAlso node.NamespaceURI = namespaceURI Then
                Return element
            End If
            Dim found = node.GetElementsByTagName(localName, namespaceURI)
            Return If(found.Count = 0, Nothing, DirectCast(SBXMLCore.TElXMLDOMNode.Wrap(found(0)), SBXMLCore.TElXMLDOMElement))
        End Function
    End Module
End Namespace
