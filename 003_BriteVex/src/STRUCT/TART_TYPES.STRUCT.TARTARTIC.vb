' Two serializable wrappers, each pairing a TGLBReturnStruct with a TARTARTICStruct array. The
' older TARTARTICStructColl is Obsolete with IsError False, so callers still compile but get a
' warning.
Imports WellaVan.STRUCT
Namespace STRUCT
    <Serializable()>
    Public Structure TARTARTICCollStruct_V1
        Public TGLBReturn As TGLBReturnStruct
        Public TARTARTICStructColl() As TARTARTICStruct
    End Structure

    <Serializable()>
    <Obsolete("A newer version V1 of this STRUCTCOLL is available.", False)>
    Public Structure TARTARTICStructColl
        Public TGLBReturn As TGLBReturnStruct
        Public g() As TARTARTICStruct
    End Structure

End Namespace
