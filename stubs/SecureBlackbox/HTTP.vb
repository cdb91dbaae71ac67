' Stand-in for SecureBlackbox (stubs/SecureBlackbox): the HTTP client on HttpWebRequest, and the
' registration calls of the online CRL, OCSP and certificate retrievers.
Imports System.IO
Imports System.Net

Namespace SBHTTPSClient
    Public Class TElHTTPSClient
        Implements IDisposable

        Public Property OutputStream As Stream

        ' Fetches the URL, writes the body to OutputStream and returns the HTTP status code.
        Public Function [Get](ByVal url As String) As Integer
            Dim request = DirectCast(WebRequest.Create(url), HttpWebRequest)
            Dim response As HttpWebResponse
            Try
                response = DirectCast(request.GetResponse(), HttpWebResponse)
            Catch ex As WebException When ex.Response IsNot Nothing
                response = DirectCast(ex.Response, HttpWebResponse)
            End Try
            Using response
                Using body = response.GetResponseStream()
                    body.CopyTo(OutputStream)
                End Using
                Return CInt(response.StatusCode)
            End Using
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace

Namespace SBHTTPCRL
    Public Module Unit
        ' Online retrieval needs no registration in the stand-in: the validator reads what it is given.
        Public Sub RegisterHTTPCRLRetrieverFactory()
        End Sub
    End Module
End Namespace

Namespace SBHTTPOCSPClient
    Public Module Unit
        Public Sub RegisterHTTPOCSPClientFactory()
        End Sub
    End Module
End Namespace

Namespace SBHTTPCertRetriever
    Public Module Unit
        Public Sub RegisterHTTPCertificateRetrieverFactory()
        End Sub
    End Module
End Namespace

Namespace SBHTTPTSPClient
    ' Stand-in for the time-stamping authority that Validator names, which can't be reached from here:
    ' it contacts nothing and issues the token itself, the UTC time now over the digest of the data it is
    ' given, in HashAlgorithm (28929 = SHA-256). The token is the text "time algorithm digest"; it is
    ' not signed, since this authority has no certificate.
    Public Class TElHTTPTSPClient
        Implements IDisposable

        Public Property HTTPClient As SBHTTPSClient.TElHTTPSClient
        Public Property URL As String
        Public Property HashAlgorithm As Integer

        Private Shared Function Hash(ByVal algorithm As Integer, ByVal data As Byte()) As Byte()
            If algorithm <> 28929 Then
                Throw New NotSupportedException("Hash algorithm " & algorithm & " is not supported.")
            End If
            Return System.Security.Cryptography.SHA256.Create().ComputeHash(data)
        End Function

        Friend Function Timestamp(ByVal data As Byte()) As Byte()
            Dim token = String.Join(" ", Date.UtcNow.ToString("o", Globalization.CultureInfo.InvariantCulture), HashAlgorithm, Convert.ToBase64String(Hash(HashAlgorithm, data)))
            Return Text.Encoding.ASCII.GetBytes(token)
        End Function

        ' The time of a token that holds the digest of the data, or Nothing when it doesn't.
        Friend Shared Function Verify(ByVal token As Byte(), ByVal data As Byte()) As Date?
            Dim parts = Text.Encoding.ASCII.GetString(token).Split(" "c)
            Dim time As Date
            If parts.Length <> 3 OrElse Not Date.TryParse(parts(0), Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.RoundtripKind, time) OrElse
                    Convert.ToBase64String(Hash(CInt(parts(1)), data)) <> parts(2) Then
                Return Nothing
            End If
            Return time
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace
