Option Explicit On
Option Strict On

Imports WellaVan.STRUCT

Namespace STRUCT

    ''' <summary>
    ''' Defines properties to save Garneren updated data about table [TORDPURCH] or [TORDPURHD] in the database file (*.ldb)
    ''' </summary>
    <Serializable>
    <Obsolete("A newer version V1 of this STRUCT is available.", False)>
    Public Structure TORDPURHDStruct

        ''' <summary>
        ''' Obsolete is marked False, so code that uses this compiles with a warning, not an error.
        ''' </summary>
        Public TGLBReturn As TGLBReturnStruct

        Property fldPurchOrderCategoryId As Long
        Property fldPurchOrderId As Long
        Property fldState As Short
        Property fldSupplPointerTable As String
        Property fldSupplPointerCd As String
        Property fldSupplPointerId As Long
        ''' <summary>
        ''' Left unset, this holds the Date default, 1 January 0001, not Nothing.
        ''' </summary>
        Property fldLastUpdatedDateTime As Date
        Property fldLastUserId As Long
        Property fldTag As String
        Property fldRemark As String
        Property fldDUMMY_200 As String

    End Structure

End Namespace
