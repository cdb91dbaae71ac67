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
        Public Sub RegisterHTTPCRLRetrieverFactory()
            Throw New NotSupportedException()
        End Sub
    End Module
End Namespace

Namespace SBHTTPOCSPClient
    Public Module Unit
        Public Sub RegisterHTTPOCSPClientFactory()
            Throw New NotSupportedException()
        End Sub
    End Module
End Namespace

Namespace SBHTTPCertRetriever
    Public Module Unit
        Public Sub RegisterHTTPCertificateRetrieverFactory()
            Throw New NotSupportedException()
        End Sub
    End Module
End Namespace

Namespace SBHTTPTSPClient
    Public Class TElHTTPTSPClient
        Implements IDisposable

        Public Property HTTPClient As SBHTTPSClient.TElHTTPSClient
        Public Property URL As String
        Public Property HashAlgorithm As Integer

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace
