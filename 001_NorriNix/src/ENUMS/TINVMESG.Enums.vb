' Message severity levels 1 to 3; Error needs brackets because it is a keyword.
Namespace ENUMS
  Public Enum TINVMessageTypeEnum As Short
    Message = 1
    Warning = 2
    [Error] = 3
  End Enum
End Namespace
