''' <summary>
''' Contract for upgrading, validating or removing a file's signature; each call returns success and
''' reports a message and a numeric code by reference.
''' </summary>
Public Interface IValidator

    Function UpgradeSignature(ByVal srcFile As String, ByRef result As String, ByRef errorCode As Integer) As Boolean


    Function ValidateSignature(ByVal srcFile As String, ByRef result As String, ByRef errorCode As Integer) As Boolean


    Function RemoveSignature(ByVal srcFile As String, ByVal destFile As String, ByRef result As String, ByRef errorCode As Integer) As Boolean

End Interface
