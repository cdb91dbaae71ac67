Imports System.IO
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Xml
Imports System.Text
Imports System.Xml

' A folder of XML files for a test, and the calls that the XML tests make through Signer and Validator.
Public MustInherit Class XmlFiles
    Implements IDisposable

    ''' <summary>
    ''' The two records sit on separate lines joined by a single LF, so anything that rewrites the
    ''' file can be caught by an exact text comparison; this is both the default content to sign and
    ''' the text expected back.
    ''' </summary>
    Protected Const Records As String = "<records>" & vbLf & "  <record><name>Alpha</name><amount>10</amount></record>" & vbLf &
        "  <record><name>Beta</name><amount>20</amount></record>" & vbLf & "</records>"
    ''' <summary>
    ''' This is the XML-DSig namespace; the Signature, SignatureValue and Object elements are looked
    ''' up in it.
    ''' </summary>
    Protected Const DsNs As String = "http://www.w3.org/2000/09/xmldsig#"
    ''' <summary>
    ''' Each instance gets its own random folder under the temp path, and xUnit builds a new
    ''' instance for each test, so file names such as records.xml never clash between tests.
    ''' </summary>
    Protected ReadOnly _folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName

    ''' <summary>
    ''' Overwrites any file of the same name in the folder and returns its full path, so the result
    ''' can be passed straight to the signing and validation calls.
    ''' </summary>
    Protected Function Write(name As String, content As String) As String
        Dim file = Path.Combine(_folder, name)
        IO.File.WriteAllText(file, content)
        Return file
    End Function

    ''' <summary>
    ''' Writes the content to records.xml and signs it into signed.xml; a second call in the same
    ''' test overwrites both files.
    ''' </summary>
    Protected Function Signed(Optional content As String = Records, Optional withUnknownIssuer As Boolean = False) As String
        Return SignTo(Write("records.xml", content), Path.Combine(_folder, "signed.xml"), withUnknownIssuer)
    End Function

    ''' <summary>
    ''' Recursive delete, so it also removes signed outputs and any cert-*.cer or crl-*.crl files
    ''' that an upgrade left in the folder.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(_folder, True)
    End Sub
End Class

