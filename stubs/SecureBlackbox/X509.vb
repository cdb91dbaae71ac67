' Stand-in for SecureBlackbox (stubs/SecureBlackbox): certificates, certificate storages, the
' certificate validator, CRLs and OCSP responses, handing on to X509Certificate2, X509Store and X509Chain,
' and to BouncyCastle for CRLs.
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

        Friend Property Certificate As X509Certificate2

        Public Sub New()
        End Sub

        Friend Sub New(ByVal certificate As X509Certificate2)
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
            ' Unreadable data or a wrong password makes the X509Certificate2 constructor throw
            ' here, unlike SecureBlackbox, which reports the failure as a nonzero return code; on
            ' success this stub always returns 0.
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

        ''' <summary>
        ''' copyPrivateKey is ignored in this stub: the given object itself is stored, with whatever
        ''' private key it holds, unlike SecureBlackbox, which copies the private key only when
        ''' asked.
        ''' </summary>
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

        ''' <summary>
        ''' Only reading Count reloads the stores. Certificates(index) returns what the last Count
        ''' read loaded, so Count must be read first. Loops over 0 To Count - 1 meet this rule.
        ''' </summary>
        Public Overrides ReadOnly Property Count As Integer
            Get
                Refresh()
                Return Items.Count
            End Get
        End Property
    End Class
End Namespace

Namespace SBCRL
    ' Holds an encoded CRL as validation data.
    Public Class TElCertificateRevocationList
        Implements IDisposable

        Friend Property Data As Byte()

        Friend ReadOnly Property Crl As Org.BouncyCastle.X509.X509Crl
            Get
                Return New Org.BouncyCastle.X509.X509CrlParser().ReadCrl(Data)
            End Get
        End Property

        Public Sub SaveToBuffer(ByRef buffer As Byte())
            buffer = Data
        End Sub

        Public Sub LoadFromBuffer(ByVal buffer As Byte())
            Data = buffer
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace

Namespace SBCRLStorage
    Public Class TElMemoryCRLStorage
        Friend ReadOnly Property CRLs As New List(Of SBCRL.TElCertificateRevocationList)

        Public Sub Add(ByVal crl As SBCRL.TElCertificateRevocationList)
            CRLs.Add(crl)
        End Sub
    End Class
End Namespace

Namespace SBOCSPClient
    ' Holds an encoded OCSP response as validation data.
    Public Class TElOCSPResponse
        Implements IDisposable

        Friend Property Data As Byte()

        ' Copies the response into the buffer; when the buffer is missing or too small, only sets size and returns False.
        Public Function Save(ByRef buffer As Byte(), ByVal offset As Integer, ByRef size As Integer) As Boolean
            If buffer Is Nothing OrElse buffer.Length - offset < Data.Length Then
                size = Data.Length
                Return False
            End If
            Array.Copy(Data, 0, buffer, offset, Data.Length)
            size = Data.Length
            Return True
        End Function

        Public Sub Load(ByVal buffer As Byte(), ByVal offset As Integer, ByVal size As Integer)
            Data = New Byte(size - 1) {}
            Array.Copy(buffer, offset, Data, 0, size)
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

    ' Builds the chain with X509Chain from the certificate, the given storage and the known and trusted certificates,
    ' and checks each certificate that a CA issued against a CRL of its issuer. OCSP is not checked.
    Public Class TElX509CertificateValidator
        ''' <summary>
        ''' Of these properties, this stub reads only OfflineMode, MandatoryRevocationCheck,
        ''' CheckCRL, MandatoryCRLCheck, ImplicitlyTrustSelfSignedCertificates and
        ''' IgnoreSystemTrust. Setting any of the others changes nothing here, unlike
        ''' SecureBlackbox, where they steer validation.
        ''' </summary>
        Public Property OfflineMode As Boolean
        Public Property MandatoryRevocationCheck As Boolean
        Public Property RevocationCheckPreference As TSBX509RevocationCheckPreference
        Public Property CheckCRL As Boolean = True
        Public Property MandatoryCRLCheck As Boolean
        Public Property CheckOCSP As Boolean = True
        Public Property MandatoryOCSPCheck As Boolean
        Public Property CheckValidityPeriodForTrusted As Boolean
        Public Property IgnoreCAKeyUsage As Boolean
        Public Property ValidateInvalidCertificates As Boolean
        Public Property ForceCompleteChainValidationForTrusted As Boolean
        Public Property ImplicitlyTrustSelfSignedCertificates As Boolean
        Public Property IgnoreSystemTrust As Boolean

        Private ReadOnly _trusted As New List(Of X509Certificate2)
        Private ReadOnly _known As New List(Of X509Certificate2)
        Private ReadOnly _knownCRLs As New List(Of SBCRL.TElCertificateRevocationList)
        Private ReadOnly _knownOCSPResponses As New List(Of SBOCSPClient.TElOCSPResponse)

        Public Sub ClearTrustedCertificates()
            _trusted.Clear()
        End Sub

        Public Sub ClearKnownCertificates()
            _known.Clear()
        End Sub

        Public Sub ClearKnownCRLs()
            _knownCRLs.Clear()
        End Sub

        Public Sub ClearKnownOCSPResponses()
            _knownOCSPResponses.Clear()
        End Sub

        Public Sub AddKnownCertificates(ByVal storage As SBCustomCertStorage.TElCustomCertStorage)
            For i = 0 To storage.Count - 1
                _known.Add(storage.Certificates(i).Certificate)
            Next
        End Sub

        Public Sub AddKnownCRLs(ByVal storage As SBCRLStorage.TElMemoryCRLStorage)
            _knownCRLs.AddRange(storage.CRLs)
        End Sub

        ' The chain that the last Validate built, the certificate first, and the CRLs that it used.
        Friend ReadOnly Property BuiltChain As New List(Of X509Certificate2)
        Friend ReadOnly Property UsedCRLs As New List(Of SBCRL.TElCertificateRevocationList)

        ''' <summary>
        ''' Responses added here are stored but never read by Validate in this stub, so they do not
        ''' affect the result.
        ''' </summary>
        Public Sub AddKnownOCSPResponses(ByVal response As SBOCSPClient.TElOCSPResponse)
            _knownOCSPResponses.Add(response)
        End Sub

        Private Shared Function IsSelfIssued(ByVal certificate As X509Certificate2) As Boolean
            Return certificate.SubjectName.RawData.SequenceEqual(certificate.IssuerName.RawData)
        End Function

        ' Whether the root is a trusted certificate, or (unless IgnoreSystemTrust) the system trusts the subject's chain.
        Private Function IsTrusted(ByVal root As X509Certificate2, ByVal subject As X509Certificate2) As Boolean
            Return _trusted.Any(Function(c) c.RawData.SequenceEqual(root.RawData)) OrElse
                Not IgnoreSystemTrust AndAlso New X509Chain With {.ChainPolicy = New X509ChainPolicy With {.RevocationMode = X509RevocationMode.NoCheck}}.Build(subject)
        End Function

        ' The validity at the given moment, and the reason bits of SignerUtils.X509ReasonToString.
        Public Sub Validate(ByVal certificate As SBX509.TElX509Certificate, ByVal additionalCertificates As SBCustomCertStorage.TElCustomCertStorage,
                            ByVal completeChainValidation As Boolean, ByVal resetCertificateCache As Boolean, ByVal validityMoment As Date,
                            ByRef validity As SBX509.TSBCertificateValidity, ByRef reason As Integer)
            ' The completeChainValidation and resetCertificateCache arguments are not read in this
            ' stub, unlike SecureBlackbox, where they control how much of the chain is checked and
            ' whether cached certificates are dropped.
            Dim subject = certificate.Certificate
            reason = 0
            If validityMoment < subject.NotBefore.ToUniversalTime() Then
                reason = reason Or 4
            ElseIf validityMoment > subject.NotAfter.ToUniversalTime() Then
                reason = reason Or 8
            End If
            BuiltChain.Clear()
            UsedCRLs.Clear()
            BuiltChain.Add(subject)
            If IsSelfIssued(subject) Then
                Dim trusted = ImplicitlyTrustSelfSignedCertificates OrElse IsTrusted(subject, subject)
                validity = If(reason <> 0, SBX509.TSBCertificateValidity.cvInvalid, If(trusted, SBX509.TSBCertificateValidity.cvOk, SBX509.TSBCertificateValidity.cvSelfSigned))
                Return
            End If

            Dim chain As New X509Chain
            chain.ChainPolicy.RevocationMode = X509RevocationMode.NoCheck
            chain.ChainPolicy.VerificationTime = validityMoment.ToLocalTime()
            chain.ChainPolicy.VerificationFlags = X509VerificationFlags.AllowUnknownCertificateAuthority
            chain.ChainPolicy.ExtraStore.AddRange(_known.Concat(_trusted).ToArray())
            If additionalCertificates IsNot Nothing Then
                For i = 0 To additionalCertificates.Count - 1
                    chain.ChainPolicy.ExtraStore.Add(additionalCertificates.Certificates(i).Certificate)
                Next
            End If
            chain.Build(subject)
            BuiltChain.AddRange(chain.ChainElements.Cast(Of X509ChainElement).Skip(1).Select(Function(e) e.Certificate))
            Dim root = chain.ChainElements(chain.ChainElements.Count - 1).Certificate
            If Not IsSelfIssued(root) Then
                reason = reason Or 32
            ElseIf Not IsTrusted(root, subject) Then
                reason = reason Or 32
            End If
            If CheckCRL Then
                Dim parser As New Org.BouncyCastle.X509.X509CertificateParser()
                Dim certificates = BuiltChain.Select(Function(c) parser.ReadCertificate(c.RawData)).ToList()
                For i = 0 To certificates.Count - 1
                    If IsSelfIssued(BuiltChain(i)) Then
                        Continue For
                    End If
                    Dim crl = IssuerCRL(certificates(i), If(i + 1 < certificates.Count, certificates(i + 1), Nothing))
                    If crl Is Nothing Then
                        reason = reason Or If(MandatoryCRLCheck OrElse MandatoryRevocationCheck, 128, 0)
                    Else
                        UsedCRLs.Add(crl)
                        reason = reason Or If(crl.Crl.IsRevoked(certificates(i)), 2, 0)
                    End If
                Next
            End If
            validity = If(reason = 0, SBX509.TSBCertificateValidity.cvOk, SBX509.TSBCertificateValidity.cvInvalid)
        End Sub

        ' A CRL of the certificate's issuer, signed by it: a known one, else (online) one from the certificate's
        ' CRL distribution points; Nothing when none can be had.
        Private Function IssuerCRL(ByVal certificate As Org.BouncyCastle.X509.X509Certificate, ByVal issuer As Org.BouncyCastle.X509.X509Certificate) As SBCRL.TElCertificateRevocationList
            Dim candidates = _knownCRLs.AsEnumerable()
            If Not OfflineMode Then
                candidates = candidates.Concat(DistributionPoints(certificate).Select(AddressOf Download))
            End If
            Return candidates.FirstOrDefault(Function(crl)
                                                 Try
                                                     crl.Crl.Verify(issuer.GetPublicKey())
                                                     Return crl.Crl.IssuerDN.Equivalent(certificate.IssuerDN)
                                                 Catch ex As Exception
                                                     Return False
                                                 End Try
                                             End Function)
        End Function

        ' The URIs of the certificate's CRL distribution points.
        Private Shared Function DistributionPoints(ByVal certificate As Org.BouncyCastle.X509.X509Certificate) As IEnumerable(Of String)
            Dim extension = certificate.GetExtensionValue(Org.BouncyCastle.Asn1.X509.X509Extensions.CrlDistributionPoints)
            If extension Is Nothing Then
                Return {}
            End If
            Return Org.BouncyCastle.Asn1.X509.CrlDistPoint.GetInstance(Org.BouncyCastle.Asn1.Asn1Object.FromByteArray(extension.GetOctets())).GetDistributionPoints() _
                .Where(Function(p) p.DistributionPointName?.Type = Org.BouncyCastle.Asn1.X509.DistributionPointName.FullName) _
                .SelectMany(Function(p) Org.BouncyCastle.Asn1.X509.GeneralNames.GetInstance(p.DistributionPointName.Name).GetNames()) _
                .Where(Function(n) n.TagNo = Org.BouncyCastle.Asn1.X509.GeneralName.UniformResourceIdentifier).Select(Function(n) n.Name.ToString())
        End Function

        ' The CRL at the URL, over HTTP; Nothing when it can't be had.
        Private Shared Function Download(ByVal url As String) As SBCRL.TElCertificateRevocationList
            Using body As New IO.MemoryStream, client As New SBHTTPSClient.TElHTTPSClient With {.OutputStream = body}
                Try
                    Return If(client.Get(url) = 200, New SBCRL.TElCertificateRevocationList With {.Data = body.ToArray()}, Nothing)
                Catch ex As Net.WebException
                    Return Nothing
                End Try
            End Using
        End Function
    End Class
End Namespace
