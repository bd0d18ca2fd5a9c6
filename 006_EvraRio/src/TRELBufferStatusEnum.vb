''' <summary>
''' Declared in EvraRio rather than EvraRio.ENUMS, and it has no members.
''' </summary>
Public Class TRELBufferStatusEnum

End Class
