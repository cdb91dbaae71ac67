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

    Public Class TElXMLCertID
        Public Function IsMatch(ByVal certificate As SBX509.TElX509Certificate) As Boolean
            Throw New NotSupportedException()
        End Function
    End Class

    Public Class TElXMLCRLRef
        Public Function IsMatch(ByVal crl As SBCRL.TElCertificateRevocationList) As Boolean
            Throw New NotSupportedException()
        End Function
    End Class

    Public Class TElXMLOCSPRef
        Public Function IsMatch(ByVal response As SBOCSPClient.TElOCSPResponse) As Boolean
            Throw New NotSupportedException()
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

        Public Property XAdESVersion As Integer
        Public Property XAdESForm As Integer
        Public Property IgnoreChainValidationErrors As Boolean
        Public Property QualifyingProperties As TElXAdESQualifyingProperties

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
            Dim certDigest = AddElement(cert, prefix, "CertDigest", XadesNs)
            AddDs(certDigest, "DigestMethod").SetAttribute("Algorithm", Sha256Uri)
            AddDs(certDigest, "DigestValue", Convert.ToBase64String(Digest(Sha256Uri, certificate.RawData)))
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

        ' Reads the qualifying properties of a loaded signature, and its form from what they hold.
        Friend Sub Read(ByVal signature As XmlElement, ByVal verifier As SBXMLSig.TElXMLVerifier)
            _verifier = verifier
            _properties = signature.GetElementsByTagName("QualifyingProperties", XadesNs).OfType(Of XmlElement).FirstOrDefault()
            QualifyingProperties = Nothing
            XAdESForm = 0
            If _properties Is Nothing Then
                Return
            End If
            QualifyingProperties = New TElXAdESQualifyingProperties With {.XAdESPrefix = _properties.Prefix}
            XAdESForm = If(Has("SignaturePolicyIdentifier"), 3, If(Has("SignedProperties"), 2, 1))
        End Sub

        Private Function Has(ByVal localName As String) As Boolean
            Return _properties.GetElementsByTagName(localName, XadesNs).Count > 0
        End Function

        ' Checks that the signed properties are signed and name the signer's certificate.
        Public Function Validate(ByRef reasons As Integer) As TSBXAdESValidity
            reasons = 0
            Dim signed = _properties.GetElementsByTagName("SignedProperties", XadesNs).OfType(Of XmlElement).FirstOrDefault()
            If signed Is Nothing OrElse Not _verifier.References.Any(Function(r) r.URI = "#" & signed.GetAttribute("Id")) Then
                reasons = reasons Or 2
            End If
            Dim certDigest = _properties.GetElementsByTagName("CertDigest", XadesNs).OfType(Of XmlElement).FirstOrDefault()
            If certDigest Is Nothing Then
                reasons = reasons Or 4
            ElseIf _verifier.SignerCertificate Is Nothing OrElse Not SBUtils.CompareContent(Convert.FromBase64String(Child(certDigest, "DigestValue").InnerText),
                    Digest(Child(certDigest, "DigestMethod").GetAttribute("Algorithm"), _verifier.SignerCertificate.CertificateBinary)) Then
                reasons = reasons Or 32
            End If
            Return If(reasons = 0, TSBXAdESValidity.xsvValid, TSBXAdESValidity.xsvInvalid)
        End Function

        Public Function AddSignatureTimestamp(ByVal tspClient As SBHTTPTSPClient.TElHTTPTSPClient) As Integer
            Throw New NotSupportedException()
        End Function

        Public Function AddTimestampValidationData() As TSBXAdESValidity
            Throw New NotSupportedException()
        End Function

        Public Function AddValidationDataRefs() As TSBXAdESValidity
            Throw New NotSupportedException()
        End Function

        Public Function AddSigAndRefsTimestamp(ByVal tspClient As SBHTTPTSPClient.TElHTTPTSPClient) As Integer
            Throw New NotSupportedException()
        End Function

        Public Function AddValidationDataValues() As TSBXAdESValidity
            Throw New NotSupportedException()
        End Function

        Public Function AddArchiveTimestamp(ByVal tspClient As SBHTTPTSPClient.TElHTTPTSPClient) As Integer
            Throw New NotSupportedException()
        End Function
    End Class
End Namespace
