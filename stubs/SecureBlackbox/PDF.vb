' Stand-in for SecureBlackbox (stubs/SecureBlackbox): PDF signing (SBPDF, SBPAdES, SBPDFSecurity).
' A signature is an incremental update: an invisible signature field (the only kind written) on the first page whose
' /Contents is a detached CMS (SignedCms) over the /ByteRange, signed with the handler's certificate.
' It reads PDFs whose catalog and pages stand as plain objects with a cross-reference table or stream.
Imports System.IO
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

        ' The dictionary text of the last definition of an object.
        Private Function ObjectDictionary(ByVal number As Integer) As String
            Dim found = Regex.Matches(_text, "(?<![0-9])" & number & "\s+0\s+obj\s*(<<.*?>>)\s*endobj", RegexOptions.Singleline)
            If found.Count = 0 Then
                Throw New InvalidDataException("Object " & number & " can't be read.")
            End If
            Return found(found.Count - 1).Groups(1).Value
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
            Dim size = CInt(Regex.Match(trailer, "/Size\s+(\d+)").Groups(1).Value)
            Dim root = Reference(trailer, "Root")
            Dim catalog = ObjectDictionary(root)
            If catalog.Contains("/AcroForm") Then
                Throw New NotSupportedException("Documents that already have a form are not supported.")
            End If
            Dim page = Reference(ObjectDictionary(Reference(catalog, "Pages")), "Kids")
            While ObjectDictionary(page).Contains("/Kids")
                page = Reference(ObjectDictionary(page), "Kids")
            End While
            Dim pageDictionary = ObjectDictionary(page)
            If Regex.IsMatch(pageDictionary, "/Annots\s+\d") Then
                Throw New NotSupportedException("Pages whose annotations stand apart are not supported.")
            End If
            Dim field = size + 1
            pageDictionary = If(pageDictionary.Contains("/Annots"), Regex.Replace(pageDictionary, "/Annots\s*\[", "/Annots [" & field & " 0 R "),
                WithEntry(pageDictionary, "/Annots [" & field & " 0 R]"))

            Dim objects As New SortedDictionary(Of Integer, String) From {
                {size, "<< /Type /Sig " & signature.Handler.FilterNames & " /ByteRange [0 ########## ########## ##########] /Contents <" & New String("0"c, ContentsSize * 2) & "> /M (D:" & signature.SigningTime.ToUniversalTime().ToString("yyyyMMddHHmmss") & "+00'00') >>"},
                {field, "<< /Type /Annot /Subtype /Widget /FT /Sig /T (Signature" & size & ") /V " & size & " 0 R /F 132 /Rect [0 0 0 0] /P " & page & " 0 R >>"},
                {root, WithEntry(catalog, "/AcroForm << /Fields [" & field & " 0 R] /SigFlags 3 >>")},
                {page, pageDictionary}}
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
            update.Append("trailer" & vbLf & "<< /Size " & (size + 2) & " /Root " & root & " 0 R /Prev " & startXref & " >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)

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
        Public Property TSPClient As SBHTTPTSPClient.TElHTTPTSPClient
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
