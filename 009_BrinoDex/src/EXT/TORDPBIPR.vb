' Copies the values of one order-related record between this object and three other shapes:
' STRUCT.TORDPBIPRStruct, STRUCT.TORDPBIPRStruct_V1, and any object passed as Object whose members
' are reached by late binding. Each Fill...Struct method reads from this object and each
' Fill...Type method writes into it, so each pair round-trips one field set. The plain struct pair
' carries seven data fields and a dummy field but not fldSalesGroupSequence, while the Thrift and
' _V1 methods also carry fldSalesGroupSequence. The object's fldDummy96 pairs with fldDummy98 on
' the plain struct and on Thrift objects, but with fldDummy96 on the _V1 struct.
Imports LyGlobal
Imports BrinoDex.BASE


Namespace EXT

        ''' <summary>
        ''' Serializable collection type for these records; all of its behaviour comes from its base
        ''' class.
        ''' </summary>
        <Serializable()> _
        Public Class TORDPBIPRCollExt
            Inherits TORDPBIPRCollBase


        End Class

        ''' <summary>
        ''' Serializable observable-collection variant; like the class above, it only inherits.
        ''' </summary>
        <Serializable()> _
        Public Class TORDPBIPRCollObsExt
            Inherits TORDPBIPRCollObsBase


        End Class

    ''' <summary>
    ''' Record type whose fields live in TORDPBIPRBase; it adds only the conversion methods below.
    ''' </summary>
    <Serializable()> _
     Public Class TORDPBIPRExt
         Inherits TORDPBIPRBase

        ''' <summary>
        ''' Builds a new struct on each call and copies eight fields into it, leaving this object
        ''' unchanged.
        ''' </summary>
        Public Function FillStruct() As STRUCT.TORDPBIPRStruct
            Dim lReturn As New STRUCT.TORDPBIPRStruct()
            lReturn.fldCreatedDt = fldCreatedDt
            lReturn.fldCategoryId = fldCategoryId
            lReturn.fldOrderId = fldOrderId
            lReturn.fldCreationUser = fldCreationUser
            lReturn.fldRepresentative = fldRepresentative
            lReturn.fldPriceGroupId = fldPriceGroupId
            lReturn.fldFlagSet1 = fldFlagSet1
            ' The object's fldDummy96 goes into the struct's fldDummy98 member, and FillType maps
            ' it back the same way.
            lReturn.fldDummy98 = fldDummy96

            Return lReturn
        End Function

        ''' <param name="pTORDPBIPRStruct">STRUCT.TORDPBIPRStruct</param>
        Public Sub FillType(ByVal pTORDPBIPRStruct As STRUCT.TORDPBIPRStruct)
            ' Overwrites the seven data fields and fldDummy96 from the plain struct, while
            ' fldSalesGroupSequence keeps whatever value it already had.
            fldCreatedDt = pTORDPBIPRStruct.fldCreatedDt
            fldCategoryId = pTORDPBIPRStruct.fldCategoryId
            fldOrderId = pTORDPBIPRStruct.fldOrderId
            fldCreationUser = pTORDPBIPRStruct.fldCreationUser
            fldRepresentative = pTORDPBIPRStruct.fldRepresentative
            fldPriceGroupId = pTORDPBIPRStruct.fldPriceGroupId
            fldFlagSet1 = pTORDPBIPRStruct.fldFlagSet1
            fldDummy96 = pTORDPBIPRStruct.fldDummy98
        End Sub

        ''' <summary>
        ''' The parameter is typed Object, so every member access below is late bound and resolved
        ''' at run time. If a target lacks one of these nine members, the assignment that reaches it
        ''' throws, and the members before it have already been written.
        ''' </summary>
        Public Sub FillStructThrift(ByRef pTORDPBIPRStruct As Object)
            pTORDPBIPRStruct.fldCreatedDt = fldCreatedDt
            pTORDPBIPRStruct.fldCategoryId = fldCategoryId
            pTORDPBIPRStruct.fldOrderId = fldOrderId
            pTORDPBIPRStruct.fldCreationUser = fldCreationUser
            pTORDPBIPRStruct.fldRepresentative = fldRepresentative
            pTORDPBIPRStruct.fldPriceGroupId = fldPriceGroupId
            pTORDPBIPRStruct.fldFlagSet1 = fldFlagSet1
            pTORDPBIPRStruct.fldSalesGroupSequence = fldSalesGroupSequence
            pTORDPBIPRStruct.fldDummy98 = fldDummy96
        End Sub

        ''' <summary>
        ''' Reverse of FillStructThrift: it reads the same nine members by late binding and converts
        ''' each to the field's type at run time. A value that cannot be converted throws partway
        ''' through, and the fields assigned before it stay changed.
        ''' </summary>
        Public Sub FillTypeThrift(ByVal pTORDPBIPRStruct As Object)
            fldCreatedDt = pTORDPBIPRStruct.fldCreatedDt
            fldCategoryId = pTORDPBIPRStruct.fldCategoryId
            fldOrderId = pTORDPBIPRStruct.fldOrderId
            fldCreationUser = pTORDPBIPRStruct.fldCreationUser
            fldRepresentative = pTORDPBIPRStruct.fldRepresentative
            fldPriceGroupId = pTORDPBIPRStruct.fldPriceGroupId
            fldFlagSet1 = pTORDPBIPRStruct.fldFlagSet1
            fldSalesGroupSequence = pTORDPBIPRStruct.fldSalesGroupSequence
            fldDummy96 = pTORDPBIPRStruct.fldDummy98
        End Sub

        ''' <summary>
        ''' The _V1 shape includes fldSalesGroupSequence and names its dummy member fldDummy96, so
        ''' unlike FillStruct no field changes name.
        ''' </summary>
        Public Function FillStruct_V1() As STRUCT.TORDPBIPRStruct_V1
            Dim lReturn As New STRUCT.TORDPBIPRStruct_V1()
            lReturn.fldCreatedDt = fldCreatedDt
            lReturn.fldCategoryId = fldCategoryId
            lReturn.fldOrderId = fldOrderId
            lReturn.fldCreationUser = fldCreationUser
            lReturn.fldRepresentative = fldRepresentative
            lReturn.fldPriceGroupId = fldPriceGroupId
            lReturn.fldFlagSet1 = fldFlagSet1
            lReturn.fldSalesGroupSequence = fldSalesGroupSequence
            lReturn.fldDummy96 = fldDummy96

            Return lReturn
        End Function

        ''' <param name="pTORDPBIPRStruct">STRUCT.TORDPBIPRStruct_V1</param>
        Public Sub FillType_V1(ByVal pTORDPBIPRStruct As STRUCT.TORDPBIPRStruct_V1)
            ' Restores all nine fields from a _V1 struct, including fldSalesGroupSequence.
            fldCreatedDt = pTORDPBIPRStruct.fldCreatedDt
            fldCategoryId = pTORDPBIPRStruct.fldCategoryId
            fldOrderId = pTORDPBIPRStruct.fldOrderId
            fldCreationUser = pTORDPBIPRStruct.fldCreationUser
            fldRepresentative = pTORDPBIPRStruct.fldRepresentative
            fldPriceGroupId = pTORDPBIPRStruct.fldPriceGroupId
            fldFlagSet1 = pTORDPBIPRStruct.fldFlagSet1
            fldSalesGroupSequence = pTORDPBIPRStruct.fldSalesGroupSequence
            fldDummy96 = pTORDPBIPRStruct.fldDummy96
        End Sub

        ''' <summary>
        ''' Late-bound counterpart of FillStruct_V1. The target must expose fldDummy96, not the
        ''' fldDummy98 member that FillStructThrift writes.
        ''' </summary>
        Public Sub FillStructThrift_V1(ByRef pTORDPBIPRStruct As Object)
            pTORDPBIPRStruct.fldCreatedDt = fldCreatedDt
            pTORDPBIPRStruct.fldCategoryId = fldCategoryId
            pTORDPBIPRStruct.fldOrderId = fldOrderId
            pTORDPBIPRStruct.fldCreationUser = fldCreationUser
            pTORDPBIPRStruct.fldRepresentative = fldRepresentative
            pTORDPBIPRStruct.fldPriceGroupId = fldPriceGroupId
            pTORDPBIPRStruct.fldFlagSet1 = fldFlagSet1
            pTORDPBIPRStruct.fldSalesGroupSequence = fldSalesGroupSequence
            pTORDPBIPRStruct.fldDummy96 = fldDummy96
        End Sub

        ''' <summary>
        ''' Reads the _V1 member set by late binding, so the source object must have fldDummy96
        ''' rather than fldDummy98.
        ''' </summary>
        Public Sub FillTypeThrift_V1(ByVal pTORDPBIPRStruct As Object)
            fldCreatedDt = pTORDPBIPRStruct.fldCreatedDt
            fldCategoryId = pTORDPBIPRStruct.fldCategoryId
            fldOrderId = pTORDPBIPRStruct.fldOrderId
            fldCreationUser = pTORDPBIPRStruct.fldCreationUser
            fldRepresentative = pTORDPBIPRStruct.fldRepresentative
            fldPriceGroupId = pTORDPBIPRStruct.fldPriceGroupId
            fldFlagSet1 = pTORDPBIPRStruct.fldFlagSet1
            fldSalesGroupSequence = pTORDPBIPRStruct.fldSalesGroupSequence
            fldDummy96 = pTORDPBIPRStruct.fldDummy96
        End Sub
    End Class

End Namespace
