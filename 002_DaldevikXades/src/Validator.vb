Imports System.IO
Imports System.IO.Path


''' <summary>
''' Implements IValidator by choosing a worker from the file extension: .xml files go through the
''' XML DOM and XML verifier workers, and every other file goes through the office-document workers.
''' The source and destination paths sit in fields that the dispatch methods, their private workers
''' and the XAdES event handlers all read. Each public call overwrites _srcFile before its worker
''' runs, so overlapping calls on one instance would mix their paths.
''' </summary>
Public Class Validator
    Implements IValidator

    ''' <summary>
    ''' Guard for the shared constructor. It is set to True once the AssemblyResolve handler is
    ''' attached, and a Shared ReadOnly field can be assigned only inside that constructor.
    ''' </summary>
    Private Shared ReadOnly Initialized As Boolean
    ''' <summary>
    ''' Address of the time-stamping service. Both upgrade workers use it for every timestamp they
    ''' request.
    ''' </summary>
    Private Const TimestampServer As String = "http://tsa.starfieldtech.com/"
    ''' <summary>
    ''' Target form for the XML upgrade loop, which climbs from the signature's current form until
    ''' it reaches this value. A signature already at this form is refused.
    ''' </summary>
    Private Const NewXadEsForm As Short = 8 '8 = XAdES-A

    ''' <summary>
    ''' Path of the file being processed, set by each public method before it dispatches. The store
    ''' and retrieve handlers build sidecar file paths from its directory, so it must be set before
    ''' any XAdES step raises those events.
    ''' </summary>
    Private _srcFile As String
    ''' <summary>
    ''' Output path, read only by RemoveSignatureXml. Both upgrade workers write back to _srcFile
    ''' instead.
    ''' </summary>
    Private _destFile As String
    ''' <summary>
    ''' A single validator reused across ValidateSignatureXml calls. That method clears its trusted,
    ''' known-certificate, CRL and OCSP stores before each use, so data from an earlier document
    ''' does not carry over into the next one.
    ''' </summary>
    Private ReadOnly _certificateValidator As SBCertValidator.TElX509CertificateValidator


    ''' <summary>
    ''' Runs on every construction. It registers the library license from a resource, initialises
    ''' the office-security unit and registers the HTTP factories for CRL, OCSP and certificate
    ''' retrieval. These steps come before the validator field is created, so later validations can
    ''' fetch revocation data online.
    ''' </summary>
    Public Sub New()

        SBUtils.Unit.SetLicenseKey(My.Resources.LK_SBB)
        SBOfficeSecurity.Unit.Initialize()
        SBHTTPCRL.Unit.RegisterHTTPCRLRetrieverFactory()
        SBHTTPOCSPClient.Unit.RegisterHTTPOCSPClientFactory()
        SBHTTPCertRetriever.Unit.RegisterHTTPCertificateRetrieverFactory()
        _certificateValidator = New SBCertValidator.TElX509CertificateValidator
    End Sub


    ''' <summary>
    ''' Runs once, before the type is first used. It attaches AssemblyResolve so that assemblies
    ''' this code depends on can be loaded from resources embedded in the executing assembly.
    ''' </summary>
    Shared Sub New()
        If Initialized Then Return

        AddHandler AppDomain.CurrentDomain.AssemblyResolve, AddressOf AssemblyResolve
        Initialized = True
    End Sub

    Private Shared Function AssemblyResolve(ByVal sender As Object, ByVal e As ResolveEventArgs) As Reflection.Assembly
        Dim name = String.Format("Daldevik.Xades.{0}.dll", e.Name.Split(","c)(0))
        Dim executingAssembly = Reflection.Assembly.GetExecutingAssembly()

        ' The Using disposes the resource stream on both exits: the early Nothing return and the
        ' return after the bytes are loaded.
        Using stream = executingAssembly.GetManifestResourceStream(name)
            If stream Is Nothing Then
                Return Nothing
            End If

            Return Reflection.Assembly.Load(ToBytes(stream))
        End Using
    End Function

    ''' <summary>
    ''' Copies a stream to the end into a byte array. For a seekable stream, the MemoryStream is
    ''' pre-sized to the stream length so it does not have to grow. Convert.ToInt32 throws
    ''' OverflowException if that length exceeds Integer.MaxValue. A non-seekable stream starts with
    ''' capacity 0.
    ''' </summary>
    Private Shared Function ToBytes(ByVal instance As Stream) As Byte()


        Dim initialLength As Integer = If(instance.CanSeek, Convert.ToInt32(instance.Length), 0)
        Using ms As New MemoryStream(initialLength)
            ' In VB the number given is the last index, so this buffer holds 4097 bytes. Each Read
            ' asks for readBlock.Length bytes.
            Dim readBlock(4096) As Byte
            Dim count As Integer

            ' The loop reads until Read returns 0. The final zero-length Write changes nothing, so
            ' the post-test loop needs no extra check.
            Do
                count = instance.Read(readBlock, 0, readBlock.Length)
                ms.Write(readBlock, 0, count)
            Loop While count > 0

            Return ms.ToArray()
        End Using
    End Function


    ''' <summary>
    ''' Stores the absolute form of srcFile in _srcFile and dispatches on the extension. The
    ''' upgraded signature is written back into the source file. A returned errorCode of 0 means
    ''' success. The workers catch their own exceptions, so this Catch mostly sees path errors
    ''' raised by GetFullPath or GetExtension.
    ''' </summary>
    Public Function UpgradeSignature(ByVal srcFile As String, ByRef result As String, ByRef errorCode As Integer) As Boolean Implements IValidator.UpgradeSignature
        Try

            ' The absolute path matters because the store and retrieve handlers derive the sidecar
            ' folder from GetDirectoryName(_srcFile).
            _srcFile = GetFullPath(srcFile)

            ' Check extension, in order to find out is it XML-based, OpenOffice or MS Office file format
            Dim ext As String = GetExtension(_srcFile)

            ' ToLower makes the comparison case-insensitive, so .XML also takes the XML path. A
            ' file with no extension takes the office path.
            If ext.ToLower.Equals(".xml") Then
                Return UpgradeSignatureXml(result, errorCode)
            Else
                Return UpgradeSignatureOffice(result, errorCode)
            End If
        Catch ex As Exception
            ' The message joins the outer exception text with the inner one when there is one.
            ' Code 100 is the catch-all failure code throughout the class.
            result = "Problem during signature upgrade: " & vbCrLf & ex.Message
            errorCode = 100
            If ex.InnerException IsNot Nothing Then
                result &= vbCrLf & ex.InnerException.Message
            End If

            Return False
        End Try
    End Function


    ''' <summary>
    ''' Upgrades the last signature of an office document in place. It gets that handler's XAdES
    ''' processor and wires the handlers that store and fetch validation data beside the file. It
    ''' then adds, in order: a signature timestamp, timestamp validation data, validation data
    ''' references, a SigAndRefs timestamp and validation data values. Each step builds on the
    ''' previous one and has its own failure code. On success the handler rewrites its signature and
    ''' the document is flushed. On failure nothing is flushed.
    ''' </summary>
    Private Function UpgradeSignatureOffice(ByRef result As String, ByRef errorCode As Integer) As Boolean

        ' Declared outside the Try so that the Finally can dispose clients created partway
        ' through, whichever path leaves the method.
        Dim tspClient As SBHTTPTSPClient.TElHTTPTSPClient = Nothing
        Dim httpClient As SBHTTPSClient.TElHTTPSClient = Nothing

        Try
            Using docSB As New SBOffice.TElOfficeDocument

                docSB.Open(_srcFile)

                ' Check if document is signed
                If docSB.IsSigned = False Then
                    ' An unsigned document stops here with code 1, before any processor or network
                    ' client exists.
                    result = "Document is not signed."
                    errorCode = 1
                    Return False
                End If


                ' Only the handler at index SignatureHandlerCount - 1 is upgraded. Earlier
                ' signatures in the document are left as they are.
                Dim signer = docSB.SignatureHandlers(docSB.SignatureHandlerCount - 1)

                ' Check the type of the handler
                ' Case of MS Office 2007+ supported signatures
                Dim xadEsProcessor As SBXMLAdESIntf.TElXAdESVerifier

                ' Each supported handler type exposes its own XAdESProcessor. Casting it to
                ' TElXAdESVerifier lets the rest of the method treat all four types the same way.
                If TypeOf signer Is SBOfficeSecurity.TElOfficeBinaryXMLSignatureHandler Then
                    xadEsProcessor = DirectCast(DirectCast(signer, SBOfficeSecurity.TElOfficeBinaryXMLSignatureHandler).XAdESProcessor, SBXMLAdESIntf.TElXAdESVerifier)

                ElseIf TypeOf signer Is SBOfficeSecurity.TElOfficeOpenXMLBaseSignatureHandler Then
                    xadEsProcessor = DirectCast(DirectCast(signer, SBOfficeSecurity.TElOfficeOpenXMLBaseSignatureHandler).XAdESProcessor, SBXMLAdESIntf.TElXAdESVerifier)

                ElseIf TypeOf signer Is SBOfficeSecurity.TElOfficeOpenXPSSignatureHandler Then
                    xadEsProcessor = DirectCast(DirectCast(signer, SBOfficeSecurity.TElOfficeOpenXPSSignatureHandler).XAdESProcessor, SBXMLAdESIntf.TElXAdESVerifier)

                ElseIf TypeOf signer Is SBOfficeSecurity.TElOpenOfficeSignatureHandler Then
                    xadEsProcessor = DirectCast(DirectCast(signer, SBOfficeSecurity.TElOpenOfficeSignatureHandler).XAdESProcessor, SBXMLAdESIntf.TElXAdESVerifier)

                    ' Invalid signatures
                Else
                    ' An invalid OpenXML handler gets code 2. Any other handler type not matched
                    ' above gets code 3; this includes the binary CryptoAPI handler that the
                    ' validation path accepts.
                    If TypeOf signer Is SBOffice.TElOfficeOpenXMLInvalidSignatureHandler Then
                        result = "Cannot upgrade this type of signature."
                        errorCode = 2
                    Else
                        result = "Unsupported document format."
                        errorCode = 3
                    End If
                    Return False
                End If

                ' If the signature has been already upgraded to highest level, skip this step
                If xadEsProcessor.XAdESForm = 7 Then
                    result = "Signature is already XADES-X-L."
                    errorCode = 0
                    docSB.Flush()
                    docSB.Close()
                    Return True
                End If

                ' We do not ignore any unsuccessful chain validations, in order to be sure, that certificates are trusted
                xadEsProcessor.IgnoreChainValidationErrors = False

                ' Compose XAdES processor
                RemoveHandler xadEsProcessor.OnBeforeCertificateValidate, AddressOf HandleBeforeCertificateValidate
                ' RemoveHandler does nothing for a handler that is not attached. Removing each
                ' handler before adding it therefore leaves exactly one subscription of each on
                ' the processor.
                RemoveHandler xadEsProcessor.OnStoreCertificate, AddressOf XAdESVerifier_OnStoreCertificate
                RemoveHandler xadEsProcessor.OnStoreCRL, AddressOf XAdESVerifier_OnStoreCRL
                RemoveHandler xadEsProcessor.OnStoreOCSPResponse, AddressOf XAdESVerifier_OnStoreOCSPResponse
                RemoveHandler xadEsProcessor.OnRetrieveCertificate, AddressOf XAdESVerifier_OnRetrieveCertificate
                RemoveHandler xadEsProcessor.OnRetrieveCRL, AddressOf XAdESVerifier_OnRetrieveCRL
                RemoveHandler xadEsProcessor.OnRetrieveOCSPResponse, AddressOf XAdESVerifier_OnRetrieveOCSPResponse

                ' OnBeforeCertificateValidate adjusts each validator the processor uses. The Store
                ' events save certificates, CRLs and OCSP responses beside the source file and
                ' return the file names as URIs. The Retrieve events read those files back and
                ' match each one against its reference.
                AddHandler xadEsProcessor.OnBeforeCertificateValidate, AddressOf HandleBeforeCertificateValidate
                AddHandler xadEsProcessor.OnStoreCertificate, AddressOf XAdESVerifier_OnStoreCertificate
                AddHandler xadEsProcessor.OnStoreCRL, AddressOf XAdESVerifier_OnStoreCRL
                AddHandler xadEsProcessor.OnStoreOCSPResponse, AddressOf XAdESVerifier_OnStoreOCSPResponse
                AddHandler xadEsProcessor.OnRetrieveCertificate, AddressOf XAdESVerifier_OnRetrieveCertificate
                AddHandler xadEsProcessor.OnRetrieveCRL, AddressOf XAdESVerifier_OnRetrieveCRL
                AddHandler xadEsProcessor.OnRetrieveOCSPResponse, AddressOf XAdESVerifier_OnRetrieveOCSPResponse

                ' Composing TSP client
                tspClient = New SBHTTPTSPClient.TElHTTPTSPClient()
                ' The TSP client sends its requests through this HTTPS client. Both objects are
                ' disposed in the Finally.
                httpClient = New SBHTTPSClient.TElHTTPSClient()
                tspClient.HTTPClient = httpClient
                tspClient.URL = TimestampServer

                ' The numeric algorithm identifier the library expects. The XML path sets the same
                ' value.
                tspClient.HashAlgorithm = 28929

                ' The code treats a return of 0 as success. Any other value is reported in the
                ' message, with code 101.
                Dim i = xadEsProcessor.AddSignatureTimestamp(tspClient)
                If i <> 0 Then
                    result = "Failed to timestamp: " & i.ToString
                    errorCode = 101
                    Return False
                End If

                ' This runs after AddSignatureTimestamp so that validation data for the new
                ' timestamp can be added to the signature.
                Dim timestampValidation = xadEsProcessor.AddTimestampValidationData


                ' IgnoreChainValidationErrors was set to False above, so the second condition
                ' holds and any result other than xsvValid stops the upgrade. The same pattern
                ' guards the later validation steps.
                If timestampValidation <> SBXMLAdESIntf.TSBXAdESValidity.xsvValid AndAlso xadEsProcessor.IgnoreChainValidationErrors = False Then
                    result = "Failed to add timestamp validation data."
                    errorCode = 102
                    Return False
                End If

                ' Adds references to the validation data gathered so far. When the result is not
                ' valid, the message points to the signing certificate, with code 23.
                Dim refsValidation = xadEsProcessor.AddValidationDataRefs()

                ' if the validation report is invalid, raise an error
                If refsValidation <> SBXMLAdESIntf.TSBXAdESValidity.xsvValid AndAlso xadEsProcessor.IgnoreChainValidationErrors = False Then
                    result = "The certificate used for signing is not the correct one. Please choose the correct certificate when signing."
                    errorCode = 23
                    Return False
                End If

                ' The SigAndRefs timestamp comes after AddValidationDataRefs so that it covers the
                ' signature together with the references just added. It reuses the same TSP
                ' client.
                i = xadEsProcessor.AddSigAndRefsTimestamp(tspClient)
                If i <> 0 Then
                    result = "Failed to timestamp: " & i.ToString() & "."
                    errorCode = 104
                    Return False
                End If

                ' Adds the certificate and revocation values that the references from
                ' AddValidationDataRefs point to.
                Dim valuesValidation = xadEsProcessor.AddValidationDataValues()


                If valuesValidation <> SBXMLAdESIntf.TSBXAdESValidity.xsvValid AndAlso xadEsProcessor.IgnoreChainValidationErrors = False Then
                    errorCode = 105
                    result = "Failed to add validation data values."
                    Return False
                End If

                ' UpdateSignature writes the changed XAdES data back through the handler. The
                ' dispatch uses the same four types that supplied the processor, and any other
                ' type already returned above, so one branch always matches.
                If TypeOf signer Is SBOfficeSecurity.TElOfficeBinaryXMLSignatureHandler Then
                    DirectCast(signer, SBOfficeSecurity.TElOfficeBinaryXMLSignatureHandler).UpdateSignature()
                ElseIf TypeOf signer Is SBOfficeSecurity.TElOfficeOpenXMLBaseSignatureHandler Then
                    DirectCast(signer, SBOfficeSecurity.TElOfficeOpenXMLBaseSignatureHandler).UpdateSignature()
                ElseIf TypeOf signer Is SBOfficeSecurity.TElOfficeOpenXPSSignatureHandler Then
                    DirectCast(signer, SBOfficeSecurity.TElOfficeOpenXPSSignatureHandler).UpdateSignature()
                ElseIf TypeOf signer Is SBOfficeSecurity.TElOpenOfficeSignatureHandler Then
                    DirectCast(signer, SBOfficeSecurity.TElOpenOfficeSignatureHandler).UpdateSignature()
                End If

                ' Flush writes the changes into the opened file before Close.
                docSB.Flush()
                docSB.Close()

                result = "Signature upgraded to XADES-X-L."
                errorCode = 0
                Return True
            End Using
        Catch ex As Exception
            result = "Error during signature uprgade: " & ex.Message
            errorCode = 100
            If ex.InnerException IsNot Nothing Then
                result &= vbCrLf & ex.InnerException.Message
            End If

            Return False
        Finally
            ' tspClient is set only once the timestamp steps begin, so an early return skips
            ' disposal of both clients.
            If tspClient IsNot Nothing Then
                tspClient.Dispose()
                httpClient.Dispose()
            End If
        End Try
    End Function


    ''' <summary>
    ''' Upgrades the first ds:Signature of an XML file one form at a time up to NewXadEsForm, then
    ''' overwrites the source file. After loading the DOM and the signature, it wires the same store
    ''' and retrieve handlers as the office path. A loop then advances the form value through 4, 5,
    ''' 6 and 7 to 8. Each case adds one layer: a signature timestamp with its validation data,
    ''' validation data refs, a SigAndRefs timestamp, validation data values, and finally an archive
    ''' timestamp. The file is saved only after the loop completes.
    ''' </summary>
    Private Function UpgradeSignatureXml(ByRef result As String, ByRef errorCode As Integer) As Boolean


        Dim httpClient As SBHTTPSClient.TElHTTPSClient = Nothing
        Dim signatureElement As SBXMLCore.TElXMLDOMElement

        ' Declared outside the Try, like the verifier, the processor and the clients, so the outer
        ' Finally can dispose whatever was created.
        Dim xmlSignatures As SBXMLCore.TElXMLNodeSet = Nothing
        Dim xmlVerifier As SBXMLSig.TElXMLVerifier = Nothing
        Dim xadesProcessor As SBXMLAdESIntf.TElXAdESVerifier = Nothing
        Dim tspClient As SBHTTPTSPClient.TElHTTPTSPClient = Nothing

        Try
            Using xmlDoc As New SBXMLCore.TElXMLDOMDocument()
                ' The same variable serves loading and saving. Each use closes the stream in its
                ' own Finally.
                Dim fs As FileStream

                ' Load XML
                Try
                    fs = New FileStream(_srcFile, FileMode.Open, FileAccess.Read)
                    xmlDoc.LoadFromStream(fs, True, True)
                Catch exc As Exception
                    result = "Failed to load XML document: " & vbCrLf & exc.Message
                    errorCode = 106
                    Return False
                Finally
                    If fs IsNot Nothing Then
                        fs.Close()
                    End If
                End Try


                ' Initialize environment
                xmlVerifier = New SBXMLSig.TElXMLVerifier()
                xadesProcessor = New SBXMLAdESIntf.TElXAdESVerifier()

                Dim nsm As New SBXMLCore.TElXMLNamespaceMap
                ' Binding the prefix ds to the XML-DSig namespace lets the XPath //ds:Signature
                ' match Signature elements at any depth, whatever prefix the document itself uses.
                nsm.AddNamespace("ds", "http://www.w3.org/2000/09/xmldsig#")

                xmlSignatures = xmlDoc.SelectNodes("//ds:Signature", nsm)

                ' No match gives code 4. Otherwise only Node(0), the first match, is used, even
                ' when the document holds several signatures.
                If xmlSignatures.Count = 0 Then
                    result = "No signatures found in document."
                    errorCode = 4

                    Return False
                End If

                signatureElement = TryCast(xmlSignatures.Node(0), SBXMLCore.TElXMLDOMElement)
                ' The processor is attached before Load. The check after Load reads
                ' QualifyingProperties from this processor, which is how a signature without XAdES
                ' data is detected.
                xmlVerifier.XAdESProcessor = xadesProcessor ' Map processor to the verifier

                ' Load signature
                Try
                    xmlVerifier.Load(signatureElement)
                Catch exc As Exception
                    result = "Failed to load signature: " & vbCrLf & exc.Message
                    errorCode = 107
                    Return False
                End Try

                ' Validate signature
                If xadesProcessor Is Nothing OrElse xadesProcessor.QualifyingProperties Is Nothing Then
                    ' A missing QualifyingProperties after Load means the signature carries no
                    ' XAdES data. The upgrade stops with code 108.
                    result = "Signature doesn't contain XAdES info."
                    errorCode = 108
                    Return False
                End If

                ' Unregister all events in order to prevent multiple firing
                RemoveHandler xadesProcessor.OnBeforeCertificateValidate, AddressOf HandleBeforeCertificateValidate
                RemoveHandler xadesProcessor.OnStoreCertificate, AddressOf XAdESVerifier_OnStoreCertificate
                RemoveHandler xadesProcessor.OnStoreCRL, AddressOf XAdESVerifier_OnStoreCRL
                RemoveHandler xadesProcessor.OnStoreOCSPResponse, AddressOf XAdESVerifier_OnStoreOCSPResponse
                RemoveHandler xadesProcessor.OnRetrieveCertificate, AddressOf XAdESVerifier_OnRetrieveCertificate
                RemoveHandler xadesProcessor.OnRetrieveCRL, AddressOf XAdESVerifier_OnRetrieveCRL
                RemoveHandler xadesProcessor.OnRetrieveOCSPResponse, AddressOf XAdESVerifier_OnRetrieveOCSPResponse

                AddHandler xadesProcessor.OnBeforeCertificateValidate, AddressOf HandleBeforeCertificateValidate
                AddHandler xadesProcessor.OnStoreCertificate, AddressOf XAdESVerifier_OnStoreCertificate
                AddHandler xadesProcessor.OnStoreCRL, AddressOf XAdESVerifier_OnStoreCRL
                AddHandler xadesProcessor.OnStoreOCSPResponse, AddressOf XAdESVerifier_OnStoreOCSPResponse
                AddHandler xadesProcessor.OnRetrieveCertificate, AddressOf XAdESVerifier_OnRetrieveCertificate
                AddHandler xadesProcessor.OnRetrieveCRL, AddressOf XAdESVerifier_OnRetrieveCRL
                AddHandler xadesProcessor.OnRetrieveOCSPResponse, AddressOf XAdESVerifier_OnRetrieveOCSPResponse

                ' Initialize TSP client
                tspClient = New SBHTTPTSPClient.TElHTTPTSPClient
                httpClient = New SBHTTPSClient.TElHTTPSClient
                tspClient.HTTPClient = httpClient
                tspClient.URL = TimestampServer
                tspClient.HashAlgorithm = 28929

                ' We do not ignore any unsuccessful chain validations.
                ' This can be ignored by setting the IgnoreChainValidationErrors property to True.
                xadesProcessor.IgnoreChainValidationErrors = False
                ' We will use online validation of revocation data, in order to achieve more protected revocation data storing.
                ' This can be ignored by setting the OfflineMode property to True.
                xadesProcessor.OfflineMode = False

                ' Checking current XAdES form
                If xadesProcessor.XAdESForm = NewXadEsForm Then
                    ' If the form is XAdES-A, no new timestamp can be added

                    If tspClient IsNot Nothing Then
                        ' XAdESFormToString turns the numeric form into its display name for the
                        ' message. The code is 109.
                        result = String.Format("Can not add new timestamp to {0} form", SBXMLAdES.Unit.XAdESFormToString(NewXadEsForm))
                        errorCode = 109
                        Return False
                    End If
                End If

                ' Iterate over XAdES Forms, upgrading the signature until it reaches the selected XAdES form
                Dim form As Short = xadesProcessor.XAdESForm

                ' Each pass handles the current form and sets the next one, so the cases run in
                ' ascending order. For example, a signature read as form 2 passes through cases 2,
                ' 4, 5, 6 and 7 and leaves the loop at form 8. A signature read as form 4 starts
                ' with the references step.
                While form < NewXadEsForm
                    Select Case form
                        Case 1, 2, 3
                            If tspClient IsNot Nothing Then
                                ' Add signature timestamp
                                Dim j = xadesProcessor.AddSignatureTimestamp(tspClient)
                                If j <> 0 Then
                                    result = "Failed to timestamp: " & j.ToString & "."
                                    errorCode = 110
                                    Return False
                                End If

                                ' Incase of successful chain validation, add timestamp validation data
                                Dim timestampValidation = xadesProcessor.AddTimestampValidationData

                                ' Failure here gives code 111. The Select then exits with form
                                ' still at its old value, but the Return leaves the loop first.
                                If timestampValidation <> SBXMLAdESIntf.TSBXAdESValidity.xsvValid AndAlso xadesProcessor.IgnoreChainValidationErrors = False Then
                                    result = "Failed to add timestamp validation data. Signature is invalid."
                                    errorCode = 111
                                    Return False
                                End If

                                ' form is advanced locally rather than re-read from the processor,
                                ' so the loop's progress depends only on the steps that succeeded.
                                form = 4
                            Else
                                result = "Can not upgrade to XAdES-T form without signature timestamp."
                                errorCode = 112
                                Return False
                            End If

                        Case 4
                            ' Incase of successful chain validation, add validation data refs
                            Dim validation = xadesProcessor.AddValidationDataRefs()

                            ' Failure to add references gives code 113. On success, form 5 leads
                            ' to the SigAndRefs timestamp.
                            If validation <> SBXMLAdESIntf.TSBXAdESValidity.xsvValid AndAlso xadesProcessor.IgnoreChainValidationErrors = False Then
                                result = "Failed to add validation data references. Signature is invalid."
                                errorCode = 113
                                Return False
                            End If

                            form = 5

                        Case 5
                            If tspClient IsNot Nothing Then
                                ' Add *and* refs timestamp
                                Dim j = xadesProcessor.AddSigAndRefsTimestamp(tspClient)
                                If j <> 0 Then
                                    result = "Failed to timestamp: " & j.ToString & "."
                                    errorCode = 114
                                    Return False
                                End If

                                form = 6
                            Else
                                result = "Can not upgrade to XAdES-X form without RefsOnly or SigAndRefs timestamp."
                                errorCode = 115
                                Return False
                            End If

                        Case 6
                            ' Incase of successful chain validation, add validation data values
                            Dim validation = xadesProcessor.AddValidationDataValues

                            ' Failure to add the values gives code 116. On success, form 7 leads
                            ' to the archive step.
                            If validation <> SBXMLAdESIntf.TSBXAdESValidity.xsvValid AndAlso xadesProcessor.IgnoreChainValidationErrors = False Then
                                result = "Failed to add validation data values."
                                errorCode = 116
                                Return False
                            End If

                            form = 7

                        Case 7
                            If tspClient IsNot Nothing Then
                                ' Manually resolve urls and cache dereferenced data to preserve referenced data
                                ' Thus, we can detach the signed resource and prove it's integrity even when original data is not available.
                                Dim resolveHelpers = New ArrayList
                                ' Only references whose URI the verifier has not resolved are
                                ' wrapped. Each wrapper resolves its data against xmlDoc and is
                                ' kept in resolveHelpers while AddArchiveTimestamp runs.
                                For index = 0 To xmlVerifier.References.Count - 1
                                    If Not xmlVerifier.References(index).IsURIResolved Then
                                        Dim contains = False
                                        Dim refitem As SBXMLSec.TElXMLReference = xmlVerifier.References(index)

                                        ' The scan compares by object identity, so each reference
                                        ' object is wrapped at most once. It has no early exit, so
                                        ' each reference costs one pass over the list.
                                        For k = 0 To resolveHelpers.Count - 1
                                            If (TryCast(resolveHelpers(k), ReferenceHelper)).Reference Is refitem Then
                                                contains = True
                                            End If
                                        Next

                                        If Not contains Then
                                            Dim resolveHelper As New ReferenceHelper(refitem)
                                            resolveHelper.ResolveUriData(xmlDoc)
                                            resolveHelpers.Add(resolveHelper)
                                        End If
                                    End If
                                Next

                                ' Add archive timestamp
                                Dim j = xadesProcessor.AddArchiveTimestamp(tspClient)
                                ' A failed archive timestamp gives code 117, and the file is not
                                ' saved.
                                If j <> 0 Then
                                    result = "Failed to timestamp: " & j.ToString & "."
                                    errorCode = 117
                                    Return False
                                End If

                                ' The value 8 equals NewXadEsForm, which ends the loop.
                                form = 8
                            Else
                                result = "Can not upgrade to XAdES-A form without Archive timestamp."
                                errorCode = 118
                                Return False
                            End If
                    End Select
                End While

                'Save XML
                Try
                    ' FileMode.Create truncates the source file, so the upgraded document replaces
                    ' the original content. A failure gives code 119.
                    fs = New FileStream(_srcFile, FileMode.Create, FileAccess.ReadWrite)
                    xmlDoc.SaveToStream(fs)
                Catch exc As Exception
                    result = "Error saving file: " & vbCrLf & exc.Message
                    errorCode = 119
                    Return False
                Finally
                    If fs IsNot Nothing Then
                        fs.Close()
                    End If
                End Try

                result = "Signature upgraded to XADES-A."
                errorCode = 0

                Return True
            End Using
        Catch ex As Exception
            result = "Error during signature uprgade: " & ex.Message
            errorCode = 100
            If ex.InnerException IsNot Nothing Then
                result &= vbCrLf & ex.InnerException.Message
            End If

            Return False
        Finally
            ' Disposal order is fixed: the verifier's KeyData, the node set, the verifier, the
            ' processor, then both clients. Each object is tested first because an early return
            ' can leave later objects uncreated.
            If xmlVerifier IsNot Nothing AndAlso xmlVerifier.KeyData IsNot Nothing Then
                xmlVerifier.KeyData.Dispose()
            End If
            If xmlSignatures IsNot Nothing Then
                xmlSignatures.Dispose()
            End If
            If xmlVerifier IsNot Nothing Then
                xmlVerifier.Dispose()
            End If
            If xadesProcessor IsNot Nothing Then
                xadesProcessor.Dispose()
            End If
            If tspClient IsNot Nothing Then
                tspClient.Dispose()
                httpClient.Dispose()
            End If
        End Try
    End Function


    ''' <summary>
    ''' Stores srcFile as given and dispatches on the extension, as UpgradeSignature does. It
    ''' returns True only when every stage of the chosen worker passes. Otherwise result holds the
    ''' reason and errorCode the stage that failed.
    ''' </summary>
    Public Function ValidateSignature(ByVal srcFile As String, ByRef result As String, ByRef errorCode As Integer) As Boolean Implements IValidator.ValidateSignature
        Try
            _srcFile = srcFile

            ' Check extension, in order to find out is it XML-based, OpenOffice or MS Office file format
            Dim ext As String = GetExtension(_srcFile)


            If ext.ToLower.Equals(".xml") Then
                Return ValidateSignatureXml(result, errorCode)
            Else
                Return ValidateSignatureOffice(result, errorCode)
            End If
        Catch ex As Exception
            result = "Signature validation failed: " & vbCrLf & ex.Message
            errorCode = 100
            If ex.InnerException IsNot Nothing Then
                result &= vbCrLf & ex.InnerException.Message
            End If

            Return False
        End Try
    End Function


    ''' <summary>
    ''' Validates the first ds:Signature of an XML file in stages, and each failure ends the call
    ''' with its own code. The stages are: the signature value against its key (6 or 121); the
    ''' reference digests, after their data is cached (7); the signer's certificate chain, with CRL
    ''' revocation checking at the validation date (8); and the XAdES properties at that same moment
    ''' (9).
    ''' </summary>
    Private Function ValidateSignatureXml(ByRef result As String, ByRef errorCode As Integer) As Boolean

        Try
            Using xmlDoc As New SBXMLCore.TElXMLDOMDocument()
                Dim fs As FileStream

                Try
                    fs = New FileStream(_srcFile, FileMode.Open, FileAccess.Read)
                    xmlDoc.LoadFromStream(fs, True, True)
                Catch exc As Exception
                    ' Any load failure becomes the fixed code 22, and the exception text is not
                    ' included in the message.
                    result = "File is corrupted. Please resubmit."
                    errorCode = 22
                    Return False

                Finally
                    If fs IsNot Nothing Then
                        fs.Close()
                    End If
                End Try

                ' Created before the inner Try so that its Finally disposes them on every exit
                ' after the file has loaded.
                Dim xmlSignatures As SBXMLCore.TElXMLNodeSet = Nothing
                Dim signatureElement As SBXMLCore.TElXMLDOMElement
                Dim xmlVerifier = New SBXMLSig.TElXMLVerifier
                Dim xadesProcessor = New SBXMLAdESIntf.TElXAdESVerifier

                Try
                    Dim nsm As New SBXMLCore.TElXMLNamespaceMap
                    nsm.AddNamespace("ds", "http://www.w3.org/2000/09/xmldsig#")

                    ' Find all signature element within the document
                    xmlSignatures = xmlDoc.SelectNodes("//ds:Signature", nsm)

                    If xmlSignatures.Count = 0 Then
                        result = "No signatures found in document"
                        errorCode = 5
                        Return False
                    End If

                    signatureElement = TryCast(xmlSignatures.Node(0), SBXMLCore.TElXMLDOMElement)


                    xmlVerifier.XAdESProcessor = xadesProcessor
                    ' Map processor to the verifier

                    ' Loads xml file
                    Try
                        xmlVerifier.Load(signatureElement)

                    Catch exc As Exception
                        result = "Failed to load signature: " & vbCrLf & exc.Message
                        errorCode = 120
                        Return False
                    End Try

                    ' Step 1: First we have to check that the signature is structurally valid

                    If xmlVerifier.ValidateSignature = False Then
                        ' When verification fails, KeyDataNeeded separates two cases. False gives
                        ' code 121, with a message about the key from the KeyInfo element. True
                        ' gives code 6, with a message calling the Signature element invalid.
                        If xmlVerifier.KeyDataNeeded = False Then
                            result = "Failed to validate signature using a key from KeyInfo element."
                            errorCode = 121
                            Return False
                        Else
                            result = "Signature element is invalid."
                            errorCode = 6
                            Return False
                        End If
                    End If

                    ' Step 2: Manually resolve Uris and cache the resulting data of each reference
                    ' before the references are validated.

                    Dim resolveHelpers = New ArrayList
                    ' Unlike the upgrade path, every reference is wrapped here, resolved or not. A
                    ' duplicate object is skipped by the identity scan.
                    For j = 0 To xmlVerifier.References.Count - 1
                        Dim contains = False
                        Dim refitem As SBXMLSec.TElXMLReference = xmlVerifier.References(j)

                        For k = 0 To resolveHelpers.Count - 1
                            If (TryCast(resolveHelpers(k), ReferenceHelper)).Reference Is refitem Then
                                contains = True
                            End If
                        Next

                        If Not contains Then
                            Dim resolveHelper As New ReferenceHelper(refitem)
                            resolveHelper.ResolveUriData(xmlDoc)
                            resolveHelpers.Add(resolveHelper)
                        End If
                    Next

                    ' Validate references
                    ' This will check the the signing references are digested correctly
                    If xmlVerifier.ValidateReferences = False Then
                        ' A digest mismatch on any reference gives code 7. The certificate stage
                        ' is not reached.
                        result = "Signature References validation failed."
                        errorCode = 7
                        Return False
                    End If

                    ' The certificate is validated at the time of the first signature timestamp, if there is one.

                    Dim validationDate = DateTime.UtcNow

                    ' With a signature timestamp, the certificate chain is judged at the
                    ' timestamp's time rather than now. For example, a certificate that expired
                    ' after the timestamp is checked as it stood at the stamped moment. Without
                    ' any timestamp, the current UTC time is used.
                    If xadesProcessor.SignatureTimestampCount > 0 Then
                        Dim firstTimestamp = xadesProcessor.SignatureTimestamps(0)

                        ' A Nothing first entry is reported with code 122 rather than falling back
                        ' to the current time.
                        If firstTimestamp Is Nothing Then
                            result = "Found an invalid Signature Timestamp during validation"
                            errorCode = 122
                            Return False
                        End If

                        validationDate = firstTimestamp.Time
                    End If

                    ' Validate fills these two values by reference. Starting at cvInvalid and 0
                    ' keeps the values defined before that call.
                    Dim certificateValidity As SBX509.TSBCertificateValidity = SBX509.TSBCertificateValidity.cvInvalid


                    Dim validateReason As Integer = 0

                    ' Step 3: Validate the certificate.

                    If xmlVerifier.SignerCertificate IsNot Nothing AndAlso xadesProcessor IsNot Nothing AndAlso xadesProcessor.QualifyingProperties IsNot Nothing Then

                        ' Hands the shared validator to the processor, then empties its stores.
                        ' Trust then comes from the system store, and the known data comes only
                        ' from this signature's embedded values.
                        xadesProcessor.CertificateValidator = _certificateValidator

                        _certificateValidator.ClearTrustedCertificates()
                        _certificateValidator.ClearKnownCertificates()
                        _certificateValidator.ClearKnownCRLs()
                        _certificateValidator.ClearKnownOCSPResponses()
                        
                        ' Online mode with mandatory revocation checking. CRL checks are on and
                        ' mandatory, while OCSP checking is switched off.
                        _certificateValidator.OfflineMode = False
                        _certificateValidator.MandatoryRevocationCheck = True
                        _certificateValidator.RevocationCheckPreference = SBCertValidator.TSBX509RevocationCheckPreference.rcpCheckBoth

                        _certificateValidator.CheckCRL = True
                        _certificateValidator.MandatoryCRLCheck = True

                        _certificateValidator.CheckOCSP = False
                        _certificateValidator.MandatoryOCSPCheck = True

                        ' Trusted certificates must also be within their validity period and go
                        ' through full chain validation. Self-signed certificates get no implicit
                        ' trust, and the system trust store stays in use.
                        _certificateValidator.CheckValidityPeriodForTrusted = True
                        _certificateValidator.IgnoreCAKeyUsage = False
                        _certificateValidator.ValidateInvalidCertificates = False
                        _certificateValidator.ForceCompleteChainValidationForTrusted = True
                        _certificateValidator.ImplicitlyTrustSelfSignedCertificates = False
                        _certificateValidator.IgnoreSystemTrust = False

                        ' AndAlso tests each level of the UnsignedProperties path in order, so a
                        ' signature without embedded certificate values skips this block.
                        If xadesProcessor.QualifyingProperties.UnsignedProperties IsNot Nothing AndAlso _
                            xadesProcessor.QualifyingProperties.UnsignedProperties.UnsignedSignatureProperties.CertificateValues IsNot Nothing AndAlso _
                            xadesProcessor.QualifyingProperties.UnsignedProperties.UnsignedSignatureProperties.CertificateValues.EncapsulatedX509Certificates IsNot Nothing Then

                            ' The CertificateValidator can use also the certificates from a known certificates store
                            Dim xadesCertStore = New SBCustomCertStorage.TElMemoryCertStorage

                            ' Each embedded certificate is parsed and added to a memory store. One
                            ' certificate that fails to parse ends validation with code 100.
                            Try
                                For i = 0 To xadesProcessor.QualifyingProperties.UnsignedProperties.UnsignedSignatureProperties.CertificateValues.EncapsulatedX509Certificates.Count - 1
                                    Dim certificateData As Byte() = xadesProcessor.QualifyingProperties.UnsignedProperties.UnsignedSignatureProperties.CertificateValues.EncapsulatedX509Certificates(i).Data

                                    Dim xadesCert = New SBX509.TElX509Certificate
                                    xadesCert.LoadFromBufferAuto(certificateData, 0, certificateData.Length, "")

                                    xadesCertStore.Add(xadesCert, True)
                                Next
                            Catch ex As Exception
                                result = "Certificate Validation failed: " & vbCrLf & ex.Message
                                errorCode = 100

                                Return False
                            End Try

                            ' These are added as known certificates, a store separate from the
                            ' trusted certificates cleared above.
                            _certificateValidator.AddKnownCertificates(xadesCertStore)

                        End If

                        If xadesProcessor.QualifyingProperties.UnsignedProperties IsNot Nothing AndAlso _
                            xadesProcessor.QualifyingProperties.UnsignedProperties.UnsignedSignatureProperties.RevocationValues IsNot Nothing AndAlso _
                            xadesProcessor.QualifyingProperties.UnsignedProperties.UnsignedSignatureProperties.RevocationValues.CRLValues IsNot Nothing Then

                            ' The CertificateValidator can use also the CRLS from a known CRLsStore
                            Dim xadesCrlStore = New SBCRLStorage.TElMemoryCRLStorage

                            ' Every CRL from the signature's revocation values goes into one
                            ' memory store, which is registered with the validator after the loop.
                            For i = 0 To xadesProcessor.QualifyingProperties.UnsignedProperties.UnsignedSignatureProperties.RevocationValues.CRLValues.Count - 1
                                ' adding all the CRLs from the revocation values of the signature

                                Dim xadesCrl As SBCRL.TElCertificateRevocationList = xadesProcessor.QualifyingProperties.UnsignedProperties.UnsignedSignatureProperties.RevocationValues.CRLValues.CRLs(i)

                                xadesCrlStore.Add(xadesCrl)
                            Next

                            _certificateValidator.AddKnownCRLs(xadesCrlStore)
                        End If

                        If xadesProcessor.QualifyingProperties.UnsignedProperties IsNot Nothing AndAlso _
                            xadesProcessor.QualifyingProperties.UnsignedProperties.UnsignedSignatureProperties.RevocationValues IsNot Nothing AndAlso _
                            xadesProcessor.QualifyingProperties.UnsignedProperties.UnsignedSignatureProperties.RevocationValues.OCSPValues IsNot Nothing Then

                            ' The CertificateValidator can use also the OCSP responses from a known OCSP responses store
                            ' Explicitly add all OCSP responses from the revocation values of the signature to the validator for lookup by it.
                            For i = 0 To xadesProcessor.QualifyingProperties.UnsignedProperties.UnsignedSignatureProperties.RevocationValues.OCSPValues.Count - 1
                                Dim xadesOcspResponse As SBOCSPClient.TElOCSPResponse = xadesProcessor.QualifyingProperties.UnsignedProperties.UnsignedSignatureProperties.RevocationValues.OCSPValues.OCSPResponses(i)
                                ' OCSP responses are registered one at a time rather than through
                                ' a store. They are registered even though live OCSP checking is
                                ' off.
                                _certificateValidator.AddKnownOCSPResponses(xadesOcspResponse)
                            Next
                        End If


                        ' Validates the signer certificate at validationDate, using the
                        ' certificate storage of the signer's X509 key data. The CType fails with
                        ' an exception if the key data is not X509 data, and the outer Catch turns
                        ' that into code 100.
                        _certificateValidator.Validate(xmlVerifier.SignerCertificate, CType(xmlVerifier.SignerKeyData, SBXMLSec.TElXMLKeyInfoX509Data).CertStorage, True, False, validationDate, certificateValidity, validateReason)


                        ' Step 3.1: Is certificate valid ?

                        If certificateValidity <> SBX509.TSBCertificateValidity.cvOk Then
                            ' A chain failure gives code 8. SignerUtils turns the validity value
                            ' and the reason value into the two message lines.
                            result = "Certificate Validation failed: " & vbCrLf & SignerUtils.X509ValidityToString(certificateValidity) & vbCrLf & SignerUtils.X509ReasonToString(validateReason)
                            errorCode = 8
                            Return False
                        End If


                        ' Step 4: Finally validate the XAdES signature itself at the validation moment.

                        Dim xadesReasons As Integer = 0

                        ' The XAdES check uses the same moment as the certificate check, so both
                        ' verdicts refer to one point in time.
                        xadesProcessor.ValidationMoment = validationDate
                        Dim xadesValidity As SBXMLAdESIntf.TSBXAdESValidity = xadesProcessor.Validate(xadesReasons)

                        If xadesValidity <> SBXMLAdESIntf.TSBXAdESValidity.xsvValid Then
                            result = "Certificate Validation failed: " & vbCrLf & SignerUtils.XadEsValidityToString(xadesValidity) & vbCrLf & SignerUtils.XadEsReasonsToString(xadesReasons)
                            errorCode = 9
                            Return False
                        Else
                            result = "Signature is valid."
                            errorCode = 0
                            Return True
                        End If
                    Else
                        ' Reached when the verifier has no signer certificate or the processor has
                        ' no qualifying properties. A signature without XAdES data therefore never
                        ' counts as valid here.
                        result = "Signature is INVALID."
                        errorCode = 10
                        Return False
                    End If

                Finally
                    ' This Finally runs on every Return in the Try above. KeyData is disposed
                    ' before the verifier itself.
                    If xmlSignatures IsNot Nothing Then
                        xmlSignatures.Dispose()
                    End If
                    If xmlVerifier.KeyData IsNot Nothing Then
                        xmlVerifier.KeyData.Dispose()
                    End If
                    xmlVerifier.Dispose()
                    xadesProcessor.Dispose()
                End Try
            End Using
        Catch ex As Exception
            result = "Error during signature validation: " & ex.Message
            errorCode = 100
            If ex.InnerException IsNot Nothing Then
                result &= vbCrLf & ex.InnerException.Message
            End If

            Return False
        End Try
    End Function


    ''' <summary>
    ''' Validates office documents that carry exactly one signature handler. The handler's type
    ''' decides which status enum is checked. A Valid status goes on to an online certificate check
    ''' in OfficeCertificateIsValid. Partial or invalid statuses map to distinct codes from 12 to
    ''' 19. Any exception, including a file that cannot be opened, becomes code 23.
    ''' </summary>
    Private Function ValidateSignatureOffice(ByRef result As String, ByRef errorCode As Integer) As Boolean

        Try
            Using docSB As New SBOffice.TElOfficeDocument

                docSB.Open(_srcFile)

                ' Check if document is signed
                If docSB.IsSigned = False Then
                    result = "Document is not signed."
                    errorCode = 11
                    Return False
                End If

                ' Case Microsoft Office 2007 or higher
                If docSB.SignatureHandlerCount = 1 Then
                    ' Exactly one handler is required. Any other count skips to the code 20 return
                    ' after the If.
                    Dim signer As SBOffice.TElOfficeCustomSignatureHandler = docSB.SignatureHandlers(0)
                    ' Case supported document types
                    If TypeOf signer Is SBOfficeSecurity.TElOfficeOpenXMLBaseSignatureHandler Then

                        ' For an OpenXML signature, ValidButNotParts means the signature verifies
                        ' but some signed parts do not (code 12). Any other non-Valid status gives
                        ' code 13.
                        Dim handler = DirectCast(signer, SBOfficeSecurity.TElOfficeOpenXMLBaseSignatureHandler)
                        Dim validation = handler.Validate

                        If validation = SBOfficeSecurity.TSBOfficeOpenXMLSignatureValidationStatus.Valid Then
                            If Not OfficeCertificateIsValid(signer, result, errorCode) Then
                                Return False
                            End If
                            result = "Signature is valid."
                            errorCode = 0
                            Return True
                        ElseIf validation = SBOfficeSecurity.TSBOfficeOpenXMLSignatureValidationStatus.ValidButNotParts Then
                            result = "Signature integrity is ok, but some of parts are INVALID."
                            errorCode = 12
                            Return False
                        Else
                            result = "Signature is INVALID."
                            errorCode = 13
                            Return False
                        End If

                    ElseIf TypeOf signer Is SBOfficeSecurity.TElOfficeBinaryCryptoAPISignatureHandler Then

                        ' Binary CryptoAPI signatures have no partial status here. Anything other
                        ' than Valid gives code 14.
                        Dim handler = DirectCast(signer, SBOfficeSecurity.TElOfficeBinaryCryptoAPISignatureHandler)
                        Dim validation = handler.Validate

                        If validation = SBOfficeSecurity.TSBOfficeBinarySignatureValidationStatus.Valid Then
                            If Not OfficeCertificateIsValid(signer, result, errorCode) Then
                                Return False
                            End If
                            result = "Signature is valid."
                            errorCode = 0
                            Return True
                        Else
                            result = "Signature is INVALID."
                            errorCode = 14
                            Return False
                        End If

                    ElseIf TypeOf signer Is SBOfficeSecurity.TElOfficeBinaryXMLSignatureHandler Then

                        ' Binary XML signatures report ValidButNotEntries (code 15) when only some
                        ' entries fail. Other failures give code 16.
                        Dim handler = DirectCast(signer, SBOfficeSecurity.TElOfficeBinaryXMLSignatureHandler)
                        Dim validation = handler.Validate

                        If validation = SBOfficeSecurity.TSBOfficeBinarySignatureValidationStatus.Valid Then
                            If Not OfficeCertificateIsValid(signer, result, errorCode) Then
                                Return False
                            End If
                            result = "Signature is valid."
                            errorCode = 0
                            Return True
                        ElseIf validation = SBOfficeSecurity.TSBOfficeBinarySignatureValidationStatus.ValidButNotEntries Then
                            result = "Signature integrity is ok, but some of entries are INVALID."
                            errorCode = 15
                            Return False
                        Else
                            result = "Signature is INVALID."
                            errorCode = 16
                            Return False
                        End If

                    ElseIf TypeOf signer Is SBOfficeSecurity.TElOpenOfficeSignatureHandler Then
                        ' OpenOffice handlers use their own status enum: ValidButNotEntries gives
                        ' code 17, and other failures give code 18.
                        Dim handler = DirectCast(signer, SBOfficeSecurity.TElOpenOfficeSignatureHandler)
                        Dim validation = handler.Validate

                        If validation = SBOfficeSecurity.TSBOpenOfficeSignatureValidationStatus.Valid Then
                            If Not OfficeCertificateIsValid(signer, result, errorCode) Then
                                Return False
                            End If
                            result = "Signature is valid."
                            errorCode = 0
                            Return True
                        ElseIf validation = SBOfficeSecurity.TSBOpenOfficeSignatureValidationStatus.ValidButNotEntries Then
                            result = "Signature integrity is ok, but some of entries are INVALID."
                            errorCode = 17
                            Return False
                        Else
                            result = "Signature is INVALID."
                            errorCode = 18
                            Return False
                        End If

                        ' Invalid signatures
                    ElseIf TypeOf signer Is SBOffice.TElOfficeBinaryInvalidSignatureHandler Or _
                     TypeOf signer Is SBOffice.TElOpenOfficeInvalidSignatureHandler Or _
                     TypeOf signer Is SBOffice.TElOfficeOpenXMLInvalidSignatureHandler Then
                        ' Or evaluates all three TypeOf tests, which have no side effects. Any of
                        ' the three invalid-handler types gives code 19.
                        result = "Signature is INVALID (Invalid Signature Handler)."
                        errorCode = 19
                        Return False

                    Else

                        result = "Undefined error while signature validation."
                        errorCode = 100

                        Return False
                    End If

                End If
                ' Reached only when SignatureHandlerCount is not 1, because every branch inside
                ' the If returns. A count of 0 also gets this message.
                result = "Document contains more than 1 (one) signature."
                errorCode = 20
                Return False
            End Using
        Catch ex As Exception
            ' Every exception in this path is reported as a corrupted file with code 23, without
            ' the exception text.
            result = "File is corrupted. Please resubmit."
            errorCode = 23
            Return False
        End Try
    End Function


    ' Validates the certificate of an Office signature whose integrity holds, as Step 3 of the XML validation does.
    Private Function OfficeCertificateIsValid(ByVal signer As SBOffice.TElOfficeCustomSignatureHandler, ByRef result As String, ByRef errorCode As Integer) As Boolean
        Dim certificateValidity As SBX509.TSBCertificateValidity = SBX509.TSBCertificateValidity.cvInvalid
        Dim validateReason As Integer = 0
        ' A new validator for each call, with CRL checking on and mandatory and OCSP off. Unlike
        ' the XML path, it receives no known certificates, CRLs or OCSP responses from the
        ' document.
        Dim certificateValidator = New SBCertValidator.TElX509CertificateValidator With {.CheckCRL = True, .MandatoryCRLCheck = True, .CheckOCSP = False}

        ' The certificate storage argument is Nothing and the date is the current UTC time, so the
        ' signer certificate is judged as of now, not as of a signing timestamp.
        certificateValidator.Validate(signer.SignerCertificate, Nothing, True, False, DateTime.UtcNow, certificateValidity, validateReason)

        If certificateValidity <> SBX509.TSBCertificateValidity.cvOk Then
            result = "Certificate Validation failed: " & vbCrLf & SignerUtils.X509ValidityToString(certificateValidity) & vbCrLf & SignerUtils.X509ReasonToString(validateReason)
            ' This shares code 8 with the XML certificate failure, so the code alone does not show
            ' which format failed.
            errorCode = 8
            Return False
        End If

        Return True
    End Function


    ''' <summary>
    ''' Only .xml files are handled. Any other extension, office formats included, returns code 123
    ''' without opening the file. The unsigned document is written to destFile.
    ''' </summary>
    Public Function RemoveSignature(ByVal srcFile As String, ByVal destFile As String, ByRef result As String, ByRef errorCode As Integer) As Boolean Implements IValidator.RemoveSignature
        Try
            _srcFile = srcFile
            _destFile = destFile

            ' Check extension, in order to find out is it XML-based, OpenOffice or MS Office file format
            Dim ext As String = GetExtension(_srcFile)

            If ext.ToLower.Equals(".xml") Then
                Return RemoveSignatureXml(result, errorCode)
            Else
                result = "Unsupported document format."
                errorCode = 123
                Return False
            End If
        Catch ex As Exception
            result = "Problem during signature removal: " & vbCrLf & ex.Message
            errorCode = 100
            If ex.InnerException IsNot Nothing Then
                result &= vbCrLf & ex.InnerException.Message
            End If

            Return False
        End Try
    End Function


    ''' <summary>
    ''' Loads the XML file, finds the first ds:Signature, loads it into a verifier and calls
    ''' RemoveSignature on it. It then saves the whole DOM to _destFile. Loading and saving failures
    ''' have separate codes (124 and 126).
    ''' </summary>
    Private Function RemoveSignatureXml(ByRef result As String, ByRef errorCode As Integer) As Boolean

        Dim signatureElement As SBXMLCore.TElXMLDOMElement
        Dim xmlSignatures As SBXMLCore.TElXMLNodeSet = Nothing
        Dim xmlVerifier As SBXMLSig.TElXMLVerifier = Nothing

        Try
            Using xmlDoc As New SBXMLCore.TElXMLDOMDocument()
                Dim fs As FileStream

                ' Load XML document
                Try
                    fs = New FileStream(_srcFile, FileMode.Open, FileAccess.Read)
                    xmlDoc.LoadFromStream(fs, True, True)
                Catch exc As Exception
                    result = "Failed to load XML document: " & vbCrLf & exc.Message
                    errorCode = 124
                    Return False
                Finally
                    If fs IsNot Nothing Then
                        fs.Close()
                    End If
                End Try

                xmlVerifier = New SBXMLSig.TElXMLVerifier


                ' Find all signature element within the document
                Dim nsm As New SBXMLCore.TElXMLNamespaceMap
                nsm.AddNamespace("ds", "http://www.w3.org/2000/09/xmldsig#")

                xmlSignatures = xmlDoc.SelectNodes("//ds:Signature", nsm)

                ' No ds:Signature anywhere gives code 21. As in the other workers, only the first
                ' match is used.
                If xmlSignatures.Count = 0 Then
                    result = "No signatures found in document."
                    errorCode = 21
                    Return False
                End If

                ' Select the first signature element.
                signatureElement = TryCast(xmlSignatures.Node(0), SBXMLCore.TElXMLDOMElement)

                ' Load Signature
                Try
                    xmlVerifier.Load(signatureElement)
                Catch exc As Exception
                    result = "Failed to load signature: " & vbCrLf & exc.Message
                    errorCode = 125
                    Return False
                End Try

                ' Remove signature
                xmlVerifier.RemoveSignature()

                ' Save XML
                Try
                    ' FileMode.Create creates or truncates _destFile. If _destFile is the same
                    ' path as _srcFile, the source is overwritten.
                    fs = New FileStream(_destFile, FileMode.Create, FileAccess.ReadWrite)
                    xmlDoc.SaveToStream(fs)
                Catch exc As Exception
                    result = "Error saving file: " & vbCrLf & exc.Message
                    errorCode = 126
                    Return False
                Finally
                    If fs IsNot Nothing Then
                        fs.Close()
                    End If
                End Try

                result = "Signature removed."
                errorCode = 0

                Return True
            End Using
        Catch ex As Exception
            result = "Error during signature removal: " & ex.Message
            errorCode = 100
            If ex.InnerException IsNot Nothing Then
                result &= vbCrLf & ex.InnerException.Message
            End If

            Return False
        Finally
            ' Releases KeyData, the node set and the verifier in that order. Each is tested first
            ' because an early return can leave some of them unset.
            If xmlVerifier IsNot Nothing AndAlso xmlVerifier.KeyData IsNot Nothing Then
                xmlVerifier.KeyData.Dispose()
            End If
            If xmlSignatures IsNot Nothing Then
                xmlSignatures.Dispose()
            End If
            If xmlVerifier IsNot Nothing Then
                xmlVerifier.Dispose()
            End If
        End Try
    End Function


