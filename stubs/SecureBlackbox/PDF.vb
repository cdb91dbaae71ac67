' Stand-in for SecureBlackbox (stubs/SecureBlackbox): PDF signing (SBPDF, SBPAdES, SBPDFSecurity).
' A signature is an incremental update: an invisible signature field (the only kind written) on the first page whose
' /Contents is a detached CMS (SignedCms) over the /ByteRange, signed with the handler's certificate.
' It reads objects that stand plain or in object streams, with a cross-reference table or stream; the
' new field joins the form that the document has, and the update's trailer keeps /Info and /ID.
Imports System.IO
Imports System.IO.Compression
Imports System.Security.Cryptography
Imports System.Security.Cryptography.Pkcs
Imports System.Text
Imports System.Text.RegularExpressions

Namespace SBPDF
    Public Module Unit
        Public Sub Initialize()
        End Sub
    End Module

    Public MustInherit Class TElPDFSecurityHandler
        ' The /Filter and /SubFilter of the signature dictionary, and the CMS over the signed bytes.
        Friend MustOverride ReadOnly Property FilterNames As String
        Friend MustOverride Function Sign(ByVal data As Byte()) As Byte()
    End Class

    Public Class TElPDFSignature
        Public Property Handler As TElPDFSecurityHandler
        Public Property Invisible As Boolean
        Public Property SigningTime As Date
    End Class

    Public Class TElPDFDocument
        Implements IDisposable

        Private Const ContentsSize As Integer = 8192

        Public Property OwnActivatedSecurityHandlers As Boolean
        Public ReadOnly Property Signatures As New List(Of TElPDFSignature)

        Private _stream As Stream
        Private _original As Byte()
        Private _text As String
        Private Shared ReadOnly Latin1 As Encoding = Encoding.GetEncoding("ISO-8859-1")

        Public Sub Open(ByVal stream As Stream)
            _stream = stream
            Using copy As New MemoryStream
                stream.Position = 0
                stream.CopyTo(copy)
                _original = copy.ToArray()
            End Using
            _text = Latin1.GetString(_original)
            If Not _text.StartsWith("%PDF-") OrElse Not _text.Contains("startxref") Then
                Throw New InvalidDataException("The file is not a PDF document.")
            End If
        End Sub

        Public Function AddSignature() As Integer
            Signatures.Add(New TElPDFSignature)
            Return Signatures.Count - 1
        End Function

        ' The dictionary (or array) text of the last definition of an object, plain or in an object stream.
        Private Function ObjectDictionary(ByVal number As Integer) As String
            Dim found = Regex.Matches(_text, "(?<![0-9])" & number & "\s+0\s+obj\s*(<<.*?>>|\[.*?\])\s*endobj", RegexOptions.Singleline)
            If found.Count > 0 Then
                Return found(found.Count - 1).Groups(1).Value
            End If
            Dim compressed = CompressedObject(number)
            If compressed Is Nothing Then
                Throw New InvalidDataException("Object " & number & " can't be read.")
            End If
            Return compressed
        End Function

        ' The text of an object in the last object stream (/Type /ObjStm, FlateDecode) that holds it, or Nothing.
        Private Function CompressedObject(ByVal number As Integer) As String
            For Each found In Regex.Matches(_text, "/Type\s*/ObjStm").Cast(Of Match).Reverse()
                Dim dictionaryStart = _text.LastIndexOf("obj", found.Index)
                Dim dictionary = _text.Substring(dictionaryStart, _text.IndexOf("stream", found.Index) - dictionaryStart)
                Dim start = dictionaryStart + dictionary.Length + 6
                start += If(_text(start) = vbCr, 2, 1)
                Dim content As String
                Using data As New MemoryStream(_original, start + 2, _text.IndexOf("endstream", start) - start - 2),
                        inflater As New DeflateStream(data, CompressionMode.Decompress), reader As New StreamReader(inflater, Latin1)
                    content = reader.ReadToEnd()
                End Using
                Dim first = CInt(Regex.Match(dictionary, "/First\s+(\d+)").Groups(1).Value)
                Dim header = content.Substring(0, first).Split(New Char() {" "c, vbCr, vbLf, vbTab}, StringSplitOptions.RemoveEmptyEntries).Select(Function(n) CInt(n)).ToArray()
                For i = 0 To header.Length - 2 Step 2
                    If header(i) = number Then
                        Dim objectEnd = If(i + 3 < header.Length, first + header(i + 3), content.Length)
                        Return content.Substring(first + header(i + 1), objectEnd - first - header(i + 1)).Trim()
                    End If
                Next
            Next
            Return Nothing
        End Function

        Private Shared Function Reference(ByVal dictionary As String, ByVal key As String) As Integer
            Dim found = Regex.Match(dictionary, "/" & key & "\s*\[?\s*(\d+)\s+\d+\s+R")
            If Not found.Success Then
                Throw New InvalidDataException("/" & key & " can't be read.")
            End If
            Return CInt(found.Groups(1).Value)
        End Function

        Private Shared Function WithEntry(ByVal dictionary As String, ByVal entry As String) As String
            Return dictionary.Substring(0, dictionary.LastIndexOf(">>")) & " " & entry & " >>"
        End Function

        ' Writes each new signature as an incremental update of the stream.
        Public Sub Close(ByVal saveChanges As Boolean)
            If Not saveChanges OrElse Signatures.Count = 0 Then
                Return
            End If
            Dim signature = Signatures(0)
            Dim startXref = CInt(Regex.Match(_text.Substring(_text.LastIndexOf("startxref")), "\d+").Value)
            Dim trailer = _text.Substring(startXref)
            trailer = If(trailer.StartsWith("xref"), trailer.Substring(trailer.IndexOf("trailer")), trailer)
            trailer = trailer.Substring(0, trailer.IndexOf(If(trailer.StartsWith("trailer"), "startxref", "stream")))
            Dim size = CInt(Regex.Match(trailer, "/Size\s+(\d+)").Groups(1).Value)
            Dim root = Reference(trailer, "Root")
            Dim catalog = ObjectDictionary(root)
            Dim page = Reference(ObjectDictionary(Reference(catalog, "Pages")), "Kids")
            While ObjectDictionary(page).Contains("/Kids")
                page = Reference(ObjectDictionary(page), "Kids")
            End While
            Dim field = size + 1
            Dim objects As New SortedDictionary(Of Integer, String) From {
                {size, "<< /Type /Sig " & signature.Handler.FilterNames & " /ByteRange [0 ########## ########## ##########] /Contents <" & New String("0"c, ContentsSize * 2) & "> /M (D:" & signature.SigningTime.ToUniversalTime().ToString("yyyyMMddHHmmss") & "+00'00') >>"},
                {field, "<< /Type /Annot /Subtype /Widget /FT /Sig /T (Signature" & size & ") /V " & size & " 0 R /F 132 /Rect [0 0 0 0] /P " & page & " 0 R >>"}}

            ' The field joins the page's annotations, inline or an array of their own, and the form's fields, in the
            ' catalog or a dictionary of its own.
            Dim pageDictionary = ObjectDictionary(page)
            Dim annots = Regex.Match(pageDictionary, "/Annots\s+(\d+)\s+\d+\s+R")
            If annots.Success Then
                objects(CInt(annots.Groups(1).Value)) = "[" & field & " 0 R " & ObjectDictionary(CInt(annots.Groups(1).Value)).Substring(1)
            Else
                objects(page) = If(pageDictionary.Contains("/Annots"), Regex.Replace(pageDictionary, "/Annots\s*\[", "/Annots [" & field & " 0 R "),
                    WithEntry(pageDictionary, "/Annots [" & field & " 0 R]"))
            End If
            Dim acroForm = Regex.Match(catalog, "/AcroForm\s+(\d+)\s+\d+\s+R")
            Dim formNumber = If(acroForm.Success, CInt(acroForm.Groups(1).Value), root)
            Dim form = ObjectDictionary(formNumber)
            If form.Contains("/Fields") Then
                form = Regex.Replace(form, "/Fields\s*\[([^\]]*)\]", "/Fields [$1 " & field & " 0 R]")
                objects(formNumber) = If(form.Contains("/SigFlags"), form, Regex.Replace(form, "/Fields", "/SigFlags 3 /Fields"))
            Else
                objects(formNumber) = WithEntry(form, If(acroForm.Success, "/Fields [" & field & " 0 R] /SigFlags 3", "/AcroForm << /Fields [" & field & " 0 R] /SigFlags 3 >>"))
            End If
            Dim update As New StringBuilder(vbLf)
            Dim offsets As New Dictionary(Of Integer, Integer)
            For Each item In objects
                offsets(item.Key) = _original.Length + update.Length
                update.Append(item.Key & " 0 obj" & vbLf & item.Value & vbLf & "endobj" & vbLf)
            Next
            Dim xref = _original.Length + update.Length
            update.Append("xref" & vbLf & "0 1" & vbLf & "0000000000 65535 f" & vbCrLf)
            For Each item In offsets
                update.Append(item.Key & " 1" & vbLf & item.Value.ToString("D10") & " 00000 n" & vbCrLf)
            Next
            Dim kept = String.Concat({"/Info\s+\d+\s+\d+\s+R", "/ID\s*\[[^\]]*\]"}.Select(Function(key) Regex.Match(trailer, key)).Where(Function(m) m.Success).Select(Function(m) " " & m.Value))
            update.Append("trailer" & vbLf & "<< /Size " & (size + 2) & " /Root " & root & " 0 R" & kept & " /Prev " & startXref & " >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)

            Dim text = update.ToString()
            Dim contentsStart = _original.Length + text.IndexOf("/Contents <") + 10
            Dim contentsEnd = contentsStart + ContentsSize * 2 + 2
            Dim total = _original.Length + text.Length
            Dim byteRange = String.Format("{0,10} {1,10} {2,10}", contentsStart, contentsEnd, total - contentsEnd)
            text = text.Replace("########## ########## ##########", byteRange)
            Dim bytes = _original.Concat(Latin1.GetBytes(text)).ToArray()
            Dim signed = bytes.Take(contentsStart).Concat(bytes.Skip(contentsEnd)).ToArray()
            Dim cms = signature.Handler.Sign(signed)
            If cms.Length > ContentsSize Then
                Throw New InvalidOperationException("The signature is larger than the space kept for it.")
            End If
            Dim hex = Encoding.ASCII.GetBytes(BitConverter.ToString(cms).Replace("-", ""))
            Array.Copy(hex, 0, bytes, contentsStart + 1, hex.Length)
            _stream.Position = _original.Length
            _stream.Write(bytes, _original.Length, bytes.Length - _original.Length)
            _stream.Flush()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace

Namespace SBPDFSecurity
    Public Module Unit
        Public Sub Initialize()
        End Sub
    End Module
End Namespace

Namespace SBPAdES
    Public Module Unit
        Public Sub Initialize()
        End Sub
    End Module

    Public Enum TSBPAdESSignatureType
        pastBasic
        pastEnhanced
    End Enum

    Public Class TElPDFAdvancedPublicKeySecurityHandler
        Inherits SBPDF.TElPDFSecurityHandler

        Public Property CertStorage As SBCustomCertStorage.TElCustomCertStorage
        Public Property PAdESSignatureType As TSBPAdESSignatureType
        Public Property CustomName As String
        ''' <summary>
        ''' TSPClient is never read in this stub, so no timestamp is added to the signature, unlike
        ''' SecureBlackbox, which requests one from the client that is set.
        ''' </summary>
        Public Property TSPClient As SBHTTPTSPClient.TElHTTPTSPClient
        ''' <summary>
        ''' AutoCollectRevocationInfo and IgnoreChainValidationErrors are never read in this stub,
        ''' so no revocation data is embedded and no chain is validated while signing, unlike
        ''' SecureBlackbox, where these settings take effect.
        ''' </summary>
        Public Property AutoCollectRevocationInfo As Boolean
        Public Property IgnoreChainValidationErrors As Boolean

        Friend Overrides ReadOnly Property FilterNames As String
            Get
                Return "/Filter /" & If(String.IsNullOrEmpty(CustomName), "Adobe.PPKLite", CustomName) &
                    If(PAdESSignatureType = TSBPAdESSignatureType.pastEnhanced, " /SubFilter /ETSI.CAdES.detached", " /SubFilter /adbe.pkcs7.detached")
            End Get
        End Property

        ' A detached CMS with SHA-256; a CAdES one (pastEnhanced) names the signing certificate in an ESS
        ' signing-certificate-v2 attribute.
        Friend Overrides Function Sign(ByVal data As Byte()) As Byte()
            Dim certificate = CertStorage.Certificates(0).Certificate
            Dim signer As New CmsSigner(SubjectIdentifierType.IssuerAndSerialNumber, certificate) With {.DigestAlgorithm = New Oid("2.16.840.1.101.3.4.2.1")}
            If PAdESSignatureType = TSBPAdESSignatureType.pastEnhanced Then
                Dim certHash = SHA256.Create().ComputeHash(certificate.RawData)
                Dim essCertIdV2 = New Byte() {&H30, &H26, &H30, &H24, &H30, &H22, &H4, &H20}.Concat(certHash).ToArray()
                signer.SignedAttributes.Add(New AsnEncodedData(New Oid("1.2.840.113549.1.9.16.2.47"), essCertIdV2))
            End If
            Dim cms As New SignedCms(New ContentInfo(data), True)
            cms.ComputeSignature(signer, True)
            Return cms.Encode()
        End Function
    End Class
End Namespace
