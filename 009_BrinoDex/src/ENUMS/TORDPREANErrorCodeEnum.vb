' Names two Short error codes, 1 and 2; 0 has no member.
Namespace ENUMS
Public Enum TORDPREANErrorCodeEnum As Short
    MorePreannouncedThanOpen = 1
    AnnouncementsInTheFuture = 2
End Enum
End Namespace
