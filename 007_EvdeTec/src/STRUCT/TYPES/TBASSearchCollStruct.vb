Imports WellaVan

Namespace STRUCT.TYPES
''' <summary>
''' This structure represents a searchcollection.
''' </summary>
Public Structure TBASSearchCollStruct

    ''' <summary>
    ''' The returncode of this saerch Collection.
    ''' </summary>
    Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

    ''' <summary>
    ''' Collection of search structures
    ''' </summary>
    Public TBASSearchStructColl As TBASSearchStruct()

End Structure
End Namespace
