' Defines serializable wrapper structures that each hold a TGLBReturn value beside an array of one
' element structure type. Base, _V2, _V3 and _V4 wrappers sit side by side, and each is typed to
' the element version with the same suffix. A caller therefore picks the wrapper whose suffix
' matches the element version it builds or reads, because arrays of different element versions
' cannot be assigned to one another. The array field is Nothing in a default instance, so callers
' must check it before use.
Imports NorriNix.STRUCT.TYPES


Namespace STRUCT.TYPES
    <Serializable()> Public Structure TBINVAutomotivePricingGroupInfoSLTCollStruct
        Dim TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Dim TBINVAutomotivePricingGroupInfoSLTStructColl() As TBINVAutomotivePricingGroupInfoSLTStruct
    End Structure
    <Serializable()> Public Structure TBINVAutomotivePricingGroupInfoSLTCollStruct_V2
        Dim TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Dim TBINVAutomotivePricingGroupInfoSLTStructColl() As TBINVAutomotivePricingGroupInfoSLTStruct_V2
    End Structure
    <Serializable()> Public Structure TBINVAutomotivePricingGroupInfoSLTCollStruct_V3
        Dim TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Dim TBINVAutomotivePricingGroupInfoSLTStructColl() As TBINVAutomotivePricingGroupInfoSLTStruct_V3
    End Structure
    ''' <summary>
    ''' From _V4 on, the array field name carries the _V4 suffix as well. Code that refers to the
    ''' field by name, and serialized data keyed by member names, therefore cannot move between _V3
    ''' and _V4 just by changing the type.
    ''' </summary>
    <Serializable()> Public Structure TBINVAutomotivePricingGroupInfoSLTCollStruct_V4
        Dim TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Dim TBINVAutomotivePricingGroupInfoSLTStructColl_V4() As TBINVAutomotivePricingGroupInfoSLTStruct_V4
    End Structure
    ''' <summary>
    ''' The WithAlters wrappers repeat the four-version pattern of the Automotive group above, and
    ''' each is typed to its own element version. Only _V4 again renames its array field.
    ''' </summary>
    <Serializable()> Public Structure TBINVAutomotiveWithAltersPricingGroupInfoSLTCollStruct
        Dim TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Dim TBINVAutomotiveWithAltersPricingGroupInfoSLTStructColl() As TBINVAutomotiveWithAltersPricingGroupInfoSLTStruct
    End Structure
    <Serializable()> Public Structure TBINVAutomotiveWithAltersPricingGroupInfoSLTCollStruct_V2
        Dim TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Dim TBINVAutomotiveWithAltersPricingGroupInfoSLTStructColl() As TBINVAutomotiveWithAltersPricingGroupInfoSLTStruct_V2
    End Structure
    <Serializable()> Public Structure TBINVAutomotiveWithAltersPricingGroupInfoSLTCollStruct_V3
        Dim TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Dim TBINVAutomotiveWithAltersPricingGroupInfoSLTStructColl() As TBINVAutomotiveWithAltersPricingGroupInfoSLTStruct_V3
    End Structure
    <Serializable()> Public Structure TBINVAutomotiveWithAltersPricingGroupInfoSLTCollStruct_V4
        Dim TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Dim TBINVAutomotiveWithAltersPricingGroupInfoSLTStructColl_V4() As TBINVAutomotiveWithAltersPricingGroupInfoSLTStruct_V4
    End Structure
    <Serializable()> Public Structure TBINVPricingGroupInfoSLTCollStruct
        Dim TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Dim TBINVPricingGroupInfoSLTStructColl() As TBINVPricingGroupInfoSLTStruct
    End Structure
    ''' <summary>
    ''' Unlike the unsuffixed wrapper above it, _V1 puts a _V1 suffix on its array field name, so
    ''' the two are not interchangeable by name.
    ''' </summary>
    <Serializable()> Public Structure TBINVPricingGroupInfoSLTCollStruct_V1
        Dim TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Dim TBINVPricingGroupInfoSLTStructColl_V1() As TBINVPricingGroupInfoSLTStruct_V1
    End Structure
    ''' <summary>
    ''' This wrapper drops the TB prefix and holds TINVPricingGroupInfoSLTStruct_V2 elements. Like
    ''' _V1, it uses a suffixed array field name.
    ''' </summary>
    <Serializable()> Public Structure TINVPricingGroupInfoSLTCollStruct_V2
        Dim TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Dim TINVPricingGroupInfoSLTStructColl_V2() As TINVPricingGroupInfoSLTStruct_V2
    End Structure
End Namespace
