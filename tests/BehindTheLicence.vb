Imports System.Net
Imports System.Reflection
Imports System.Runtime.Serialization
Imports System.Threading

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
