' States 1 to 5 in listed order, so no member is 0.
Namespace ENUMS
    Public Enum TARTVALIDStateEnum As Short
        Created = 1
        Sending = 2
        Sent = 3
        Denied = 4
        Accepted = 5
    End Enum
End Namespace
