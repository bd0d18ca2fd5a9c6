' Integer-based relation direction; no member is 0, so a default value matches neither.
Namespace ENUMS
    Public Enum TARTDiagramRelationTypeEnum
        PARENT = 1
        CHILD = 2
    End Enum
End Namespace
