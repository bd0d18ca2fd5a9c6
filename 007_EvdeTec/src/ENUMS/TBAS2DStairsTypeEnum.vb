Namespace ENUMS
''' <summary>
''' Enum contianing stair types. A stair can have one or two walker ways.
''' </summary>
Public Enum TBAS2DStairsTypeEnum As Short
    ''' <summary>
    ''' No member is 0, so a default-initialised value names neither stair type.
    ''' </summary>
    SingleStair = 1
    DoubleStairs = 2
End Enum
End Namespace
