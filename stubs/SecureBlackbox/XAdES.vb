' Stand-in for SecureBlackbox (stubs/SecureBlackbox): XAdES (SBXMLAdES, SBXMLAdESIntf), written here
' since no served package does it: the qualifying properties of an XML signature, its forms and checks.
Imports System.Globalization
Imports System.Numerics
Imports System.Xml
Imports SBXMLSig.DSig

Namespace SBXMLAdES
    Public Module Unit
        Private ReadOnly FormNames As String() = {"Unknown", "XAdES", "XAdES-BES", "XAdES-EPES", "XAdES-T", "XAdES-C", "XAdES-X", "XAdES-X-L", "XAdES-A"}

        Public Function XAdESFormToString(ByVal form As Integer) As String
            Return If(form > 0 AndAlso form < FormNames.Length, FormNames(form), FormNames(0))
        End Function
    End Module

    ' A reference to validation data by its digest: IsMatch compares the digest of the data it is given.
    Public MustInherit Class TElXMLDigestRef
        Friend Property DigestAlgorithm As String
        Friend Property DigestValue As Byte()

        Protected Function Matches(ByVal data As Byte()) As Boolean
            Return data IsNot Nothing AndAlso SBUtils.CompareContent(Digest(DigestAlgorithm, data), DigestValue)
        End Function
    End Class

    Public Class TElXMLCertID
        Inherits TElXMLDigestRef

        Public Function IsMatch(ByVal certificate As SBX509.TElX509Certificate) As Boolean
            Return Matches(certificate.CertificateBinary)
        End Function
    End Class

    Public Class TElXMLCRLRef
        Inherits TElXMLDigestRef

        Public Function IsMatch(ByVal crl As SBCRL.TElCertificateRevocationList) As Boolean
            Return Matches(crl.Data)
        End Function
    End Class

    Public Class TElXMLOCSPRef
        Inherits TElXMLDigestRef

        Public Function IsMatch(ByVal response As SBOCSPClient.TElOCSPResponse) As Boolean
            Return Matches(response.Data)
        End Function
    End Class
End Namespace

