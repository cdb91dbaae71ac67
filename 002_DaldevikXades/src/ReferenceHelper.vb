Imports System.IO

''' <summary>
''' Resolves the URI of a signature reference before the references are validated, and leaves the
''' result on the reference for the verifier: an element of the same document by its Id, the whole
''' document for an empty URI, or external data (http and https downloaded, a file URI read from disk).
''' </summary>
Public Class ReferenceHelper

    Public ReadOnly Property Reference As SBXMLSec.TElXMLReference

    Public Sub New(ByVal reference As SBXMLSec.TElXMLReference)
        Me.Reference = reference
    End Sub

    Public Sub ResolveUriData(ByVal document As SBXMLCore.TElXMLDOMDocument)
        Dim uri = If(Reference.URI, "")

        If uri = "" Then
            Reference.URINode = document
        ElseIf uri.StartsWith("#") Then
            Dim id = uri.Substring(1).Replace("'", "")
            Dim found = document.SelectNodes(String.Format("//*[@Id='{0}' or @ID='{0}' or @id='{0}']", id), New SBXMLCore.TElXMLNamespaceMap)
            If found.Count > 0 Then
                Reference.URINode = found.Node(0)
            End If
        ElseIf uri.StartsWith("http://", StringComparison.OrdinalIgnoreCase) OrElse uri.StartsWith("https://", StringComparison.OrdinalIgnoreCase) Then
            Reference.URIData = SignerUtils.DownloadData(uri)
        ElseIf uri.StartsWith("file:", StringComparison.OrdinalIgnoreCase) Then
            Reference.URIData = File.ReadAllBytes(New Uri(uri).LocalPath)
        End If
    End Sub

End Class
