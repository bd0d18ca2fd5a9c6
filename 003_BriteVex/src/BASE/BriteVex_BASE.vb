' Holds base classes for TARTPackuExt and TARTPARPRExt records and their collections; each one can
' clone itself and convert itself to and from flat text. A TARTPARPRBase record writes its
' thirteen fields joined by "|@|". Each collection joins its items' texts with "|#|", so
' collection text is split first on "|#|" and then each piece on "|@|". Records also copy their
' fields to and from STRUCT types, either typed or through late-bound Object parameters, in a
' plain form and a _V1 form. Deserialize and the record's ShallowClone cast this instance to its
' EXT subclass, so they work only when the object already is that EXT type.
Imports System.Collections.ObjectModel

Namespace BASE
    ''' <summary>
    ''' collection TARTPackuCollObs Base
    ''' </summary>
    <Serializable()>
    Public Class TARTPACKUCollObsBase
        Inherits ObservableCollection(Of EXT.TARTPackuExt)

#Region "collection methodes"
        ''' <summary>
        ''' The clone is a new TARTPackuCollObsExt holding the same items, so adding to or removing
        ''' from one is not seen in the other.
        ''' </summary>
        Public Overridable Function ShallowClone() As ObservableCollection(Of EXT.TARTPackuExt)
            ' The result is typed as ObservableCollection, but the object is a
            ' TARTPackuCollObsExt, so callers may cast it back.
            Dim lTARTPackuCollObsExt As New EXT.TARTPackuCollObsExt
            For Each Item As EXT.TARTPackuExt In Me
                lTARTPackuCollObsExt.Add(Item)
            Next
            Return lTARTPackuCollObsExt
        End Function

        ''' <summary>
        ''' Builds a new TARTPackuCollObsExt in the same order, where each element is the result of
        ''' that element's own DeepClone, so how deep the copy goes depends on
        ''' TARTPackuExt.DeepClone.
        ''' </summary>
        Public Overridable Function DeepClone() As ObservableCollection(Of EXT.TARTPackuExt)
            Dim lTARTPackuCollObsExt As New EXT.TARTPackuCollObsExt
            Dim lItem As EXT.TARTPackuExt
            For Each Item As EXT.TARTPackuExt In Me
                lItem = New EXT.TARTPackuExt
                lItem = Item.DeepClone
                lTARTPackuCollObsExt.Add(lItem)
            Next
            Return lTARTPackuCollObsExt
        End Function

        ''' <summary>
        ''' Writes each item's text followed by "|#|" and then strips the last three characters, so
        ''' two items "a" and "b" give "a|#|b" and an empty collection gives an empty string.
        ''' </summary>
        Public Function Serialize() As String
            Dim lString As String = String.Empty
            Dim lStringTot As String = String.Empty
            For Each Item As EXT.TARTPackuExt In Me
                lString = Item.Serialize
                lStringTot = lStringTot & lString & "|#|"
            Next
            ' The length test keeps Remove from running on an empty result, where Remove(-3) would
            ' throw ArgumentOutOfRangeException.
            If lStringTot.Length > 3 Then
                lStringTot = lStringTot.Remove(lStringTot.Length - 3)
            End If
            Return lStringTot
        End Function

        ''' <summary>
        ''' Appends the parsed items to this collection without clearing it first, so on a filled
        ''' collection the old items stay ahead of the new ones.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As EXT.TARTPackuCollObsExt
            ' Null or empty text adds nothing and returns this collection unchanged.
            If String.IsNullOrEmpty(pString) Then Return Me
            Dim lStrings() As String
            ' VB's Split keeps empty pieces, so "a|#||#|b" yields three pieces, each passed to a
            ' new item's Deserialize.
            lStrings = Split(pString, "|#|")
            Dim lItem As EXT.TARTPackuExt

            For Each lValue As String In lStrings
                lItem = New EXT.TARTPackuExt
                lItem.Deserialize(lValue)
                Me.Add(lItem)
            Next
            ' Going through CObj lets the base type be cast to its EXT subclass; CType throws
            ' InvalidCastException unless this object really is a TARTPackuCollObsExt.
            Return CType(CObj(Me), EXT.TARTPackuCollObsExt)
        End Function
#End Region

    End Class

    ''' <summary>
    ''' Type TARTPARPRBase 
    ''' </summary>
    <Serializable()>
    Public Class TARTPARPRBase
        Inherits WellaVan.GLBTypeBase

