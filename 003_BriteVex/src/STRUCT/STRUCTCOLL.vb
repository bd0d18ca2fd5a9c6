' Defines more serializable containers of the same shape, a WellaVan TGLBReturnStruct plus one
' element array. Several pair with types elsewhere: TARTSETHDCollStruct with its V1 form,
' TARTVALIDCollStruct with the extended TARTVALIDCollStructExt, and TARTIMHDRStructColl with
' TARTIMHDR00StructColl.
Imports BriteVex.STRUCT
#Disable Warning IDE1006 ' Benennungsstile: Fehlendes Suffix.
Namespace STRUCT

    <Serializable()> Public Structure TARTRANGEStructColl
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTRANGEStructColl() As TARTRANGEStruct
    End Structure

    <Serializable()> Public Structure TARTBRSUPCollStruct
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTBRSUPStructColl() As TARTBRSUPStruct
    End Structure

    <Serializable()> Public Structure TARTGRPIDStructColl
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTGRPIDStructColl() As TARTGRPIDStruct
    End Structure


    ''' <summary>
    ''' TARTSTATCCollStruct and TARTSTATSCollStruct below differ by one letter in their names and
    ''' carry different element types.
    ''' </summary>
    <Serializable()> Public Structure TARTSTATCCollStruct
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTSTATCStructColl() As TARTSTATCStruct
    End Structure

    <Serializable()> Public Structure TARTSTATSCollStruct
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTSTATSStructColl() As TARTSTATSStruct
    End Structure

    <Serializable()> Public Structure TARTSETHDCollStruct
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTSETHDStructColl() As TARTSETHDStruct
    End Structure

    <Serializable()> Public Structure TARTSETDTCollStruct
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTSETDTStructColl() As TARTSETDTStruct
    End Structure

    <Serializable()> Public Structure TARTCSALECollStruct
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTCSALEStructColl() As TARTCSALEStruct
    End Structure

    ''' <summary>
    ''' Differs from TARTCSALECollStruct only in its element type, TARTCSALEStruct_V1, so converting
    ''' between the two works element by element.
    ''' </summary>
    <Serializable()> Public Structure TARTCSALECollStruct_V1
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Public TARTCSALEStructColl() As TARTCSALEStruct_V1
    End Structure

    <Serializable()> Public Structure TARTDOCUMStructColl
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        ''' <summary>
        ''' This array field has exactly the same name as its element type, TARTDOCUMStruct, rather
        ''' than following the ...StructColl pattern. The same holds for TARTIMPCHStructColl,
        ''' TARTIMLLGStructColl and TARTIMHDRStructColl.
        ''' </summary>
        Public TARTDOCUMStruct() As TARTDOCUMStruct
    End Structure

    <Serializable()> Public Structure TARTIMPCHStructColl
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTIMPCHStruct() As TARTIMPCHStruct
    End Structure

    <Serializable()> Public Structure TARTIMLLGStructColl
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTIMLLGStruct() As TARTIMLLGStruct
    End Structure

    <Serializable()> Public Structure TARTEOLIFCollStruct
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTEOLIFStructColl() As TARTEOLIFStruct
    End Structure

    ''' <summary>
    ''' Holds plain TARTVALIDStruct elements. TARTVALIDCollStructExt wraps TARTVALIDStructExt
    ''' instead, so the two arrays are not interchangeable.
    ''' </summary>
    <Serializable()> Public Structure TARTVALIDCollStruct
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTVALIDStructColl() As TARTVALIDStruct
    End Structure

    <Serializable()> Public Structure TARTIMHDRStructColl
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTIMHDRStruct() As TARTIMHDRStruct

    End Structure
End Namespace
#Enable Warning IDE1006 ' Benennungsstile: Fehlendes Suffix.
