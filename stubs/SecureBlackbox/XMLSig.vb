' Stand-in for SecureBlackbox (stubs/SecureBlackbox): XML signatures (SBXMLSec, SBXMLSig), written
' in the DOM of System.Xml; the algorithms that a signature names (canonicalization, signature,
' digest) are System.Security.Cryptography.Xml's, found by their URIs through CryptoConfig.
Imports System.IO
Imports System.Security.Cryptography
Imports System.Security.Cryptography.Xml
Imports System.Security.Cryptography.X509Certificates
Imports System.Xml

Namespace SBXMLSec
    Public Class TElXMLKeyInfoData
        Implements IDisposable

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class TElXMLKeyInfoX509Data
        Inherits TElXMLKeyInfoData

        Public Sub New(ByVal ownCertificate As Boolean)
        End Sub

        Public Property Certificate As SBX509.TElX509Certificate
        Public Property CertStorage As SBCustomCertStorage.TElCustomCertStorage
    End Class

    Public Class TElXMLReference
        Public Property DigestMethod As Integer
        Public Property URI As String
        Public Property URINode As SBXMLCore.TElXMLDOMNode
        Public Property URIData As Byte()

        ' Read back from a signature: its transforms and digest.
        Friend Property Transforms As New List(Of XmlElement)
        Friend Property DigestAlgorithm As String
        Friend Property DigestValue As Byte()

        Public ReadOnly Property IsURIResolved As Boolean
            Get
                Return URINode IsNot Nothing OrElse URIData IsNot Nothing
            End Get
        End Property
    End Class

    Public Class TElXMLReferenceList
        Inherits List(Of TElXMLReference)
    End Class
End Namespace

