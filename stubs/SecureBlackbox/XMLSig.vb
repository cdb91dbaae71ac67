' Stand-in for SecureBlackbox (stubs/SecureBlackbox): XML signatures (SBXMLSec, SBXMLSig).

Namespace SBXMLSec
    Public Class TElXMLKeyInfoData
        Implements IDisposable

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class TElXMLKeyInfoX509Data
        Inherits TElXMLKeyInfoData

        Public Sub New(ByVal ownCertificate As Boolean)
        End Sub

        Public Property Certificate As SBX509.TElX509Certificate
        Public Property CertStorage As SBCustomCertStorage.TElCustomCertStorage
    End Class

    Public Class TElXMLReference
        Public Property DigestMethod As Integer
        Public Property URI As String
        Public Property URINode As SBXMLCore.TElXMLDOMNode
        Public Property URIData As Byte()

        Public ReadOnly Property IsURIResolved As Boolean
            Get
                Return URINode IsNot Nothing OrElse URIData IsNot Nothing
            End Get
        End Property
    End Class

    Public Class TElXMLReferenceList
        Inherits List(Of TElXMLReference)
    End Class
End Namespace

Namespace SBXMLSig
    Public Delegate Sub TSBXMLFormatElementEvent(ByVal sender As Object, ByVal element As SBXMLCore.TElXMLDOMElement, ByVal level As Integer, ByVal path As String, ByRef startTagWhitespace As String, ByRef endTagWhitespace As String)
    Public Delegate Sub TSBXMLFormatTextEvent(ByVal sender As Object, ByRef text As String, ByVal textType As Short, ByVal level As Integer, ByVal path As String)

    Public Class TElXMLSigner
        Public Property SignatureType As Integer
        Public Property CanonicalizationMethod As Integer
        Public Property SignatureMethodType As Integer
        Public Property SignatureMethod As Integer
        Public Property KeyName As String
        Public Property IncludeKey As Boolean
        Public Property EnvelopingObjectID As String
        Public Property KeyData As SBXMLSec.TElXMLKeyInfoData
        Public Property XAdESProcessor As SBXMLAdESIntf.TElXAdESProcessor
        Public ReadOnly Property References As New SBXMLSec.TElXMLReferenceList

        Public Event OnFormatElement As TSBXMLFormatElementEvent
        Public Event OnFormatText As TSBXMLFormatTextEvent

        Public Sub GenerateSignature()
            Throw New NotSupportedException()
        End Sub

        Public Sub Save(ByVal element As SBXMLCore.TElXMLDOMElement)
            Throw New NotSupportedException()
        End Sub
    End Class

    Public Class TElXMLVerifier
        Implements IDisposable

        Public Property XAdESProcessor As SBXMLAdESIntf.TElXAdESProcessor
        Public ReadOnly Property References As New SBXMLSec.TElXMLReferenceList
        Public ReadOnly Property KeyDataNeeded As Boolean
        Public ReadOnly Property KeyData As SBXMLSec.TElXMLKeyInfoData
        Public ReadOnly Property SignerKeyData As SBXMLSec.TElXMLKeyInfoData
        Public ReadOnly Property SignerCertificate As SBX509.TElX509Certificate

        Public Sub Load(ByVal signature As SBXMLCore.TElXMLDOMElement)
            Throw New NotSupportedException()
        End Sub

        Public Function ValidateSignature() As Boolean
            Throw New NotSupportedException()
        End Function

        Public Function ValidateReferences() As Boolean
            Throw New NotSupportedException()
        End Function

        Public Sub RemoveSignature()
            Throw New NotSupportedException()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace
