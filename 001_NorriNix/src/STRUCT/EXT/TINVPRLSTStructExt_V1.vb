' Same grouping as TINVPRLSTStructExt, but it carries the TINVPRLSTStruct_V1 record, so callers of
' the older record get the same three-part bundle.
Imports WellaVan.STRUCT
Imports NorriNix.STRUCT
Imports EvdeTec.STRUCT.TYPES
Imports WellaVan

Namespace STRUCT.EXT

    Public Structure TINVPRLSTStructExt_V1

        Dim TGLBReturn As TGLBReturnStruct
        Dim TINVPRLSTStruct_V1 As TINVPRLSTStruct_V1
        Property TFileCopyStruct As TFileCopyStruct

    End Structure

End Namespace
