Imports System.IO
Imports System.IO.Compression
Imports System.Text

' Jobs X2, X5 and X7: signing Office documents, validating them and upgrading their signatures.
Public Class OfficeTests
    Implements IDisposable

    ''' <summary>
    ''' One-relationship .rels part: {0} takes the relationship type and {1} the target path.
    ''' </summary>
    Private Const Rels As String = "<Relationships xmlns=""http://schemas.openxmlformats.org/package/2006/relationships""><Relationship Id=""rId1"" Type=""{0}"" Target=""{1}""/></Relationships>"
    Private Const OfficeDocument As String = "http://schemas.openxmlformats.org/officeDocument/2006/relationships/officeDocument"
    ''' <summary>
    ''' Content types with defaults for .rels and .xml; {0} takes each package's extra Default or
    ''' Override entries.
    ''' </summary>
    Private Const Types As String = "<Types xmlns=""http://schemas.openxmlformats.org/package/2006/content-types""><Default Extension=""rels"" ContentType=""application/vnd.openxmlformats-package.relationships+xml""/><Default Extension=""xml"" ContentType=""application/xml""/>{0}</Types>"
    ''' <summary>
    ''' Each test instance creates its own randomly named temp folder, and Dispose deletes it with
    ''' everything inside, so tests never share files.
    ''' </summary>
    Private ReadOnly _folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName

    ''' <summary>
    ''' The entries alternate between an entry name and its text, so they must come in pairs. The
    ''' target is deleted first because ZipFile.Open in Create mode refuses an existing file.
    ''' </summary>
    Private Function Zip(name As String, ParamArray entries As String()) As String
        Dim file = Path.Combine(_folder, name)
        IO.File.Delete(file)
        Using archive = ZipFile.Open(file, ZipArchiveMode.Create)
            For i = 0 To entries.Length - 1 Step 2
                ' Disposing the writer closes each entry before the next is created, since Create
                ' mode allows only one open entry at a time.
                Using writer As New StreamWriter(archive.CreateEntry(entries(i)).Open())
                    writer.Write(entries(i + 1))
                End Using
            Next
        End Using
        Return file
    End Function

    ''' <summary>
    ''' Minimal word-processing package: content types, a root relationship to word/document.xml and
    ''' one paragraph, "Hello". The signing test compares that part before and after signing.
    ''' </summary>
    Private Function Docx() As String
        Return Zip("letter.docx", "[Content_Types].xml", String.Format(Types, "<Default Extension=""xlsx"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.sheet""/><Override PartName=""/word/document.xml"" ContentType=""application/vnd.openxmlformats-officedocument.wordprocessingml.document.main+xml""/>"),
            "_rels/.rels", String.Format(Rels, OfficeDocument, "word/document.xml"),
            "word/document.xml", "<w:document xmlns:w=""http://schemas.openxmlformats.org/wordprocessingml/2006/main""><w:body><w:p><w:r><w:t>Hello</w:t></w:r></w:p></w:body></w:document>")
    End Function

    ''' <summary>
    ''' Minimal workbook with one sheet linked through its own relationship part. The signing test
    ''' inspects its workbook.xml for calcMode.
    ''' </summary>
    Private Function Xlsx() As String
        Return Zip("book.xlsx", "[Content_Types].xml", String.Format(Types, "<Override PartName=""/xl/workbook.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.sheet.main+xml""/><Override PartName=""/xl/worksheets/sheet1.xml"" ContentType=""application/vnd.openxmlformats-officedocument.spreadsheetml.worksheet+xml""/>"),
            "_rels/.rels", String.Format(Rels, OfficeDocument, "xl/workbook.xml"),
            "xl/workbook.xml", "<workbook xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main"" xmlns:r=""http://schemas.openxmlformats.org/officeDocument/2006/relationships""><sheets><sheet name=""Sheet1"" sheetId=""1"" r:id=""rId1""/></sheets></workbook>",
            "xl/_rels/workbook.xml.rels", String.Format(Rels, "http://schemas.openxmlformats.org/officeDocument/2006/relationships/worksheet", "worksheets/sheet1.xml"),
            "xl/worksheets/sheet1.xml", "<worksheet xmlns=""http://schemas.openxmlformats.org/spreadsheetml/2006/main""><sheetData><row r=""1""><c r=""A1""><v>42</v></c></row></sheetData></worksheet>")
    End Function

    ''' <summary>
    ''' Minimal XPS package: a document sequence referring to one document with one empty page.
    ''' </summary>
    Private Function Xps() As String
        Return Zip("page.xps", "[Content_Types].xml", String.Format(Types, "<Default Extension=""fdseq"" ContentType=""application/vnd.ms-package.xps-fixeddocumentsequence+xml""/><Default Extension=""fdoc"" ContentType=""application/vnd.ms-package.xps-fixeddocument+xml""/><Default Extension=""fpage"" ContentType=""application/vnd.ms-package.xps-fixedpage+xml""/>"),
            "_rels/.rels", String.Format(Rels, "http://schemas.microsoft.com/xps/2005/06/fixedrepresentation", "FixedDocumentSequence.fdseq"),
            "FixedDocumentSequence.fdseq", "<FixedDocumentSequence xmlns=""http://schemas.microsoft.com/xps/2005/06""><DocumentReference Source=""Documents/1/FixedDocument.fdoc""/></FixedDocumentSequence>",
            "Documents/1/FixedDocument.fdoc", "<FixedDocument xmlns=""http://schemas.microsoft.com/xps/2005/06""><PageContent Source=""Pages/1.fpage""/></FixedDocument>",
            "Documents/1/Pages/1.fpage", "<FixedPage Width=""816"" Height=""1056"" xmlns=""http://schemas.microsoft.com/xps/2005/06""/>")
    End Function

    ''' <summary>
    ''' OpenDocument text with mimetype, content and manifest entries. Unlike the packages above, it
    ''' has no [Content_Types].xml.
    ''' </summary>
    Private Function Odt() As String
        Return Zip("notes.odt", "mimetype", "application/vnd.oasis.opendocument.text",
            "content.xml", "<office:document-content xmlns:office=""urn:oasis:names:tc:opendocument:xmlns:office:1.0"" xmlns:text=""urn:oasis:names:tc:opendocument:xmlns:text:1.0""><office:body><office:text><text:p>Hello</text:p></office:text></office:body></office:document-content>",
            "META-INF/manifest.xml", "<manifest:manifest xmlns:manifest=""urn:oasis:names:tc:opendocument:xmlns:manifest:1.0""><manifest:file-entry manifest:full-path=""/"" manifest:media-type=""application/vnd.oasis.opendocument.text""/><manifest:file-entry manifest:full-path=""content.xml"" manifest:media-type=""text/xml""/></manifest:manifest>")
    End Function

    ''' <summary>
    ''' Compound file with a WordDocument stream; 26 is the exact ASCII byte count of the text
    ''' written.
    ''' </summary>
    Private Function Doc() As String
        Dim file = Path.Combine(_folder, "memo.doc")
        Using root = OpenMcdf.RootStorage.Create(file)
            Using stream = root.CreateStream("WordDocument")
                stream.Write(Encoding.ASCII.GetBytes("Hello from a compound file"), 0, 26)
            End Using
        End Using
        Return file
    End Function

    Private Function Sign(source As String) As String
        ' Signed copies are named "signed-" plus the source name in the same folder, which the
        ' later reads of signed-book.xlsx and signed-letter.docx rely on.
        Return SignTo(source, Path.Combine(_folder, "signed-" & Path.GetFileName(source)))
    End Function

    ''' <summary>
    ''' Deletes and recreates the entry so its whole text is replaced and no old bytes remain.
    ''' GetEntry returns Nothing for a missing entry, so that entry must exist.
    ''' </summary>
    Private Shared Sub Replace(file As String, entry As String, content As String)
        Using archive = ZipFile.Open(file, ZipArchiveMode.Update)
            archive.GetEntry(entry).Delete()
            Using writer As New StreamWriter(archive.CreateEntry(entry).Open())
                writer.Write(content)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Reads one whole entry as text, used to compare package parts before and after signing or
    ''' upgrading.
    ''' </summary>
    Private Shared Function Read(file As String, entry As String) As String
        Using archive = ZipFile.OpenRead(file), reader As New StreamReader(archive.GetEntry(entry).Open())
            Return reader.ReadToEnd()
        End Using
    End Function

    <Fact>
    Public Sub X2_EachFormatIsSignedToANewFileAndValidates()
        ' Covers each of the five formats, each under its own file name so the signed outputs do
        ' not collide.
        For Each source In {Docx(), Xlsx(), Xps(), Odt(), Doc()}
            Dim before = File.ReadAllBytes(source)
            Dim signed = Sign(source)
            ' The source bytes are identical before and after, so signing writes only to the new
            ' file.
            Assert.Equal(before, File.ReadAllBytes(source))
            ' Validate yields a message and a numeric code; code 0 with "Signature is valid." is
            ' success.
            Assert.Equal(Tuple.Create("Signature is valid.", 0), Validate(signed))
        Next
        ' Only the signed workbook carries calcMode="manual" while its source lacks it, so signing
        ' adds the attribute.
        Assert.Contains("calcMode=""manual""", Read(Path.Combine(_folder, "signed-book.xlsx"), "xl/workbook.xml"))
        Assert.DoesNotContain("calcMode", Read(Path.Combine(_folder, "book.xlsx"), "xl/workbook.xml"))
        ' The document body part is unchanged as text by signing.
        Assert.Equal(Read(Path.Combine(_folder, "letter.docx"), "word/document.xml"), Read(Path.Combine(_folder, "signed-letter.docx"), "word/document.xml"))
    End Sub

    <Fact>
    Public Sub X2_X7_SigningASignedDocumentKeepsItsSignatureAndTheLastIsUpgraded()
        ' Each file is first signed with withUnknownIssuer set, then signed again with the default
        ' certificate.
        Dim twiceDocx = Sign(SignTo(Docx(), Path.Combine(_folder, "once.docx"), withUnknownIssuer:=True))
        Dim twiceOdt = Sign(SignTo(Odt(), Path.Combine(_folder, "once.odt"), withUnknownIssuer:=True))
        ' With two signatures, Validate reports code 20 and the count message instead of a single
        ' verdict.
        Assert.Equal(Tuple.Create("Document contains more than 1 (one) signature.", 20), Validate(twiceDocx))
        Assert.Equal(20, Validate(twiceOdt).Item2)
        ' Upgrade touches only the last signature: sig2.xml gains CertificateValues and sig1.xml
        ' stays without them.
        Assert.Equal(Tuple.Create("Signature upgraded to XADES-X-L.", 0), Upgrade(twiceDocx))
        Assert.DoesNotContain("CertificateValues", Read(twiceDocx, "_xmlsignatures/sig1.xml"))
        Assert.Contains("CertificateValues", Read(twiceDocx, "_xmlsignatures/sig2.xml"))
    End Sub

    <Fact>
    Public Sub X5_ChangesAfterSigningAndUnsignedFilesAreFound()
        ' Each case changes a signed file after signing and expects its own code: 12 for an Office
        ' part, 17 for an ODF entry and 15 for a compound-file stream.
        Dim docxSigned = Sign(Docx())
        Replace(docxSigned, "word/document.xml", "<w:document xmlns:w=""http://schemas.openxmlformats.org/wordprocessingml/2006/main""><w:body><w:p><w:r><w:t>Hullo</w:t></w:r></w:p></w:body></w:document>")
        Assert.Equal(Tuple.Create("Signature integrity is ok, but some of parts are INVALID.", 12), Validate(docxSigned))

        Dim odtSigned = Sign(Odt())
        Replace(odtSigned, "content.xml", "<changed/>")
        Assert.Equal(Tuple.Create("Signature integrity is ok, but some of entries are INVALID.", 17), Validate(odtSigned))

        Dim docSigned = Sign(Doc())
        ' Opens the signed compound file in place and writes a byte into WordDocument, so that
        ' stream no longer matches what was signed.
        Using root = OpenMcdf.RootStorage.Open(docSigned, FileMode.Open)
            Using stream = root.OpenStream("WordDocument")
                stream.WriteByte(CByte(AscW("J")))
            End Using
        End Using
        Assert.Equal(Tuple.Create("Signature integrity is ok, but some of entries are INVALID.", 15), Validate(docSigned))

        Dim unreadable = Sign(Docx())
        ' A signature part holding plain text cannot be parsed and is reported with code 19.
        Replace(unreadable, "_xmlsignatures/sig1.xml", "not a signature")
        Assert.Equal(Tuple.Create("Signature is INVALID (Invalid Signature Handler).", 19), Validate(unreadable))

        ' When signing with trusted:=False, only code 8 and the word "Self-signed" inside the
        ' message are checked.
        Dim untrusted = Validate(SignTo(Docx(), Path.Combine(_folder, "untrusted.docx"), trusted:=False))
        Assert.Equal(8, untrusted.Item2)
        Assert.Contains("Self-signed", untrusted.Item1)

        ' An unsigned package gives code 11. A non-zip file named .docx and a bare PDF both give
        ' code 23.
        Assert.Equal(Tuple.Create("Document is not signed.", 11), Validate(Docx()))
        File.WriteAllText(Path.Combine(_folder, "notes.docx"), "plain text")
        Assert.Equal(Tuple.Create("File is corrupted. Please resubmit.", 23), Validate(Path.Combine(_folder, "notes.docx")))
        File.WriteAllText(Path.Combine(_folder, "form.pdf"), "%PDF-1.4" & vbLf & "%%EOF")
        Assert.Equal(23, Validate(Path.Combine(_folder, "form.pdf")).Item2)
    End Sub

    <Fact>
    Public Sub X7_UpgradeReachesXadesXLOnce()
        Dim signed = Sign(Docx())
        ' After an upgrade the file still validates, and a second upgrade reports it is already
        ' XADES-X-L, also with code 0. An unsigned file gives Upgrade code 1, not Validate's 11.
        Assert.Equal(Tuple.Create("Signature upgraded to XADES-X-L.", 0), Upgrade(signed))
        Assert.Contains("CertificateValues", Read(signed, "_xmlsignatures/sig1.xml"))
        Assert.Equal(Tuple.Create("Signature is valid.", 0), Validate(signed))
        Assert.Equal(Tuple.Create("Signature is already XADES-X-L.", 0), Upgrade(signed))
        Assert.Equal(Tuple.Create("Document is not signed.", 1), Upgrade(Docx()))
    End Sub

    <Fact>
    Public Sub X2_SignOfAFileThatNoFormatFitsAnswersWithTheError()
        Dim result As String = Nothing
        File.WriteAllText(Path.Combine(_folder, "notes.txt"), "plain text")
        PickInDialog(TestCertificate())
        ' Sign returns False for a .txt source and fills result by reference with a message that
        ' starts with the fixed prefix.
        Assert.False(NewSigner().Sign(Path.Combine(_folder, "notes.txt"), Path.Combine(_folder, "signed.txt"), result))
        Assert.StartsWith("Error during signature creation: ", result)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Recursive delete removes every source and signed file made by the test.
        Directory.Delete(_folder, True)
    End Sub
End Class
