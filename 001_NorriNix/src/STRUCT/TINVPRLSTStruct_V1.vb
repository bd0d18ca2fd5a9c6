' Serializable price-list record with brand, group id, version, registration time, password, and
' category and customer ids.
Imports WellaVan.STRUCT

Namespace STRUCT

    ''' <summary>
    ''' Because the second argument is False, code that still uses this structure gets a warning at
    ''' build time rather than an error.
    ''' </summary>
    <Obsolete("A newer version V2 of this STRUCT is available.", False)> _
    <Serializable()> _
    Public Structure TINVPRLSTStruct_V1
        Dim TGLBReturn As TGLBReturnStruct
        Property fldBrand As String
        Property fldTBL_INVPRGRP00_ID As Long
        Property fldVersion As Long
        Property fldDateTimeReg As Date
        Property fldPassword As String
        Property fldCategoryId As Long
        Property fldCustomerId As Long
        Property fldDummy_34 As String
    End Structure

End Namespace
