Imports System.IO
Imports System.Security.Cryptography.Pkcs
Imports System.Text
Imports System.Text.RegularExpressions

' Job X3: signing a PDF with an invisible PAdES signature.
Public Class PdfTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance creates its own temp folder, which Dispose deletes recursively.
    ''' </summary>
    Private ReadOnly _folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName

    ' A one-page PDF with a blue rectangle and document information, its cross-reference table written by offset.
    Private Function OnePagePdf() As String
        ' Draws the rectangle; its character count goes into /Length so the stream dictionary
        ' matches the stream bytes.
        Dim content = "0 0 1 rg 72 600 200 100 re f"
        Dim objects = {"<< /Type /Catalog /Pages 2 0 R >>", "<< /Type /Pages /Kids [3 0 R] /Count 1 >>",
            "<< /Type /Page /Parent 2 0 R /MediaBox [0 0 612 792] /Contents 4 0 R >>",
            "<< /Length " & content.Length & " >>" & vbLf & "stream" & vbLf & content & vbLf & "endstream", "<< /Producer (Daldevik tests) >>"}
        Dim pdf As New StringBuilder("%PDF-1.4" & vbLf)
        Dim offsets As New List(Of Integer)
        ' Objects are numbered index + 1, and each start offset is taken before the object is
        ' appended. For example, object 1 starts at 9, right after the 8-character header and its
        ' line feed.
        For i = 0 To objects.Length - 1
            offsets.Add(pdf.Length)
            pdf.Append(i + 1 & " 0 obj" & vbLf & objects(i) & vbLf & "endobj" & vbLf)
        Next
        Dim xref = pdf.Length
        ' "0 6" declares the free entry 0 plus five objects. Each entry is a 10-digit offset, a
        ' generation, a type letter and a space before the line feed: 20 bytes per line.
        pdf.Append("xref" & vbLf & "0 6" & vbLf & "0000000000 65535 f " & vbLf)
        For Each offset In offsets
            pdf.Append(offset.ToString("D10") & " 00000 n " & vbLf)
        Next
        ' startxref gives the offset of the xref keyword captured above, and /Info 5 0 R points at
        ' the producer dictionary.
        pdf.Append("trailer" & vbLf & "<< /Size 6 /Root 1 0 R /Info 5 0 R >>" & vbLf & "startxref" & vbLf & xref & vbLf & "%%EOF" & vbLf)
        Dim file = Path.Combine(_folder, "page.pdf")
        ' WriteAllText writes UTF-8 without a byte order mark, and every character here is ASCII,
        ' so character counts equal byte offsets.
        IO.File.WriteAllText(file, pdf.ToString())
        Return file
    End Function

    <Fact>
    Public Sub X3_SignAddsADetachedCmsOverTheByteRange()
        Dim source = OnePagePdf()
        Dim destination = SignTo(source, Path.Combine(_folder, "signed.pdf"))

        Dim original = File.ReadAllBytes(source)
        Dim signed = File.ReadAllBytes(destination)
        ' The signed file begins with the original bytes unchanged, so the signature is appended
        ' as an incremental update.
        Assert.Equal(original, signed.Take(original.Length).ToArray())
        ' ISO-8859-1 maps each byte to one character, so string indexes equal byte offsets.
        Dim text = Encoding.GetEncoding("ISO-8859-1").GetString(signed)
        Assert.Contains("/SubFilter /ETSI.CAdES.detached", text)
        Assert.Equal({TestCertificate().Thumbprint}, SignersOf(destination))
    End Sub

    ' The signers of the /ByteRange signatures, each CMS checked over its own range, which ends where
    ' that signature's update does (the last one at the end of the file).
    Private Shared Function SignersOf(file As String) As List(Of String)
        Dim signed = IO.File.ReadAllBytes(file)
        Dim text = Encoding.GetEncoding("ISO-8859-1").GetString(signed)
        Dim signers As New List(Of String)
        ' Each match holds four numbers: the start and length of the first signed span, then of
        ' the second. The gap between the spans holds the hex signature.
        For Each found As Match In Regex.Matches(text, "/ByteRange \[\s*(\d+)\s+(\d+)\s+(\d+)\s+(\d+)\s*\]")
            Dim range = found.Groups.Cast(Of Group).Skip(1).Select(Function(g) CInt(g.Value)).ToArray()
            Assert.Equal(0, range(0))
            ' The gap must begin with "<" and end with ">", so the hex string's delimiters sit
            ' outside both signed spans.
            Assert.Equal(AscW("<"), CInt(signed(range(1))))
            Assert.Equal(AscW(">"), CInt(signed(range(2) - 1)))
            ' The second span ends just past "%%EOF" and its line feed, so the five characters
            ' starting six before its end spell %%EOF.
            Assert.Equal("%%EOF", text.Substring(range(2) + range(3) - 6, 5))
            ' Drops the two delimiters. For a range 0 100 150 50, the hex starts at 101 and has 48
            ' characters.
            Dim hex = text.Substring(range(1) + 1, range(2) - range(1) - 2)
            Dim der = Enumerable.Range(0, hex.Length \ 2).Select(Function(i) Convert.ToByte(hex.Substring(i * 2, 2), 16)).ToArray()
            ' Only the DER object is decoded, its size read from header bytes 2 and 3. For 05 10
            ' that is 4 + 5*256 + 16 = 1300 bytes.
            Dim length = 4 + der(2) * 256 + der(3)
            ' The content is detached: the two spans are joined as the signed data.
            ' CheckSignature(True) checks the signature alone, not the certificate chain.
            Dim cms As New SignedCms(New ContentInfo(signed.Take(range(1)).Concat(signed.Skip(range(2)).Take(range(3))).ToArray()), True)
            cms.Decode(der.Take(length).ToArray())
            cms.CheckSignature(True)
            signers.Add(cms.SignerInfos(0).Certificate.Thumbprint)
        Next
        ' The file must end with the last update's %%EOF and line feed.
        Assert.EndsWith("%%EOF" & vbLf, text)
        Return signers
    End Function

    ' A PDF whose objects stand in an object stream (qpdf), signed twice: the second signature joins the
    ' form of the first, and each update's trailer keeps the document information.
    <Fact>
    Public Sub X3_ObjectStreamsAnEarlierSignatureAndTheInformationAreKept()
        Dim compressed = Path.Combine(_folder, "compressed.pdf")
        ' qpdf rewrites the one-page PDF so its objects sit in object streams; Run gets the full
        ' argument line.
        Run("qpdf", "--object-streams=generate " & OnePagePdf() & " " & compressed)
        ' Keeps the exact /Info reference text of the compressed file so it can be counted after
        ' signing.
        Dim info = Regex.Match(File.ReadAllText(compressed, Encoding.GetEncoding("ISO-8859-1")), "/Info \d+ 0 R").Value
        Dim twice = SignTo(SignTo(compressed, Path.Combine(_folder, "once.pdf")), Path.Combine(_folder, "twice.pdf"), withUnknownIssuer:=True)
        ' Signers come out in file order: the default certificate first, then the one used with
        ' withUnknownIssuer.
        Assert.Equal({TestCertificate().Thumbprint, TestCertificate(True).Thumbprint}, SignersOf(twice))
        Dim text = File.ReadAllText(twice, Encoding.GetEncoding("ISO-8859-1"))
        Assert.Contains("/ObjStm", text)
        ' Both signature fields must be listed in one /Fields array.
        Assert.Matches("/Fields \[\d+ 0 R \d+ 0 R\]", text)
        ' Three occurrences: one in the qpdf output and one in each of the two signing updates.
        Assert.Equal(3, Regex.Matches(text, Regex.Escape(info)).Count)
    End Sub

    <Fact>
    Public Sub X3_AFileThatIsNotAPdfLeavesNoDestination()
        Dim source = Path.Combine(_folder, "fake.pdf")
        File.WriteAllText(source, "plain text")
        Dim destination = Path.Combine(_folder, "signed.pdf")
        Dim result As String = Nothing
        PickInDialog(TestCertificate())
        Assert.False(NewSigner().Sign(source, destination, result))
        ' A non-PDF source is refused with this exact message, and the destination file is never
        ' created.
        Assert.Equal("Error during signature creation: The file is not a PDF document.", result)
        Assert.False(File.Exists(destination))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(_folder, True)
    End Sub
End Class
