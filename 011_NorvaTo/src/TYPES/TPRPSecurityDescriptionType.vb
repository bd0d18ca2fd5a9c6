' Declares TPRPSecurityDescriptionType as a class with no members or behavior.
Namespace TYPES
    Public Class TPRPSecurityDescriptionType
    End Class
End Namespace
