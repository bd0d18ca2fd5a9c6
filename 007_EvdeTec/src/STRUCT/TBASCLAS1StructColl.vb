Imports WellaVan

Namespace STRUCT
''' <summary>
''' Structure definition for structavity model CLAS1
''' </summary>
<Serializable()> _
Public Structure TBASCLAS1StructColl

    ''' <summary>
    ''' Copying this structure copies the Items array reference, so both copies share elements.
    ''' </summary>
    Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

#Region "Classification fields"


    Public Items() As TBASCLAS1Struct

#End Region

End Structure
End Namespace
