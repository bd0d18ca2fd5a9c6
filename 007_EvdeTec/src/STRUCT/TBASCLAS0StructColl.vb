Imports WellaVan

Namespace STRUCT
''' <summary>
''' Structure definition for structavity model CLAS0
''' </summary>
<Serializable()> _
Public Structure TBASCLAS0StructColl

    ''' <summary>
    ''' Items is Nothing in a default instance, so check it before reading elements.
    ''' </summary>
    Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

#Region "Classification fields"


    Public Items() As TBASCLAS0Struct

#End Region

End Structure
End Namespace
