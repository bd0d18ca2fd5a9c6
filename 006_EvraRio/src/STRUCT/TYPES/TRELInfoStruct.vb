' Bundles an email address with company, department and employee records and a contact collection.
Imports WellaVan.STRUCT

Namespace STRUCT.TYPES

    ''' <summary>
    ''' This represents a TRELInfo struct.
    ''' </summary>
    <Serializable()> Public Structure TRELInfoStruct
        Public EmailAddress As String
        Public TGLBReturn As TGLBReturnStruct
        Public TRELCOMPA As TRELCOMPAStruct_V1
        Public TRELDEPAR As TRELDEPARStruct
        Public TRELEMPLO As TRELEMPLOStruct
        ''' <summary>
        ''' This nested struct carries its own TGLBReturn as well.
        ''' </summary>
        Public TRELCONTAStructColl As TRELCONTAStructColl
    End Structure
End Namespace
