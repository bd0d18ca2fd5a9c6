' One named bit, value 1, in a Long; no other bit has a name.
Namespace ENUMS
    Public Enum TORDSUPDNFlagSet1Enum As Long
        IsPostAnnouncement = 1
    End Enum
End Namespace
