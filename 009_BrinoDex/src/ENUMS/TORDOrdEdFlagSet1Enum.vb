' Names Short bit flags that combine with Or; bit 32 has no member.
Namespace ENUMS
Public Enum TORDORDEDFlagSet1Enum As Short
    HasCommittedPrice = 1
    HasCommittedDiscount = 2
    ArtcleKeptAfterKeepOrCancel = 4
    DoNotPickFromStock = 8
    HasFixedGrossPrice = 16
    DirectPicking = 64
End Enum
End Namespace
