' Serializable pairing of a WellaVan return struct with a TBASTREEH01Struct array, Nothing until
' assigned.
Imports WellaVan

Namespace STRUCT
<Serializable()> _
Public Structure TBASTREEH01StructColl

    Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

#Region "Tree fields"


    Public Items() As TBASTREEH01Struct

#End Region

End Structure
End Namespace
