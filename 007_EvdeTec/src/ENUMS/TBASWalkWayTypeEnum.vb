Namespace ENUMS
''' <summary>
''' Enum containing the walk type
''' </summary>
Public Enum TBASWalkWayTypeEnum As Short
    ''' <summary>
    ''' The only value is 1, so a default-initialised walk way type, 0, names no member.
    ''' </summary>
    ParallelWalkWay = 1
End Enum
End Namespace
