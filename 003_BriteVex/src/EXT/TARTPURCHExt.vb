' Extends the generated purchase record with two notifying properties and with converters that
' copy its purchase fields to and from transfer structures. There are two generations of
' converters. The older ones are marked Obsolete and use TARTPURCHStruct. The _V1 ones use
' TARTPURCHStruct_V1, which also carries fldDiscountCodeSuppl. Each generation has a typed pair,
' where FillStruct builds a new struct and FillType reads one back, and a late-bound Thrift pair
' that works with any object exposing the same member names. The fld fields live in TARTPURCHBase;
' this class only moves their values and never validates or transforms them.
Imports System.Xml.Serialization
Imports BriteVex.BASE

Namespace EXT

    <Serializable()> _
    Public Class TARTPURCHExt
        Inherits TARTPURCHBase

#Region "54 Property Definitions"

        ''' <summary>
        ''' Backing field for Version; the setter below is the only place in this class that changes
        ''' it, so every change made through the property raises a notification.
        ''' </summary>
        Private pvVersion As Integer
        ''' <summary>
        ''' Version is not copied by any converter here, so it travels in neither struct generation
        ''' and no Fill method touches it.
        ''' </summary>
        Public Property Version() As Integer
            Get
                Return pvVersion
            End Get
            Set(ByVal value As Integer)
                pvVersion = value
                NotifyPropertyChanged("Version")
            End Set
        End Property

        ''' <summary>
        ''' CompanyName is also outside every struct mapping; the string passed to
        ''' NotifyPropertyChanged is the property's own name, so renaming the property without
        ''' changing that string would announce the old name.
        ''' </summary>
        Private pvCompanyName As String
        Public Property CompanyName() As String
            Get
                Return pvCompanyName
            End Get
            Set(ByVal value As String)
                pvCompanyName = value
                NotifyPropertyChanged("CompanyName")
            End Set
        End Property


#End Region


#Region "PurchaseStruct conversion"

        ''' <summary>
        ''' Fill a PurchaseStruct to store the data in PurchaseType to a remote location
        ''' 26/06/2023 This method is Obsolete
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        <Obsolete("There is a newer version of FillStruct methode available use FillStruct_V1 instead")>
        Public Function FillStruct() As STRUCT.TARTPURCHStruct
            ' Builds the struct in one object initializer from eleven named purchase fields plus
            ' one dummy slot; fldDiscountCodeSuppl is not part of this mapping, so it is lost on a
            ' round trip through the old struct, and the old struct's fldDummy50 slot carries this
            ' type's fldDummy30.
            Return (New STRUCT.TARTPURCHStruct With {.fldSupplierPointerTable = fldSupplierPointerTable, _
                                          .fldSupplierPointerCd = fldSupplierPointerCd, _
                                          .fldSupplierPointerId = fldSupplierPointerId, _
                                          .fldArticleName = fldArticleName, _
                                          .fldSupplierArticleName = fldSupplierArticleName, _
                                          .fldPurchasePrice = fldPurchasePrice, _
                                          .fldPurchaseTotalCost = fldPurchaseTotalCost, _
                                          .fldDiscountPerc = fldDiscountPerc, _
                                          .fldOrderQuantity = fldOrderQuantity, _
                                          .fldLastUpdatedDate = fldLastUpdatedDate, _
                                          .fldCurrencyCd = fldCurrencyCd, _
                                          .fldDummy50 = fldDummy30
                                         }
                                        )
        End Function

        ''' <summary>
        ''' Fill a type based on the Struct PurchaseStruct as received from a remote location
        ''' 26/06/2023 This method is Obsolete
        ''' </summary>
        ''' <param name="pTARTPURCHStruct"></param>
        ''' <remarks></remarks>
        <Obsolete("There is a newer version of FillType methode available use FillType_V1 instead")>
        Public Sub FillType(ByVal pTARTPURCHStruct As STRUCT.TARTPURCHStruct)

            ' Overwrites the purchase fields in the same order FillStruct reads them; base fields
            ' not listed here keep whatever values they already held.
            fldSupplierPointerTable = pTARTPURCHStruct.fldSupplierPointerTable
            fldSupplierPointerCd = pTARTPURCHStruct.fldSupplierPointerCd
            fldSupplierPointerId = pTARTPURCHStruct.fldSupplierPointerId
            fldArticleName = pTARTPURCHStruct.fldArticleName
            fldSupplierArticleName = pTARTPURCHStruct.fldSupplierArticleName
            fldPurchasePrice = pTARTPURCHStruct.fldPurchasePrice
            fldPurchaseTotalCost = pTARTPURCHStruct.fldPurchaseTotalCost
            fldDiscountPerc = pTARTPURCHStruct.fldDiscountPerc
            fldOrderQuantity = pTARTPURCHStruct.fldOrderQuantity
            fldLastUpdatedDate = pTARTPURCHStruct.fldLastUpdatedDate
            fldCurrencyCd = pTARTPURCHStruct.fldCurrencyCd
            ' The old struct supplies no supplier discount code, so it is reset to empty rather
            ' than left with the previous record's value; a FillStruct then FillType round trip
            ' therefore clears a non-empty code.
            fldDiscountCodeSuppl = String.Empty
            ' Reverse of the FillStruct pairing: the struct's fldDummy50 lands in fldDummy30.
            fldDummy30 = pTARTPURCHStruct.fldDummy50
        End Sub

        ''' <summary>
        ''' Fill a PurchaseStruct with cast for Thrift communications
        ''' 26/06/2023 This method is Obsolete
        ''' </summary>
        ''' <param name="pTARTPURCHStruct"></param>
        ''' <remarks></remarks>
        <Obsolete("There is a newer version of FillStructThrift methode available use FillStructThrift_V1 instead")>
        Public Sub FillStructThrift(ByRef pTARTPURCHStruct As Object)
            ' Late-bound writes: each member is resolved by name at run time, so the target must
            ' expose every one of these names with assignable types, or the call stops at the
            ' first missing member with the earlier members already written.
            pTARTPURCHStruct.fldSupplierPointerTable = fldSupplierPointerTable
            pTARTPURCHStruct.fldSupplierPointerCd = fldSupplierPointerCd
            pTARTPURCHStruct.fldSupplierPointerId = fldSupplierPointerId
            pTARTPURCHStruct.fldArticleName = fldArticleName
            pTARTPURCHStruct.fldSupplierArticleName = fldSupplierArticleName
            pTARTPURCHStruct.fldPurchasePrice = fldPurchasePrice
            pTARTPURCHStruct.fldPurchaseTotalCost = fldPurchaseTotalCost
            pTARTPURCHStruct.fldDiscountPerc = fldDiscountPerc
            pTARTPURCHStruct.fldOrderQuantity = fldOrderQuantity
            pTARTPURCHStruct.fldLastUpdatedDate = fldLastUpdatedDate
            pTARTPURCHStruct.fldCurrencyCd = fldCurrencyCd
            pTARTPURCHStruct.fldDummy50 = fldDummy30
        End Sub

        ''' <summary>
        ''' Fill a TARTPurchase based on the Struct PurchaseStruct with cast as received from Thrift
        ''' 26/06/2023 This method is Obsolete
        ''' </summary>
        ''' <param name="pTARTPURCHStruct"></param>
        ''' <remarks></remarks>
        <Obsolete("There is a newer version of FillTypeThrift methode available use FillTypeThrift_V1 instead")>
        Public Sub FillTypeThrift(ByVal pTARTPURCHStruct As Object)
            ' initialise
            fldSupplierPointerTable = pTARTPURCHStruct.fldSupplierPointerTable
            ' Same late-bound reads as FillType, so the source must have each named member; values
            ' are converted to the field types at run time, and a value that cannot be converted
            ' throws partway, after the earlier fields were already overwritten.
            fldSupplierPointerCd = pTARTPURCHStruct.fldSupplierPointerCd
            fldSupplierPointerId = pTARTPURCHStruct.fldSupplierPointerId
            fldArticleName = pTARTPURCHStruct.fldArticleName
            fldSupplierArticleName = pTARTPURCHStruct.fldSupplierArticleName
            fldPurchasePrice = pTARTPURCHStruct.fldPurchasePrice
            fldPurchaseTotalCost = pTARTPURCHStruct.fldPurchaseTotalCost
            fldDiscountPerc = pTARTPURCHStruct.fldDiscountPerc
            fldOrderQuantity = pTARTPURCHStruct.fldOrderQuantity
            fldLastUpdatedDate = pTARTPURCHStruct.fldLastUpdatedDate
            fldCurrencyCd = pTARTPURCHStruct.fldCurrencyCd
            fldDiscountCodeSuppl = String.Empty
            fldDummy30 = pTARTPURCHStruct.fldDummy50
        End Sub

