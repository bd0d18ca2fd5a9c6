' Bundles a return status with three values of the same category type, kept apart only by their
' field names.
Imports System.Xml.Serialization
Imports WellaVan.STRUCT
Imports LyCAT_TYPES.STRUCT

Namespace STRUCT.THRIFT
    ''' <summary>
    ''' OK
    ''' OK 2022-06-21
    ''' </summary>
    <Serializable()> _
    Public Structure TLinkedCategoriesStruct
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' All three share one type, so only the field tells them apart.
        ''' </summary>
        Public TARTCateg00 As TCATCATEG00Struct
        Public TRELCateg00Client As TCATCATEG00Struct
        Public TRELCateg00Delivery As TCATCATEG00Struct
    End Structure

End Namespace
