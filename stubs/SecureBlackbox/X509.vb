' Stand-in for SecureBlackbox (stubs/SecureBlackbox): certificates, certificate storages, the
' certificate validator, CRLs and OCSP responses, handing on to X509Certificate2, X509Store and X509Chain.
Imports System.Security.Cryptography.X509Certificates

Namespace SBX509
    Public Enum TSBCertificateValidity
        cvOk = 0
        cvSelfSigned = 1
        cvInvalid = 2
        cvStorageError = 3
        cvChainUnvalidated = 4
    End Enum

    Public Class TElX509Certificate
        Implements IDisposable

        Public Property Certificate As X509Certificate2

        Public Sub New()
        End Sub

        Public Sub New(ByVal certificate As X509Certificate2)
            Me.Certificate = certificate
        End Sub

        Public ReadOnly Property CertificateBinary As Byte()
            Get
                Return Certificate.RawData
            End Get
        End Property

        Public Sub SaveToBuffer(ByRef buffer As Byte())
            buffer = Certificate.RawData
        End Sub

        ' Loads a DER, PEM or PFX certificate; returns 0 when it loaded.
        Public Function LoadFromBufferAuto(ByVal buffer As Byte(), ByVal offset As Integer, ByVal size As Integer, ByVal password As String) As Integer
            Dim data(size - 1) As Byte
            Array.Copy(buffer, offset, data, 0, size)
            Certificate = New X509Certificate2(data, password, X509KeyStorageFlags.Exportable)
            Return 0
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace

Namespace SBCustomCertStorage
    Public MustInherit Class TElCustomCertStorage
        Protected ReadOnly Items As New List(Of SBX509.TElX509Certificate)

        Public Overridable ReadOnly Property Count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Public Overridable ReadOnly Property Certificates(ByVal index As Integer) As SBX509.TElX509Certificate
            Get
                Return Items(index)
            End Get
        End Property
    End Class

    Public Class TElMemoryCertStorage
        Inherits TElCustomCertStorage

        Public Sub Add(ByVal certificate As SBX509.TElX509Certificate, ByVal copyPrivateKey As Boolean)
            Items.Add(certificate)
        End Sub
    End Class
End Namespace

Namespace SBWinCertStorage
    Public Class TElStringList
        Inherits List(Of String)

        Public Sub BeginUpdate()
        End Sub

        Public Sub EndUpdate()
        End Sub
    End Class

    ' The system stores named in SystemStores, read from the current user's X509Store ("MY" is the personal store).
    Public Class TElWinCertStorage
        Inherits SBCustomCertStorage.TElCustomCertStorage

        Public ReadOnly Property SystemStores As New TElStringList

        Private Sub Refresh()
            Items.Clear()
            For Each name In SystemStores
                Dim store As New X509Store(If(name.ToUpperInvariant() = "MY", "My", name), StoreLocation.CurrentUser)
                store.Open(OpenFlags.ReadOnly Or OpenFlags.OpenExistingOnly)
                Try
                    For Each certificate In store.Certificates
                        Items.Add(New SBX509.TElX509Certificate(certificate))
                    Next
                Finally
                    store.Close()
                End Try
            Next
        End Sub

        Public Overrides ReadOnly Property Count As Integer
            Get
                Refresh()
                Return Items.Count
            End Get
        End Property
    End Class
End Namespace

Namespace SBCRL
    Public Class TElCertificateRevocationList
        Implements IDisposable

        Public Sub SaveToBuffer(ByRef buffer As Byte())
            Throw New NotSupportedException()
        End Sub

        Public Sub LoadFromBuffer(ByVal buffer As Byte())
            Throw New NotSupportedException()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace

Namespace SBCRLStorage
    Public Class TElMemoryCRLStorage
        Public Sub Add(ByVal crl As SBCRL.TElCertificateRevocationList)
            Throw New NotSupportedException()
        End Sub
    End Class
End Namespace

Namespace SBOCSPClient
    Public Class TElOCSPResponse
        Implements IDisposable

        Public Function Save(ByRef buffer As Byte(), ByVal offset As Integer, ByRef size As Integer) As Boolean
            Throw New NotSupportedException()
        End Function

        Public Sub Load(ByVal buffer As Byte(), ByVal offset As Integer, ByVal size As Integer)
            Throw New NotSupportedException()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace

Namespace SBCertValidator
    Public Enum TSBX509RevocationCheckPreference
        rcpPreferCRL
        rcpPreferOCSP
        rcpCheckBoth
    End Enum

    Public Class TElX509CertificateValidator
        Public Property OfflineMode As Boolean
        Public Property MandatoryRevocationCheck As Boolean
        Public Property RevocationCheckPreference As TSBX509RevocationCheckPreference
        Public Property CheckCRL As Boolean
        Public Property MandatoryCRLCheck As Boolean
        Public Property CheckOCSP As Boolean
        Public Property MandatoryOCSPCheck As Boolean
        Public Property CheckValidityPeriodForTrusted As Boolean
        Public Property IgnoreCAKeyUsage As Boolean
        Public Property ValidateInvalidCertificates As Boolean
        Public Property ForceCompleteChainValidationForTrusted As Boolean
        Public Property ImplicitlyTrustSelfSignedCertificates As Boolean
        Public Property IgnoreSystemTrust As Boolean

        Public Sub ClearTrustedCertificates()
            Throw New NotSupportedException()
        End Sub

        Public Sub ClearKnownCertificates()
            Throw New NotSupportedException()
        End Sub

        Public Sub ClearKnownCRLs()
            Throw New NotSupportedException()
        End Sub

        Public Sub ClearKnownOCSPResponses()
            Throw New NotSupportedException()
        End Sub

        Public Sub AddKnownCertificates(ByVal storage As SBCustomCertStorage.TElCustomCertStorage)
            Throw New NotSupportedException()
        End Sub

        Public Sub AddKnownCRLs(ByVal storage As SBCRLStorage.TElMemoryCRLStorage)
            Throw New NotSupportedException()
        End Sub

        Public Sub AddKnownOCSPResponses(ByVal response As SBOCSPClient.TElOCSPResponse)
            Throw New NotSupportedException()
        End Sub

        Public Sub Validate(ByVal certificate As SBX509.TElX509Certificate, ByVal additionalCertificates As SBCustomCertStorage.TElCustomCertStorage,
                            ByVal completeChainValidation As Boolean, ByVal resetCertificateCache As Boolean, ByVal validityMoment As Date,
                            ByRef validity As SBX509.TSBCertificateValidity, ByRef reason As Integer)
            Throw New NotSupportedException()
        End Sub
    End Class
End Namespace