#End Region

#Region "TARTPURCHStruct_V1 conversion"

        ''' <summary>
        ''' Fill a TARTPURCHStruct_V1 to store the data in Type to a remote location
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Public Function FillStruct_V1() As STRUCT.TARTPURCHStruct_V1
            ' Same copy as FillStruct plus fldDiscountCodeSuppl, and fldDummy30 maps to a member
            ' of the same name, so FillStruct_V1 followed by FillType_V1 brings back all thirteen
            ' fields.
            Return (New STRUCT.TARTPURCHStruct_V1 With {.fldSupplierPointerTable = fldSupplierPointerTable, _
                                                        .fldSupplierPointerCd = fldSupplierPointerCd, _
                                                        .fldSupplierPointerId = fldSupplierPointerId, _
                                                        .fldArticleName = fldArticleName, _
                                                        .fldSupplierArticleName = fldSupplierArticleName, _
                                                        .fldPurchasePrice = fldPurchasePrice, _
                                                        .fldPurchaseTotalCost = fldPurchaseTotalCost, _
                                                        .fldDiscountPerc = fldDiscountPerc, _
                                                        .fldOrderQuantity = fldOrderQuantity, _
                                                        .fldLastUpdatedDate = fldLastUpdatedDate, _
                                                        .fldCurrencyCd = fldCurrencyCd, _
                                                        .fldDiscountCodeSuppl = fldDiscountCodeSuppl, _
                                                        .fldDummy30 = fldDummy30
                                                         }
                                        )
        End Function

        ''' <summary>
        ''' Fill a type based on the Struct TARTPURCHStruct_V1 as received from a remote location
        ''' </summary>
        ''' <param name="pTARTPURCHStruct"></param>
        ''' <remarks></remarks>
        Public Sub FillType_V1(ByVal pTARTPURCHStruct As STRUCT.TARTPURCHStruct_V1)

            ' Mirror of FillStruct_V1, field for field; unlike the old FillType it takes the
            ' supplier discount code from the struct, so an empty code there empties the record's
            ' code.
            fldSupplierPointerTable = pTARTPURCHStruct.fldSupplierPointerTable
            fldSupplierPointerCd = pTARTPURCHStruct.fldSupplierPointerCd
            fldSupplierPointerId = pTARTPURCHStruct.fldSupplierPointerId
            fldArticleName = pTARTPURCHStruct.fldArticleName
            fldSupplierArticleName = pTARTPURCHStruct.fldSupplierArticleName
            fldPurchasePrice = pTARTPURCHStruct.fldPurchasePrice
            fldPurchaseTotalCost = pTARTPURCHStruct.fldPurchaseTotalCost
            fldDiscountPerc = pTARTPURCHStruct.fldDiscountPerc
            fldOrderQuantity = pTARTPURCHStruct.fldOrderQuantity
            fldLastUpdatedDate = pTARTPURCHStruct.fldLastUpdatedDate
            fldCurrencyCd = pTARTPURCHStruct.fldCurrencyCd
            fldDiscountCodeSuppl = pTARTPURCHStruct.fldDiscountCodeSuppl
            fldDummy30 = pTARTPURCHStruct.fldDummy30
        End Sub

        ''' <summary>
        ''' Fill a TARTPURCHStruct_V1 with cast for Thrift communications
        ''' </summary>
        ''' <param name="pTARTPURCHStruct"></param>
        ''' <remarks></remarks>
        Public Sub FillStructThrift_V1(ByRef pTARTPURCHStruct As Object)
            ' Late-bound counterpart of FillStruct_V1; the target object must also expose
            ' fldDiscountCodeSuppl and fldDummy30, so an object built only for the old layout is
            ' not a valid target unless it has those members.
            pTARTPURCHStruct.fldSupplierPointerTable = fldSupplierPointerTable
            pTARTPURCHStruct.fldSupplierPointerCd = fldSupplierPointerCd
            pTARTPURCHStruct.fldSupplierPointerId = fldSupplierPointerId
            pTARTPURCHStruct.fldArticleName = fldArticleName
            pTARTPURCHStruct.fldSupplierArticleName = fldSupplierArticleName
            pTARTPURCHStruct.fldPurchasePrice = fldPurchasePrice
            pTARTPURCHStruct.fldPurchaseTotalCost = fldPurchaseTotalCost
            pTARTPURCHStruct.fldDiscountPerc = fldDiscountPerc
            pTARTPURCHStruct.fldOrderQuantity = fldOrderQuantity
            pTARTPURCHStruct.fldLastUpdatedDate = fldLastUpdatedDate
            pTARTPURCHStruct.fldCurrencyCd = fldCurrencyCd
            pTARTPURCHStruct.fldDiscountCodeSuppl = fldDiscountCodeSuppl
            pTARTPURCHStruct.fldDummy30 = fldDummy30
        End Sub

        ''' <summary>
        ''' Fill a TARTPURCHStruct_V1 based based on the Type as received from Thrift
        ''' </summary>
        ''' <param name="pTARTPURCHStruct"></param>
        ''' <remarks></remarks>
        Public Sub FillTypeThrift_V1(ByVal pTARTPURCHStruct As Object)

            ' initialise
            fldSupplierPointerTable = pTARTPURCHStruct.fldSupplierPointerTable
            ' Late-bound counterpart of FillType_V1 that reads the same thirteen members by name
            ' one at a time; a missing member stops the copy with the earlier fields already
            ' replaced.
            fldSupplierPointerCd = pTARTPURCHStruct.fldSupplierPointerCd
            fldSupplierPointerId = pTARTPURCHStruct.fldSupplierPointerId
            fldArticleName = pTARTPURCHStruct.fldArticleName
            fldSupplierArticleName = pTARTPURCHStruct.fldSupplierArticleName
            fldPurchasePrice = pTARTPURCHStruct.fldPurchasePrice
            fldPurchaseTotalCost = pTARTPURCHStruct.fldPurchaseTotalCost
            fldDiscountPerc = pTARTPURCHStruct.fldDiscountPerc
            fldOrderQuantity = pTARTPURCHStruct.fldOrderQuantity
            fldLastUpdatedDate = pTARTPURCHStruct.fldLastUpdatedDate
            fldCurrencyCd = pTARTPURCHStruct.fldCurrencyCd
            fldDiscountCodeSuppl = pTARTPURCHStruct.fldDiscountCodeSuppl
            fldDummy30 = pTARTPURCHStruct.fldDummy30
        End Sub
#End Region

    End Class

End Namespace