Namespace SBXMLSig
    Public Delegate Sub TSBXMLFormatElementEvent(ByVal sender As Object, ByVal element As SBXMLCore.TElXMLDOMElement, ByVal level As Integer, ByVal path As String, ByRef startTagWhitespace As String, ByRef endTagWhitespace As String)
    Public Delegate Sub TSBXMLFormatTextEvent(ByVal sender As Object, ByRef text As String, ByVal textType As Short, ByVal level As Integer, ByVal path As String)

    ' What signing and verifying share: names, algorithms, canonicalization and digests.
    Friend Module DSig
        Public Const DsNs As String = "http://www.w3.org/2000/09/xmldsig#"
        Public Const C14N As String = "http://www.w3.org/TR/2001/REC-xml-c14n-20010315"
        Public Const Enveloped As String = "http://www.w3.org/2000/09/xmldsig#enveloped-signature"
        Public Const RsaSha256 As String = "http://www.w3.org/2001/04/xmldsig-more#rsa-sha256"
        Public Const Sha256Uri As String = "http://www.w3.org/2001/04/xmlenc#sha256"

        Private ReadOnly Base64Names As String() = {"DigestValue", "SignatureValue", "X509Certificate", "EncapsulatedTimeStamp",
            "EncapsulatedX509Certificate", "EncapsulatedCRLValue", "EncapsulatedOCSPValue"}

        Public Function IsBase64Element(ByVal element As XmlElement) As Boolean
            Return Base64Names.Contains(element.LocalName)
        End Function

        Public Function DigestUri(ByVal digestMethod As Integer) As String
            If digestMethod <> 3 Then
                Throw New NotSupportedException("Digest method " & digestMethod & " is not supported.")
            End If
            Return Sha256Uri
        End Function

        ' The algorithm that the URI names, of the given kind (a hash, a signature description or a transform).
        Public Function FromUri(Of T As Class)(ByVal uri As String) As T
            Dim found = TryCast(CryptoConfig.CreateFromName(uri), T)
            If found Is Nothing Then
                Throw New NotSupportedException("Algorithm " & uri & " is not supported.")
            End If
            Return found
        End Function

        Public Function Digest(ByVal algorithm As String, ByVal data As Byte()) As Byte()
            Return FromUri(Of HashAlgorithm)(algorithm).ComputeHash(data)
        End Function

        ' The canonical octets of the element as it stands in its document (the namespaces in scope from
        ' its ancestors included), leaving out the given signature element when one is given. The method
        ' is a CanonicalizationMethod or Transform element (inclusive C14N when there is none).
        Public Function Canonicalize(ByVal element As XmlElement, Optional ByVal without As XmlElement = Nothing, Optional ByVal method As XmlElement = Nothing) As Byte()
            Dim doc As New XmlDocument With {.PreserveWhitespace = True}
            Dim copy = DirectCast(doc.ImportNode(element, True), XmlElement)
            doc.AppendChild(copy)
            Dim ancestor = TryCast(element.ParentNode, XmlElement)
            While ancestor IsNot Nothing
                For Each attribute As XmlAttribute In ancestor.Attributes
                    If attribute.NamespaceURI = "http://www.w3.org/2000/xmlns/" AndAlso copy.GetAttributeNode(attribute.LocalName, attribute.NamespaceURI) Is Nothing Then
                        Dim declaration = doc.CreateAttribute(attribute.Prefix, attribute.LocalName, attribute.NamespaceURI)
                        declaration.Value = attribute.Value
                        copy.Attributes.Append(declaration)
                    End If
                Next
                ancestor = TryCast(ancestor.ParentNode, XmlElement)
            End While
            If without IsNot Nothing Then
                For Each signature In copy.GetElementsByTagName("Signature", DsNs).Cast(Of XmlElement).ToList()
                    If signature.GetAttribute("Id") = without.GetAttribute("Id") Then
                        signature.ParentNode.RemoveChild(signature)
                    End If
                Next
            End If
            Dim transform = FromUri(Of Transform)(If(method?.GetAttribute("Algorithm"), C14N))
            If method IsNot Nothing Then
                transform.LoadInnerXml(method.ChildNodes)
            End If
            transform.LoadInput(doc)
            Using output = DirectCast(transform.GetOutput(GetType(Stream)), Stream), bytes As New MemoryStream
                output.CopyTo(bytes)
                Return bytes.ToArray()
            End Using
        End Function

        Public Function FindById(ByVal doc As XmlDocument, ByVal id As String) As XmlElement
            For Each element As XmlElement In doc.GetElementsByTagName("*")
                If element.GetAttribute("Id") = id OrElse element.GetAttribute("ID") = id OrElse element.GetAttribute("id") = id Then
                    Return element
                End If
            Next
            Return Nothing
        End Function

        Public Function Child(ByVal parent As XmlElement, ByVal localName As String, Optional ByVal namespaceURI As String = DsNs) As XmlElement
            If parent Is Nothing Then
                Return Nothing
            End If
            Return parent.ChildNodes.OfType(Of XmlElement).FirstOrDefault(Function(e) e.LocalName = localName AndAlso e.NamespaceURI = namespaceURI)
        End Function

        Public Function AddElement(ByVal parent As XmlElement, ByVal prefix As String, ByVal localName As String, ByVal namespaceURI As String, Optional ByVal text As String = Nothing) As XmlElement
            Dim element = parent.OwnerDocument.CreateElement(prefix, localName, namespaceURI)
            If Not String.IsNullOrEmpty(text) Then
                element.AppendChild(parent.OwnerDocument.CreateTextNode(text))
            End If
            parent.AppendChild(element)
            Return element
        End Function

        Public Function AddDs(ByVal parent As XmlElement, ByVal localName As String, Optional ByVal text As String = Nothing) As XmlElement
            Return AddElement(parent, "ds", localName, DsNs, text)
        End Function
    End Module

    Public Class TElXMLSigner
        Public Property SignatureType As Integer
        Public Property CanonicalizationMethod As Integer
        Public Property SignatureMethodType As Integer
        Public Property SignatureMethod As Integer
        Public Property KeyName As String
        Public Property IncludeKey As Boolean
        Public Property EnvelopingObjectID As String
        Public Property KeyData As SBXMLSec.TElXMLKeyInfoData
        Public Property XAdESProcessor As SBXMLAdESIntf.TElXAdESProcessor
        Public ReadOnly Property References As New SBXMLSec.TElXMLReferenceList

        Public Event OnFormatElement As TSBXMLFormatElementEvent
        Public Event OnFormatText As TSBXMLFormatTextEvent

        Private _key As RSA

        ' Checks what the signature needs; Save writes and computes it.
        Public Sub GenerateSignature()
            If SignatureType <> 2 OrElse CanonicalizationMethod <> 1 OrElse SignatureMethod <> 3 Then
                Throw New NotSupportedException("Only enveloped RSA-SHA256 signatures with canonical XML are supported.")
            End If
            Dim data = TryCast(KeyData, SBXMLSec.TElXMLKeyInfoX509Data)
            If data Is Nothing OrElse data.Certificate Is Nothing OrElse Not data.Certificate.Certificate.HasPrivateKey Then
                Throw New CryptographicException("The signing certificate has no private key.")
            End If
            _key = data.Certificate.Certificate.GetRSAPrivateKey()
        End Sub

        ' Writes the enveloped signature into the element, formats it, then computes digests and the signature value.
        Public Sub Save(ByVal element As SBXMLCore.TElXMLDOMElement)
            Dim target = DirectCast(element.Node, XmlElement)
            If SBXMLUtils.GetElementId(element) = "" AndAlso Not String.IsNullOrEmpty(EnvelopingObjectID) Then
                target.SetAttribute("Id", EnvelopingObjectID)
            End If
            Write(target)
        End Sub

        ' Writes the signature under the parent node: references with URIData are detached and digest
        ' that data, the others are enveloped references to elements of the parent's document.
        Friend Function Write(ByVal parent As XmlNode) As XmlElement
            If _key Is Nothing Then
                GenerateSignature()
            End If
            Dim doc = If(TryCast(parent, XmlDocument), parent.OwnerDocument)
            Dim signature = doc.CreateElement("ds", "Signature", DsNs)
            signature.SetAttribute("xmlns:ds", DsNs)
            signature.SetAttribute("Id", "Signature-" & SBRandom.SBRndGenerate(0).ToString())
            Dim signedInfo = AddDs(signature, "SignedInfo")
            AddDs(signedInfo, "CanonicalizationMethod").SetAttribute("Algorithm", C14N)
            AddDs(signedInfo, "SignatureMethod").SetAttribute("Algorithm", RsaSha256)
            Dim digestValues As New List(Of XmlElement)
            For Each ref In References
                digestValues.Add(AddReference(signedInfo, ref.URI, DigestUri(ref.DigestMethod), If(ref.URIData Is Nothing, Enveloped, Nothing), Nothing))
            Next
            AddDs(signature, "SignatureValue")
            Dim certificate = DirectCast(KeyData, SBXMLSec.TElXMLKeyInfoX509Data).Certificate
            If IncludeKey Then
                AddDs(AddDs(AddDs(signature, "KeyInfo"), "X509Data"), "X509Certificate", Convert.ToBase64String(certificate.CertificateBinary))
            End If
            Dim xades = TryCast(XAdESProcessor, SBXMLAdESIntf.TElXAdESSigner)
            Dim signedProperties As XmlElement = Nothing
            If xades IsNot Nothing Then
                signedProperties = xades.Write(AddDs(signature, "Object"), signature.GetAttribute("Id"))
                digestValues.Add(AddReference(signedInfo, "#" & signedProperties.GetAttribute("Id"), Sha256Uri, Nothing, "http://uri.etsi.org/01903#SignedProperties"))
            End If
            parent.AppendChild(signature)
            Format(signature, 1, If(TypeOf parent Is XmlElement, "/" & parent.Name, ""))

            For i = 0 To References.Count - 1
                Dim data = References(i).URIData
                If data Is Nothing Then
                    data = Canonicalize(If(References(i).URI = "", doc.DocumentElement, FindById(doc, References(i).URI.TrimStart("#"c))), signature)
                End If
                SetText(digestValues(i), Digest(DigestUri(References(i).DigestMethod), data))
            Next
            If signedProperties IsNot Nothing Then
                SetText(digestValues.Last(), Digest(Sha256Uri, Canonicalize(signedProperties)))
            End If
            SetText(Child(signature, "SignatureValue"), _key.SignData(Canonicalize(signedInfo), HashAlgorithmName.SHA256, RSASignaturePadding.Pkcs1))
            Return signature
        End Function

        Private Shared Function AddReference(ByVal signedInfo As XmlElement, ByVal uri As String, ByVal digestAlgorithm As String, ByVal transform As String, ByVal type As String) As XmlElement
            Dim reference = AddDs(signedInfo, "Reference")
            reference.SetAttribute("URI", uri)
            If type IsNot Nothing Then
                reference.SetAttribute("Type", type)
            End If
            If transform IsNot Nothing Then
                AddDs(AddDs(reference, "Transforms"), "Transform").SetAttribute("Algorithm", transform)
            End If
            AddDs(reference, "DigestMethod").SetAttribute("Algorithm", digestAlgorithm)
            Return AddDs(reference, "DigestValue")
        End Function

        ' Raises OnFormatElement and OnFormatText for the element and what it holds, and applies the whitespace that comes back.
        Private Sub Format(ByVal element As XmlElement, ByVal level As Integer, ByVal path As String)
            path &= "/" & element.Name
            Dim startTag = "", endTag = ""
            RaiseEvent OnFormatElement(Me, DirectCast(SBXMLCore.TElXMLDOMNode.Wrap(element), SBXMLCore.TElXMLDOMElement), level, path, startTag, endTag)
            If startTag <> "" Then
                element.ParentNode.InsertBefore(element.OwnerDocument.CreateWhitespace(startTag), element)
            End If
            For Each node In element.ChildNodes.Cast(Of XmlNode).ToList()
                If TypeOf node Is XmlElement Then
                    Format(DirectCast(node, XmlElement), level + 1, path)
                ElseIf TypeOf node Is XmlText Then
                    node.Value = FormatText(node.Value, element, level + 1, path)
                End If
            Next
            If endTag <> "" Then
                element.AppendChild(element.OwnerDocument.CreateWhitespace(endTag))
            End If
        End Sub

        Private Function FormatText(ByVal text As String, ByVal element As XmlElement, ByVal level As Integer, ByVal path As String) As String
            RaiseEvent OnFormatText(Me, text, CShort(If(IsBase64Element(element), 1, 0)), level, path)
            Return text
        End Function

        Private Sub SetText(ByVal element As XmlElement, ByVal value As Byte())
            Dim level = 1
            Dim path = ""
            Dim node As XmlNode = element
            While TypeOf node Is XmlElement
                path = "/" & node.Name & path
                If node.LocalName = "Signature" AndAlso node.NamespaceURI = DsNs Then
                    Exit While
                End If
                level += 1
                node = node.ParentNode
            End While
            element.AppendChild(element.OwnerDocument.CreateTextNode(FormatText(Convert.ToBase64String(value), element, level + 1, path)))
        End Sub
    End Class

    Public Class TElXMLVerifier
        Implements IDisposable

        Public Property XAdESProcessor As SBXMLAdESIntf.TElXAdESProcessor
        Public ReadOnly Property References As New SBXMLSec.TElXMLReferenceList
        Public ReadOnly Property KeyDataNeeded As Boolean
        Public ReadOnly Property KeyData As SBXMLSec.TElXMLKeyInfoData
        Public ReadOnly Property SignerKeyData As SBXMLSec.TElXMLKeyInfoData
        Public ReadOnly Property SignerCertificate As SBX509.TElX509Certificate

        Private _signature As XmlElement
        Private _signedInfo As XmlElement
        Private _signatureValue As Byte()

        ' Reads a ds:Signature: its references, its signature value, the certificates of its KeyInfo and its XAdES properties.
        Public Sub Load(ByVal signature As SBXMLCore.TElXMLDOMElement)
            _signature = TryCast(signature?.Node, XmlElement)
            _signedInfo = Child(_signature, "SignedInfo")
            If _signedInfo Is Nothing OrElse _signature.LocalName <> "Signature" Then
                Throw New FormatException("The element is not an XML signature.")
            End If
            References.Clear()
            For Each element In _signedInfo.ChildNodes.OfType(Of XmlElement).Where(Function(e) e.LocalName = "Reference")
                Dim ref As New SBXMLSec.TElXMLReference With {.URI = element.GetAttribute("URI"),
                    .DigestAlgorithm = Child(element, "DigestMethod").GetAttribute("Algorithm"),
                    .DigestValue = Convert.FromBase64String(Child(element, "DigestValue").InnerText)}
                For Each transform In element.GetElementsByTagName("Transform", DsNs).Cast(Of XmlElement)
                    ref.Transforms.Add(transform)
                Next
                References.Add(ref)
            Next
            _signatureValue = Convert.FromBase64String(Child(_signature, "SignatureValue").InnerText)

            Dim storage As New SBCustomCertStorage.TElMemoryCertStorage
            For Each certificate In _signature.GetElementsByTagName("X509Certificate", DsNs).Cast(Of XmlElement)
                storage.Add(New SBX509.TElX509Certificate(New X509Certificates.X509Certificate2(Convert.FromBase64String(certificate.InnerText))), False)
            Next
            _KeyDataNeeded = storage.Count = 0
            If Not _KeyDataNeeded Then
                _SignerCertificate = storage.Certificates(0)
                _KeyData = New SBXMLSec.TElXMLKeyInfoX509Data(False) With {.Certificate = _SignerCertificate, .CertStorage = storage}
                _SignerKeyData = _KeyData
            End If
            Dim xades = TryCast(XAdESProcessor, SBXMLAdESIntf.TElXAdESVerifier)
            If xades IsNot Nothing Then
                xades.Read(_signature, Me)
            End If
        End Sub

        ' Checks the signature value over the canonical SignedInfo with the key of KeyInfo, by the methods that SignedInfo names.
        Public Function ValidateSignature() As Boolean
            If KeyDataNeeded Then
                Return False
            End If
            Dim description = FromUri(Of SignatureDescription)(Child(_signedInfo, "SignatureMethod").GetAttribute("Algorithm"))
            Dim hash = description.CreateDigest()
            hash.ComputeHash(Canonicalize(_signedInfo, Nothing, Child(_signedInfo, "CanonicalizationMethod")))
            Return description.CreateDeformatter(SignerCertificate.Certificate.GetRSAPublicKey()).VerifySignature(hash, _signatureValue)
        End Function

        ' Checks the digest of every reference, over what ReferenceHelper resolved where it did.
        Public Function ValidateReferences() As Boolean
            For Each ref In References
                Dim data As Byte() = ref.URIData
                If data Is Nothing Then
                    Dim node = If(ref.URINode?.Node, If(ref.URI = "", _signature.OwnerDocument.DocumentElement, FindById(_signature.OwnerDocument, ref.URI.TrimStart("#"c))))
                    If TypeOf node Is XmlDocument Then
                        node = DirectCast(node, XmlDocument).DocumentElement
                    End If
                    If node Is Nothing Then
                        Return False
                    End If
                    Dim envelopes = ref.Transforms.Any(Function(t) t.GetAttribute("Algorithm") = Enveloped)
                    data = Canonicalize(DirectCast(node, XmlElement), If(envelopes, _signature, Nothing), ref.Transforms.LastOrDefault(Function(t) t.GetAttribute("Algorithm") <> Enveloped))
                End If
                If Not SBUtils.CompareContent(Digest(ref.DigestAlgorithm, data), ref.DigestValue) Then
                    Return False
                End If
            Next
            Return True
        End Function

        ' Takes the signature out of its document.
        Public Sub RemoveSignature()
            _signature.ParentNode.RemoveChild(_signature)
        End Sub

        Friend ReadOnly Property SignatureElement As XmlElement
            Get
                Return _signature
            End Get
        End Property

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace
