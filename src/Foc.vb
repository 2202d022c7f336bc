''' <summary>
''' Focus targets handed to Watch as the target of a field; Room is the bedroom box.
''' </summary>
Public Enum Foc As Byte
    Room = 12
End Enum
