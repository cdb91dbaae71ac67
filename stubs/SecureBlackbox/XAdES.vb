' Stand-in for SecureBlackbox (stubs/SecureBlackbox): XAdES (SBXMLAdES, SBXMLAdESIntf).

Namespace SBXMLAdES
    Public Module Unit
        Public Function XAdESFormToString(ByVal form As Integer) As String
            Throw New NotSupportedException()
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

        Public Sub Generate()
            Throw New NotSupportedException()
        End Sub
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

        Public Function Validate(ByRef reasons As Integer) As TSBXAdESValidity
            Throw New NotSupportedException()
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
