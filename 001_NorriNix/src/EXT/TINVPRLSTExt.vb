' Copies a pricelist record to and from transfer structures in two layouts. V0 has no category or
' customer ids, so reading a V0 structure sets both to 0 and writing one leaves them out. V1
' carries both ids. Each layout has a typed pair and a pair that takes Object. The Object pair
' reaches members by late binding, so a member the passed object does not have fails only at run
' time. The dummy field is stored locally as fldDummy_34, but some layouts name it fldDummy_50.
Imports NorriNix.BASE

Namespace EXT
''' <summary>TINVPRLSTExt
''' <para>Table: Pricelist 
''' <para>This file is generated, do not change or damage manually.
''' </summary>
<Serializable>
Public Class TINVPRLSTExt
    Inherits TINVPRLSTBase


#Region "Generated Code: Methods"


#Region "Thrift Methods V0"
    ''' <summary>Fill a TINVPrlstStruct structure</summary>
    Public Function FillStruct() As STRUCT.TINVPRLSTStruct

        Dim lStruct As New STRUCT.TINVPRLSTStruct
        With lStruct
            .fldBrand = fldBrand
            .fldTBL_INVPRGRP00_ID = fldTBL_INVPRGRP00_ID
            .fldVersion = fldVersion
            .fldDateTimeReg = fldDateTimeReg
            .fldPassword = fldPassword
            ' The local fldDummy_34 is written to the structure member named fldDummy_50, and
            ' FillType reads it back from that same member.
            .fldDummy_50 = fldDummy_34
        End With
        Return lStruct

    End Function

    ''' <summary>Fill a TINVPrlstType structure</summary>
    Public Sub FillType(ByVal pTINVPRLSTStruct As STRUCT.TINVPRLSTStruct)

        Me.fldBrand = pTINVPRLSTStruct.fldBrand
        Me.fldTBL_INVPRGRP00_ID = pTINVPRLSTStruct.fldTBL_INVPRGRP00_ID
        Me.fldVersion = pTINVPRLSTStruct.fldVersion
        Me.fldDateTimeReg = pTINVPRLSTStruct.fldDateTimeReg
        Me.fldPassword = pTINVPRLSTStruct.fldPassword
        ' The V0 structure has no category or customer id. They are set to 0 instead of keeping
        ' old values, so a record filled from V0 never keeps ids from an earlier fill.
        Me.fldCategoryId = 0
        Me.fldCustomerId = 0
        Me.fldDummy_34 = pTINVPRLSTStruct.fldDummy_50
    End Sub
    ''' <summary>Fill a TINVPrlstStruct structure</summary>
    Public Sub FillStructThrift(ByRef pTINVPRLSTStruct As Object)

        ' Writes onto the object the caller passes in, through late-bound member access, instead
        ' of creating a new structure. The members written match those of FillStruct.
        pTINVPRLSTStruct.fldBrand = fldBrand
        pTINVPRLSTStruct.fldTBL_INVPRGRP00_ID = fldTBL_INVPRGRP00_ID
        pTINVPRLSTStruct.fldVersion = fldVersion
        pTINVPRLSTStruct.fldDateTimeReg = fldDateTimeReg
        pTINVPRLSTStruct.fldPassword = fldPassword
        pTINVPRLSTStruct.fldDummy_50 = fldDummy_34

    End Sub

    ''' <summary>Fill a TINVPrlstType structure</summary>
    Public Sub FillTypeThrift(ByVal pTINVPRLSTStruct As Object)
        Me.fldBrand = pTINVPRLSTStruct.fldBrand
        Me.fldTBL_INVPRGRP00_ID = pTINVPRLSTStruct.fldTBL_INVPRGRP00_ID
        Me.fldVersion = pTINVPRLSTStruct.fldVersion
        Me.fldDateTimeReg = pTINVPRLSTStruct.fldDateTimeReg
        Me.fldPassword = pTINVPRLSTStruct.fldPassword
        Me.fldCategoryId = 0
        Me.fldCustomerId = 0

        Me.fldDummy_34 = pTINVPRLSTStruct.fldDummy_50
    End Sub
