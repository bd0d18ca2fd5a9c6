' Defines serializable wrapper structures. Each one pairs a TGLBReturn value from the WellaVan
' namespace with an array of one element structure type, so the rows and that return value are
' read and passed together. A new instance leaves the array field as Nothing, so callers must
' check it before indexing or looping. Marking the types Serializable lets the runtime serialize
' their fields.
Namespace STRUCT
    <Serializable()> Public Structure TINVPRLSTCollStruct
        Dim TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Dim TINVPRLSTStructColl() As TINVPRLSTStruct
    End Structure
    ''' <summary>
    ''' Obsolete with False gives a compiler warning, not an error, wherever this type is used. It
    ''' stays beside TINVPRLSTCollStruct, which holds TINVPRLSTStruct elements instead of the _V1
    ''' element type.
    ''' </summary>
    <Serializable()> <Obsolete("A newer version V2 of this STRUCTCOLL is available.", False)> Public Structure TINVPRLSTCollStruct_V1
        Dim TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Dim TINVPRLSTStructColl() As TINVPRLSTStruct_V1
    End Structure
    <Serializable()> Public Structure TINVRELCPStructColl
        Dim TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Dim TINVRELCPStructColl() As TINVRELCPStruct
    End Structure
    <Serializable()> Public Structure TINVREPVNCollStruct
        Dim TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Dim TINVREPVNStructColl() As TINVREPVNStruct
    End Structure
    <Serializable()> Public Structure TINVSIMDTStructColl
        Dim TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Dim TINVSIMDTStructColl() As TINVSIMDTStruct
    End Structure
    <Serializable()> Public Structure TINVSIMHDStructColl
        Dim TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Dim TINVSIMHDStructColl() As TINVSIMHDStruct
    End Structure
    <Serializable()> Public Structure TINVST00StructColl
        Dim TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Dim TINVST00StructColl() As TINVST00Struct
    End Structure
    <Serializable()> Public Structure TINVTY00StructColl
        Dim TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Dim TINVTY00StructColl() As TINVTY00Struct
    End Structure
    <Serializable()> Public Structure TINVVATCD00StructColl
        Dim TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Dim TINVVATCD00StructColl() As TINVVATCD00Struct
    End Structure
End Namespace
