' Short-backed export file states; ErrorState is -1, below the 0 to 2 progression.
Namespace ENUMS
  Public Enum INVExportFileStateEnum As Short
    NotCreated = 0
    FileCreated = 1
    FileIsZipped = 2
    ErrorState = -1
  End Enum
End Namespace