Namespace SBXMLAdESIntf
    Public Enum TSBXAdESValidity
        xsvValid
        xsvIncomplete
        xsvInvalid
    End Enum

    Public Class TElXAdESEncapsulatedData
        Public Property Data As Byte()
    End Class

    Public Class TElXAdESCertificateValues
        Public Property EncapsulatedX509Certificates As List(Of TElXAdESEncapsulatedData)
    End Class

    Public Class TElXAdESCRLValues
        Public ReadOnly Property CRLs As New List(Of SBCRL.TElCertificateRevocationList)

        Public ReadOnly Property Count As Integer
            Get
                Return CRLs.Count
            End Get
        End Property
    End Class

    Public Class TElXAdESOCSPValues
        Public ReadOnly Property OCSPResponses As New List(Of SBOCSPClient.TElOCSPResponse)

        Public ReadOnly Property Count As Integer
            Get
                Return OCSPResponses.Count
            End Get
        End Property
    End Class

    Public Class TElXAdESRevocationValues
        Public Property CRLValues As TElXAdESCRLValues
        Public Property OCSPValues As TElXAdESOCSPValues
    End Class

    Public Class TElXAdESUnsignedSignatureProperties
        Public Property CertificateValues As TElXAdESCertificateValues
        Public Property RevocationValues As TElXAdESRevocationValues
    End Class

    Public Class TElXAdESUnsignedProperties
        Public ReadOnly Property UnsignedSignatureProperties As New TElXAdESUnsignedSignatureProperties
    End Class

    Public Class TElXAdESQualifyingProperties
        Public Property XAdESPrefix As String
        Public Property UnsignedProperties As TElXAdESUnsignedProperties
    End Class

    Public Class TElXAdESSigPolicyId
        Public Property Description As String
        Public Property IdentifierQualifier As Integer
    End Class

    Public Class TElXAdESPolicyId
        Public ReadOnly Property SigPolicyId As New TElXAdESSigPolicyId
    End Class

    Public Class TElXAdESTimestamp
        Public Property Time As Date
    End Class

    Public Class TElXAdESProcessor
        Implements IDisposable

        Friend Const XadesNs As String = "http://uri.etsi.org/01903/v1.3.2#"
        Friend Const Xades141Ns As String = "http://uri.etsi.org/01903/v1.4.1#"

        Public Property XAdESVersion As Integer
        Public Property XAdESForm As Integer
        Public Property IgnoreChainValidationErrors As Boolean
        Public Property QualifyingProperties As TElXAdESQualifyingProperties

        ' Writes the SHA-256 digest of the data into the element (a CertDigest or DigestAlgAndValue).
        Friend Shared Sub AddDigest(ByVal parent As XmlElement, ByVal data As Byte())
            AddDs(parent, "DigestMethod").SetAttribute("Algorithm", Sha256Uri)
            AddDs(parent, "DigestValue", Convert.ToBase64String(Digest(Sha256Uri, data)))
        End Sub

        ''' <summary>
        ''' Dispose is empty in this stub, so disposing a signer or verifier releases nothing,
        ''' whereas in SecureBlackbox Dispose frees the object's internal resources.
        ''' </summary>
        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class TElXAdESSigner
        Inherits TElXAdESProcessor

        Public ReadOnly Property PolicyId As New TElXAdESPolicyId
        Public Property SigningCertificates As SBCustomCertStorage.TElCustomCertStorage
        Public Property SigningTime As Date

        ' Fills in the structures; Write puts them into the signature.
        Public Sub Generate()
            If SigningCertificates Is Nothing OrElse SigningCertificates.Count = 0 Then
                Throw New InvalidOperationException("No signing certificate.")
            End If
            QualifyingProperties = New TElXAdESQualifyingProperties With {.XAdESPrefix = "xades"}
        End Sub

        ' Writes the qualifying properties into the signature's ds:Object; returns the SignedProperties element.
        Friend Function Write(ByVal dsObject As XmlElement, ByVal signatureId As String) As XmlElement
            If QualifyingProperties Is Nothing Then
                Generate()
            End If
            Dim prefix = QualifyingProperties.XAdESPrefix
            Dim properties = AddElement(dsObject, prefix, "QualifyingProperties", XadesNs)
            properties.SetAttribute("xmlns:" & prefix, XadesNs)
            properties.SetAttribute("Target", "#" & signatureId)
            Dim signed = AddElement(properties, prefix, "SignedProperties", XadesNs)
            signed.SetAttribute("Id", "SignedProperties-" & SBRandom.SBRndGenerate(0).ToString())
            Dim signatureProperties = AddElement(signed, prefix, "SignedSignatureProperties", XadesNs)
            AddElement(signatureProperties, prefix, "SigningTime", XadesNs, SigningTime.ToString("yyyy-MM-dd'T'HH:mm:ss'Z'", CultureInfo.InvariantCulture))
            Dim certificate = SigningCertificates.Certificates(0).Certificate
            Dim cert = AddElement(AddElement(signatureProperties, prefix, "SigningCertificate", XadesNs), prefix, "Cert", XadesNs)
            AddDigest(AddElement(cert, prefix, "CertDigest", XadesNs), certificate.RawData)
            Dim issuerSerial = AddElement(cert, prefix, "IssuerSerial", XadesNs)
            AddDs(issuerSerial, "X509IssuerName", certificate.Issuer)
            AddDs(issuerSerial, "X509SerialNumber", BigInteger.Parse("0" & certificate.SerialNumber, NumberStyles.HexNumber).ToString())
            If XAdESForm = 3 Then
                Dim policy = AddElement(AddElement(AddElement(signatureProperties, prefix, "SignaturePolicyIdentifier", XadesNs), prefix, "SignaturePolicyId", XadesNs), prefix, "SigPolicyId", XadesNs)
                Dim identifier = AddElement(policy, prefix, "Identifier", XadesNs)
                identifier.SetAttribute("Qualifier", If(PolicyId.SigPolicyId.IdentifierQualifier = 1, "OIDAsURI", "OIDAsURN"))
                AddElement(policy, prefix, "Description", XadesNs, PolicyId.SigPolicyId.Description)
            End If
            Return signed
        End Function
    End Class

    Public Delegate Sub TSBXAdESBeforeCertificateValidateEvent(ByVal sender As Object, ByVal certificate As SBX509.TElX509Certificate, ByVal validator As SBCertValidator.TElX509CertificateValidator)
    Public Delegate Sub TSBXAdESStoreCertificateEvent(ByVal sender As Object, ByVal certificate As SBX509.TElX509Certificate, ByRef uri As String)
    Public Delegate Sub TSBXAdESStoreCRLEvent(ByVal sender As Object, ByVal crl As SBCRL.TElCertificateRevocationList, ByRef uri As String)
    Public Delegate Sub TSBXAdESStoreOCSPResponseEvent(ByVal sender As Object, ByVal response As SBOCSPClient.TElOCSPResponse, ByRef uri As String)
    Public Delegate Sub TSBXAdESRetrieveCertificateEvent(ByVal sender As Object, ByVal uri As String, ByVal certId As SBXMLAdES.TElXMLCertID, ByRef certificate As SBX509.TElX509Certificate, ByRef releaseObj As Boolean)
    Public Delegate Sub TSBXAdESRetrieveCRLEvent(ByVal sender As Object, ByVal uri As String, ByVal crlRef As SBXMLAdES.TElXMLCRLRef, ByRef crl As SBCRL.TElCertificateRevocationList, ByRef releaseObj As Boolean)
    Public Delegate Sub TSBXAdESRetrieveOCSPResponseEvent(ByVal sender As Object, ByVal uri As String, ByVal ocspRef As SBXMLAdES.TElXMLOCSPRef, ByRef response As SBOCSPClient.TElOCSPResponse, ByRef releaseObj As Boolean)

    Public Class TElXAdESVerifier
        Inherits TElXAdESProcessor

        Public Property OfflineMode As Boolean
        Public Property CertificateValidator As SBCertValidator.TElX509CertificateValidator
        Public Property ValidationMoment As Date
        Public ReadOnly Property SignatureTimestamps As New List(Of TElXAdESTimestamp)

        Public ReadOnly Property SignatureTimestampCount As Integer
            Get
                Return SignatureTimestamps.Count
            End Get
        End Property

        Public Event OnBeforeCertificateValidate As TSBXAdESBeforeCertificateValidateEvent
        Public Event OnStoreCertificate As TSBXAdESStoreCertificateEvent
        Public Event OnStoreCRL As TSBXAdESStoreCRLEvent
        Public Event OnStoreOCSPResponse As TSBXAdESStoreOCSPResponseEvent
        Public Event OnRetrieveCertificate As TSBXAdESRetrieveCertificateEvent
        Public Event OnRetrieveCRL As TSBXAdESRetrieveCRLEvent
        Public Event OnRetrieveOCSPResponse As TSBXAdESRetrieveOCSPResponseEvent

        Private _properties As XmlElement
        Private _verifier As SBXMLSig.TElXMLVerifier
        Private _usedCRLs As New List(Of SBCRL.TElCertificateRevocationList)

        ' Reads the qualifying properties of a loaded signature, its validation data and time-stamps, and
        ' its form from what they hold.
        Friend Sub Read(ByVal signature As XmlElement, ByVal verifier As SBXMLSig.TElXMLVerifier)
            _verifier = verifier
            _properties = signature.GetElementsByTagName("QualifyingProperties", XadesNs).OfType(Of XmlElement).FirstOrDefault()
            QualifyingProperties = Nothing
            XAdESForm = 0
            SignatureTimestamps.Clear()
            If _properties Is Nothing Then
                Return
            End If
            QualifyingProperties = New TElXAdESQualifyingProperties With {.XAdESPrefix = _properties.Prefix}
            Dim unsigned = Child(_properties, "UnsignedProperties", XadesNs)
            If unsigned IsNot Nothing Then
                QualifyingProperties.UnsignedProperties = New TElXAdESUnsignedProperties
                Dim values = QualifyingProperties.UnsignedProperties.UnsignedSignatureProperties
                Dim certificates = Find("CertificateValues")
                If certificates IsNot Nothing Then
                    values.CertificateValues = New TElXAdESCertificateValues With {.EncapsulatedX509Certificates =
                        Encapsulated(certificates, "EncapsulatedX509Certificate").Select(Function(d) New TElXAdESEncapsulatedData With {.Data = d}).ToList()}
                End If
                Dim revocation = Find("RevocationValues")
                If revocation IsNot Nothing Then
                    values.RevocationValues = New TElXAdESRevocationValues
                    Dim crls = Child(revocation, "CRLValues", XadesNs)
                    If crls IsNot Nothing Then
                        values.RevocationValues.CRLValues = New TElXAdESCRLValues
                        values.RevocationValues.CRLValues.CRLs.AddRange(Encapsulated(crls, "EncapsulatedCRLValue").Select(Function(d) New SBCRL.TElCertificateRevocationList With {.Data = d}))
                    End If
                    Dim ocsps = Child(revocation, "OCSPValues", XadesNs)
                    If ocsps IsNot Nothing Then
                        values.RevocationValues.OCSPValues = New TElXAdESOCSPValues
                        values.RevocationValues.OCSPValues.OCSPResponses.AddRange(Encapsulated(ocsps, "EncapsulatedOCSPValue").Select(Function(d) New SBOCSPClient.TElOCSPResponse With {.Data = d}))
                    End If
                End If
                For Each timestamp In Timestamps("SignatureTimeStamp")
                    Dim time = TimestampTime(timestamp)
                    SignatureTimestamps.Add(If(time.HasValue, New TElXAdESTimestamp With {.Time = time.Value}, Nothing))
                Next
            End If
            Dim markers = {"SignedProperties", "SignaturePolicyIdentifier", "SignatureTimeStamp", "CompleteCertificateRefs", "SigAndRefsTimeStamp", "CertificateValues", "ArchiveTimeStamp"}
            XAdESForm = 1
            For i = 0 To markers.Length - 1
                If Find(markers(i)) IsNot Nothing Then
                    XAdESForm = i + 2
                End If
            Next
        End Sub

        Private Function Find(ByVal localName As String) As XmlElement
            Return _properties.GetElementsByTagName(localName, If(localName = "ArchiveTimeStamp", Xades141Ns, XadesNs)).OfType(Of XmlElement).FirstOrDefault()
        End Function

        Private Function Timestamps(ByVal localName As String) As IEnumerable(Of XmlElement)
            Return _properties.GetElementsByTagName(localName, If(localName = "ArchiveTimeStamp", Xades141Ns, XadesNs)).OfType(Of XmlElement).ToList()
        End Function

        Private Shared Function Encapsulated(ByVal parent As XmlElement, ByVal localName As String) As IEnumerable(Of Byte())
            Return parent.ChildNodes.OfType(Of XmlElement).Where(Function(e) e.LocalName = localName).Select(Function(e) Convert.FromBase64String(e.InnerText)).ToList()
        End Function

        ' The canonical octets that a time-stamp of this kind covers.
        Private Function TimestampData(ByVal timestamp As XmlElement) As Byte()
            Dim signature = _verifier.SignatureElement
            Dim covered As New List(Of XmlElement)
            Select Case timestamp.LocalName
                Case "SignatureTimeStamp"
                    covered.Add(Child(signature, "SignatureValue"))
                Case "SigAndRefsTimeStamp"
                    covered.Add(Child(signature, "SignatureValue"))
                    covered.AddRange(Timestamps("SignatureTimeStamp"))
                    covered.Add(Find("CompleteCertificateRefs"))
                    covered.Add(Find("CompleteRevocationRefs"))
                Case Else
                    covered.AddRange({Child(signature, "SignedInfo"), Child(signature, "SignatureValue"), Child(signature, "KeyInfo")})
                    Dim before = timestamp.PreviousSibling
                    Dim properties As New List(Of XmlElement)
                    While before IsNot Nothing
                        If TypeOf before Is XmlElement Then
                            properties.Insert(0, DirectCast(before, XmlElement))
                        End If
                        before = before.PreviousSibling
                    End While
                    covered.AddRange(properties)
            End Select
            Return covered.Where(Function(e) e IsNot Nothing).SelectMany(Function(e) Canonicalize(e)).ToArray()
        End Function

        Private Function TimestampTime(ByVal timestamp As XmlElement) As Date?
            Dim token = Child(timestamp, "EncapsulatedTimeStamp", XadesNs)
            Return If(token Is Nothing, Nothing, SBHTTPTSPClient.TElHTTPTSPClient.Verify(Convert.FromBase64String(token.InnerText), TimestampData(timestamp)))
        End Function

        Private Function AllTimestampsVerify(ByVal localName As String) As Boolean
            Return Timestamps(localName).All(Function(t) TimestampTime(t).HasValue)
        End Function

        ' Checks that the signed properties are signed and name the signer's certificate, and each time-stamp against its data.
        Public Function Validate(ByRef reasons As Integer) As TSBXAdESValidity
            reasons = 0
            Dim signed = Find("SignedProperties")
            If signed Is Nothing OrElse Not _verifier.References.Any(Function(r) r.URI = "#" & signed.GetAttribute("Id")) Then
                reasons = reasons Or 2
            End If
            Dim certDigest = Find("CertDigest")
            If certDigest Is Nothing Then
                reasons = reasons Or 4
            ElseIf _verifier.SignerCertificate Is Nothing OrElse Not SBUtils.CompareContent(Convert.FromBase64String(Child(certDigest, "DigestValue").InnerText),
                    Digest(Child(certDigest, "DigestMethod").GetAttribute("Algorithm"), _verifier.SignerCertificate.CertificateBinary)) Then
                reasons = reasons Or 32
            End If
            If Not AllTimestampsVerify("SignatureTimeStamp") Then
                reasons = reasons Or 1048576
            End If
            If Not AllTimestampsVerify("SigAndRefsTimeStamp") Then
                reasons = reasons Or 16777216
            End If
            If Not AllTimestampsVerify("ArchiveTimeStamp") Then
                reasons = reasons Or 67108864
            End If
            Return If(reasons = 0, TSBXAdESValidity.xsvValid, TSBXAdESValidity.xsvInvalid)
        End Function

        ' The xades:UnsignedSignatureProperties of the signature, made where it has none.
        Private Function UnsignedSignatureProperties() As XmlElement
            Dim prefix = _properties.Prefix
            Dim unsigned = If(Child(_properties, "UnsignedProperties", XadesNs), AddElement(_properties, prefix, "UnsignedProperties", XadesNs))
            Return If(Child(unsigned, "UnsignedSignatureProperties", XadesNs), AddElement(unsigned, prefix, "UnsignedSignatureProperties", XadesNs))
        End Function

        Private Function AddProperty(ByVal parent As XmlElement, ByVal localName As String, Optional ByVal text As String = Nothing) As XmlElement
            Return AddElement(parent, _properties.Prefix, localName, XadesNs, text)
        End Function

        ' Reads back a digest that AddDigest wrote.
        Private Shared Function ReadDigest(Of T As {SBXMLAdES.TElXMLDigestRef, New})(ByVal digest As XmlElement) As T
            Return New T With {.DigestAlgorithm = Child(digest, "DigestMethod").GetAttribute("Algorithm"), .DigestValue = Convert.FromBase64String(Child(digest, "DigestValue").InnerText)}
        End Function

        Private Function AddTimestamp(ByVal tspClient As SBHTTPTSPClient.TElHTTPTSPClient, ByVal localName As String, ByVal form As Integer) As Integer
            Dim timestamp As XmlElement
            If localName = "ArchiveTimeStamp" Then
                timestamp = AddElement(UnsignedSignatureProperties(), "xadesv141", localName, Xades141Ns)
                timestamp.SetAttribute("xmlns:xadesv141", Xades141Ns)
            Else
                timestamp = AddProperty(UnsignedSignatureProperties(), localName)
            End If
            timestamp.SetAttribute("Id", localName & "-" & SBRandom.SBRndGenerate(0).ToString())
            AddDs(timestamp, "CanonicalizationMethod").SetAttribute("Algorithm", C14N)
            Try
                AddProperty(timestamp, "EncapsulatedTimeStamp", Convert.ToBase64String(tspClient.Timestamp(TimestampData(timestamp))))
            Catch ex As Exception
                timestamp.ParentNode.RemoveChild(timestamp)
                Return 1
            End Try
            XAdESForm = Math.Max(XAdESForm, form)
            Return 0
        End Function

        ' Adds a signature time-stamp (XAdES-T); returns 0 when it is added.
        Public Function AddSignatureTimestamp(ByVal tspClient As SBHTTPTSPClient.TElHTTPTSPClient) As Integer
            Dim result = AddTimestamp(tspClient, "SignatureTimeStamp", 4)
            Read(_verifier.SignatureElement, _verifier)
            Return result
        End Function

        ' The time-stamps' own validation data: the stand-in authority has no certificate, so it holds when they verify.
        Public Function AddTimestampValidationData() As TSBXAdESValidity
            Return If({"SignatureTimeStamp", "SigAndRefsTimeStamp", "ArchiveTimeStamp"}.All(AddressOf AllTimestampsVerify), TSBXAdESValidity.xsvValid, TSBXAdESValidity.xsvInvalid)
        End Function

        ' Validates the signer's chain and adds references to its certificates and to the CRLs that it used (XAdES-C).
        Public Function AddValidationDataRefs() As TSBXAdESValidity
            Dim validator = If(CertificateValidator, New SBCertValidator.TElX509CertificateValidator)
            RaiseEvent OnBeforeCertificateValidate(Me, _verifier.SignerCertificate, validator)
            validator.OfflineMode = OfflineMode
            Dim validity As SBX509.TSBCertificateValidity
            Dim reason As Integer
            validator.Validate(_verifier.SignerCertificate, DirectCast(_verifier.SignerKeyData, SBXMLSec.TElXMLKeyInfoX509Data).CertStorage, True, False, Date.UtcNow, validity, reason)
            Dim valid = validity = SBX509.TSBCertificateValidity.cvOk
            If Not valid AndAlso Not IgnoreChainValidationErrors Then
                Return TSBXAdESValidity.xsvInvalid
            End If
            Dim certRefs = AddProperty(AddProperty(UnsignedSignatureProperties(), "CompleteCertificateRefs"), "CertRefs")
            For Each certificate In validator.BuiltChain
                Dim uri = ""
                RaiseEvent OnStoreCertificate(Me, New SBX509.TElX509Certificate(certificate), uri)
                Dim cert = AddProperty(certRefs, "Cert")
                If uri <> "" Then
                    cert.SetAttribute("URI", uri)
                End If
                AddDigest(AddProperty(cert, "CertDigest"), certificate.RawData)
            Next
            Dim revocationRefs = AddProperty(UnsignedSignatureProperties(), "CompleteRevocationRefs")
            _usedCRLs = validator.UsedCRLs.ToList()
            For Each crl In _usedCRLs
                Dim uri = ""
                RaiseEvent OnStoreCRL(Me, crl, uri)
                Dim crlRef = AddProperty(If(Child(revocationRefs, "CRLRefs", XadesNs), AddProperty(revocationRefs, "CRLRefs")), "CRLRef")
                AddDigest(AddProperty(crlRef, "DigestAlgAndValue"), crl.Data)
                Dim identifier = AddProperty(crlRef, "CRLIdentifier")
                If uri <> "" Then
                    identifier.SetAttribute("URI", uri)
                End If
                AddProperty(identifier, "Issuer", crl.Crl.IssuerDN.ToString())
                AddProperty(identifier, "IssueTime", crl.Crl.ThisUpdate.ToUniversalTime().ToString("yyyy-MM-dd'T'HH:mm:ss'Z'", CultureInfo.InvariantCulture))
            Next
            XAdESForm = Math.Max(XAdESForm, 5)
            Return If(valid, TSBXAdESValidity.xsvValid, TSBXAdESValidity.xsvInvalid)
        End Function

        ' Adds a time-stamp over the signature and its validation data references (XAdES-X).
        Public Function AddSigAndRefsTimestamp(ByVal tspClient As SBHTTPTSPClient.TElHTTPTSPClient) As Integer
            Return AddTimestamp(tspClient, "SigAndRefsTimeStamp", 6)
        End Function

        ' Adds the referenced certificates and CRLs themselves, got back through OnRetrieveCertificate and OnRetrieveCRL,
        ' or from KeyInfo and the CRLs that the chain validation used (XAdES-X-L).
        Public Function AddValidationDataValues() As TSBXAdESValidity
            Dim known = DirectCast(_verifier.SignerKeyData, SBXMLSec.TElXMLKeyInfoX509Data).CertStorage
            Dim values = AddProperty(UnsignedSignatureProperties(), "CertificateValues")
            Dim result = TSBXAdESValidity.xsvValid
            For Each cert In Find("CompleteCertificateRefs").GetElementsByTagName("Cert", XadesNs).OfType(Of XmlElement)
                Dim certId = ReadDigest(Of SBXMLAdES.TElXMLCertID)(Child(cert, "CertDigest", XadesNs))
                Dim certificate As SBX509.TElX509Certificate = Nothing
                Dim release As Boolean
                If cert.HasAttribute("URI") Then
                    RaiseEvent OnRetrieveCertificate(Me, cert.GetAttribute("URI"), certId, certificate, release)
                End If
                If certificate Is Nothing Then
                    certificate = Enumerable.Range(0, known.Count).Select(Function(i) known.Certificates(i)).FirstOrDefault(AddressOf certId.IsMatch)
                End If
                If certificate Is Nothing Then
                    result = TSBXAdESValidity.xsvIncomplete
                Else
                    AddProperty(values, "EncapsulatedX509Certificate", Convert.ToBase64String(certificate.CertificateBinary))
                End If
            Next
            Dim revocationValues = AddProperty(UnsignedSignatureProperties(), "RevocationValues")
            For Each ref In Find("CompleteRevocationRefs").GetElementsByTagName("CRLRef", XadesNs).OfType(Of XmlElement).ToList()
                Dim crlRef = ReadDigest(Of SBXMLAdES.TElXMLCRLRef)(Child(ref, "DigestAlgAndValue", XadesNs))
                Dim identifier = Child(ref, "CRLIdentifier", XadesNs)
                Dim crl As SBCRL.TElCertificateRevocationList = Nothing
                Dim release As Boolean
                If identifier IsNot Nothing AndAlso identifier.HasAttribute("URI") Then
                    RaiseEvent OnRetrieveCRL(Me, identifier.GetAttribute("URI"), crlRef, crl, release)
                End If
                crl = If(crl, _usedCRLs.FirstOrDefault(AddressOf crlRef.IsMatch))
                If crl Is Nothing Then
                    result = TSBXAdESValidity.xsvIncomplete
                Else
                    AddProperty(If(Child(revocationValues, "CRLValues", XadesNs), AddProperty(revocationValues, "CRLValues")), "EncapsulatedCRLValue", Convert.ToBase64String(crl.Data))
                End If
            Next
            XAdESForm = Math.Max(XAdESForm, 7)
            Return result
        End Function

        ' Adds an archive time-stamp over the signature and all its properties (XAdES-A).
        Public Function AddArchiveTimestamp(ByVal tspClient As SBHTTPTSPClient.TElHTTPTSPClient) As Integer
            Return AddTimestamp(tspClient, "ArchiveTimeStamp", 8)
        End Function
    End Class
End Namespace
