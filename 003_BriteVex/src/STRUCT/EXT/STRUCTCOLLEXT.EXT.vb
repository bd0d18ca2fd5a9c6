' Nests three extended levels: TARTARTICCollStructExt holds TARTARTICStructExt items, each of
' which holds TARTPACKQStructExt items. Every level carries its own TGLBReturn, and the three
' levels also hold a TARTARTICStruct_V1. TARTVALIDCollStructExt wraps TARTVALIDStructExt items in
' the same way.
Imports WellaVan.STRUCT
Imports BriteVex.STRUCT

Namespace STRUCT.EXT
#Disable Warning IDE1006 ' Benennungsstile: Fehlendes Suffix.

    Public Structure TARTARTICCollStructExt
        Public TGLBReturn As TGLBReturnStruct

        ''' <summary>
        ''' A default value leaves this array as Nothing, so check for Nothing before indexing it or
        ''' reading its Length.
        ''' </summary>
        Public TARTARTICStructColl() As TARTARTICStructExt
        Public TARTARTICStruct_V1 As TARTARTICStruct_V1
    End Structure

    <Serializable()> Public Structure TARTARTICStructExt
        Public TGLBReturn As TGLBReturnStruct

        Public TARTPACKQCollStruct() As TARTPACKQStructExt
        Public TARTARTICStruct_V1 As TARTARTICStruct_V1
    End Structure

    <Serializable()> Public Structure TARTPACKQStructExt
        Public TGLBReturn As TGLBReturnStruct

        Public TARTPACKQStruct As TARTPACKQStruct
        Public TARTARTICStruct_V1 As TARTARTICStruct_V1

    End Structure


    Public Structure TARTVALIDCollStructExt
        Public TGLBReturn As TGLBReturnStruct

        Public TARTVALIDStructColl() As TARTVALIDStructExt
    End Structure
End Namespace
#Enable Warning IDE1006 ' Benennungsstile: Fehlendes Suffix.