#End Region

#Region "Thrift Methods V1"
    ''' <summary>Fill a TINVPrlstStruct structure</summary>
    Public Function FillStruct_V1() As STRUCT.TINVPRLSTStruct_V1

        ' Unlike V0, this layout carries fldCategoryId and fldCustomerId, and it names the dummy
        ' member fldDummy_34 on both sides.
        Dim lStruct As New STRUCT.TINVPRLSTStruct_V1
        With lStruct
            .fldBrand = fldBrand
            .fldTBL_INVPRGRP00_ID = fldTBL_INVPRGRP00_ID
            .fldVersion = fldVersion
            .fldDateTimeReg = fldDateTimeReg
            .fldPassword = fldPassword
            .fldCategoryId = fldCategoryId
            .fldCustomerId = fldCustomerId
            .fldDummy_34 = fldDummy_34

        End With
        Return lStruct

    End Function

    ''' <summary>Fill a TINVPrlstType structure</summary>
    Public Sub FillType_V1(ByVal pTINVPRLSTStruct As STRUCT.TINVPRLSTStruct_V1)

        Me.fldBrand = pTINVPRLSTStruct.fldBrand
        Me.fldTBL_INVPRGRP00_ID = pTINVPRLSTStruct.fldTBL_INVPRGRP00_ID
        Me.fldVersion = pTINVPRLSTStruct.fldVersion
        Me.fldDateTimeReg = pTINVPRLSTStruct.fldDateTimeReg
        Me.fldPassword = pTINVPRLSTStruct.fldPassword
        Me.fldCategoryId = pTINVPRLSTStruct.fldCategoryId
        Me.fldCustomerId = pTINVPRLSTStruct.fldCustomerId
        Me.fldDummy_34 = pTINVPRLSTStruct.fldDummy_34

    End Sub

    ''' <summary>Fill a TINVPrlstStruct structure</summary>
    Public Sub FillStructThrift_V1(ByRef pTINVPRLSTStruct As Object)


        ' This Object variant writes the two ids as V1 does, but puts the dummy value into a
        ' member named fldDummy_50.
        pTINVPRLSTStruct.fldBrand = fldBrand
        pTINVPRLSTStruct.fldTBL_INVPRGRP00_ID = fldTBL_INVPRGRP00_ID
        pTINVPRLSTStruct.fldVersion = fldVersion
        pTINVPRLSTStruct.fldDateTimeReg = fldDateTimeReg
        pTINVPRLSTStruct.fldPassword = fldPassword
        pTINVPRLSTStruct.fldCategoryId = fldCategoryId
        pTINVPRLSTStruct.fldCustomerId = fldCustomerId
        pTINVPRLSTStruct.fldDummy_50 = fldDummy_34

    End Sub

    ''' <summary>Fill a TINVPrlstType structure</summary>
    Public Sub FillTypeThrift_V1(ByVal pTINVPRLSTStruct As Object)
        Me.fldBrand = pTINVPRLSTStruct.fldBrand
        Me.fldTBL_INVPRGRP00_ID = pTINVPRLSTStruct.fldTBL_INVPRGRP00_ID
        Me.fldVersion = pTINVPRLSTStruct.fldVersion
        Me.fldDateTimeReg = pTINVPRLSTStruct.fldDateTimeReg
        Me.fldPassword = pTINVPRLSTStruct.fldPassword
        Me.fldCategoryId = pTINVPRLSTStruct.fldCategoryId
        Me.fldCustomerId = pTINVPRLSTStruct.fldCustomerId
        ' Reads the dummy value from fldDummy_50, the same member name FillStructThrift_V1 writes.
        Me.fldDummy_34 = pTINVPRLSTStruct.fldDummy_50

    End Sub
#End Region
#End Region
End Class
End Namespace
