Imports System.IO
Imports System.Xml

' Job X6: upgrading an XML signature to XAdES-A.
Public Class XmlUpgradeTests
    Inherits XmlFiles

    <Fact>
    Public Sub X6_UpgradeAddsEachFormOnceAndStillValidates()
        Dim destination = Signed()
        ' Upgrade is given a bare file name, which resolves against the current directory, so that
        ' directory is switched to the test folder and restored right after the call.
        Dim current = Environment.CurrentDirectory
        Environment.CurrentDirectory = _folder
        Dim upgraded = Upgrade(Path.GetFileName(destination))
        Environment.CurrentDirectory = current
        Assert.Equal(Tuple.Create("Signature upgraded to XADES-A.", 0), upgraded)

        Dim doc As New XmlDocument With {.PreserveWhitespace = True}
        doc.Load(destination)
        ' Each of these v1.3.2 elements must appear exactly once after a single upgrade.
        For Each name In {"SignatureTimeStamp", "CompleteCertificateRefs", "CompleteRevocationRefs", "SigAndRefsTimeStamp", "CertificateValues", "RevocationValues"}
            Assert.Equal(1, doc.GetElementsByTagName(name, "http://uri.etsi.org/01903/v1.3.2#").Count)
        Next
        Assert.Equal(1, doc.GetElementsByTagName("ArchiveTimeStamp", "http://uri.etsi.org/01903/v1.4.1#").Count)
        ' Exactly one stored certificate file, holding the same DER bytes as the test certificate.
        Dim stored = Directory.GetFiles(_folder, "cert-*.cer")
        Assert.Single(stored)
        Assert.Equal(TestCertificate().RawData, File.ReadAllBytes(stored(0)))
        Assert.Equal(Tuple.Create("Signature is valid.", 0), Validate(destination))

        ' An upgraded signature is already XAdES-A, so a second upgrade is refused with code 109.
        Assert.Equal(Tuple.Create("Can not add new timestamp to XAdES-A form", 109), Upgrade(destination))

        ' doc was loaded after the upgrade; its archive token's content is replaced by Base64 of
        ' arbitrary ASCII text, then saved over the signed file.
        Dim token = doc.GetElementsByTagName("ArchiveTimeStamp", "http://uri.etsi.org/01903/v1.4.1#")(0).LastChild
        token.InnerText = Convert.ToBase64String(Text.Encoding.ASCII.GetBytes("2020-01-01T00:00:00.0000000Z 28929 AAAA"))
        doc.Save(destination)
        Assert.Equal(9, Validate(destination).Item2)
        Assert.Contains("Archive Timestamp Invalid", Validate(destination).Item1)
    End Sub

    <Fact>
    Public Sub X6_UpgradeRefusesWhatItCannotUpgrade()
        ' Upgrading an unsigned file gives code 4, not the 5 that validation reports for such a
        ' file.
        Assert.Equal(4, Upgrade(Write("plain.xml", Records)).Item2)

        Dim doc As New XmlDocument With {.PreserveWhitespace = True}
        doc.Load(Signed())
        ' Removing the first ds:Object, with everything inside it, leaves a signature that Upgrade
        ' reports as lacking XAdES info.
        Dim dsObject = doc.GetElementsByTagName("Object", DsNs)(0)
        dsObject.ParentNode.RemoveChild(dsObject)
        doc.Save(Path.Combine(_folder, "plain-signature.xml"))
        Assert.Equal(Tuple.Create("Signature doesn't contain XAdES info.", 108), Upgrade(Path.Combine(_folder, "plain-signature.xml")))

        Dim destination = Signed(withUnknownIssuer:=True)
        Dim before = File.ReadAllBytes(destination)
        Assert.Equal(Tuple.Create("Failed to add validation data references. Signature is invalid.", 113), Upgrade(destination))
        ' A failed upgrade must leave the file byte for byte as it was.
        Assert.Equal(before, File.ReadAllBytes(destination))
    End Sub

End Class
