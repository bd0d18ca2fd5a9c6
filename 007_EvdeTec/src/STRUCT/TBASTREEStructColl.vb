' Serializable pairing of a WellaVan return struct with a TBASTREEStruct array, Nothing until
' assigned.
Imports WellaVan

Namespace STRUCT
<Serializable()> _
Public Structure TBASTREEStructColl

    Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

#Region "Victree fields"


    Public Items() As TBASTREEStruct

#End Region

End Structure
End Namespace
