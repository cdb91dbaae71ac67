''' <summary>
''' Contract for any object that exposes a read-only text name.
''' </summary>
Public Interface INamed
    ReadOnly Property Name As String
End Interface
