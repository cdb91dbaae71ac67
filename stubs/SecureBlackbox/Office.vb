' Stand-in for SecureBlackbox (stubs/SecureBlackbox): Office documents (SBOffice, SBOfficeCommon,
' SBOfficePackage, SBOfficeSecurity). ZIP packages go through System.IO.Compression, binary (OLE
' compound) documents through OpenMcdf. Each signature is an XML signature whose references are the
' digests of one part, entry or stream each: OpenXML and OpenXPS keep it as a part under _xmlsignatures/,
' OpenDocument in META-INF/documentsignatures.xml, binary documents in a _xmlsignatures storage.
Imports System.IO
Imports System.IO.Compression
Imports System.Text
Imports System.Xml

Namespace SBOfficeCommon
    Public Enum TSBOfficeDocumentFormat
        Unknown
        Binary
        OpenXML
        OpenXPS
        OpenDocument
    End Enum

    Public Enum TSBOfficeOpenXMLDocumentType
        Unknown
        Document
        Spreadsheet
        Presentation
    End Enum
End Namespace

Namespace SBOfficePackage
    ' A part of a package: GetStream gives its content, and CloseStream puts what the stream holds back.
    Public Class TElOfficePackagePart
        Private ReadOnly _document As SBOffice.TElOfficeDocument
        Private ReadOnly _name As String
        Private _stream As MemoryStream

        Friend Sub New(ByVal document As SBOffice.TElOfficeDocument, ByVal name As String)
            _document = document
            _name = name
        End Sub

        ''' <summary>
        ''' The readOnlyAccess flag is ignored here: the stream is always a writable copy, and
        ''' CloseStream stores whatever it holds. The library gives a stream that can't be written
        ''' when read-only access is asked for.
        ''' </summary>
        Public Function GetStream(ByVal readOnlyAccess As Boolean) As Stream
            _stream = New MemoryStream()
            Dim content = _document.Entries(_name)
            _stream.Write(content, 0, content.Length)
            _stream.Position = 0
            Return _stream
        End Function

        Public Sub CloseStream()
            _document.Entries(_name) = _stream.ToArray()
            _stream = Nothing
        End Sub
    End Class
End Namespace

Namespace SBOffice
    Public MustInherit Class TElOfficeCustomSignatureHandler
        Friend Property Document As TElOfficeDocument

        ' The certificate of a signature read back; the stand-in reads no legacy CryptoAPI signature.
        Public Overridable ReadOnly Property SignerCertificate As SBX509.TElX509Certificate
            Get
                Return Nothing
            End Get
        End Property
    End Class

    ' A signature entry that can't be read, of each kind of document.
    Public Class TElOfficeBinaryInvalidSignatureHandler
        Inherits TElOfficeCustomSignatureHandler
    End Class

    Public Class TElOpenOfficeInvalidSignatureHandler
        Inherits TElOfficeCustomSignatureHandler
    End Class

    Public Class TElOfficeOpenXMLInvalidSignatureHandler
        Inherits TElOfficeCustomSignatureHandler
    End Class

    Public Class TElOfficeOpenXMLDocument
        Public Property DocumentType As SBOfficeCommon.TSBOfficeOpenXMLDocumentType
        Public Property OfficeDocumentPart As SBOfficePackage.TElOfficePackagePart
    End Class

    Public Class TElOfficeDocument
        Implements IDisposable

        Friend Const SignatureStorage As String = "_xmlsignatures/"
        Friend Const OpenDocumentSignatures As String = "META-INF/documentsignatures.xml"

        Public ReadOnly Property DocumentFormat As SBOfficeCommon.TSBOfficeDocumentFormat
        Public ReadOnly Property OpenXmlDocument As TElOfficeOpenXMLDocument
        Public ReadOnly Property SignatureHandlers As New List(Of TElOfficeCustomSignatureHandler)

        ' The parts, entries or streams (by path) of the document, in their order.
        Friend ReadOnly Property Entries As New Dictionary(Of String, Byte())

        Private _fileName As String
        Private _content As Byte()

        Public ReadOnly Property Signable As Boolean
            Get
                Return DocumentFormat <> SBOfficeCommon.TSBOfficeDocumentFormat.Unknown
            End Get
        End Property

        Public ReadOnly Property IsSigned As Boolean
            Get
                Return SignatureHandlers.Count > 0
            End Get
        End Property

        Public ReadOnly Property SignatureHandlerCount As Integer
            Get
                Return SignatureHandlers.Count
            End Get
        End Property

        ' Opens the document by its content: a ZIP package or an OLE compound file; reads its signatures.
        Public Sub Open(ByVal fileName As String)
            _fileName = fileName
            _content = File.ReadAllBytes(fileName)
            If _content.Length > 4 AndAlso _content(0) = &H50 AndAlso _content(1) = &H4B AndAlso _content(2) = 3 AndAlso _content(3) = 4 Then
                Using archive As New ZipArchive(New MemoryStream(_content), ZipArchiveMode.Read)
                    For Each entry In archive.Entries
                        Using data = entry.Open(), copy As New MemoryStream
                            data.CopyTo(copy)
                            Entries(entry.FullName) = copy.ToArray()
                        End Using
                    Next
                End Using
                If Entries.ContainsKey("[Content_Types].xml") Then
                    Dim types = Encoding.UTF8.GetString(Entries("[Content_Types].xml"))
                    _DocumentFormat = If(types.Contains("fixeddocumentsequence"), SBOfficeCommon.TSBOfficeDocumentFormat.OpenXPS, SBOfficeCommon.TSBOfficeDocumentFormat.OpenXML)
                    If _DocumentFormat = SBOfficeCommon.TSBOfficeDocumentFormat.OpenXML Then
                        ReadOpenXmlDocument()
                    End If
                ElseIf Entries.ContainsKey("mimetype") AndAlso Encoding.ASCII.GetString(Entries("mimetype")).StartsWith("application/vnd.oasis.opendocument") Then
                    _DocumentFormat = SBOfficeCommon.TSBOfficeDocumentFormat.OpenDocument
                End If
            ElseIf _content.Length > 8 AndAlso _content.Take(8).SequenceEqual(New Byte() {&HD0, &HCF, &H11, &HE0, &HA1, &HB1, &H1A, &HE1}) Then
                Using root = OpenMcdf.RootStorage.Open(New MemoryStream(_content), OpenMcdf.StorageModeFlags.None)
                    ReadStorage(root, "")
                End Using
                _DocumentFormat = SBOfficeCommon.TSBOfficeDocumentFormat.Binary
            Else
                Throw New InvalidDataException("The file is not an Office document.")
            End If
            ReadSignatures()
        End Sub

        Private Sub ReadStorage(ByVal storage As OpenMcdf.Storage, ByVal path As String)
            For Each entry In storage.EnumerateEntries().ToList()
                If entry.Type = OpenMcdf.EntryType.Storage Then
                    ReadStorage(storage.OpenStorage(entry.Name), path & entry.Name & "/")
                Else
                    Using data = storage.OpenStream(entry.Name), copy As New MemoryStream
                        data.CopyTo(copy)
                        Entries(path & entry.Name) = copy.ToArray()
                    End Using
                End If
            Next
        End Sub

        ' The main part, and the document type from its content type (its Override, else the Default of its extension).
        Private Sub ReadOpenXmlDocument()
            _OpenXmlDocument = New TElOfficeOpenXMLDocument
            Dim typesDoc As New XmlDocument
            typesDoc.Load(New MemoryStream(Entries("[Content_Types].xml")))
            Dim rels As Byte() = Nothing
            If Entries.TryGetValue("_rels/.rels", rels) Then
                Dim doc As New XmlDocument
                doc.Load(New MemoryStream(rels))
                For Each relationship As XmlElement In doc.GetElementsByTagName("Relationship")
                    Dim target = relationship.GetAttribute("Target").TrimStart("/"c)
                    If relationship.GetAttribute("Type").EndsWith("/officeDocument") AndAlso Entries.ContainsKey(target) Then
                        _OpenXmlDocument.OfficeDocumentPart = New SBOfficePackage.TElOfficePackagePart(Me, target)
                        Dim type = If(typesDoc.GetElementsByTagName("Override").OfType(Of XmlElement).FirstOrDefault(Function(o) String.Equals(o.GetAttribute("PartName").TrimStart("/"c), target, StringComparison.OrdinalIgnoreCase)),
                            typesDoc.GetElementsByTagName("Default").OfType(Of XmlElement).FirstOrDefault(Function(d) String.Equals("." & d.GetAttribute("Extension"), Path.GetExtension(target), StringComparison.OrdinalIgnoreCase)))?.GetAttribute("ContentType")
                        _OpenXmlDocument.DocumentType = If(type Is Nothing, SBOfficeCommon.TSBOfficeOpenXMLDocumentType.Unknown,
                            If(type.Contains("spreadsheetml") OrElse type.Contains("ms-excel"), SBOfficeCommon.TSBOfficeOpenXMLDocumentType.Spreadsheet,
                            If(type.Contains("wordprocessingml") OrElse type.Contains("ms-word"), SBOfficeCommon.TSBOfficeOpenXMLDocumentType.Document,
                            If(type.Contains("presentationml") OrElse type.Contains("ms-powerpoint"), SBOfficeCommon.TSBOfficeOpenXMLDocumentType.Presentation, SBOfficeCommon.TSBOfficeOpenXMLDocumentType.Unknown))))
                    End If
                Next
            End If
        End Sub

        ' Makes a handler for each signature entry of the document; one that can't be read gets an invalid handler.
        Private Sub ReadSignatures()
            Select Case DocumentFormat
                Case SBOfficeCommon.TSBOfficeDocumentFormat.OpenDocument
                    If Entries.ContainsKey(OpenDocumentSignatures) Then
                        Dim doc = SBOfficeSecurity.TElOfficeXAdESSignatureHandler.Parse(Entries(OpenDocumentSignatures))
                        If doc Is Nothing Then
                            AddRead(New TElOpenOfficeInvalidSignatureHandler, Nothing, Nothing)
                        Else
                            For Each signature In doc.GetElementsByTagName("Signature", SBXMLSig.DSig.DsNs).OfType(Of XmlElement).ToList()
                                AddRead(New SBOfficeSecurity.TElOpenOfficeSignatureHandler, OpenDocumentSignatures, signature)
                            Next
                        End If
                    End If
                Case SBOfficeCommon.TSBOfficeDocumentFormat.OpenXML, SBOfficeCommon.TSBOfficeDocumentFormat.OpenXPS, SBOfficeCommon.TSBOfficeDocumentFormat.Binary
                    Dim binary = DocumentFormat = SBOfficeCommon.TSBOfficeDocumentFormat.Binary
                    For Each name In Entries.Keys.Where(Function(n) n.StartsWith(SignatureStorage) AndAlso (binary OrElse n.EndsWith(".xml") AndAlso Not n.Contains("/_rels/"))).ToList()
                        Dim signature = SBOfficeSecurity.TElOfficeXAdESSignatureHandler.Parse(Entries(name))?.DocumentElement
                        If signature Is Nothing OrElse signature.LocalName <> "Signature" Then
                            AddRead(If(binary, New TElOfficeBinaryInvalidSignatureHandler, CType(New TElOfficeOpenXMLInvalidSignatureHandler, TElOfficeCustomSignatureHandler)), Nothing, Nothing)
                        ElseIf binary Then
                            AddRead(New SBOfficeSecurity.TElOfficeBinaryXMLSignatureHandler, name, signature)
                        ElseIf DocumentFormat = SBOfficeCommon.TSBOfficeDocumentFormat.OpenXPS Then
                            AddRead(New SBOfficeSecurity.TElOfficeOpenXPSSignatureHandler, name, signature)
                        Else
                            AddRead(New SBOfficeSecurity.TElOfficeOpenXmlSignatureHandler, name, signature)
                        End If
                    Next
            End Select
        End Sub

        Private Sub AddRead(ByVal handler As TElOfficeCustomSignatureHandler, ByVal entryName As String, ByVal signature As XmlElement)
            handler.Document = Me
            Dim xades = TryCast(handler, SBOfficeSecurity.TElOfficeXAdESSignatureHandler)
            If xades IsNot Nothing Then
                Try
                    xades.Load(entryName, signature)
                Catch ex As Exception
                    handler = If(DocumentFormat = SBOfficeCommon.TSBOfficeDocumentFormat.Binary, New TElOfficeBinaryInvalidSignatureHandler,
                        If(DocumentFormat = SBOfficeCommon.TSBOfficeDocumentFormat.OpenDocument, CType(New TElOpenOfficeInvalidSignatureHandler, TElOfficeCustomSignatureHandler), New TElOfficeOpenXMLInvalidSignatureHandler))
                End Try
            End If
            SignatureHandlers.Add(handler)
        End Sub

        ''' <summary>
        ''' The ownHandler flag is ignored here. In the library it says whether the document takes
        ''' ownership of the handler and frees it.
        ''' </summary>
        Public Sub AddSignature(ByVal handler As TElOfficeCustomSignatureHandler, ByVal ownHandler As Boolean)
            If Not Signable Then
                Throw New InvalidOperationException("The document is not signable.")
            End If
            handler.Document = Me
            SignatureHandlers.Add(handler)
        End Sub

        ' Writes the document back to its file.
        Public Sub Flush()
            Using output As New MemoryStream
                If DocumentFormat = SBOfficeCommon.TSBOfficeDocumentFormat.Binary Then
                    output.Write(_content, 0, _content.Length)
                    Using root = OpenMcdf.RootStorage.Open(output, OpenMcdf.StorageModeFlags.LeaveOpen)
                        For Each name In Entries.Keys.Where(Function(n) n.StartsWith(SignatureStorage))
                            Dim storage = If(root.ContainsEntry("_xmlsignatures"), root.OpenStorage("_xmlsignatures"), root.CreateStorage("_xmlsignatures"))
                            Dim streamName = name.Substring(SignatureStorage.Length)
                            If storage.ContainsEntry(streamName) Then
                                storage.Delete(streamName)
                            End If
                            Using stream = storage.CreateStream(streamName)
                                stream.Write(Entries(name), 0, Entries(name).Length)
                            End Using
                        Next
                    End Using
                Else
                    Using archive As New ZipArchive(output, ZipArchiveMode.Create, True)
                        For Each name In Entries.Keys.OrderBy(Function(n) If(n = "mimetype", 0, 1))
                            Using stream = archive.CreateEntry(name, If(name = "mimetype", CompressionLevel.NoCompression, CompressionLevel.Optimal)).Open()
                                stream.Write(Entries(name), 0, Entries(name).Length)
                            End Using
                        Next
                    End Using
                End If
                File.WriteAllBytes(_fileName, output.ToArray())
            End Using
        End Sub

        ''' <summary>
        ''' Empty here, since Open read the whole file into memory and keeps nothing open. The
        ''' library's Close releases the document it opened.
        ''' </summary>
        Public Sub Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class
End Namespace

Namespace SBOfficeSecurity
    Public Module Unit
        Public Sub Initialize()
        End Sub
    End Module

    Public Enum TSBOfficeBinarySignatureValidationStatus
        Valid
        ValidButNotEntries
        Invalid
    End Enum

    Public Enum TSBOfficeOpenXMLSignatureValidationStatus
        Valid
        ValidButNotParts
        Invalid
    End Enum

    Public Enum TSBOpenOfficeSignatureValidationStatus
        Valid
        ValidButNotEntries
        Invalid
    End Enum

    Public Enum TSBOfficeOpenXMLEmbedCertificate
        InSignature
        InCertificatePart
        None
    End Enum

    ' What every signature handler that signs with XAdES shares: the XML signature over the entries it
    ' adds, written into the document's signature entry and read back from it.
    Public MustInherit Class TElOfficeXAdESSignatureHandler
        Inherits SBOffice.TElOfficeCustomSignatureHandler

        Public Property DigestMethod As Integer = 3
        Public Property XAdESProcessor As SBXMLAdESIntf.TElXAdESProcessor
        ''' <summary>
        ''' Never read in this stub. In the library it makes the handler free the processor it was
        ''' given.
        ''' </summary>
        Public Property OwnXAdESProcessor As Boolean

        Protected ReadOnly Property SignedEntries As New List(Of String)
        Private _entryName As String
        Private _signature As XmlElement
        Private _verifier As SBXMLSig.TElXMLVerifier

        Public Overrides ReadOnly Property SignerCertificate As SBX509.TElX509Certificate
            Get
                Return _verifier?.SignerCertificate
            End Get
        End Property

        Friend Shared Function Parse(ByVal data As Byte()) As XmlDocument
            Dim doc As New XmlDocument With {.PreserveWhitespace = True}
            Try
                doc.Load(New MemoryStream(data))
                Return doc
            Catch ex As XmlException
                Return Nothing
            End Try
        End Function

        ' Every entry but the package's own bookkeeping and the signatures.
        Protected Function ContentEntries() As IEnumerable(Of String)
            Dim skipped = {"[Content_Types].xml", "_rels/.rels", "docProps/core.xml", "mimetype", SBOffice.TElOfficeDocument.OpenDocumentSignatures}
            Return Document.Entries.Keys.Where(Function(n) Not skipped.Contains(n) AndAlso Not n.StartsWith(SBOffice.TElOfficeDocument.SignatureStorage)).ToList()
        End Function

        ' Signs the added entries with the certificate and stores the signature under entryName, inside
        ' the root element that wrapper names (or as the root itself), beside the signatures that it holds.
        Protected Sub SignEntries(ByVal certificate As SBX509.TElX509Certificate, ByVal entryName As String, Optional ByVal wrapper As String = Nothing)
            Dim signer As New SBXMLSig.TElXMLSigner With {.SignatureType = 2, .CanonicalizationMethod = 1, .SignatureMethod = 3, .IncludeKey = True,
                .KeyData = New SBXMLSec.TElXMLKeyInfoX509Data(False) With {.Certificate = certificate}, .XAdESProcessor = XAdESProcessor}
            For Each name In SignedEntries.Distinct()
                ' Each reference is the plain digest of one entry's bytes under its escaped name.
                ' OpenXML package signatures made by the library instead sign a package object
                ' holding a manifest of the parts, with relationship transforms.
                signer.References.Add(New SBXMLSec.TElXMLReference With {.URI = Uri.EscapeDataString(name), .DigestMethod = DigestMethod, .URIData = Document.Entries(name)})
            Next
            Dim doc As New XmlDocument With {.PreserveWhitespace = True}
            Dim parent As XmlNode = doc
            Dim existing = If(wrapper IsNot Nothing AndAlso Document.Entries.ContainsKey(entryName), Parse(Document.Entries(entryName)), Nothing)
            If existing IsNot Nothing Then
                doc = existing
                parent = existing.DocumentElement
            ElseIf wrapper IsNot Nothing Then
                Dim root = doc.CreateElement(wrapper, "urn:oasis:names:tc:opendocument:xmlns:digitalsignature:1.0")
                root.SetAttribute("xmlns", root.NamespaceURI)
                parent = doc.AppendChild(root)
            End If
            Dim signature = signer.Write(parent)
            _entryName = entryName
            _signature = signature
            UpdateSignature()
        End Sub

        ' Reads a signature back: its XAdES processor becomes a verifier, and each reference gets the entry that it names.
        Friend Sub Load(ByVal entryName As String, ByVal signature As XmlElement)
            _entryName = entryName
            _signature = signature
            _verifier = New SBXMLSig.TElXMLVerifier With {.XAdESProcessor = New SBXMLAdESIntf.TElXAdESVerifier}
            _verifier.Load(DirectCast(SBXMLCore.TElXMLDOMNode.Wrap(signature), SBXMLCore.TElXMLDOMElement))
            XAdESProcessor = _verifier.XAdESProcessor
            For Each reference In _verifier.References.Where(Function(r) Not r.URI.StartsWith("#"))
                Dim data As Byte() = Nothing
                Document.Entries.TryGetValue(Uri.UnescapeDataString(reference.URI), data)
                reference.URIData = If(data, New Byte() {})
            Next
        End Sub

        ' 0 when the signature and every entry verify, 1 when only the signature value does, 2 otherwise.
        Protected Function Check() As Integer
            If _verifier Is Nothing Then
                Load(_entryName, _signature)
            End If
            If Not _verifier.ValidateSignature() Then
                Return 2
            End If
            Return If(_verifier.ValidateReferences(), 0, 1)
        End Function

        ' Writes the signature, with what was added to it since, back into its entry.
        Public Sub UpdateSignature()
            Using output As New MemoryStream
                _signature.OwnerDocument.Save(output)
                Document.Entries(_entryName) = output.ToArray()
            End Using
        End Sub
    End Class

    Public Class TElOfficeOpenXMLBaseSignatureHandler
        Inherits TElOfficeXAdESSignatureHandler

        Public Sub AddDocument()
            SignedEntries.AddRange(ContentEntries())
        End Sub

        Public Sub AddCoreProperties()
            If Document.Entries.ContainsKey("docProps/core.xml") Then
                SignedEntries.Add("docProps/core.xml")
            End If
        End Sub

        ' Signs the added parts into a new signature part (sig1.xml, sig2.xml, ...); the part gets its origin,
        ' relationships and content types.
        Public Sub Sign(ByVal certificate As SBX509.TElX509Certificate, ByVal embedCertificate As TSBOfficeOpenXMLEmbedCertificate)
            Dim entries = Document.Entries
            Dim number = 1
            While entries.ContainsKey(SBOffice.TElOfficeDocument.SignatureStorage & "sig" & number & ".xml")
                number += 1
            End While
            Dim signaturePart = SBOffice.TElOfficeDocument.SignatureStorage & "sig" & number & ".xml"
            ' The embedCertificate argument is ignored: SignEntries always puts the certificate
            ' into the signature's key info. The library can instead keep it in a certificate part
            ' or leave it out.
            SignEntries(certificate, signaturePart)
            entries("_xmlsignatures/origin.sigs") = New Byte() {}
            Dim originRels As Byte() = Nothing
            Dim relationships = If(entries.TryGetValue("_xmlsignatures/_rels/origin.sigs.rels", originRels), Encoding.UTF8.GetString(originRels),
                "<?xml version=""1.0"" encoding=""UTF-8""?><Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""></Relationships>")
            entries("_xmlsignatures/_rels/origin.sigs.rels") = Encoding.UTF8.GetBytes(relationships.Replace("</Relationships>",
                "<Relationship Id=""rId" & number & """ Type=""http://schemas.openxmlformats.org/package/2006/relationships/digital-signature/signature"" Target=""sig" & number & ".xml""/></Relationships>"))
            Dim rels = Encoding.UTF8.GetString(entries("_rels/.rels"))
            If Not rels.Contains("digital-signature/origin") Then
                entries("_rels/.rels") = Encoding.UTF8.GetBytes(rels.Replace("</Relationships>",
                    "<Relationship Id=""rIdOrigin"" Type=""http://schemas.openxmlformats.org/package/2006/relationships/digital-signature/origin"" Target=""_xmlsignatures/origin.sigs""/></Relationships>"))
            End If
            Dim types = Encoding.UTF8.GetString(entries("[Content_Types].xml"))
            If Not types.Contains("digital-signature-origin") Then
                types = types.Replace("</Types>", "<Default Extension=""sigs"" ContentType=""application/vnd.openxmlformats-package.digital-signature-origin""/></Types>")
            End If
            entries("[Content_Types].xml") = Encoding.UTF8.GetBytes(types.Replace("</Types>",
                "<Override PartName=""/" & signaturePart & """ ContentType=""application/vnd.openxmlformats-package.digital-signature-xmlsignature+xml""/></Types>"))
        End Sub

        Public Function Validate() As TSBOfficeOpenXMLSignatureValidationStatus
            Return CType(Check(), TSBOfficeOpenXMLSignatureValidationStatus)
        End Function
    End Class

    Public Class TElOfficeOpenXmlSignatureHandler
        Inherits TElOfficeOpenXMLBaseSignatureHandler
    End Class

    Public Class TElOfficeOpenXPSSignatureHandler
        Inherits TElOfficeOpenXMLBaseSignatureHandler
    End Class

    Public Class TElOpenOfficeSignatureHandler
        Inherits TElOfficeXAdESSignatureHandler

        Public Sub AddDocument()
            SignedEntries.AddRange(ContentEntries())
        End Sub

        Public Sub Sign(ByVal certificate As SBX509.TElX509Certificate)
            SignEntries(certificate, SBOffice.TElOfficeDocument.OpenDocumentSignatures, "document-signatures")
        End Sub

        Public Function Validate() As TSBOpenOfficeSignatureValidationStatus
            Return CType(Check(), TSBOpenOfficeSignatureValidationStatus)
        End Function
    End Class

    Public Class TElOfficeBinaryXMLSignatureHandler
        Inherits TElOfficeXAdESSignatureHandler

        ' Signs every stream of the compound file.
        Public Sub Sign(ByVal certificate As SBX509.TElX509Certificate, ByVal embedCertificate As Boolean)
            SignedEntries.AddRange(ContentEntries())
            ' The embedCertificate argument is ignored here too, so the certificate always goes
            ' into the key info. The library leaves it out when the flag is false.
            SignEntries(certificate, SBOffice.TElOfficeDocument.SignatureStorage & SBRandom.SBRndGenerate(100000).ToString())
        End Sub

        Public Function Validate() As TSBOfficeBinarySignatureValidationStatus
            Return CType(Check(), TSBOfficeBinarySignatureValidationStatus)
        End Function
    End Class

    ' A legacy CryptoAPI signature: the stand-in does not recognise one, so none is ever read.
    Public Class TElOfficeBinaryCryptoAPISignatureHandler
        Inherits SBOffice.TElOfficeCustomSignatureHandler

        ''' <summary>
        ''' Always throws here. The library's handler checks the legacy signature and returns one of
        ''' these statuses.
        ''' </summary>
        Public Function Validate() As TSBOfficeBinarySignatureValidationStatus
            Throw New NotSupportedException()
        End Function
    End Class
End Namespace
