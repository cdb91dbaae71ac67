Imports System.IO
Imports System.Text
Imports Daldevik.Xades

''' <summary>
''' Constructing Signer or Validator directly, with no key set up, throws an exception of some type.
''' </summary>
Public Class LicenceTests

    <Fact>
    Public Sub X10_SignerAndValidatorRefuseWithoutAValidKey()
        Assert.ThrowsAny(Of Exception)(Function() New Signer())
        Assert.ThrowsAny(Of Exception)(Function() New Validator())
    End Sub

End Class

Public Class SignerUtilsTests

    ''' <summary>
    ''' Parses the UTF-8 bytes of the text into a DOM document for the helpers under test.
    ''' </summary>
    Private Shared Function Load(xml As String) As SBXMLCore.TElXMLDOMDocument
        Dim doc As New SBXMLCore.TElXMLDOMDocument
        doc.LoadFromStream(New MemoryStream(Encoding.UTF8.GetBytes(xml)), True, True)
        Return doc
    End Function

    <Fact>
    Public Sub X9_ElementNicePathIndexesOnlySameNamedSiblings()
        ' Indexes count from 0 among siblings of the same name only, so the second item is item[1]
        ' even with other between them. A lone element gets no index, and Nothing gives "".
        Dim doc = Load("<doc><list><item/><other/><item/></list><one/></doc>")
        Dim items = doc.SelectNodes("//item", New SBXMLCore.TElXMLNamespaceMap)
        Assert.Equal("/doc/list/item[0]", SignerUtils.GetElementNicePath(DirectCast(items.Node(0), SBXMLCore.TElXMLDOMElement)))
        Assert.Equal("/doc/list/item[1]", SignerUtils.GetElementNicePath(DirectCast(items.Node(1), SBXMLCore.TElXMLDOMElement)))
        Dim one = doc.SelectNodes("//one", New SBXMLCore.TElXMLNamespaceMap).Node(0)
        Assert.Equal("/doc/one", SignerUtils.GetElementNicePath(DirectCast(one, SBXMLCore.TElXMLDOMElement)))
        Assert.Equal("", SignerUtils.GetElementNicePath(Nothing))
    End Sub

    <Fact>
    Public Sub X9_FirstElementNodeSkipsNonElements()
        Dim doc = Load("<?xml version=""1.0""?><!-- note --><doc><a/></doc>")
        ' Passes over the XML declaration and the comment to reach doc; given an element, the
        ' element itself comes back.
        Assert.Same(doc.DocumentElement, SignerUtils.GetFirstElementNode(doc))
        Assert.Same(doc.DocumentElement, SignerUtils.GetFirstElementNode(doc.DocumentElement))
    End Sub

    <Fact>
    Public Sub X9_OidValueJoinsEveryValueOfThatOid()
        Dim commonName As Byte() = {&H55, &H4, &H3}
        Dim rdn As New SBRDN.TElRelativeDistinguishedName
        ' The same OID is added twice with different values around a second OID.
        rdn.Add(commonName, Encoding.UTF8.GetBytes("Alpha"))
        rdn.Add(New Byte() {&H55, &H4, &H6}, Encoding.UTF8.GetBytes("CY"))
        rdn.Add(commonName, Encoding.UTF8.GetBytes("Βήτα"))
        ' Every value of the requested OID is joined with " / " in insertion order, non-ASCII text
        ' included; an OID not present gives "".
        Assert.Equal("Alpha / Βήτα", SignerUtils.GetOidValue(rdn, commonName))
        Assert.Equal("", SignerUtils.GetOidValue(rdn, New Byte() {&H55, &H4, &HA}))
    End Sub

    <Fact>
    Public Sub X9_DownloadDataGetsTheBodyAndRefusesAnError()
        Dim baseUrl As String = Nothing
        Dim body = Encoding.UTF8.GetBytes("<!ELEMENT doc ANY>")
        ' Serve hosts the dictionary under baseUrl. The known path returns the body bytes
        ' unchanged, and a path with no entry makes DownloadData throw a message ending in the
        ' full URL.
        Using server = Serve(New Dictionary(Of String, Byte()) From {{"/doc.dtd", body}}, baseUrl)
            Assert.Equal(body, SignerUtils.DownloadData(baseUrl & "doc.dtd"))
            Dim ex = Assert.ThrowsAny(Of Exception)(Function() SignerUtils.DownloadData(baseUrl & "missing.dtd"))
            Assert.Equal("Failed to retireve data from: " & baseUrl & "missing.dtd", ex.Message)
        End Using
    End Sub

    <Fact>
    Public Sub X9_TextHelpersNameCombinedBitsAndUnknownCodes()
        Assert.Equal("RSA-SHA256", SignerUtils.SignatureMethodToString(3))
        ' An unknown code or enum value gives "Unknown" rather than an exception.
        Assert.Equal("Unknown", SignerUtils.SignatureMethodToString(7))
        ' Each set bit adds its name, joined with ", ", and 0 gives "". The XAdES example shows
        ' that names follow the helper's own order, not bit value.
        Assert.Equal("Bad data, Unknown CA, Blocked", SignerUtils.X509ReasonToString(1 Or 32 Or 2048))
        Assert.Equal("", SignerUtils.X509ReasonToString(0))
        Assert.Equal("Self-signed", SignerUtils.X509ValidityToString(SBX509.TSBCertificateValidity.cvSelfSigned))
        Assert.Equal("Unknown", SignerUtils.X509ValidityToString(CType(99, SBX509.TSBCertificateValidity)))
        Assert.Equal("Incomplete validation", SignerUtils.XadEsValidityToString(SBXMLAdESIntf.TSBXAdESValidity.xsvIncomplete))
        Assert.Equal("Unknown", SignerUtils.XadEsValidityToString(CType(99, SBXMLAdESIntf.TSBXAdESValidity)))
        Assert.Equal("Not Signed, Signature Timestamp Invalid, Internal Error", SignerUtils.XadEsReasonsToString(2 Or 1048576 Or 1))
    End Sub

End Class

Public Class ValidatorTests

    <Fact>
    Public Sub RemoveSignatureOfAnOfficeFileIsUnsupported()
        Dim result As String = Nothing
        Dim code As Integer
        ' RemoveSignature returns False for a .docx path and reports its message and code 123
        ' through the ByRef arguments.
        Assert.False(NewValidator().RemoveSignature("report.docx", "out.docx", result, code))
        Assert.Equal("Unsupported document format.", result)
        Assert.Equal(123, code)
    End Sub

End Class
