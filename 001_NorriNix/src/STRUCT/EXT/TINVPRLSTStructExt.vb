' Packs a TGLBReturnStruct, a TINVPRLSTStruct and a TFileCopyStruct into one value type that
' assignment copies as a whole.
Imports WellaVan.STRUCT
Imports NorriNix.STRUCT
Imports EvdeTec.STRUCT.TYPES


Namespace STRUCT.EXT

    Public Structure TINVPRLSTStructExt

        Dim TGLBReturn As TGLBReturnStruct
        Dim TINVPRLSTStruct As TINVPRLSTStruct
        Property TFileCopyStruct As TFileCopyStruct

    End Structure

End Namespace
