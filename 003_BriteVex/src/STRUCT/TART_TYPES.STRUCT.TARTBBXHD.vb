Namespace STRUCT


    ''' <summary>
    ''' Uses the full name of TGLBReturnStruct because WellaVan.STRUCT is not imported in this
    ''' file.
    ''' </summary>
    <Serializable()> _
    Public Structure TARTBBXHDCollStruct
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Public TARTBBXHDStructColl() As TARTBBXHDStruct
    End Structure

End Namespace
