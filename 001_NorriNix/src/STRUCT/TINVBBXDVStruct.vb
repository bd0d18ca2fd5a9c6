' Serializable record holding a brand with group, category, customer and blackbox ids.
Imports WellaVan.STRUCT

Namespace STRUCT

    <Serializable()> _
    Public Structure TINVBBXDVStruct
        ''' <summary>
        ''' Dim inside a Structure is Public, so TGLBReturn is as reachable as the properties.
        ''' </summary>
        Dim TGLBReturn As TGLBReturnStruct
        Property fldBrand As String
        Property fldINVPRGRP_ID As Long
        Property fldCategoryId As Long
        Property fldCustomerId As Long
        Property fldBlackboxId As Long
        Property fldDummy_50 As String
    End Structure

End Namespace
