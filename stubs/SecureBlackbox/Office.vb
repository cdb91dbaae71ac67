' Stand-in for SecureBlackbox (stubs/SecureBlackbox): Office documents (SBOffice, SBOfficeCommon,
' SBOfficePackage, SBOfficeSecurity).
Imports System.IO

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
    Public Class TElOfficePackagePart
        Public Function GetStream(ByVal writable As Boolean) As Stream
            Throw New NotSupportedException()
        End Function

        Public Sub CloseStream()
            Throw New NotSupportedException()
        End Sub
    End Class
End Namespace

Namespace SBOffice
    Public MustInherit Class TElOfficeCustomSignatureHandler
    End Class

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

        Public ReadOnly Property DocumentFormat As SBOfficeCommon.TSBOfficeDocumentFormat
        Public ReadOnly Property Signable As Boolean
        Public ReadOnly Property IsSigned As Boolean
        Public ReadOnly Property OpenXmlDocument As TElOfficeOpenXMLDocument
        Public ReadOnly Property SignatureHandlers As New List(Of TElOfficeCustomSignatureHandler)

        Public ReadOnly Property SignatureHandlerCount As Integer
            Get
                Return SignatureHandlers.Count
            End Get
        End Property

        Public Sub Open(ByVal fileName As String)
            Throw New NotSupportedException()
        End Sub

        Public Sub AddSignature(ByVal handler As TElOfficeCustomSignatureHandler, ByVal ownHandler As Boolean)
            Throw New NotSupportedException()
        End Sub

        Public Sub Flush()
            Throw New NotSupportedException()
        End Sub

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
            Throw New NotSupportedException()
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

    ' What every signature handler that signs with XAdES shares.
    Public MustInherit Class TElOfficeXAdESSignatureHandler
        Inherits SBOffice.TElOfficeCustomSignatureHandler

        Public Property DigestMethod As Integer
        Public Property XAdESProcessor As SBXMLAdESIntf.TElXAdESProcessor
        Public Property OwnXAdESProcessor As Boolean

        Public Sub UpdateSignature()
            Throw New NotSupportedException()
        End Sub
    End Class

    Public Class TElOfficeOpenXMLBaseSignatureHandler
        Inherits TElOfficeXAdESSignatureHandler

        Public Sub AddDocument()
            Throw New NotSupportedException()
        End Sub

        Public Sub AddCoreProperties()
            Throw New NotSupportedException()
        End Sub

        Public Sub Sign(ByVal certificate As SBX509.TElX509Certificate, ByVal embedCertificate As TSBOfficeOpenXMLEmbedCertificate)
            Throw New NotSupportedException()
        End Sub

        Public Function Validate() As TSBOfficeOpenXMLSignatureValidationStatus
            Throw New NotSupportedException()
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
            Throw New NotSupportedException()
        End Sub

        Public Sub Sign(ByVal certificate As SBX509.TElX509Certificate)
            Throw New NotSupportedException()
        End Sub

        Public Function Validate() As TSBOpenOfficeSignatureValidationStatus
            Throw New NotSupportedException()
        End Function
    End Class

    Public Class TElOfficeBinaryXMLSignatureHandler
        Inherits TElOfficeXAdESSignatureHandler

        Public Sub Sign(ByVal certificate As SBX509.TElX509Certificate, ByVal embedCertificate As Boolean)
            Throw New NotSupportedException()
        End Sub

        Public Function Validate() As TSBOfficeBinarySignatureValidationStatus
            Throw New NotSupportedException()
        End Function
    End Class

    ' A legacy CryptoAPI signature: the stand-in does not recognise one, so none is ever read.
    Public Class TElOfficeBinaryCryptoAPISignatureHandler
        Inherits SBOffice.TElOfficeCustomSignatureHandler

        Public Function Validate() As TSBOfficeBinarySignatureValidationStatus
            Throw New NotSupportedException()
        End Function
    End Class
End Namespace
