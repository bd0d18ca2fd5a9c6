' Serializable pairing of a WellaVan return struct with a TBASTREET00Struct array, Nothing until
' assigned.
Imports WellaVan
Namespace STRUCT
<Serializable()> _
Public Structure TBASTREET00StructColl

    Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

#Region "Tree fields"


    Public Items() As TBASTREET00Struct

#End Region

End Structure
End Namespace
