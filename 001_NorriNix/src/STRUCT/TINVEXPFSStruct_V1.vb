Imports WellaVan.STRUCT

Namespace STRUCT

    ''' <summary>
    ''' Collection of items that are transferred as a shippment/file to an endpoint
    ''' </summary>
    <Serializable()> _
    Public Structure TINVEXPFSStruct_V1
        Dim TGLBReturn As TGLBReturnStruct
        Property fldArtBrandShortCode As String
        ''' <summary>
        ''' Int32, unlike the Long version on price lists. Assigning a Long above 2,147,483,647
        ''' overflows.
        ''' </summary>
        Property fldVersion As Int32
        Property fldTBL_INVPRGRP_ID As Long
        Property fldRegionCode As String
        Property fldState As Short
        Property fldTBL_CURCD00 As String
        Property fldCategoryId As Long
        Property fldCustomerId As Long
        Property fldDummy04 As String
    End Structure

End Namespace
