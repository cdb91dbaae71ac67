Imports System.IO

''' <summary>
''' Shared helpers for XML navigation, HTTP download, and turning library codes and bit masks into
''' readable text. The private constructor prevents instances.
''' </summary>
Public NotInheritable Class SignerUtils
    Private Sub New()
    End Sub

    ''' <summary>
    ''' Builds a slash-separated path from the root to el by recursing through element parents; an
    ''' element whose parent is the document gets a leading "/". A bracketed index is added only
    ''' when the parent has other elements of the same name, and it counts those that come before
    ''' el, starting at 0. Under &lt;r&gt;&lt;a/&gt;&lt;b/&gt;&lt;a/&gt;&lt;/r&gt;, the second a
    ''' gives "/r/a[1]", the first "/r/a[0]" and b "/r/b". Nothing gives an empty string, and a
    ''' parentless element gives just its name.
    ''' </summary>
    Public Shared Function GetElementNicePath(ByVal el As SBXMLCore.TElXMLDOMElement) As String
        If (el Is Nothing) Then
            Return ""
        End If

        If (Not (el.ParentNode Is Nothing)) Then
            Dim path As String = ""
            If (TypeOf el.ParentNode Is SBXMLCore.TElXMLDOMElement) Then
                path = GetElementNicePath(DirectCast(el.ParentNode, SBXMLCore.TElXMLDOMElement)) + "/"
            ElseIf (TypeOf el.ParentNode Is SBXMLCore.TElXMLDOMDocument) Then
                path = "/"
            End If

            Dim idx As Integer = 0
            Dim first_child As Boolean = False
            Dim more_children As Boolean = False

            Dim child As SBXMLCore.TElXMLDOMNode = el.ParentNode.FirstChild
            While (Not (child Is Nothing))
                ' Only element nodes with the same name count. Once el itself is passed,
                ' first_child stops idx from growing, but later matches still set more_children.
                If (child.NodeType = 1 AndAlso child.NodeName = el.NodeName) Then
                    If (child Is el) Then
                        first_child = True
                    Else
                        more_children = True
                        If (Not first_child) Then
                            idx += 1
                        End If
                    End If
                End If

                child = child.NextSibling
            End While

            path += el.NodeName
            If (more_children) Then
                path += String.Format("[{0}]", idx)
            End If

            Return path
        Else
            Return el.NodeName
        End If
    End Function

    ''' <summary>
    ''' Depth-first search, in document order, for the first element at or below node. If there is
    ''' none, the result is not an element: it is node itself when node has no children, otherwise
    ''' what the search of the last child returned. Callers must therefore test the type. node must
    ''' not be Nothing.
    ''' </summary>
    Public Shared Function GetFirstElementNode(ByVal node As SBXMLCore.TElXMLDOMNode) As SBXMLCore.TElXMLDOMNode
        If TypeOf node Is SBXMLCore.TElXMLDOMElement Then
            Return node
        End If

        Dim current_node As SBXMLCore.TElXMLDOMNode = node

        ' Searching first child node that is an element.
        Dim child As SBXMLCore.TElXMLDOMNode = node.FirstChild
        While (Not (child) Is Nothing)
            If TypeOf child Is SBXMLCore.TElXMLDOMElement Then
                Return child
            End If

            current_node = GetFirstElementNode(child)
            If TypeOf current_node Is SBXMLCore.TElXMLDOMElement Then
                Return current_node
            End If

            child = child.NextSibling
        End While

        Return current_node
    End Function

    ''' <summary>
    ''' Runs an HTTP GET with the library client into a memory stream and returns the body bytes.
    ''' Any status other than 200 throws with the URL in the message, and an empty body gives an
    ''' empty array. Finally releases the stream and the client whether the call succeeds or throws.
    ''' </summary>
    Public Shared Function DownloadData(url As String) As Byte()
        Dim httpClient = New SBHTTPSClient.TElHTTPSClient()

        Dim outStream = New MemoryStream()

        Try

            httpClient.OutputStream = outStream

            If (httpClient.Get(url) <> 200) Then
                Throw New Exception("Failed to retireve data from: " + url)
            End If

            If outStream.Length = 0 Then
                Return New Byte() {}
            Else
                ' The declared bound is Length minus 1, so the array has exactly Length elements;
                ' a 3-byte body allocates New Byte(2).
                Dim result = New Byte(CInt(outStream.Length - 1)) {}
                outStream.Position = 0
                outStream.Read(result, 0, result.Length)

                Return result
            End If

        Finally
            outStream.Close()
            httpClient.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Maps signature method codes to names. Codes not listed, such as 7, return "Unknown".
    ''' </summary>
    Public Shared Function SignatureMethodToString(ByVal sigMethod As Short) As String
        Select Case sigMethod
            Case 0 : Return "DSA-SHA1"
            Case 2 : Return "RSA-SHA1"
            Case 3 : Return "RSA-SHA256"
            Case 4 : Return "RSA-SHA384"
            Case 5 : Return "RSA-SHA512"
            Case 1 : Return "RSA-MD5"
            Case 6 : Return "RSA-RIPEMD160"
            Case 8 : Return "GOST R 34.10-94"
            Case 9 : Return "GOST R 34.10-2001"
            Case Else : Return "Unknown"
        End Select
    End Function

    ''' <summary>
    ''' Decodes a bit mask of certificate problems. Each set bit from 1 to 2048 adds its label plus
    ''' ", ", and the last two characters are then cut off. For example, 10 (2 + 8) gives "Revoked,
    ''' Expired" and 0 gives an empty string. Bits above 2048 are ignored.
    ''' </summary>
    Public Shared Function X509ReasonToString(ByVal reason As Integer) As String
        Dim str As String = ""

        If ((1 And reason) > 0) Then
            str = "Bad data, "
        End If

        If ((2 And reason) > 0) Then
            str += "Revoked, "
        End If

        If ((4 And reason) > 0) Then
            str += "Not yet valid, "
        End If

        If ((8 And reason) > 0) Then
            str += "Expired, "
        End If

        If ((16 And reason) > 0) Then
            str += "Invalid signature, "
        End If

        If ((32 And reason) > 0) Then
            str += "Unknown CA, "
        End If

        If ((64 And reason) > 0) Then
            str += "CA Unauthorized, "
        End If

        If ((128 And reason) > 0) Then
            str += "CRL not verified, "
        End If

        If ((256 And reason) > 0) Then
            str += "OCSP not verified, "
        End If

        If ((512 And reason) > 0) Then
            str += "Identity mismatch, "
        End If

        If ((1024 And reason) > 0) Then
            str += "No key usage, "
        End If

        If ((2048 And reason) > 0) Then
            str += "Blocked, "
        End If

        If (Not String.IsNullOrEmpty(str)) AndAlso str.Length > 2 Then
            Return str.Substring(0, str.Length - 2)
        Else
            Return str
        End If
    End Function

    ''' <summary>
    ''' Enum values not listed fall to "Unknown".
    ''' </summary>
    Public Shared Function X509ValidityToString(ByVal validity As SBX509.TSBCertificateValidity) As String
        Select Case validity
            Case SBX509.TSBCertificateValidity.cvOk : Return "OK"
            Case SBX509.TSBCertificateValidity.cvSelfSigned : Return "Self-signed"
            Case SBX509.TSBCertificateValidity.cvInvalid : Return "Invalid"
            Case SBX509.TSBCertificateValidity.cvStorageError : Return "Storage error"
            Case SBX509.TSBCertificateValidity.cvChainUnvalidated : Return "Chain unvalidated"
            Case Else : Return "Unknown"
        End Select
    End Function

    ''' <summary>
    ''' Enum values not listed fall to "Unknown".
    ''' </summary>
    Public Shared Function XadEsValidityToString(ByVal validity As SBXMLAdESIntf.TSBXAdESValidity) As String
        Select Case validity
            Case SBXMLAdESIntf.TSBXAdESValidity.xsvInvalid : Return "Invalid"
            Case SBXMLAdESIntf.TSBXAdESValidity.xsvIncomplete : Return "Incomplete validation"
            Case SBXMLAdESIntf.TSBXAdESValidity.xsvValid : Return "Valid"
            Case Else : Return "Unknown"
        End Select
    End Function

    ''' <summary>
    ''' Uses the same scheme as X509ReasonToString, for XAdES validation reasons. Bit 1 is tested
    ''' last, so "Internal Error" comes last whenever it is set. Bits 64 to 32768, and those above
    ''' 134217728, have no label and are dropped. For example, 5 (1 + 4) gives "No Signing
    ''' Certificate, Internal Error".
    ''' </summary>
    Public Shared Function XadEsReasonsToString(ByVal reasons As Integer) As String
        Dim str = ""

        If ((reasons And 2) > 0) Then
            str += "Not Signed, "
        End If
        If ((reasons And 4) > 0) Then
            str += "No Signing Certificate, "
        End If
        If ((reasons And 8) > 0) Then
            str += "Signing Certificate Not Signed, "
        End If
        If ((reasons And 16) > 0) Then
            str += "Signing Certificate Incomplete, "
        End If
        If ((reasons And 32) > 0) Then
            str += "Signing Certificate Invalid, "
        End If
        If ((reasons And 65536) > 0) Then
            str += "Individual Data Objects Timestamp Invalid, "
        End If
        If ((reasons And 131072) > 0) Then
            str += "Individual Data Objects Timestamp Incomplete, "
        End If
        If ((reasons And 262144) > 0) Then
            str += "All Data Objects Timestamp Invalid, "
        End If
        If ((reasons And 524288) > 0) Then
            str += "All Data Objects Timestamp Incomplete, "
        End If
        If ((reasons And 1048576) > 0) Then
            str += "Signature Timestamp Invalid, "
        End If
        If ((reasons And 2097152) > 0) Then
            str += "Signature Timestamp Incomplete, "
        End If
        If ((reasons And 4194304) > 0) Then
            str += "References Only Timestamp Invalid, "
        End If
        If ((reasons And 8388608) > 0) Then
            str += "References Only Timestamp Incomplete, "
        End If
        If ((reasons And 16777216) > 0) Then
            str += "Signature And References Timestamp Invalid, "
        End If
        If ((reasons And 33554432) > 0) Then
            str += "Signature And References Timestamp Incomplete, "
        End If
        If ((reasons And 67108864) > 0) Then
            str += "Archive Timestamp Invalid, "
        End If
        If ((reasons And 134217728) > 0) Then
            str += "Archive Timestamp Incomplete, "
        End If
        If ((reasons And 1) > 0) Then
            str += "Internal Error, "
        End If

        If (Not String.IsNullOrEmpty(str)) AndAlso str.Length > 2 Then
            Return str.Substring(0, str.Length - 2)
        Else
            Return str
        End If
    End Function

    ''' <summary>
    ''' Collects, in order, the values of every entry in rdn whose OID bytes equal s. Each value is
    ''' decoded from UTF-8, and the values are joined with " / ". Two matching entries "Sales" and
    ''' "North" give "Sales / North"; no match gives an empty string.
    ''' </summary>
    Public Shared Function GetOidValue(ByVal rdn As SBRDN.TElRelativeDistinguishedName, ByVal s() As Byte) As String
        Dim result As String = ""
        Dim count = rdn.Count()
        For i = 0 To count - 1
            If (SBUtils.CompareContent(rdn.GetOIDs(i), s)) Then
                If (Not result = "") Then
                    result = result + " / "
                End If

                result = result + SBStrUtils.UTF8ToStr(rdn.GetValues(i))
            End If
        Next

        Return result
    End Function
End Class
