Imports System.IO
Imports System.Net
Imports System.Reflection
Imports System.Runtime.Serialization
Imports System.Security.Cryptography.X509Certificates
Imports System.Threading
Imports System.Windows.Forms

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Tests begin behind the licence check: the objects are made without their constructors, and
' Validator gets the one field that its constructor sets after the check.
Friend Module BehindTheLicence

    Function NewSigner() As Daldevik.Xades.Signer
        Return DirectCast(FormatterServices.GetUninitializedObject(GetType(Daldevik.Xades.Signer)), Daldevik.Xades.Signer)
    End Function

    Function NewValidator() As Daldevik.Xades.IValidator
        Dim validator = FormatterServices.GetUninitializedObject(GetType(Daldevik.Xades.Validator))
        GetType(Daldevik.Xades.Validator).GetField("_certificateValidator", BindingFlags.NonPublic Or BindingFlags.Instance) _
            .SetValue(validator, New SBCertValidator.TElX509CertificateValidator)
        Return DirectCast(validator, Daldevik.Xades.IValidator)
    End Function

    Private ReadOnly _certificates As New Dictionary(Of String, X509Certificate2)
    Private ReadOnly _crls As New Dictionary(Of String, Byte()())

    Sub Run(command As String, arguments As String)
        Using process = Diagnostics.Process.Start(New ProcessStartInfo(command, arguments) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
            process.StandardOutput.ReadToEnd()
            process.WaitForExit()
            If process.ExitCode <> 0 Then
                Throw New Exception(command & " failed: " & process.StandardError.ReadToEnd())
            End If
        End Using
    End Sub

    ' A certificate with its private key in the personal store, put there as a user does (openssl, certmgr):
    ' self-signed (and trusted, certmgr -add -c Trust, unless trusted is False), issued by a certificate
    ' authority that the store doesn't hold, or, with crlUrl, issued by one
    ' that the user trusts (certmgr -add -c Trust) and naming crlUrl as its CRL distribution point. Mono reads
    ' back only some keys from its store, so another key is made, a few times at most, until the store gives it
    ' back; the certificate is the store's, with its private key.
    Function TestCertificate(Optional withUnknownIssuer As Boolean = False, Optional crlUrl As String = Nothing, Optional trusted As Boolean = True) As X509Certificate2
        Dim kind = If(crlUrl, withUnknownIssuer.ToString() & trusted.ToString())
        Dim attempts = 0
        While Not _certificates.ContainsKey(kind)
            attempts += 1
            Dim folder = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
            Dim file = Function(name As String) Path.Combine(folder, name)
            Dim subject = "/CN=Daldevik Test Signer " & Path.GetFileName(folder)
            If withUnknownIssuer OrElse crlUrl IsNot Nothing Then
                Run("openssl", String.Format("req -x509 -newkey rsa:2048 -nodes -days 30 -subj ""/CN={0} Test CA {1}"" -keyout {2} -out {3}", If(crlUrl Is Nothing, "Unknown", "Trusted"), Path.GetFileName(folder), file("ca.key"), file("ca.pem")))
                Run("openssl", String.Format("req -new -newkey rsa:2048 -nodes -subj ""{0}"" -keyout {1} -out {2}", subject, file("key.pem"), file("cert.csr")))
                IO.File.WriteAllText(file("ext.cnf"), If(crlUrl Is Nothing, "", "crlDistributionPoints=URI:" & crlUrl))
                Run("openssl", String.Format("x509 -req -days 30 -in {0} -CA {1} -CAkey {2} -CAcreateserial -extfile {3} -out {4}", file("cert.csr"), file("ca.pem"), file("ca.key"), file("ext.cnf"), file("cert.pem")))
            Else
                Run("openssl", String.Format("req -x509 -newkey rsa:2048 -nodes -days 30 -subj ""{0}"" -keyout {1} -out {2}", subject, file("key.pem"), file("cert.pem")))
            End If
            Run("openssl", String.Format("pkcs12 -export -inkey {0} -in {1} -out {2} -passout pass:secret -certpbe PBE-SHA1-3DES -keypbe PBE-SHA1-3DES -macalg sha1", file("key.pem"), file("cert.pem"), file("cert.pfx")))
            Run("openssl", String.Format("x509 -in {0} -outform der -out {1}", file("cert.pem"), file("cert.cer")))
            Run("certmgr", "-importKey -c -p secret My " & file("cert.pfx"))
            Run("certmgr", "-add -c My " & file("cert.cer"))
            If trusted AndAlso Not withUnknownIssuer AndAlso crlUrl Is Nothing Then
                Run("certmgr", "-add -c Trust " & file("cert.cer"))
            End If
            If crlUrl IsNot Nothing Then
                Run("openssl", String.Format("x509 -in {0} -outform der -out {1}", file("ca.pem"), file("ca.cer")))
                Run("certmgr", "-add -c Trust " & file("ca.cer"))
                ' The authority's CRLs with openssl ca: one that lists nothing, then one that lists the certificate.
                IO.File.WriteAllText(file("index.txt"), "")
                IO.File.WriteAllText(file("ca.cnf"), "[ca]" & vbLf & "default_ca=test" & vbLf & "[test]" & vbLf & "database=" & file("index.txt") & vbLf & "default_md=sha256" & vbLf & "default_crl_days=30" & vbLf)
                Dim ca = String.Format("ca -config {0} -keyfile {1} -cert {2} ", file("ca.cnf"), file("ca.key"), file("ca.pem"))
                Run("openssl", ca & "-gencrl -out " & file("empty.crl"))
                Run("openssl", ca & "-revoke " & file("cert.pem"))
                Run("openssl", ca & "-gencrl -out " & file("revoked.crl"))
                _crls(crlUrl) = {IO.File.ReadAllBytes(file("empty.crl")), IO.File.ReadAllBytes(file("revoked.crl"))}
            End If
            Dim store As New X509Store(StoreName.My, StoreLocation.CurrentUser)
            store.Open(OpenFlags.ReadOnly)
            Dim stored = store.Certificates.Find(X509FindType.FindByThumbprint, New X509Certificate2(file("cert.cer")).Thumbprint, False)(0)
            store.Close()
            If attempts = 5 OrElse stored.HasPrivateKey Then
                _certificates(kind) = stored
            End If
        End While
        Return _certificates(kind)
    End Function

    ' The CRL of the authority behind TestCertificate(crlUrl:=crlUrl), listing nothing or listing that certificate.
    Function TestCrl(crlUrl As String, listingTheCertificate As Boolean) As Byte()
        Return _crls(crlUrl)(If(listingTheCertificate, 1, 0))
    End Function

    ' Picks the certificate in the dialog that Signer shows, as a user does: selects its row and presses OK (or Cancel).
    Sub PickInDialog(certificate As X509Certificate2, Optional pressOk As Boolean = True)
        Dim clock As New System.Windows.Forms.Timer With {.Interval = 200}
        AddHandler clock.Tick, Sub()
                                   For Each form As Form In Application.OpenForms
                                       Dim list = form.Controls.OfType(Of ListView).FirstOrDefault()
                                       If list Is Nothing Then Continue For
                                       clock.Stop()
                                       For Each item As ListViewItem In list.Items
                                           item.Selected = DirectCast(item.Tag, X509Certificate2).Thumbprint = certificate.Thumbprint
                                       Next
                                       Dim buttons = form.Controls.OfType(Of FlowLayoutPanel).First().Controls.OfType(Of Button)
                                       buttons.First(Function(b) b.Text = If(pressOk, "OK", "Cancel")).PerformClick()
                                       Exit For
                                   Next
                               End Sub
        clock.Start()
    End Sub

    ' Signs the source to the destination, picking the test certificate in the dialog, and checks Sign's answer.
    Function SignTo(source As String, destination As String, Optional withUnknownIssuer As Boolean = False, Optional crlUrl As String = Nothing, Optional trusted As Boolean = True) As String
        Dim result As String = Nothing
        PickInDialog(TestCertificate(withUnknownIssuer, crlUrl, trusted))
        Assert.True(NewSigner().Sign(source, destination, result), result)
        Assert.Equal("You have successfully signed the document. The file was saved at " & destination, result)
        Return destination
    End Function

    ' Validator's answer, result text and error code, for the file.
    Function Validate(file As String) As Tuple(Of String, Integer)
        Dim result As String = Nothing
        Dim code As Integer = -1
        NewValidator().ValidateSignature(file, result, code)
        Return Tuple.Create(result, code)
    End Function

    Function Upgrade(file As String) As Tuple(Of String, Integer)
        Dim result As String = Nothing
        Dim code As Integer = -1
        NewValidator().UpgradeSignature(file, result, code)
        Return Tuple.Create(result, code)
    End Function

    ' Serves the given paths on 127.0.0.1 (404 for any other) until the returned listener is closed.
    Function Serve(files As Dictionary(Of String, Byte()), ByRef baseUrl As String) As HttpListener
        Dim listener As HttpListener = Nothing
        Dim port = 0
        For port = 18080 To 18180
            Try
                listener = New HttpListener
                listener.Prefixes.Add(String.Format("http://127.0.0.1:{0}/", port))
                listener.Start()
                Exit For
            Catch ex As HttpListenerException
                listener = Nothing
            End Try
        Next
        baseUrl = String.Format("http://127.0.0.1:{0}/", port)
        Dim server = listener
        Dim worker As New Thread(Sub()
                                     While server.IsListening
                                         Try
                                             Dim context = server.GetContext()
                                             Dim body As Byte() = Nothing
                                             If files.TryGetValue(context.Request.Url.AbsolutePath, body) Then
                                                 context.Response.OutputStream.Write(body, 0, body.Length)
                                             Else
                                                 context.Response.StatusCode = 404
                                             End If
                                             context.Response.Close()
                                         Catch ex As Exception
                                             Exit While
                                         End Try
                                     End While
                                 End Sub) With {.IsBackground = True}
        worker.Start()
        Return listener
    End Function

End Module
