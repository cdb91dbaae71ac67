' Stand-in for SecureBlackbox (stubs/SecureBlackbox): PDF signing (SBPDF, SBPAdES, SBPDFSecurity).
Imports System.IO

Namespace SBPDF
    Public Module Unit
        Public Sub Initialize()
            Throw New NotSupportedException()
        End Sub
    End Module

    Public MustInherit Class TElPDFSecurityHandler
    End Class

    Public Class TElPDFSignature
        Public Property Handler As TElPDFSecurityHandler
        Public Property Invisible As Boolean
        Public Property SigningTime As Date
    End Class

    Public Class TElPDFDocument
        Implements IDisposable

        Public Property OwnActivatedSecurityHandlers As Boolean
        Public ReadOnly Property Signatures As New List(Of TElPDFSignature)

        Public Sub Open(ByVal stream As Stream)
            Throw New NotSupportedException()
        End Sub

        Public Function AddSignature() As Integer
            Throw New NotSupportedException()
        End Function

        Public Sub Close(ByVal saveChanges As Boolean)
            Throw New NotSupportedException()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class
End Namespace

Namespace SBPDFSecurity
    Public Module Unit
        Public Sub Initialize()
            Throw New NotSupportedException()
        End Sub
    End Module
End Namespace

Namespace SBPAdES
    Public Module Unit
        Public Sub Initialize()
            Throw New NotSupportedException()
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
    End Class
End Namespace
