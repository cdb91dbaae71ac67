' Stand-in for SecureBlackbox (stubs/SecureBlackbox): the licence check and the small helper units.
Imports System.Text

Namespace SBUtils
    Public Module Unit
        ' The licence check stays in force: no key passes it.
        Public Sub SetLicenseKey(ByVal key As String)
            Throw New Exception("License key is invalid or has expired.")
        End Sub

        Public Function CompareContent(ByVal a As Byte(), ByVal b As Byte()) As Boolean
            If a Is Nothing OrElse b Is Nothing Then
                Return a Is b
            End If
            Return a.SequenceEqual(b)
        End Function
    End Module
End Namespace

Namespace SBStrUtils
    Public Module Unit
        Public Function UTF8ToStr(ByVal data As Byte()) As String
            Return Encoding.UTF8.GetString(data)
        End Function
    End Module
End Namespace

Namespace SBRandom
    Public Module Unit
        Private ReadOnly Generator As New Random()

        ' A random number below upperBound, or any non-negative one when upperBound is 0.
        Public Function SBRndGenerate(ByVal upperBound As Integer) As Integer
            SyncLock Generator
                Return If(upperBound > 0, Generator.Next(upperBound), Generator.Next())
            End SyncLock
        End Function
    End Module
End Namespace

Namespace SBRDN
    Public Class TElRelativeDistinguishedName
        Private ReadOnly _oids As New List(Of Byte())
        Private ReadOnly _values As New List(Of Byte())

        Public Function Add(ByVal oid As Byte(), ByVal value As Byte()) As Integer
            _oids.Add(oid)
            _values.Add(value)
            Return _oids.Count - 1
        End Function

        Public Function Count() As Integer
            Return _oids.Count
        End Function

        Public Function GetOIDs(ByVal index As Integer) As Byte()
            Return _oids(index)
        End Function

        Public Function GetValues(ByVal index As Integer) As Byte()
            Return _values(index)
        End Function
    End Class
End Namespace