' Jobs X1, X4 and X8: signing an XML file, validating it and removing its signature.
Public Class XmlSigningTests
    Inherits XmlFiles

    <Fact>
    Public Sub X1_SignWritesAnEnvelopedXadesSignature()
        Dim destination = Signed()
        ' Signing must leave the source file byte for byte as written.
        Assert.Equal(Records, IO.File.ReadAllText(Path.Combine(_folder, "records.xml")))
        Dim doc As New XmlDocument With {.PreserveWhitespace = True}
        doc.Load(destination)
        Dim signatures = doc.GetElementsByTagName("Signature", DsNs)
        Assert.Equal(1, signatures.Count)
        ' An enveloped signature is a direct child of the root element, beside the records it
        ' signs.
        Assert.Same(doc.DocumentElement, signatures(0).ParentNode)
        Assert.Equal(2, doc.GetElementsByTagName("record").Count)
        ' A XAdES signature carries SignedProperties in the v1.3.2 namespace.
        Assert.Equal(1, doc.GetElementsByTagName("SignedProperties", "http://uri.etsi.org/01903/v1.3.2#").Count)
        Dim text = IO.File.ReadAllText(destination)
        ' These checks read the raw text because the DOM does not expose the ds: prefix or the tab
        ' indentation.
        Assert.Contains(vbLf & vbTab & "<ds:SignedInfo>", text)
        Assert.Contains(vbLf & vbTab & vbTab & "<ds:Reference", text)
        ' Base64 lines in SignatureValue are split on LF and trimmed; each must be at most 64
        ' characters, and an empty line counts as length 0.
        For Each line In doc.GetElementsByTagName("SignatureValue", DsNs)(0).InnerText.Split(ChrW(10))
            Assert.InRange(line.Trim().Length, 0, 64)
        Next
        Assert.Equal(Tuple.Create("Signature is valid.", 0), Validate(destination))
    End Sub

    <Fact>
    Public Sub X4_TamperedDocumentsAndNoSignatureAreRefused()
        Dim destination = Signed()
        Dim text = IO.File.ReadAllText(destination)
        ' Changing one record's content changes the digest of the whole-document reference, so it
        ' fails with code 7 and does not reach the signature check.
        Dim tampered = Write("tampered.xml", text.Replace("<name>Beta</name>", "<name>Beto</name>"))
        Assert.Equal(Tuple.Create("Signature References validation failed.", 7), Validate(tampered))

        Dim doc As New XmlDocument With {.PreserveWhitespace = True}
        doc.LoadXml(text)
        Dim value = doc.GetElementsByTagName("SignatureValue", DsNs)(0)
        Dim bytes = Convert.FromBase64String(value.InnerText)
        ' Flipping the lowest bit of byte 10 leaves every reference digest intact, so only the
        ' check against the KeyInfo key fails (code 121); this needs a signature value of at least
        ' 11 bytes.
        bytes(10) = bytes(10) Xor CByte(1)
        value.InnerText = Convert.ToBase64String(bytes)
        Dim forged = Path.Combine(_folder, "forged.xml")
        doc.Save(forged)
        Assert.Equal(Tuple.Create("Failed to validate signature using a key from KeyInfo element.", 121), Validate(forged))

        ' Signing with trusted:=False gives a valid signature whose certificate chain is refused,
        ' so validation reports code 8 and a message containing "Self-signed".
        Dim untrusted = Validate(SignTo(Write("records.xml", Records), Path.Combine(_folder, "untrusted.xml"), trusted:=False))
        Assert.Equal(8, untrusted.Item2)
        Assert.Contains("Self-signed", untrusted.Item1)

        ' An unsigned but well-formed file gets code 5, while text that is not XML at all gets
        ' code 22.
        Assert.Equal(5, Validate(Write("plain.xml", Records)).Item2)
        Assert.Equal(Tuple.Create("File is corrupted. Please resubmit.", 22), Validate(Write("broken.xml", "not xml at all")))
    End Sub

    <Fact>
    Public Sub X8_RemoveSignatureWritesTheRecordsBack()
        Dim destination = Signed()
        Dim removed = Path.Combine(_folder, "removed.xml")
        ' Both are preset to values the call must overwrite, so the assertion shows that
        ' RemoveSignature sets them.
        Dim result As String = Nothing
        Dim code As Integer = -1
        Assert.True(NewValidator().RemoveSignature(destination, removed, result, code))
        Assert.Equal(Tuple.Create("Signature removed.", 0), Tuple.Create(result, code))
        Dim text = IO.File.ReadAllText(removed)
        ' No "Signature" anywhere in the text means the whole element is gone, together with its
        ' namespace prefix.
        Assert.DoesNotContain("Signature", text)
        Assert.Contains("<record><name>Beta</name><amount>20</amount></record>", text)

        ' The same output path and variables are reused; removing from an unsigned file returns
        ' False with code 21.
        Assert.False(NewValidator().RemoveSignature(Write("plain.xml", Records), removed, result, code))
        Assert.Equal(21, code)
    End Sub

    <Fact>
    Public Sub X1_CancelInTheDialogSignsNothing()
        Dim result As String = Nothing
        ' The dialog answer is queued before Sign runs; cancelling must fail without creating the
        ' destination file.
        PickInDialog(TestCertificate(), pressOk:=False)
        Assert.False(NewSigner().Sign(Write("records.xml", Records), Path.Combine(_folder, "signed.xml"), result))
        Assert.Equal("No certicate selected.", result)
        Assert.False(IO.File.Exists(Path.Combine(_folder, "signed.xml")))
    End Sub

    <Fact>
    Public Sub X1_DocumentTypeIsFetchedBeforeSigning()
        Dim baseUrl As String = Nothing
        ' The DTD declares the entity first, whose value is Alpha.
        Dim dtd = Encoding.UTF8.GetBytes("<!ELEMENT records (record*)><!ELEMENT record (name, amount)><!ENTITY first ""Alpha"">")
        Using server = Serve(New Dictionary(Of String, Byte()) From {{"/records.dtd", dtd}}, baseUrl)
            ' The source says &first; where it would say Alpha, so Alpha can only appear in the
            ' signed output if the DTD was fetched from the server and the entity expanded.
            Dim destination = Signed("<!DOCTYPE records SYSTEM """ & baseUrl & "records.dtd"">" & vbLf & Records.Replace("Alpha", "&first;"))
            Assert.Contains("<record><name>Alpha</name><amount>10</amount></record>", IO.File.ReadAllText(destination))
            Assert.Equal(Tuple.Create("Signature is valid.", 0), Validate(destination))

            Dim result As String = Nothing
            PickInDialog(TestCertificate())
            ' missing.dtd is not in the served dictionary, so fetching it fails, and Sign must
            ' return False with the URL in its message.
            Dim source = Write("missing.xml", "<!DOCTYPE records SYSTEM """ & baseUrl & "missing.dtd"">" & vbLf & Records)
            Assert.False(NewSigner().Sign(source, Path.Combine(_folder, "missing-signed.xml"), result))
            Assert.Contains("Failed to retireve data from: " & baseUrl & "missing.dtd", result)
        End Using
    End Sub

    ' A certificate that a trusted authority issued is checked against the CRL at its distribution point; an
    ' upgrade keeps that CRL beside the file and in the signature, which then validates without the server.
    <Fact>
    Public Sub X4_X6_RevocationIsCheckedAgainstTheIssuersCrl()
        Dim baseUrl As String = Nothing
        ' The dictionary is changed while the server is running, so each Validate call below sees
        ' whatever CRL is stored under /ca.crl at that moment.
        Dim served As New Dictionary(Of String, Byte())
        Dim destination As String
        Using server = Serve(served, baseUrl)
            destination = SignTo(Write("records.xml", Records), Path.Combine(_folder, "signed.xml"), crlUrl:=baseUrl & "ca.crl")
            Dim answer = Validate(destination)
            ' No CRL is served yet, so the chain is refused with code 8.
            Assert.Equal(8, answer.Item2)
            Assert.Contains("CRL not verified", answer.Item1)
            served("/ca.crl") = TestCrl(baseUrl & "ca.crl", listingTheCertificate:=True)
            answer = Validate(destination)
            Assert.Equal(8, answer.Item2)
            Assert.Contains("Revoked", answer.Item1)
            served("/ca.crl") = TestCrl(baseUrl & "ca.crl", listingTheCertificate:=False)
            Assert.Equal(Tuple.Create("Signature is valid.", 0), Validate(destination))
            Assert.Equal(Tuple.Create("Signature upgraded to XADES-A.", 0), Upgrade(destination))
            Assert.Equal(served("/ca.crl"), IO.File.ReadAllBytes(Directory.GetFiles(_folder, "crl-*.crl").Single()))
        End Using
        ' This runs after the server is disposed, so the only CRL available is the one the upgrade
        ' kept.
        Assert.Equal(Tuple.Create("Signature is valid.", 0), Validate(destination))
    End Sub

    ' An enveloped signature that another tool made: RSA-SHA1, exclusive C14N, SHA-1 digest, no XAdES.
    <Fact>
    Public Sub X4_X8_ForeignSignatureIsCheckedByTheAlgorithmsItNames()
        Dim certificate = TestCertificate()
        Dim doc As New XmlDocument With {.PreserveWhitespace = True}
        doc.LoadXml(Records)
        ' The signature is built directly with SignedXml and the test certificate's RSA key,
        ' without going through Signer.
        Dim signer As New SignedXml(doc) With {.SigningKey = certificate.GetRSAPrivateKey()}
        signer.SignedInfo.CanonicalizationMethod = SignedXml.XmlDsigExcC14NTransformUrl
        signer.SignedInfo.SignatureMethod = SignedXml.XmlDsigRSASHA1Url
        Dim reference As New Reference("") With {.DigestMethod = SignedXml.XmlDsigSHA1Url}
        reference.AddTransform(New XmlDsigEnvelopedSignatureTransform())
        signer.AddReference(reference)
        signer.KeyInfo.AddClause(New KeyInfoX509Data(certificate))
        signer.ComputeSignature()
        ' Importing the signature under the root element makes it enveloped, matching the
        ' XmlDsigEnvelopedSignatureTransform on the reference.
        doc.DocumentElement.AppendChild(doc.ImportNode(signer.GetXml(), True))
        Dim foreign = Path.Combine(_folder, "foreign.xml")
        doc.Save(foreign)

        ' The untampered foreign signature gives code 10, which is kept apart from code 7, the
        ' result once a signed amount changes.
        Assert.Equal(Tuple.Create("Signature is INVALID.", 10), Validate(foreign))
        Assert.Equal(Tuple.Create("Signature doesn't contain XAdES info.", 108), Upgrade(foreign))
        Dim tampered = Write("tampered.xml", IO.File.ReadAllText(foreign).Replace("<amount>20</amount>", "<amount>21</amount>"))
        Assert.Equal(Tuple.Create("Signature References validation failed.", 7), Validate(tampered))
        Dim removed = Path.Combine(_folder, "removed.xml")
        Dim result As String = Nothing
        Dim code As Integer = -1
        ' Removal needs no XAdES data, so it succeeds where the upgrade was refused.
        Assert.True(NewValidator().RemoveSignature(foreign, removed, result, code))
        Assert.Equal(Tuple.Create("Signature removed.", 0), Tuple.Create(result, code))
        Assert.DoesNotContain("Signature", IO.File.ReadAllText(removed))
    End Sub

End Class