#Region "properties"
        ''' <summary>
        ''' Each setter below stores its value and then calls NotifyPropertyChanged with the
        ''' property's own name as a string, even when the value has not changed; renaming a
        ''' property means renaming that string too.
        ''' </summary>
        Private pvType As Int16
        ''' <summary>
        ''' search on this fild allowed
        ''' </summary>
        Public Overridable Property fldType() As Int16
            Get
                Return pvType
            End Get
            Set(ByVal value As Int16)
                pvType = value
                NotifyPropertyChanged("fldType")
            End Set
        End Property

        Private pvShortcodeBrand As String
        ''' <summary>
        ''' search on this fild allowed
        ''' </summary>
        Public Overridable Property fldShortcodeBrand() As String
            Get
                Return pvShortcodeBrand
            End Get
            Set(ByVal value As String)
                pvShortcodeBrand = value
                NotifyPropertyChanged("fldShortcodeBrand")
            End Set
        End Property

        Private pvSupplierPointerTable As String
        Public Overridable Property fldSupplierPointerTable() As String
            Get
                Return pvSupplierPointerTable
            End Get
            Set(ByVal value As String)
                pvSupplierPointerTable = value
                NotifyPropertyChanged("fldSupplierPointerTable")
            End Set
        End Property

        Private pvSupplierPointerCd As String
        Public Overridable Property fldSupplierPointerCd() As String
            Get
                Return pvSupplierPointerCd
            End Get
            Set(ByVal value As String)
                pvSupplierPointerCd = value
                NotifyPropertyChanged("fldSupplierPointerCd")
            End Set
        End Property

        Private pvSupplierPointerId As Int64
        Public Overridable Property fldSupplierPointerId() As Int64
            Get
                Return pvSupplierPointerId
            End Get
            Set(ByVal value As Int64)
                pvSupplierPointerId = value
                NotifyPropertyChanged("fldSupplierPointerId")
            End Set
        End Property

        Private pvRegionCode As String
        Public Overridable Property fldRegionCode() As String
            Get
                Return pvRegionCode
            End Get
            Set(ByVal value As String)
                pvRegionCode = value
                NotifyPropertyChanged("fldRegionCode")
            End Set
        End Property

        ''' <summary>
        ''' The five Decimal fields keep their scale, so a value set as 1.2500D is written by
        ''' Serialize as "1.2500" (using the current culture's decimal sign), not "1.25".
        ''' </summary>
        Private pvExtraCostFactor As Decimal
        Public Overridable Property fldExtraCostFactor() As Decimal
            Get
                Return pvExtraCostFactor
            End Get
            Set(ByVal value As Decimal)
                pvExtraCostFactor = value
                NotifyPropertyChanged("fldExtraCostFactor")
            End Set
        End Property

        Private pvNetPriceFactor As Decimal
        Public Overridable Property fldNetPriceFactor() As Decimal
            Get
                Return pvNetPriceFactor
            End Get
            Set(ByVal value As Decimal)
                pvNetPriceFactor = value
                NotifyPropertyChanged("fldNetPriceFactor")
            End Set
        End Property

        Private pvBrutoPriceFactor As Decimal
        Public Overridable Property fldBrutoPriceFactor() As Decimal
            Get
                Return pvBrutoPriceFactor
            End Get
            Set(ByVal value As Decimal)
                pvBrutoPriceFactor = value
                NotifyPropertyChanged("fldBrutoPriceFactor")
            End Set
        End Property

        Private pvDiscountFactor As Decimal
        Public Overridable Property fldDiscountFactor() As Decimal
            Get
                Return pvDiscountFactor
            End Get
            Set(ByVal value As Decimal)
                pvDiscountFactor = value
                NotifyPropertyChanged("fldDiscountFactor")
            End Set
        End Property

        Private pvOffsetOfPrice As Decimal
        Public Overridable Property fldOffsetOfPrice() As Decimal
            Get
                Return pvOffsetOfPrice
            End Get
            Set(ByVal value As Decimal)
                pvOffsetOfPrice = value
                NotifyPropertyChanged("fldOffsetOfPrice")
            End Set
        End Property

        Private pvSaleRuleId As Int64
        Public Overridable Property fldSaleRuleId() As Int64
            Get
                Return pvSaleRuleId
            End Get
            Set(ByVal value As Int64)
                pvSaleRuleId = value
                NotifyPropertyChanged("fldSaleRuleId")
            End Set
        End Property

        ''' <summary>
        ''' fldDummy12 maps to fldDummy20 in the plain STRUCT type and to fldDummy12 in the _V1
        ''' type.
        ''' </summary>
        Private pvDummy12 As String
        Public Overridable Property fldDummy12() As String
            Get
                Return pvDummy12
            End Get
            Set(ByVal value As String)
                pvDummy12 = value
                NotifyPropertyChanged("fldDummy12")
            End Set
        End Property

#End Region

#Region "constructor"
        ''' <summary>
        ''' Leaves every field at its .NET default: strings Nothing, integers 0 and Decimals 0 with
        ''' scale zero, which Serialize writes as "0" rather than the "0.0000" that Clear gives.
        ''' </summary>
        Public Sub New()

        End Sub
#End Region

#Region "Methodes for properties"
        ''' <summary>
        ''' String fields are reset to String.Empty rather than Nothing.
        ''' </summary>
        Public Overrides Sub Clear()
            ' Going through the setters raises a change notification for each of the thirteen
            ' properties.
            fldType = 0
            fldShortcodeBrand = String.Empty
            fldSupplierPointerTable = String.Empty
            fldSupplierPointerCd = String.Empty
            fldSupplierPointerId = 0
            fldRegionCode = String.Empty
            ' The 0.0000D literals carry four decimal places, so a cleared record serializes these
            ' fields as "0.0000".
            fldExtraCostFactor = 0.0000D
            fldNetPriceFactor = 0.0000D
            fldBrutoPriceFactor = 0.0000D
            fldDiscountFactor = 0.0000D
            fldOffsetOfPrice = 0.0000D
            fldSaleRuleId = 0
            fldDummy12 = String.Empty
        End Sub

        ''' <summary>
        ''' MemberwiseClone copies every field of this object, and DirectCast throws
        ''' InvalidCastException unless this instance is a TARTPARPRExt.
        ''' </summary>
        Public Overridable Function ShallowClone() As EXT.TARTPARPRExt
            Return DirectCast(Me.MemberwiseClone(), EXT.TARTPARPRExt)
        End Function

        ''' <summary>
        ''' Copies all thirteen properties into a fresh TARTPARPRExt through its setters, so the
        ''' copy raises its own change notifications. String references are shared, and since .NET
        ''' strings cannot change, edits to one record never show in the other.
        ''' </summary>
        Public Overridable Function DeepClone() As EXT.TARTPARPRExt
            Dim lTARTPARPRExt As New EXT.TARTPARPRExt
            lTARTPARPRExt.fldType = Me.fldType
            lTARTPARPRExt.fldShortcodeBrand = Me.fldShortcodeBrand
            lTARTPARPRExt.fldSupplierPointerTable = Me.fldSupplierPointerTable
            lTARTPARPRExt.fldSupplierPointerCd = Me.fldSupplierPointerCd
            lTARTPARPRExt.fldSupplierPointerId = Me.fldSupplierPointerId
            lTARTPARPRExt.fldRegionCode = Me.fldRegionCode
            lTARTPARPRExt.fldExtraCostFactor = Me.fldExtraCostFactor
            lTARTPARPRExt.fldNetPriceFactor = Me.fldNetPriceFactor
            lTARTPARPRExt.fldBrutoPriceFactor = Me.fldBrutoPriceFactor
            lTARTPARPRExt.fldDiscountFactor = Me.fldDiscountFactor
            lTARTPARPRExt.fldOffsetOfPrice = Me.fldOffsetOfPrice
            lTARTPARPRExt.fldSaleRuleId = Me.fldSaleRuleId
            lTARTPARPRExt.fldDummy12 = Me.fldDummy12
            Return lTARTPARPRExt
        End Function

        ''' <summary>
        ''' Writes the fields in a fixed order, positions 0 to 12, which Deserialize reads back by
        ''' index, so adding or moving a field means changing both methods. Numbers are written with
        ''' ToString in the current culture.
        ''' </summary>
        Public Overridable Function Serialize() As String
            Dim lstring As String = String.Empty
            lstring = lstring & Me.fldType.ToString & "|@|"
            ' A string field that is Nothing is written as empty text. No field may contain "|@|" or
            ' "|#|", because both are used as separators when the text is read back.
            lstring = lstring & Me.fldShortcodeBrand & "|@|"
            lstring = lstring & Me.fldSupplierPointerTable & "|@|"
            lstring = lstring & Me.fldSupplierPointerCd & "|@|"
            lstring = lstring & Me.fldSupplierPointerId.ToString & "|@|"
            lstring = lstring & Me.fldRegionCode & "|@|"
            lstring = lstring & Me.fldExtraCostFactor.ToString & "|@|"
            lstring = lstring & Me.fldNetPriceFactor.ToString & "|@|"
            lstring = lstring & Me.fldBrutoPriceFactor.ToString & "|@|"
            lstring = lstring & Me.fldDiscountFactor.ToString & "|@|"
            lstring = lstring & Me.fldOffsetOfPrice.ToString & "|@|"
            lstring = lstring & Me.fldSaleRuleId.ToString & "|@|"
            lstring = lstring & Me.fldDummy12 & "|@|"
            ' Drops the trailing "|@|", leaving twelve separators between thirteen fields. For
            ' example, a cleared record with fldType 3, in a culture using a period, gives
            ' "3|@||@||@||@|0|@||@|0.0000|@|0.0000|@|0.0000|@|0.0000|@|0.0000|@|0|@|".
            lstring = lstring.Remove(lstring.Length - 3)
            Return lstring
        End Function

        ''' <summary>
        ''' Fills this record in place from text made by Serialize and returns this same object cast
        ''' to TARTPARPRExt. The text must split into at least thirteen pieces, or reading
        ''' lStrings(12) throws IndexOutOfRangeException; extra pieces are ignored.
        ''' </summary>
        Public Overridable Function Deserialize(ByVal pString As String) As EXT.TARTPARPRExt
            Dim lStrings() As String
            lStrings = Split(pString, "|@|")
            ' CType parses numbers with the current culture, so text must be read under the same
            ' culture it was written in; "abc", or a value over 32767 for fldType, throws.
            Me.fldType = CType(lStrings(0), Int16)
            ' Empty pieces become String.Empty, not Nothing, so a record whose strings were
            ' Nothing comes back with empty ones.
            Me.fldShortcodeBrand = CType(lStrings(1), String)
            Me.fldSupplierPointerTable = CType(lStrings(2), String)
            Me.fldSupplierPointerCd = CType(lStrings(3), String)
            Me.fldSupplierPointerId = CType(lStrings(4), Int64)
            Me.fldRegionCode = CType(lStrings(5), String)
            Me.fldExtraCostFactor = CType(lStrings(6), Decimal)
            Me.fldNetPriceFactor = CType(lStrings(7), Decimal)
            Me.fldBrutoPriceFactor = CType(lStrings(8), Decimal)
            Me.fldDiscountFactor = CType(lStrings(9), Decimal)
            Me.fldOffsetOfPrice = CType(lStrings(10), Decimal)
            Me.fldSaleRuleId = CType(lStrings(11), Int64)
            Me.fldDummy12 = CType(lStrings(12), String)
            Return CType(CObj(Me), EXT.TARTPARPRExt)
        End Function

        ''' <summary>
        ''' Copies to the plain STRUCT type, which receives fldDummy12 as fldDummy20 and gets no
        ''' fldSaleRuleId from this method.
        ''' </summary>
        Public Function FillStruct() As STRUCT.TARTPARPRStruct
            Dim lTARTPARPRStruct As New STRUCT.TARTPARPRStruct
            lTARTPARPRStruct.fldType = Me.fldType
            lTARTPARPRStruct.fldShortcodeBrand = Me.fldShortcodeBrand
            lTARTPARPRStruct.fldSupplierPointerTable = Me.fldSupplierPointerTable
            lTARTPARPRStruct.fldSupplierPointerCd = Me.fldSupplierPointerCd
            lTARTPARPRStruct.fldSupplierPointerId = Me.fldSupplierPointerId
            lTARTPARPRStruct.fldRegionCode = Me.fldRegionCode
            lTARTPARPRStruct.fldExtraCostFactor = Me.fldExtraCostFactor
            lTARTPARPRStruct.fldNetPriceFactor = Me.fldNetPriceFactor
            lTARTPARPRStruct.fldBrutoPriceFactor = Me.fldBrutoPriceFactor
            lTARTPARPRStruct.fldDiscountFactor = Me.fldDiscountFactor
            lTARTPARPRStruct.fldOffsetOfPrice = Me.fldOffsetOfPrice
            lTARTPARPRStruct.fldDummy20 = Me.fldDummy12
            Return lTARTPARPRStruct
        End Function

        ''' <summary>
        ''' Works in reverse of FillStruct, but sets fldSaleRuleId to 0, so a round trip through
        ''' TARTPARPRStruct loses the sale rule id.
        ''' </summary>
        Public Sub FillType(ByVal pTARTPARPRStruct As STRUCT.TARTPARPRStruct)
            Me.fldType = pTARTPARPRStruct.fldType
            Me.fldShortcodeBrand = pTARTPARPRStruct.fldShortcodeBrand
            Me.fldSupplierPointerTable = pTARTPARPRStruct.fldSupplierPointerTable
            Me.fldSupplierPointerCd = pTARTPARPRStruct.fldSupplierPointerCd
            Me.fldSupplierPointerId = pTARTPARPRStruct.fldSupplierPointerId
            Me.fldRegionCode = pTARTPARPRStruct.fldRegionCode
            Me.fldExtraCostFactor = pTARTPARPRStruct.fldExtraCostFactor
            Me.fldNetPriceFactor = pTARTPARPRStruct.fldNetPriceFactor
            Me.fldBrutoPriceFactor = pTARTPARPRStruct.fldBrutoPriceFactor
            Me.fldDiscountFactor = pTARTPARPRStruct.fldDiscountFactor
            Me.fldOffsetOfPrice = pTARTPARPRStruct.fldOffsetOfPrice
            Me.fldSaleRuleId = 0
            Me.fldDummy12 = pTARTPARPRStruct.fldDummy20
        End Sub

        ''' <summary>
        ''' Late-bound: each member is looked up by name at run time on whatever object is passed,
        ''' so a missing or misspelled member throws MissingMemberException instead of failing at
        ''' compile time. The members written match FillStruct, including the fldDummy20 name and no
        ''' fldSaleRuleId.
        ''' </summary>
        Public Sub FillStructThrift(ByRef pTARTPARPRStruct As Object)
            pTARTPARPRStruct.fldType = Me.fldType
            pTARTPARPRStruct.fldShortcodeBrand = Me.fldShortcodeBrand
            pTARTPARPRStruct.fldSupplierPointerTable = Me.fldSupplierPointerTable
            pTARTPARPRStruct.fldSupplierPointerCd = Me.fldSupplierPointerCd
            pTARTPARPRStruct.fldSupplierPointerId = Me.fldSupplierPointerId
            pTARTPARPRStruct.fldRegionCode = Me.fldRegionCode
            pTARTPARPRStruct.fldExtraCostFactor = Me.fldExtraCostFactor
            pTARTPARPRStruct.fldNetPriceFactor = Me.fldNetPriceFactor
            pTARTPARPRStruct.fldBrutoPriceFactor = Me.fldBrutoPriceFactor
            pTARTPARPRStruct.fldDiscountFactor = Me.fldDiscountFactor
            pTARTPARPRStruct.fldOffsetOfPrice = Me.fldOffsetOfPrice
            pTARTPARPRStruct.fldDummy20 = Me.fldDummy12
        End Sub

        ''' <summary>
        ''' Mirrors FillType but reads from a late-bound object. CType converts each value, so a
        ''' source fldType holding 40000 throws OverflowException because Int16 stops at 32767.
        ''' fldSaleRuleId is reset to 0 here too.
        ''' </summary>
        Public Sub FillTypeThrift(ByVal pTARTPARPRStruct As Object)
            Me.fldType = CType(pTARTPARPRStruct.fldType, Int16)
            Me.fldShortcodeBrand = CType(pTARTPARPRStruct.fldShortcodeBrand, String)
            Me.fldSupplierPointerTable = CType(pTARTPARPRStruct.fldSupplierPointerTable, String)
            Me.fldSupplierPointerCd = CType(pTARTPARPRStruct.fldSupplierPointerCd, String)
            Me.fldSupplierPointerId = CType(pTARTPARPRStruct.fldSupplierPointerId, Int64)
            Me.fldRegionCode = CType(pTARTPARPRStruct.fldRegionCode, String)
            Me.fldExtraCostFactor = CType(pTARTPARPRStruct.fldExtraCostFactor, Decimal)
            Me.fldNetPriceFactor = CType(pTARTPARPRStruct.fldNetPriceFactor, Decimal)
            Me.fldBrutoPriceFactor = CType(pTARTPARPRStruct.fldBrutoPriceFactor, Decimal)
            Me.fldDiscountFactor = CType(pTARTPARPRStruct.fldDiscountFactor, Decimal)
            Me.fldOffsetOfPrice = CType(pTARTPARPRStruct.fldOffsetOfPrice, Decimal)
            Me.fldSaleRuleId = 0
            Me.fldDummy12 = CType(pTARTPARPRStruct.fldDummy20, String)
        End Sub

        ''' <summary>
        ''' The _V1 form carries every field under the same names, including fldSaleRuleId and
        ''' fldDummy12, so FillStruct_V1 followed by FillType_V1 restores all thirteen values.
        ''' </summary>
        Public Function FillStruct_V1() As STRUCT.TARTPARPRStruct_V1
            Dim lTARTPARPRStruct_V1 As New STRUCT.TARTPARPRStruct_V1
            lTARTPARPRStruct_V1.fldType = Me.fldType
            lTARTPARPRStruct_V1.fldShortcodeBrand = Me.fldShortcodeBrand
            lTARTPARPRStruct_V1.fldSupplierPointerTable = Me.fldSupplierPointerTable
            lTARTPARPRStruct_V1.fldSupplierPointerCd = Me.fldSupplierPointerCd
            lTARTPARPRStruct_V1.fldSupplierPointerId = Me.fldSupplierPointerId
            lTARTPARPRStruct_V1.fldRegionCode = Me.fldRegionCode
            lTARTPARPRStruct_V1.fldExtraCostFactor = Me.fldExtraCostFactor
            lTARTPARPRStruct_V1.fldNetPriceFactor = Me.fldNetPriceFactor
            lTARTPARPRStruct_V1.fldBrutoPriceFactor = Me.fldBrutoPriceFactor
            lTARTPARPRStruct_V1.fldDiscountFactor = Me.fldDiscountFactor
            lTARTPARPRStruct_V1.fldOffsetOfPrice = Me.fldOffsetOfPrice
            lTARTPARPRStruct_V1.fldSaleRuleId = Me.fldSaleRuleId
            lTARTPARPRStruct_V1.fldDummy12 = Me.fldDummy12
            Return lTARTPARPRStruct_V1
        End Function

        Public Sub FillType_V1(ByVal pTARTPARPRStruct As STRUCT.TARTPARPRStruct_V1)
            Me.fldType = pTARTPARPRStruct.fldType
            Me.fldShortcodeBrand = pTARTPARPRStruct.fldShortcodeBrand
            Me.fldSupplierPointerTable = pTARTPARPRStruct.fldSupplierPointerTable
            Me.fldSupplierPointerCd = pTARTPARPRStruct.fldSupplierPointerCd
            Me.fldSupplierPointerId = pTARTPARPRStruct.fldSupplierPointerId
            Me.fldRegionCode = pTARTPARPRStruct.fldRegionCode
            Me.fldExtraCostFactor = pTARTPARPRStruct.fldExtraCostFactor
            Me.fldNetPriceFactor = pTARTPARPRStruct.fldNetPriceFactor
            Me.fldBrutoPriceFactor = pTARTPARPRStruct.fldBrutoPriceFactor
            Me.fldDiscountFactor = pTARTPARPRStruct.fldDiscountFactor
            Me.fldOffsetOfPrice = pTARTPARPRStruct.fldOffsetOfPrice
            Me.fldSaleRuleId = pTARTPARPRStruct.fldSaleRuleId
            Me.fldDummy12 = pTARTPARPRStruct.fldDummy12
        End Sub

        ''' <summary>
        ''' Late-bound like FillStructThrift, but it writes the _V1 member names, so the target must
        ''' expose fldSaleRuleId and fldDummy12.
        ''' </summary>
        Public Sub FillStructThrift_V1(ByRef pTARTPARPRStruct As Object)
            pTARTPARPRStruct.fldType = Me.fldType
            pTARTPARPRStruct.fldShortcodeBrand = Me.fldShortcodeBrand
            pTARTPARPRStruct.fldSupplierPointerTable = Me.fldSupplierPointerTable
            pTARTPARPRStruct.fldSupplierPointerCd = Me.fldSupplierPointerCd
            pTARTPARPRStruct.fldSupplierPointerId = Me.fldSupplierPointerId
            pTARTPARPRStruct.fldRegionCode = Me.fldRegionCode
            pTARTPARPRStruct.fldExtraCostFactor = Me.fldExtraCostFactor
            pTARTPARPRStruct.fldNetPriceFactor = Me.fldNetPriceFactor
            pTARTPARPRStruct.fldBrutoPriceFactor = Me.fldBrutoPriceFactor
            pTARTPARPRStruct.fldDiscountFactor = Me.fldDiscountFactor
            pTARTPARPRStruct.fldOffsetOfPrice = Me.fldOffsetOfPrice
            pTARTPARPRStruct.fldSaleRuleId = Me.fldSaleRuleId
            pTARTPARPRStruct.fldDummy12 = Me.fldDummy12
        End Sub

        ''' <summary>
        ''' Reads all thirteen values by late binding, fldSaleRuleId included, converting each with
        ''' CType as FillTypeThrift does.
        ''' </summary>
        Public Sub FillTypeThrift_V1(ByVal pTARTPARPRStruct As Object)
            Me.fldType = CType(pTARTPARPRStruct.fldType, Int16)
            Me.fldShortcodeBrand = CType(pTARTPARPRStruct.fldShortcodeBrand, String)
            Me.fldSupplierPointerTable = CType(pTARTPARPRStruct.fldSupplierPointerTable, String)
            Me.fldSupplierPointerCd = CType(pTARTPARPRStruct.fldSupplierPointerCd, String)
            Me.fldSupplierPointerId = CType(pTARTPARPRStruct.fldSupplierPointerId, Int64)
            Me.fldRegionCode = CType(pTARTPARPRStruct.fldRegionCode, String)
            Me.fldExtraCostFactor = CType(pTARTPARPRStruct.fldExtraCostFactor, Decimal)
            Me.fldNetPriceFactor = CType(pTARTPARPRStruct.fldNetPriceFactor, Decimal)
            Me.fldBrutoPriceFactor = CType(pTARTPARPRStruct.fldBrutoPriceFactor, Decimal)
            Me.fldDiscountFactor = CType(pTARTPARPRStruct.fldDiscountFactor, Decimal)
            Me.fldOffsetOfPrice = CType(pTARTPARPRStruct.fldOffsetOfPrice, Decimal)
            Me.fldSaleRuleId = CType(pTARTPARPRStruct.fldSaleRuleId, Int64)
            Me.fldDummy12 = CType(pTARTPARPRStruct.fldDummy12, String)
        End Sub

#End Region

    End Class

    ''' <summary>
    ''' collection TARTPARPRColl Base
    ''' </summary>
    <Serializable()>
    Public Class TARTPARPRCollBase
        Inherits Collection(Of EXT.TARTPARPRExt)

#Region "collection methodes"
        ''' <summary>
        ''' The clone shares the items with this collection, but not its inner list.
        ''' </summary>
        Public Overridable Function ShallowClone() As Collection(Of EXT.TARTPARPRExt)
            Dim lTARTPARPRCollExt As New EXT.TARTPARPRCollExt
            For Each Item As EXT.TARTPARPRExt In Me
                lTARTPARPRCollExt.Add(Item)
            Next
            Return lTARTPARPRCollExt
        End Function

        ''' <summary>
        ''' Each element of the new TARTPARPRCollExt is a separate record from
        ''' TARTPARPRBase.DeepClone, so editing a copied record's fields does not change the
        ''' original.
        ''' </summary>
        Public Overridable Function DeepClone() As Collection(Of EXT.TARTPARPRExt)
            Dim lTARTPARPRCollExt As New EXT.TARTPARPRCollExt
            Dim lItem As EXT.TARTPARPRExt
            For Each Item As EXT.TARTPARPRExt In Me
                lItem = New EXT.TARTPARPRExt
                lItem = Item.DeepClone
                lTARTPARPRCollExt.Add(lItem)
            Next
            Return lTARTPARPRCollExt
        End Function

        ''' <summary>
        ''' Joins the item texts with "|#|". Since each record's text holds twelve "|@|" separators,
        ''' a collection of n records gives n−1 "|#|" and 12·n "|@|".
        ''' </summary>
        Public Function Serialize() As String
            Dim lString As String = String.Empty
            Dim lStringTot As String = String.Empty
            For Each lItem As EXT.TARTPARPRExt In Me
                lString = lItem.Serialize
                lStringTot = lStringTot & lString & "|#|"
            Next
            ' Guards Remove against an empty collection, whose joined text has length zero.
            If lStringTot.Length > 3 Then
                lStringTot = lStringTot.Remove(lStringTot.Length - 3)
            End If
            Return lStringTot
        End Function

        ''' <summary>
        ''' Adds one record per "|#|" piece to this collection, after any records it already holds,
        ''' and null or empty text adds none. A piece that does not split into thirteen "|@|" parts
        ''' makes the record's Deserialize throw, and the records added before it stay in the
        ''' collection.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As EXT.TARTPARPRCollExt
            If String.IsNullOrEmpty(pString) Then Return Me
            Dim lStrings() As String
            lStrings = Split(pString, "|#|")
            Dim lItem As EXT.TARTPARPRExt

            For Each lValue As String In lStrings
                lItem = New EXT.TARTPARPRExt
                lItem.Deserialize(lValue)
                Me.Add(lItem)
            Next
            ' Same cast as in the other collection: it works only when this object is a
            ' TARTPARPRCollExt.
            Return CType(CObj(Me), EXT.TARTPARPRCollExt)
        End Function
#End Region

    End Class
End Namespace
