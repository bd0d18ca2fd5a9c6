' Defines serializable container structures. Each one pairs a WellaVan TGLBReturnStruct with one
' array of a single element struct type, so a call can hand back a result value together with zero
' or more records. Three older containers are marked Obsolete and have a V1 counterpart beside
' them. Some V1 forms differ from the old one in element type, and one differs only in name, as
' noted on each. Containers are named either ...StructColl or ...CollStruct, and the array field
' name does not always follow the container name.
Imports BriteVex.STRUCT
#Disable Warning IDE1006 ' Benennungsstile: Fehlendes Suffix.
Namespace STRUCT

    ''' <summary>
    ''' Serializable on a structure only lets a value be serialized when its field types are also
    ''' serializable, so TGLBReturnStruct and each element struct must allow it too.
    ''' </summary>
    <Serializable()> Public Structure TARTCATEG00StructColl
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        ''' <summary>
        ''' The array is declared with () and no size, so it is Nothing in a default value. Callers
        ''' should treat Nothing like a zero-length array before looping.
        ''' </summary>
        Public TARTCATEG00StructColl() As TARTCATEG00Struct
    End Structure

    <Serializable()> Public Structure TARTCATASStructColl
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTCATASStructColl() As TARTCATASStruct
    End Structure

    ''' <summary>
    ''' Assigning a whole structure copies its fields, but the array field copies only its
    ''' reference, so two copies share the same elements and can change them.
    ''' </summary>
    <Serializable()> Public Structure TARTCATMEStructColl
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTCATMEStructColl() As TARTCATMEStruct
    End Structure

    ''' <summary>
    ''' VB arrays are zero-based. A collection with 3 records has indices 0 to 2 and UBound 2, and
    ''' ReDim Preserve keeps the existing elements when the array grows.
    ''' </summary>
    <Serializable()> Public Structure TARTESTACStructColl
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTESTACStructColl() As TARTESTACStruct
    End Structure

    <Serializable()> Public Structure TARTEXCHGStructColl
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTEXCHGStructColl() As TARTEXCHGStruct
    End Structure

    <Serializable()> Public Structure TARTGROUPStructColl
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTGROUPStructColl() As TARTGROUPStruct
    End Structure

    ''' <summary>
    ''' TARTIMHDR00StructColl is distinct from TARTIMHDRStructColl in the neighbouring file, which
    ''' holds TARTIMHDRStruct elements in a field also named TARTIMHDRStruct.
    ''' </summary>
    <Serializable()> Public Structure TARTIMHDR00StructColl
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTIMHDR00StructColl() As TARTIMHDR00Struct
    End Structure

    <Serializable()> Public Structure TARTIMSLGStructColl
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTIMSLGStructColl() As TARTIMSLGStruct
    End Structure

    <Serializable()> Public Structure TARTNAMXXStructColl
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTNAMXXStructColl() As TARTNAMXXStruct
    End Structure

    <Serializable()> Public Structure TARTIMPLGStructColl
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTIMPLGStructColl() As TARTIMPLGStruct
    End Structure

    <Serializable()> Public Structure TARTPRSMPStructColl
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTPRSMPStructColl() As TARTPRSMPStruct
    End Structure

    ''' <summary>
    ''' TARTDOCUM00StructColl is a separate type from TARTDOCUMStructColl in the neighbouring file,
    ''' and the two element types are not interchangeable.
    ''' </summary>
    <Serializable()> Public Structure TARTDOCUM00StructColl
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTDOCUM00StructColl() As TARTDOCUM00Struct
    End Structure

    <Serializable()> Public Structure TARTFTPLGStructColl
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTFTPLGStructColl() As TARTFTPLGStruct
    End Structure

    <Serializable()> Public Structure TARTPRMAPStructColl
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTPRMAPStructColl() As TARTPRMAPStruct
    End Structure

    ''' <summary>
    ''' Obsolete with False makes any use raise a compiler warning, not an error.
    ''' TARTREPLAStructColl_V1 below is its counterpart.
    ''' </summary>
    <Serializable()> <Obsolete("A newer version V1 of this STRUCTCOLL is available.", False)> Public Structure TARTREPLAStructColl
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTREPLAStructColl() As TARTREPLAStruct
    End Structure

    ''' <summary>
    ''' Keeps the field name TARTREPLAStructColl, but its elements are TARTREPLAStruct_V1. Moving
    ''' data from the obsolete container therefore needs a per-element conversion, not an array
    ''' assignment.
    ''' </summary>
    <Serializable()> Public Structure TARTREPLAStructColl_V1
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTREPLAStructColl() As TARTREPLAStruct_V1
    End Structure

    <Serializable()> Public Structure TARTREPLIStructColl
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTREPLIStructColl() As TARTREPLIStruct
    End Structure

    <Serializable()> Public Structure TARTREPVNStructColl
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTREPVNStructColl() As TARTREPVNStruct
    End Structure

    <Serializable()> Public Structure TARTSALESStructColl
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTSALESStructColl() As TARTSALESStruct
    End Structure

    <Serializable()> Public Structure TARTSALVNStructColl
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTSALVNStructColl() As TARTSALVNStruct
    End Structure

    ''' <summary>
    ''' Named CollStruct rather than StructColl, while its array field still ends in StructColl, so
    ''' search for both spellings when looking for a container.
    ''' </summary>
    <Serializable()> Public Structure TARTCURCDCollStruct
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTCURCDStructColl() As TARTCURCDStruct
    End Structure

    <Serializable()> Public Structure TARTIMRLGCollStruct
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTIMRLGStructColl() As TARTIMRLGStruct
    End Structure

    <Serializable()> Public Structure TARTLOGCHStructColl
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTLOGCHStructColl() As TARTLOGCHStruct
    End Structure

    <Serializable()> Public Structure TARTRELLGCollStruct
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTRELLGStructColl() As TARTRELLGStruct
    End Structure

    <Serializable()> Public Structure TARTSARULCollStruct
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTSARULStructColl() As TARTSARULStruct
    End Structure

    ''' <summary>
    ''' Marked Obsolete with a warning only. TARTPURCHCollStruct_V1 further down is its counterpart
    ''' and uses a different element type.
    ''' </summary>
    <Serializable()> <Obsolete("A newer version V1 of this STRUCTCOLL is available.", False)> Public Structure TARTPURCHStructColl
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTPURCHStructColl() As TARTPURCHStruct
    End Structure

    ''' <summary>
    ''' Marked Obsolete with a warning only. Its counterpart TARTPARPRCollStruct_V1 holds the same
    ''' TARTPARPRStruct elements.
    ''' </summary>
    <Serializable()> <Obsolete("A newer version V1 of this STRUCTCOLL is available.", False)> Public Structure TARTPARPRStructColl
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTPARPRStructColl() As TARTPARPRStruct
    End Structure

    ''' <summary>
    ''' Has the same element type and field name as the obsolete TARTPARPRStructColl, so an array
    ''' can be handed over as is. Only the container name and the CollStruct word order differ.
    ''' </summary>
    <Serializable()> Public Structure TARTPARPRCollStruct_V1
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTPARPRStructColl() As TARTPARPRStruct
    End Structure

    ''' <summary>
    ''' Holds TARTPURCHStruct_V1 elements, so records from the obsolete TARTPURCHStructColl must be
    ''' converted one by one before they are stored here.
    ''' </summary>
    <Serializable()> Public Structure TARTPURCHCollStruct_V1
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTPURCHStructColl() As TARTPURCHStruct_V1
    End Structure

    <Serializable()> Public Structure TARTPUTIMCollStruct
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTPUTIMStructColl() As TARTPUTIMStruct
    End Structure

    <Serializable()> Public Structure TARTPURCOCollStruct
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTPURCOStructColl() As TARTPURCOStruct

    End Structure

    <Serializable()> Public Structure TARTPURVNStructColl
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTPURVNStructColl() As TARTPURVNStruct
    End Structure

    <Serializable()> Public Structure TARTPTLOGCollStruct
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTPTLOGStructColl() As TARTPTLOGStruct
    End Structure

    <Serializable()> Public Structure TARTDCGRPStructColl
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTDCGRPStructColl() As TARTDCGRPStruct
    End Structure

    <Serializable()> Public Structure TARTVALDHCollStruct
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTVALDHStructColl() As TARTVALDHStruct
    End Structure

    <Serializable()> Public Structure TARTEXCHRCollStruct
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTEXCHRStructColl() As TARTEXCHRStruct
    End Structure

    <Serializable()> Public Structure TARTPURPRCollStruct
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTPURPRStructColl() As TARTPURPRStruct
    End Structure

    <Serializable()> Public Structure TARTPUDIVCollStruct
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTPUDIVStructColl() As TARTPUDIVStruct
    End Structure

    <Serializable()> Public Structure TARTPUDECCollStruct
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTPUDECStructColl() As TARTPUDECStruct
    End Structure

    <Serializable()> Public Structure TARTPACKQCollStruct
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTPACKQStructColl() As TARTPACKQStruct
    End Structure

    <Serializable()> Public Structure TARTPACKUStructColl
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTPACKUStructColl() As TARTPACKUStruct
    End Structure

    <Serializable()> Public Structure TARTSTPURCollStruct
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTSTPURStructColl() As TARTSTPURStruct
    End Structure
    ''' <summary>
    ''' Unlike the other V1 containers here, its array field carries the _V1 suffix as
    ''' TARTSETHDStructColl_V1. It pairs with TARTSETHDCollStruct in the neighbouring file.
    ''' </summary>
    <Serializable()> Public Structure TARTSETHDCollStruct_V1
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTSETHDStructColl_V1() As TARTSETHDStruct_V1
    End Structure

    <Serializable()> Public Structure TARTREPEPCollStruct
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTREPEPStructColl() As TARTREPEPStruct
    End Structure

    ''' <summary>
    ''' Follows the same pattern as every container above: one TGLBReturn plus one array, with no
    ''' size or count field, so the array's Length is the only record count.
    ''' </summary>
    <Serializable()> Public Structure TARTTRANSStructColl
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        Public TARTTRANSStructColl() As TARTTRANSStruct
    End Structure
End Namespace
#Enable Warning IDE1006 ' Benennungsstile: Fehlendes Suffix.