#Region "XadESEvents"

    ''' <summary>
    ''' Called by the processor before a certificate is validated. It keeps system trust in use and
    ''' turns OCSP off on the validator passed in, matching the CRL-only policy set elsewhere.
    ''' </summary>
    Private Sub HandleBeforeCertificateValidate(ByVal sender As Object, ByVal cert As SBX509.TElX509Certificate, ByVal certValidator As SBCertValidator.TElX509CertificateValidator)
        certValidator.IgnoreSystemTrust = False
        certValidator.CheckOCSP = False
    End Sub
    ''' <summary>
    ''' Writes the certificate's encoded bytes to a file in the source document's folder and returns
    ''' the bare file name through uri. OnRetrieveCertificate later resolves that name against the
    ''' same folder. The name comes from a random number, and File.WriteAllBytes overwrites any
    ''' existing file with that name.
    ''' </summary>
    Private Sub XAdESVerifier_OnStoreCertificate(ByVal sender As Object, ByVal cert As SBX509.TElX509Certificate, ByRef uri As String)
        Dim certData As Byte()

        cert.SaveToBuffer(certData)

        ' Using a random number for a unique file name
        uri = String.Format("cert-{0}.cer", SBRandom.Unit.SBRndGenerate(0))

        ' Store certificate
        File.WriteAllBytes(GetDirectoryName(_srcFile) & DirectorySeparatorChar & uri, certData)
    End Sub


    ''' <summary>
    ''' Same pattern as the certificate store: the CRL bytes go to a crl-&lt;random&gt;.crl file
    ''' beside the source, and the bare name is returned through uri.
    ''' </summary>
    Private Sub XAdESVerifier_OnStoreCRL(ByVal sender As Object, ByVal crl As SBCRL.TElCertificateRevocationList, ByRef uri As String)
        Dim crlData As Byte()


        crl.SaveToBuffer(crlData)

        uri = String.Format("crl-{0}.crl", SBRandom.Unit.SBRndGenerate(0)) ' for unique crl url under the same folder

        ' Store crl 
        File.WriteAllBytes(GetDirectoryName(_srcFile) & DirectorySeparatorChar & uri, crlData)
    End Sub

    ''' <summary>
    ''' Uses a two-call pattern. The first Save, given a Nothing buffer, reports the needed size in
    ''' ocspDataSize, and the second fills a buffer of that size. For example, a 1500-byte response
    ''' gives New Byte(1499) {}, which has 1500 elements.
    ''' </summary>
    Private Sub XAdESVerifier_OnStoreOCSPResponse(ByVal sender As Object, ByVal ocspResponse As SBOCSPClient.TElOCSPResponse, ByRef uri As String)
        Dim ocspData As Byte() = Nothing
        Dim ocspDataSize = 0

        ' Call save To fetch ocspData length
        ocspResponse.Save(ocspData, 0, ocspDataSize)


        ' Fetch ocsp data
        ocspData = New Byte(ocspDataSize - 1) {}
        ocspResponse.Save(ocspData, 0, ocspDataSize)

        ' Save ocsp response data
        uri = String.Format("ocsp-{0}.ocsp", SBRandom.Unit.SBRndGenerate(0))
        File.WriteAllBytes(GetDirectoryName(_srcFile) & DirectorySeparatorChar & uri, ocspData)
    End Sub

    ''' <summary>
    ''' Reads the file named by uri from the source document's folder and parses it. The certificate
    ''' is accepted only if certId.IsMatch confirms it is the referenced one. On a parse error or
    ''' mismatch, the inner Catch disposes the new object and rethrows. The outer Catch, which also
    ''' covers a missing file, sets cert to Nothing and releaseObj to False instead of letting the
    ''' exception escape. releaseObj is True only for an accepted certificate.
    ''' </summary>
    Private Sub XAdESVerifier_OnRetrieveCertificate(ByVal sender As Object, ByVal uri As String, ByVal certId As SBXMLAdES.TElXMLCertID, ByRef cert As SBX509.TElX509Certificate, ByRef releaseObj As Boolean)

        Try
            Dim data = File.ReadAllBytes(GetDirectoryName(_srcFile) & DirectorySeparatorChar & uri)

            cert = New SBX509.TElX509Certificate
            Try
                cert.LoadFromBufferAuto(data, 0, data.Length, "")
                If Not certId.IsMatch(cert) Then
                    Throw New Exception("Certificate doesn't match CertID")
                End If

                releaseObj = True
            Catch
                cert.Dispose()
                Throw
            End Try
        Catch
            cert = Nothing
            releaseObj = False
        End Try
    End Sub

    ''' <summary>
    ''' Same read, parse and match pattern for a CRL, checked with crlRef.IsMatch. Any failure
    ''' returns Nothing with releaseObj set to False.
    ''' </summary>
    Private Sub XAdESVerifier_OnRetrieveCRL(ByVal sender As Object, ByVal uri As String, ByVal crlRef As SBXMLAdES.TElXMLCRLRef, ByRef crl As SBCRL.TElCertificateRevocationList, ByRef releaseObj As Boolean)

        Try
            Dim data = File.ReadAllBytes(GetDirectoryName(_srcFile) & DirectorySeparatorChar & uri)

            crl = New SBCRL.TElCertificateRevocationList
            Try
                crl.LoadFromBuffer(data)
                If Not crlRef.IsMatch(crl) Then
                    Throw New Exception("CRL doesn't match CRLRef")
                End If

                releaseObj = True

            Catch
                crl.Dispose()
                Throw
            End Try
        Catch
            crl = Nothing
            releaseObj = False
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern for an OCSP response, loaded from the whole byte array and checked with
    ''' ocspRef.IsMatch. Any failure returns Nothing with releaseObj set to False.
    ''' </summary>
    Private Sub XAdESVerifier_OnRetrieveOCSPResponse(ByVal sender As Object, ByVal uri As String, ByVal ocspRef As SBXMLAdES.TElXMLOCSPRef, ByRef ocspResponse As SBOCSPClient.TElOCSPResponse, ByRef releaseObj As Boolean)

        Try
            Dim data = File.ReadAllBytes(GetDirectoryName(_srcFile) & DirectorySeparatorChar & uri)

            ocspResponse = New SBOCSPClient.TElOCSPResponse
            Try
                ocspResponse.Load(data, 0, data.Length)
                If Not ocspRef.IsMatch(ocspResponse) Then
                    Throw New Exception("OCSPResponse doesn't match OCSPRef")
                End If

                releaseObj = True
            Catch
                ocspResponse.Dispose()
                Throw
            End Try
        Catch
            ocspResponse = Nothing
            releaseObj = False
        End Try
    End Sub
#End Region

End Class
