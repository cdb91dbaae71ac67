Imports SBX509
Imports SBXMLCore
Imports SBXMLSig
Imports SBXMLSec
Imports SBXMLAdESIntf
Imports SBCustomCertStorage
Imports SBPDF
Imports System.IO
Imports System.Security.Cryptography.X509Certificates

''' <summary>
''' Signs one file per Sign call with a certificate the user picks, choosing an XML, PDF or
''' office-document path by file extension. Sign stores the paths and the certificate in fields, and
''' the private signing methods then read those fields. Each path reports failure through the ByRef
''' result text instead of throwing.
''' </summary>
Public Class Signer

    ''' <summary>
    ''' Records that the shared constructor has attached the resolve handler.
    ''' </summary>
    Private Shared ReadOnly Initialized As Boolean
    ''' <summary>
    ''' Runs once, before the first Signer is created, so the handler is in place before the
    ''' instance constructor calls into the libraries.
    ''' </summary>
    Shared Sub New()
        If Not Initialized Then
            AddHandler AppDomain.CurrentDomain.AssemblyResolve, AddressOf AssemblyResolve
            Initialized = True
        End If
    End Sub
    ''' <summary>
    ''' Answers the runtime's request for an assembly it could not find by loading it from an
    ''' embedded resource. The simple name before the first comma of the requested full name goes
    ''' into the resource pattern, so a request for "SBXMLSig, Version=..." looks up
    ''' "Daldevik.Xades.SBXMLSig.dll". Returns Nothing when no such resource exists, so the normal
    ''' load failure goes on.
    ''' </summary>
    Private Shared Function AssemblyResolve(ByVal sender As Object, ByVal e As ResolveEventArgs) As System.Reflection.Assembly

        Const formatString As String = "Daldevik.Xades.{0}.dll"

        Dim assemblyName = String.Format(formatString, e.Name.Split(","c)(0))
        Dim executingAssembly = System.Reflection.Assembly.GetExecutingAssembly()

        Using stream = executingAssembly.GetManifestResourceStream(assemblyName)

            Return If(stream IsNot Nothing, System.Reflection.Assembly.Load(ToBytes(stream)), Nothing)

        End Using

    End Function
    ''' <summary>
    ''' Reads a stream to its end into a byte array. A seekable stream's length presizes the
    ''' MemoryStream, and Convert.ToInt32 throws for lengths above Integer.MaxValue. Otherwise
    ''' capacity starts at 0 and grows. The loop writes every chunk, including the last zero-byte
    ''' read, and stops once Read returns 0.
    ''' </summary>
    Private Shared Function ToBytes(instance As Stream) As Byte()

        Dim length As Integer = If(instance.CanSeek, Convert.ToInt32(instance.Length), 0)

        Using result As New MemoryStream(length)
            ' New Byte(4096) declares an upper bound, so the buffer holds 4097 bytes.
            Dim buffer = New Byte(4096) {}

            Dim count As Integer
            Do

                count = instance.Read(buffer, 0, buffer.Length)
                result.Write(buffer, 0, count)

            Loop While count > 0

            Return result.ToArray()

        End Using
    End Function

    ''' <summary>
    ''' Set by Sign on every call and read by the format-specific signing methods.
    ''' </summary>
    Private _srcFile As String
    Private _destFile As String

    ''' <summary>
    ''' The signing certificate in the library's own form, found by SelectCertificate in the Windows
    ''' personal store. Every signing path passes this object to the library.
    ''' </summary>
    Private _certificate As TElX509Certificate = Nothing

    ''' <summary>
    ''' The certificate picked in the platform dialog; it is used only to locate the matching
    ''' library certificate.
    ''' </summary>
    Private _certificate2 As X509Certificate2 = Nothing

    ''' <summary>
    ''' Each instance sets the library licence, initialises the office, PDF and PAdES modules, and
    ''' registers the HTTP retrievers for CRLs, OCSP and certificates before any signing runs.
    ''' </summary>
    Public Sub New()
        SBUtils.SetLicenseKey(My.Resources.LK_SBB)

        SBOfficeSecurity.Initialize()
        SBPDF.Initialize()
        SBPAdES.Initialize()
        SBPDFSecurity.Initialize()
        SBHTTPCRL.RegisterHTTPCRLRetrieverFactory()
        SBHTTPOCSPClient.RegisterHTTPOCSPClientFactory()
        SBHTTPCertRetriever.RegisterHTTPCertificateRetrieverFactory()
    End Sub


    ''' <summary>
    ''' Public entry point: it stores the paths, asks for a certificate, then signs by file type. It
    ''' returns True only on success, and then result holds a message naming the destination;
    ''' otherwise result holds the failure reason. Any exception that escapes, such as the wrapped
    ''' one from LetUserChooseCertificate, becomes a message with its inner exception's text on a
    ''' new line.
    ''' </summary>
    Public Function Sign(ByVal srcFile As String, ByVal destFile As String, ByRef result As String) As Boolean

        Try

            _srcFile = srcFile
            _destFile = destFile
            ' Reached when the dialog was cancelled or no store certificate matched the choice.
            If Not SelectCertificate() Then
                result = "No certicate selected."
                Return False
            End If

            If SignDocument(result) Then
                result = "You have successfully signed the document. The file was saved at " + _destFile
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            result = "Error during signature creation: " + vbCrLf + ex.Message
            If ex.InnerException IsNot Nothing Then
                result += vbCrLf + ex.InnerException.Message
            End If
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The extension test ignores case, so "Report.PDF" goes to SignPdf. Any other extension, or
    ''' none, goes to SignOffice, which rejects formats it does not recognise.
    ''' </summary>
    Private Function SignDocument(ByRef result As String) As Boolean

        Dim extension = Path.GetExtension(_srcFile)
        If extension.ToLower.Equals(".xml") Then
            Return SignXml(result)
        ElseIf extension.ToLower.Equals(".pdf") Then
            Return SignPdf(result)
        Else
            Return SignOffice(result)
        End If

    End Function
    ''' <summary>
    ''' Loads the source XML, resolves any external DTD, builds the signer and XAdES properties,
    ''' writes the Signature into the root element and saves the whole document to the destination.
    ''' Each stage has its own catch that sets result and returns False. A failure while loading or
    ''' signing therefore writes no destination file.
    ''' </summary>
    Private Function SignXml(ByRef result As String) As Boolean
        Try
            Using doc As New TElXmlDomDocument
                '
                ' Load the document from the phisical file.
                '
                Dim fStream As FileStream = Nothing
                ' fStream is reused for the output file below. Closing it in Finally frees the
                ' source before the destination, possibly the same path, is opened with
                ' FileMode.Create.
                Try
                    fStream = New FileStream(_srcFile, FileMode.Open, FileAccess.Read)
                    doc.LoadFromStream(fStream, True, True)
                Catch ex As Exception
                    result = "Failed to load XML document: " + vbCrLf + ex.Message
                    Return False
                Finally
                    If fStream IsNot Nothing Then
                        fStream.Close()
                    End If
                End Try

                '
                ' Here we resolve the document type definition, 
                ' otherwise the signature verification might fail.
                '
                If doc.DocumentType IsNot Nothing AndAlso Not String.IsNullOrEmpty(doc.DocumentType.SystemId) Then
                    ' Fetches the DTD from its system identifier and decodes it as UTF-8.
                    ' DownloadData throws for any HTTP status other than 200, and that exception
                    ' lands in this method's outer catch.
                    Dim data As Byte() = SignerUtils.DownloadData(doc.DocumentType.SystemId)
                    doc.DocumentType.ResolveExternalDTD(Text.Encoding.UTF8.GetString(data))
                End If

                '
                ' Sign the XML.
                '
                Dim sig As New TElXmlSigner
                Try
                    '
                    ' We use Non-Detached Enveloping:
                    '
                    sig.SignatureType = 2
                    sig.CanonicalizationMethod = 1
                    sig.SignatureMethodType = 0
                    sig.SignatureMethod = 3
                    sig.KeyName = ""
                    sig.IncludeKey = True

                    Dim XmlDocElement = doc.DocumentElement
                    ' TypeOf is also False for Nothing, so a document without a root element is
                    ' rejected here.
                    If Not TypeOf XmlDocElement Is TElXmlDomElement Then
                        result = "XML contains no valid elements for signing."
                        Return False
                    End If

                    ' The signature has a single reference, which points at the root element by
                    ' its Id.
                    Dim ref = New TElXmlReference
                    ref.DigestMethod = 3
                    sig.References.Add(ref)

                    '
                    ' If the enveloped object has no Id we should create one.
                    ' Alternatively you could create a ds:Object,
                    ' add an Id to it and sign it.
                    '
                    If Not String.IsNullOrEmpty(SBXMLUtils.GetElementId(XmlDocElement)) Then
                        ref.URI = "#" + SBXMLUtils.GetElementId(XmlDocElement)
                    Else
                        sig.EnvelopingObjectID = "id-" + SBRandom.SBRndGenerate(Integer.MaxValue).ToString
                        ref.URI = "#" + sig.EnvelopingObjectID
                    End If

                    ' We add the certificate to the signature:
                    Dim data = New SBXMLSec.TElXMLKeyInfoX509Data(False)
                    data.Certificate = _certificate
                    sig.KeyData = data

                    '
                    ' Creating and Adding the xades object
                    ' The xades core processor
                    '
                    Dim XAdESProc = New TElXAdESSigner
                    XAdESProc.XAdESVersion = 4
                    XAdESProc.XAdESForm = 3
                    sig.XAdESProcessor = XAdESProc

                    ' Prepare the XAdES Processor.
                    ' The signing certificate will be used:
                    XAdESProc.PolicyId.SigPolicyId.Description = ""
                    XAdESProc.PolicyId.SigPolicyId.IdentifierQualifier = 1

                    ' The storage holds only the chosen certificate, so it is the single signing
                    ' certificate given to the XAdES processor.
                    Dim CertStore = New TElMemoryCertStorage
                    CertStore.Add(_certificate, False)    ' Add to storage.

                    XAdESProc.SigningCertificates = CertStore

                    ' Set signing time.
                    XAdESProc.SigningTime = Date.UtcNow

                    ' Sign and fill in the structures.
                    XAdESProc.Generate()

                    ' The prefix is assigned after Generate and before GenerateSignature and Save
                    ' write the properties out.
                    XAdESProc.QualifyingProperties.XAdESPrefix = "xades"

                    ' Add delegates to produce correctly formatted data.
                    AddHandler sig.OnFormatElement, AddressOf FormatElement
                    AddHandler sig.OnFormatText, AddressOf FormatText

                    sig.GenerateSignature()
                    ' Save inserts the finished Signature into the root element, so the later
                    ' SaveToStream of doc includes it.
                    sig.Save(XmlDocElement)

                Catch ex As Exception
                    result = "Failed to Sign document: " + vbCrLf + ex.Message
                    Return False
                End Try

                '
                ' Save the XML document.
                '
                Try
                    ' FileMode.Create truncates an existing destination, so any earlier file at
                    ' that path is replaced.
                    fStream = New FileStream(_destFile, FileMode.Create, FileAccess.ReadWrite)
                    doc.SaveToStream(fStream)
                Catch ex As Exception
                    result = "Error saving file: " + vbCrLf + ex.Message
                    Return False
                Finally
                    If fStream IsNot Nothing Then
                        fStream.Close()
                    End If
                End Try
            End Using

            Return True
        Catch ex As Exception
            result = "Error during signature creation: " + ex.Message
            If ex.InnerException IsNot Nothing Then
                result += vbCrLf + ex.InnerException.Message
            End If
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Signs office documents in place on a copy: the source is copied over the destination and the
    ''' copy is opened. One signature handler is then added for the detected format, given the XAdES
    ''' processor and signed, and Flush writes the result into the copy. The source file is only
    ''' read by the copy.
    ''' </summary>
    Private Function SignOffice(ByRef result As String) As Boolean
        Try

            File.Copy(_srcFile, _destFile, True)

            Using doc As New SBOffice.TElOfficeDocument
                doc.Open(_destFile)

                If (Not doc.Signable) Then
                    result = "Document is not Signable."
                    Return False
                End If

                '
                ' Creating and Adding the xades object
                ' The xades core processor
                '
                Dim XAdESProc = New SBXMLAdESIntf.TElXAdESSigner
                XAdESProc.XAdESVersion = 4
                XAdESProc.XAdESForm = 3

                '
                ' Prepare the XAdES Processor.
                ' The signing certificate will be used.
                '

                Dim certStore = New TElMemoryCertStorage
                certStore.Add(_certificate, True)    ' Add to storage.

                XAdESProc.SigningCertificates = certStore

                ' Exactly one branch runs. Formats other than the four tested reach the Else and
                ' return False after the copy has already been made.
                If (doc.DocumentFormat = SBOfficeCommon.TSBOfficeDocumentFormat.Binary) Then

                    '
                    ' Sign the generated document.
                    '

                    Dim handler = New SBOfficeSecurity.TElOfficeBinaryXMLSignatureHandler
                    doc.AddSignature(handler, True)

                    handler.DigestMethod = 3

                    handler.XAdESProcessor = XAdESProc
                    handler.OwnXAdESProcessor = True

                    handler.Sign(_certificate, True)

                ElseIf (doc.DocumentFormat = SBOfficeCommon.TSBOfficeDocumentFormat.OpenXML) Then

                    ' Runs before the OpenXML handler is created and its parts are added, so the
                    ' changed workbook part is the one that gets signed.
                    SetManualCalculationMode(doc.OpenXmlDocument)

                    '
                    ' Sign the generated document.
                    '
                    Dim handler = New SBOfficeSecurity.TElOfficeOpenXmlSignatureHandler
                    doc.AddSignature(handler, True)

                    handler.AddDocument()
                    handler.AddCoreProperties()

                    handler.DigestMethod = 3

                    handler.XAdESProcessor = XAdESProc
                    handler.OwnXAdESProcessor = True

                    handler.Sign(_certificate, SBOfficeSecurity.TSBOfficeOpenXMLEmbedCertificate.InSignature)

                ElseIf (doc.DocumentFormat = SBOfficeCommon.TSBOfficeDocumentFormat.OpenXPS) Then

                    '
                    ' Sign the generated document.
                    '

                    Dim handler = New SBOfficeSecurity.TElOfficeOpenXPSSignatureHandler
                    doc.AddSignature(handler, True)

                    handler.AddDocument()

                    handler.DigestMethod = 3

                    handler.XAdESProcessor = XAdESProc
                    handler.OwnXAdESProcessor = True

                    handler.Sign(_certificate, SBOfficeSecurity.TSBOfficeOpenXMLEmbedCertificate.InSignature)

                ElseIf (doc.DocumentFormat = SBOfficeCommon.TSBOfficeDocumentFormat.OpenDocument) Then

                    '
                    ' Sign the generated document.
                    '

                    Dim handler = New SBOfficeSecurity.TElOpenOfficeSignatureHandler
                    doc.AddSignature(handler, True)

                    handler.AddDocument()

                    handler.DigestMethod = 3

                    handler.XAdESProcessor = XAdESProc
                    handler.OwnXAdESProcessor = True

                    handler.Sign(_certificate)
                Else
                    result = "Unsupported document format."
                    Return False
                End If

                ' Flush writes the signed package to _destFile. True is returned only if neither
                ' Flush nor Close throws.
                doc.Flush()
                doc.Close()

            End Using
            Return True
        Catch ex As Exception
            result = "Error during signature creation: " + ex.Message
            If ex.InnerException IsNot Nothing Then
                result += vbCrLf + ex.InnerException.Message
            End If
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Signs a PDF by copying it to the destination and signing that copy in place with an
    ''' invisible PAdES signature. On any failure the stream is closed and the destination file is
    ''' deleted, so a failed call leaves no output.
    ''' </summary>
    Private Function SignPdf(ByRef result As String) As Boolean
        Dim srcStream As FileStream = Nothing
        Dim handler As SBPAdES.TElPDFAdvancedPublicKeySecurityHandler = Nothing
        Try

            File.Copy(_srcFile, _destFile, True)

            ' ReadWrite is needed because the document is opened on this stream and Close(True)
            ' saves the signed result back into it.
            srcStream = New FileStream(_destFile, FileMode.Open, FileAccess.ReadWrite)

            handler = New SBPAdES.TElPDFAdvancedPublicKeySecurityHandler

            'Create a PDF document instance
            Using doc As New TElPDFDocument

                doc.OwnActivatedSecurityHandlers = True
                'Open the input document
                doc.Open(srcStream)

                'Add a signature
                Dim SigIndex As Integer = doc.AddSignature()
                Dim Sig As TElPDFSignature = doc.Signatures(SigIndex)

                'Initialize the signature
                Sig.Handler = handler
                Sig.Invisible = True

                '
                ' Prepare the security handler.
                '
                Dim storage = New TElMemoryCertStorage
                ' The handler signs with the single certificate held in this storage.
                storage.Add(_certificate, True)    ' Add to storage.
                handler.CertStorage = storage

                handler.PAdESSignatureType = SBPAdES.TSBPAdESSignatureType.pastEnhanced
                handler.CustomName = "Adobe.PPKMS"

                ' Unnecessary.
                handler.TSPClient = Nothing

                ' We will need this for Long Term validation.
                handler.AutoCollectRevocationInfo = True

                ' Comment this line if you decided to extend 
                ' signature to Long Term.
                handler.IgnoreChainValidationErrors = True

                ' Set signing time.
                Sig.SigningTime = Date.UtcNow

                'Close the document and save the result
                doc.Close(True)
            End Using

            ' The stream is closed after Close(True) has saved into it, then set to Nothing so the
            ' Catch below does not close it a second time.
            srcStream.Close()
            srcStream = Nothing

            Return True
        Catch ex As Exception
            result = "Error during signature creation: " + ex.Message
            If ex.InnerException IsNot Nothing Then
                result += vbCrLf + ex.InnerException.Message
            End If
            If srcStream IsNot Nothing Then
                srcStream.Close()
                srcStream = Nothing
            End If
            ' File.Delete does nothing for a missing file, so this step also runs cleanly when the
            ' copy itself failed.
            File.Delete(_destFile)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Forces manual calculation in an OpenXML spreadsheet's workbook part. Other document types,
    ''' and packages without an office document part, are left unchanged. The part's XML is
    ''' rewritten in its own stream, which Finally releases through CloseStream.
    ''' </summary>
    Private Sub SetManualCalculationMode(openXmlDocument As SBOffice.TElOfficeOpenXMLDocument)
        If openXmlDocument.DocumentType <> SBOfficeCommon.TSBOfficeOpenXMLDocumentType.Spreadsheet Then
            Return
        End If

        Dim docPropPart As SBOfficePackage.TElOfficePackagePart = openXmlDocument.OfficeDocumentPart
        If IsNothing(docPropPart) Then
            Return
        End If

        Dim stream As Stream = docPropPart.GetStream(False)
        Try
            stream.Position = 0

            Using xmlDoc As New SBXMLCore.TElXmlDomDocument
                xmlDoc.LoadFromStream(stream)
                Dim calcProp = SBXMLUtils.FindElementByName(xmlDoc.DocumentElement, "calcPr", "http://schemas.openxmlformats.org/spreadsheetml/2006/main")
                If IsNothing(calcProp) Then
                    calcProp = xmlDoc.CreateElementNS("http://schemas.openxmlformats.org/spreadsheetml/2006/main", "calcPr")
                    xmlDoc.DocumentElement.AppendChild(calcProp)
                    ' calcId is set only on a newly created element. An existing calcPr keeps its
                    ' other attributes and only calcMode changes.
                    calcProp.AttribStrings("calcId") = "0"
                End If

                calcProp.AttribStrings("calcMode") = "manual"

                stream.Position = 0
                xmlDoc.SaveToStream(stream)
                ' Truncation drops old bytes when the new XML is shorter. For example, 1000 bytes
                ' rewritten as 980 leave Position at 980, and SetLength(980) removes the last 20
                ' old bytes.
                stream.SetLength(stream.Position)
            End Using
        Finally
            docPropPart.CloseStream()
        End Try
    End Sub

    ''' <summary>
    ''' Matches the dialog choice to the same certificate in the library's Windows storage, limited
    ''' to the "MY" system store, by comparing the encoded certificate bytes as Base64 text. Returns
    ''' False when nothing was chosen or no stored certificate has identical bytes.
    ''' </summary>
    Private Function SelectCertificate() As Boolean
        _certificate2 = LetUserChooseCertificate()

        If _certificate2 IsNot Nothing Then
            Dim certStorage = New SBWinCertStorage.TElWinCertStorage
            ' The store list change is made as one update between BeginUpdate and EndUpdate.
            ' Finally guarantees EndUpdate even if Clear or Add throws.
            certStorage.SystemStores.BeginUpdate()
            Try
                certStorage.SystemStores.Clear()
                certStorage.SystemStores.Add("MY")
            Finally
                certStorage.SystemStores.EndUpdate()
            End Try

            For i = 0 To certStorage.Count - 1
                If Convert.ToBase64String(_certificate2.RawData).Equals(Convert.ToBase64String(certStorage.Certificates(i).CertificateBinary)) Then
                    _certificate = certStorage.Certificates(i)
                    Return True
                End If
            Next
        End If
        Return False
    End Function

    ''' <summary>
    ''' Shows the platform certificate picker over the current user's personal certificates that are
    ''' valid at the current local time. validOnly False means no chain check filters the list.
    ''' Returns Nothing if the dialog is cancelled. Every exception, including the missing-key one
    ''' thrown here, is wrapped in "Unable to get the private key.", so Sign reports both messages.
    ''' </summary>
    Private Function LetUserChooseCertificate() As X509Certificate2

        Dim returnValue As X509Certificate2 = Nothing
        Dim certStore As X509Store = Nothing

        Try
            certStore = New X509Store(StoreName.My, StoreLocation.CurrentUser)
            ' OpenExistingOnly makes Open fail instead of creating the store when it does not
            ' exist.
            certStore.Open(OpenFlags.OpenExistingOnly)

            Dim certs As X509Certificate2Collection = certStore.Certificates
            Dim foundCerts As X509Certificate2Collection = certs.Find(X509FindType.FindByTimeValid, DateTime.Now, False)
            Dim selectedCerts As X509Certificate2Collection = X509Certificate2UI.SelectFromCollection(foundCerts, "DaldeVik Signer", "Choose a certificate", X509SelectionFlag.SingleSelection)

            'do something with the certificate
            If selectedCerts IsNot Nothing AndAlso selectedCerts.Count = 1 Then
                returnValue = selectedCerts(0)

                If Not returnValue.HasPrivateKey Then
                    Throw New Exception("This certificate does not have a private key associated with it")
                End If
            End If

        Catch ex As Exception
            Throw New Exception("Unable to get the private key.", ex)
        Finally
            If certStore IsNot Nothing Then
                certStore.Close()
            End If
        End Try

        Return returnValue

    End Function

    ''' <summary>
    ''' Runs for each element as the signature is written. The start tag goes on a new line with
    ''' level minus one tabs, so level 3 gives a line feed plus two tabs. The end tag moves to its
    ''' own line with the same indentation only when the element has at least one element child
    ''' (node type 1). Text-only elements keep the end tag inline. level must be at least 1, or the
    ''' String constructor throws.
    ''' </summary>
    Private Sub FormatElement(ByVal sender As Object, ByVal element As SBXMLCore.TElXMLDOMElement, ByVal level As Integer, ByVal path As String, ByRef startTagWhitespace As String, ByRef endTagWhitespace As String)
        startTagWhitespace = vbLf

        Dim tabString = New String(ControlChars.Tab, level - 1)
        startTagWhitespace += tabString

        ' If XML tag has child elements, put the end tag on a new line, indent one tab more.
        If (Not (element.FirstChild Is Nothing)) Then
            Dim hasChildElements = False

            Dim node = element.FirstChild
            While (Not (node Is Nothing))
                If (node.NodeType = 1) Then
                    hasChildElements = True
                    Exit While
                End If

                node = node.NextSibling
            End While

            If (hasChildElements) Then
                endTagWhitespace = vbLf + tabString
            End If
        End If
    End Sub

    ''' <summary>
    ''' Wraps type-1 text longer than 64 characters. The result starts with a line feed, each
    ''' 64-character slice ends with one, and level minus two tabs follow. For example, 150
    ''' characters become a line feed, 64 characters, a line feed, 64 characters, a line feed, 22
    ''' characters, a line feed, then the tabs. Shorter text and other types pass through unchanged.
    ''' When wrapping, level must be at least 2.
    ''' </summary>
    Private Sub FormatText(ByVal sender As Object, ByRef text As String, ByVal textType As Short, ByVal level As Integer, ByVal path As String)
        ' Break long lines into 64-character long lines.
        If (textType = 1) Then
            If (text.Length > 64) Then
                Dim txt As String = vbLf
                While (text.Length > 0)
                    If (text.Length > 64) Then
                        txt += text.Substring(0, 64) + vbLf
                        text = text.Remove(0, 64)
                    Else
                        txt += text + vbLf
                        text = ""
                    End If
                End While

                Dim tabString = New String(ControlChars.Tab, level - 2)

                text = txt + tabString
            End If
        End If
    End Sub

End Class
