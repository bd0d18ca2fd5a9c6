' Serializable pairing of a WellaVan return struct with a TBASTREEH00Struct array, Nothing until
' assigned.
Imports WellaVan

Namespace STRUCT

<Serializable()> _
Public Structure TBASTREEH00StructColl

    Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

#Region "Tree fields"


    Public Items() As TBASTREEH00Struct

#End Region

End Structure
End Namespace
