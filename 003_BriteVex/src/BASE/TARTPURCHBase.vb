Imports System.IO
Imports System.Collections.ObjectModel
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Binary
Imports WellaVan
Imports BriteVex.EXT
Imports BriteVex.STRUCT

Namespace BASE
''' <summary>
''' A record of 13 fields, each held in a private pv field behind an overridable property. It
''' converts to a |@|-separated string, to TARTPURCHStruct through FillStruct and FillType, and to
''' any object with matching member names through the Thrift pair.
''' </summary>
<Serializable()> _
Public Class TARTPURCHBase
    Inherits GLBTypeBase

#Region " Propriétés de la Classe "

#Region "   Properties    "

    ''' <summary>
    ''' Until a setter or Clear assigns them, the backing fields hold Nothing for the Strings, 0 for
    ''' the numbers and Date.MinValue for the Date.
    ''' </summary>
    Private pvSupplierPointerTable As String
    Private pvSupplierPointerCd As String
    Private pvSupplierPointerId As Long
    Private pvArticleName As String
    Private pvSupplierArticleName As String
    Private pvPurchasePrice As Decimal
    Private pvPurchaseTotalCost As Decimal
    Private pvDiscountPerc As Decimal
    Private pvOrderQuantity As Decimal
    Private pvLastUpdatedDate As Date
    Private pvCurrencyCd As String
    Private pvDiscountCodeSuppl As String
    Private pvDummy30 As String

    ''' <summary>
    ''' Every setter stores the value and then calls NotifyPropertyChanged with the property's own
    ''' name, even when the value has not changed; the name passed must match the property, since it
    ''' is the name the notice carries.
    ''' </summary>
    Public Overridable Property fldSupplierPointerTable() As String
        Get
            Return pvSupplierPointerTable
        End Get
        Set(ByVal value As String)
            pvSupplierPointerTable = value
            NotifyPropertyChanged("fldSupplierPointerTable")
        End Set
    End Property

    Public Overridable Property fldSupplierPointerCd() As String
        Get
            Return pvSupplierPointerCd
        End Get
        Set(ByVal value As String)
            pvSupplierPointerCd = value
            NotifyPropertyChanged("fldSupplierPointerCd")
        End Set
    End Property

    Public Overridable Property fldSupplierPointerId() As Long
        Get
            Return pvSupplierPointerId
        End Get
        Set(ByVal value As Long)
            pvSupplierPointerId = value
            NotifyPropertyChanged("fldSupplierPointerId")
        End Set
    End Property

    Public Overridable Property fldArticleName() As String
        Get
            Return pvArticleName
        End Get
        Set(ByVal value As String)
            pvArticleName = value
            NotifyPropertyChanged("fldArticleName")
        End Set
    End Property

    Public Overridable Property fldSupplierArticleName() As String
        Get
            Return pvSupplierArticleName
        End Get
        Set(ByVal value As String)
            pvSupplierArticleName = value
            NotifyPropertyChanged("fldSupplierArticleName")
        End Set
    End Property

    ''' <summary>
    ''' Prices and quantities are Decimal, so they keep exact base-10 digits through the struct
    ''' copies; only the string form depends on culture.
    ''' </summary>
    Public Overridable Property fldPurchasePrice() As Decimal
        Get
            Return pvPurchasePrice
        End Get
        Set(ByVal value As Decimal)
            pvPurchasePrice = value
            NotifyPropertyChanged("fldPurchasePrice")
        End Set
    End Property

    Public Overridable Property fldPurchaseTotalCost() As Decimal
        Get
            Return pvPurchaseTotalCost
        End Get
        Set(ByVal value As Decimal)
            pvPurchaseTotalCost = value
            NotifyPropertyChanged("fldPurchaseTotalCost")
        End Set
    End Property

    Public Overridable Property fldDiscountPerc() As Decimal
        Get
            Return pvDiscountPerc
        End Get
        Set(ByVal value As Decimal)
            pvDiscountPerc = value
            NotifyPropertyChanged("fldDiscountPerc")
        End Set
    End Property

    Public Overridable Property fldOrderQuantity() As Decimal
        Get
            Return pvOrderQuantity
        End Get
        Set(ByVal value As Decimal)
            pvOrderQuantity = value
            NotifyPropertyChanged("fldOrderQuantity")
        End Set
    End Property

    ''' <summary>
    ''' Clear writes Date.MinValue here, so that is the last update date a cleared record shows.
    ''' </summary>
    Public Overridable Property fldLastUpdatedDate() As Date
        Get
            Return pvLastUpdatedDate
        End Get
        Set(ByVal value As Date)
            pvLastUpdatedDate = value
            NotifyPropertyChanged("fldLastUpdatedDate")
        End Set
    End Property

    Public Overridable Property fldCurrencyCd() As String
        Get
            Return pvCurrencyCd
        End Get
        Set(ByVal value As String)
            pvCurrencyCd = value
            NotifyPropertyChanged("fldCurrencyCd")
        End Set
    End Property

    Public Overridable Property fldDiscountCodeSuppl() As String
        Get
            Return pvDiscountCodeSuppl
        End Get
        Set(ByVal value As String)
            pvDiscountCodeSuppl = value
            NotifyPropertyChanged("fldDiscountCodeSuppl")
        End Set
    End Property

    ''' <summary>
    ''' fldDummy30 travels with every clone and with the string form, and FillStruct moves it into
    ''' the struct's fldDummy50.
    ''' </summary>
    Public Overridable Property fldDummy30() As String
        Get
            Return pvDummy30
        End Get
        Set(ByVal value As String)
            pvDummy30 = value
            NotifyPropertyChanged("fldDummy30")
        End Set
    End Property

#End Region

#End Region

#Region " Méthodes de la Classe "

    '~~~	Méthode Clear()
    Public Overrides Sub Clear()

        'Initialisation des Properties de la Classe
        fldSupplierPointerTable = String.Empty
        ' Each assignment runs through the property setter, so one Clear raises 13 change notices,
        ' one per field, even on a record that is already clear.
        fldSupplierPointerCd = String.Empty
        fldSupplierPointerId = 0
        fldArticleName = String.Empty
        fldSupplierArticleName = String.Empty
        fldPurchasePrice = 0
        fldPurchaseTotalCost = 0
        fldDiscountPerc = 0
        fldOrderQuantity = 0
        fldLastUpdatedDate = Date.MinValue
        fldCurrencyCd = String.Empty
        fldDiscountCodeSuppl = String.Empty
        fldDummy30 = String.Empty

    End Sub

    '~~~	Méthode ShallowClone()	->	TARTPURCHExt : Copie des Properties au premier niveau
    Public Overridable Function ShallowClone() As TARTPURCHExt

        ' MemberwiseClone copies every instance field of Me, base-class fields included, into a
        ' new object of the same run-time type. The Object result is converted implicitly and
        ' throws InvalidCastException unless Me is a TARTPURCHExt. The Strings are shared but
        ' immutable, so changing a field on the clone never reaches the original.
        Return MemberwiseClone()

    End Function


    '~~~	Méthode DeepClone()	->	TARTPURCHExt :	Copie des Properties de manière récursive
    Public Overridable Function DeepClone() As TARTPURCHExt

        ' Builds a fresh TARTPURCHExt through the setters, copying only the 13 properties; any
        ' other state of Me stays behind, and with only immutable Strings and value types, the
        ' copy is fully independent.
        Dim pTARTPURCH As New TARTPURCHExt With
        {
            .fldSupplierPointerTable = Me.fldSupplierPointerTable,
            .fldSupplierPointerCd = Me.fldSupplierPointerCd,
            .fldSupplierPointerId = Me.fldSupplierPointerId,
            .fldArticleName = Me.fldArticleName,
            .fldSupplierArticleName = Me.fldSupplierArticleName,
            .fldPurchasePrice = Me.fldPurchasePrice,
            .fldPurchaseTotalCost = Me.fldPurchaseTotalCost,
            .fldDiscountPerc = Me.fldDiscountPerc,
            .fldOrderQuantity = Me.fldOrderQuantity,
            .fldLastUpdatedDate = Me.fldLastUpdatedDate,
            .fldCurrencyCd = Me.fldCurrencyCd,
            .fldDiscountCodeSuppl = Me.fldDiscountCodeSuppl,
            .fldDummy30 = Me.fldDummy30
        }

        Return pTARTPURCH

    End Function

    '~~~   Serialize()
    '      ^^^^^^^^^^^
    Public Overridable Function Serialize() As String

        ' Writes the 13 fields in property order, each followed by |@|; for fldSupplierPointerId 7
        ' and fldPurchasePrice 12.5, the text holds ...|@|7|@|...|@|12.5|@|...
        Dim pString As String = String.Empty

        ' A Nothing String joins as empty text, so after a round trip such a field reads
        ' String.Empty, not Nothing.
        pString &= Me.fldSupplierPointerTable + "|@|"
        pString &= Me.fldSupplierPointerCd + "|@|"
        pString &= Me.fldSupplierPointerId.ToString + "|@|"
        pString &= Me.fldArticleName + "|@|"
        pString &= Me.fldSupplierArticleName + "|@|"
        ' Decimal and Date ToString follow the current culture, so 12.5 may be written as 12,5;
        ' Deserialize also reads with the current culture, so both ends need the same one.
        pString &= Me.fldPurchasePrice.ToString + "|@|"
        pString &= Me.fldPurchaseTotalCost.ToString + "|@|"
        pString &= Me.fldDiscountPerc.ToString + "|@|"
        pString &= Me.fldOrderQuantity.ToString + "|@|"
        pString &= Me.fldLastUpdatedDate.ToString + "|@|"
        pString &= Me.fldCurrencyCd + "|@|"
        pString &= Me.fldDiscountCodeSuppl + "|@|"
        pString &= Me.fldDummy30 + "|@|"

        ' Drops the last |@|; with 13 separators the text is never shorter than 39 characters, so
        ' the cut always stays in range.
        pString = pString.Remove(pString.Length - 3)

        Return pString

    End Function

    '~~~   Deserialize()
    '      ^^^^^^^^^^^^^
    Public Overridable Function Deserialize(ByVal pString As String) As TARTPURCHExt

        ' Split returns one part per field, plus an extra part for each |@| inside a text field.
        ' Such text shifts every later field, and fewer than 13 parts ends in
        ' IndexOutOfRangeException.
        Dim st() As String = Split(pString, "|@|")

        fldSupplierPointerTable = st(0)
        fldSupplierPointerCd = st(1)
        ' Each part is converted implicitly to its property type by Visual Basic conversion rules;
        ' an empty or non-numeric part throws InvalidCastException.
        fldSupplierPointerId = st(2)
        fldArticleName = st(3)
        fldSupplierArticleName = st(4)
        fldPurchasePrice = st(5)
        fldPurchaseTotalCost = st(6)
        fldDiscountPerc = st(7)
        fldOrderQuantity = st(8)
        ' The date text is parsed with the current culture, and the general date format has no
        ' fraction of a second, so 12:30:15.500 comes back as 12:30:15.
        fldLastUpdatedDate = st(9)
        fldCurrencyCd = st(10)
        fldDiscountCodeSuppl = st(11)
        fldDummy30 = st(12)

        ' Fills and returns this same object, not a new one, overwriting all 13 fields.
        Return Me

    End Function

    '~~~   Méthode FillStruct()
    '      ^^^^^^^^^^^^^^^^^^
    Public Function FillStruct() As TARTPURCHStruct

        ' Copies 12 of the 13 properties; fldDiscountCodeSuppl has no target, and the struct's
        ' other members keep their defaults.
        Dim pTARTPURCHStruct As New TARTPURCHStruct

        pTARTPURCHStruct.fldSupplierPointerTable = Me.fldSupplierPointerTable
        pTARTPURCHStruct.fldSupplierPointerCd = Me.fldSupplierPointerCd
        pTARTPURCHStruct.fldSupplierPointerId = Me.fldSupplierPointerId
        pTARTPURCHStruct.fldArticleName = Me.fldArticleName
        pTARTPURCHStruct.fldSupplierArticleName = Me.fldSupplierArticleName
        pTARTPURCHStruct.fldPurchasePrice = Me.fldPurchasePrice
        pTARTPURCHStruct.fldPurchaseTotalCost = Me.fldPurchaseTotalCost
        pTARTPURCHStruct.fldDiscountPerc = Me.fldDiscountPerc
        pTARTPURCHStruct.fldOrderQuantity = Me.fldOrderQuantity
        pTARTPURCHStruct.fldLastUpdatedDate = Me.fldLastUpdatedDate
        pTARTPURCHStruct.fldCurrencyCd = Me.fldCurrencyCd
        ' fldDummy30 lands in the struct's fldDummy50, the only field whose name differs between
        ' the two.
        pTARTPURCHStruct.fldDummy50 = Me.fldDummy30

        Return pTARTPURCHStruct

    End Function

    '~~~   Méthode FillType()
    '      ^^^^^^^^^^^^^^^^^
    Public Sub FillType(pTARTPURCHStruct As TARTPURCHStruct)

        ' A FillStruct then FillType round trip keeps 12 fields and turns an fldDiscountCodeSuppl
        ' of, say, X into String.Empty.
        Me.fldSupplierPointerTable = pTARTPURCHStruct.fldSupplierPointerTable
        Me.fldSupplierPointerCd = pTARTPURCHStruct.fldSupplierPointerCd
        Me.fldSupplierPointerId = pTARTPURCHStruct.fldSupplierPointerId
        Me.fldArticleName = pTARTPURCHStruct.fldArticleName
        Me.fldSupplierArticleName = pTARTPURCHStruct.fldSupplierArticleName
        Me.fldPurchasePrice = pTARTPURCHStruct.fldPurchasePrice
        Me.fldPurchaseTotalCost = pTARTPURCHStruct.fldPurchaseTotalCost
        Me.fldDiscountPerc = pTARTPURCHStruct.fldDiscountPerc
        Me.fldOrderQuantity = pTARTPURCHStruct.fldOrderQuantity
        Me.fldLastUpdatedDate = pTARTPURCHStruct.fldLastUpdatedDate
        Me.fldCurrencyCd = pTARTPURCHStruct.fldCurrencyCd
        Me.fldDiscountCodeSuppl = String.Empty                          '<~~~ Pas de champ équivalent dans la Struct
        Me.fldDummy30 = pTARTPURCHStruct.fldDummy50

    End Sub

    '~~~   Méthode FillStructThrift()
    '      ^^^^^^^^^^^^^^^^^^^^^^^^^
    Public Sub FillStructThrift(ByRef pTARTPURCHStruct As Object)


        ' pTARTPURCHStruct is typed Object, so each member is looked up by name at run time. A
        ' target that lacks one of these 13 names throws MissingMemberException at that line,
        ' after the earlier lines have already written.
        pTARTPURCHStruct.fldSupplierPointerTable = Me.fldSupplierPointerTable
        pTARTPURCHStruct.fldSupplierPointerCd = Me.fldSupplierPointerCd
        pTARTPURCHStruct.fldSupplierPointerId = Me.fldSupplierPointerId
        pTARTPURCHStruct.fldArticleName = Me.fldArticleName
        pTARTPURCHStruct.fldSupplierArticleName = Me.fldSupplierArticleName
        pTARTPURCHStruct.fldPurchasePrice = Me.fldPurchasePrice
        pTARTPURCHStruct.fldPurchaseTotalCost = Me.fldPurchaseTotalCost
        pTARTPURCHStruct.fldDiscountPerc = Me.fldDiscountPerc
        pTARTPURCHStruct.fldOrderQuantity = Me.fldOrderQuantity
        pTARTPURCHStruct.fldLastUpdatedDate = Me.fldLastUpdatedDate
        pTARTPURCHStruct.fldCurrencyCd = Me.fldCurrencyCd
        ' Unlike FillStruct, this copies fldDiscountCodeSuppl and keeps the name fldDummy30 on the
        ' target.
        pTARTPURCHStruct.fldDiscountCodeSuppl = Me.fldDiscountCodeSuppl
        pTARTPURCHStruct.fldDummy30 = Me.fldDummy30

    End Sub

    '~~~   Méthode FillTypeThrift()
    '      ^^^^^^^^^^^^^^^^^^^^^^^^
    Public Sub FillTypeThrift(pTARTPURCHStruct As Object)

        ' Each value is read late-bound and converted with CType. A Nothing value becomes 0 or
        ' Date.MinValue for numeric and Date targets, text that cannot be converted throws
        ' InvalidCastException, and the setters raise their notices as in FillType.
        Me.fldSupplierPointerTable = CType(pTARTPURCHStruct.fldSupplierPointerTable, String)
        Me.fldSupplierPointerCd = CType(pTARTPURCHStruct.fldSupplierPointerCd, String)
        Me.fldSupplierPointerId = CType(pTARTPURCHStruct.fldSupplierPointerId, Long)
        Me.fldArticleName = CType(pTARTPURCHStruct.fldArticleName, String)
        Me.fldSupplierArticleName = CType(pTARTPURCHStruct.fldSupplierArticleName, String)
        Me.fldPurchasePrice = CType(pTARTPURCHStruct.fldPurchasePrice, Decimal)
        Me.fldPurchaseTotalCost = CType(pTARTPURCHStruct.fldPurchaseTotalCost, Decimal)
        Me.fldDiscountPerc = CType(pTARTPURCHStruct.fldDiscountPerc, Decimal)
        Me.fldOrderQuantity = CType(pTARTPURCHStruct.fldOrderQuantity, Decimal)
        Me.fldLastUpdatedDate = CType(pTARTPURCHStruct.fldLastUpdatedDate, Date)
        Me.fldCurrencyCd = CType(pTARTPURCHStruct.fldCurrencyCd, String)
        Me.fldDiscountCodeSuppl = CType(pTARTPURCHStruct.fldDiscountCodeSuppl, String)
        Me.fldDummy30 = CType(pTARTPURCHStruct.fldDummy30, String)

    End Sub

#End Region

End Class

''' <summary>
''' List of TARTPURCHExt with cloning and a |#|-joined string form built from each item's |@| form.
''' </summary>
<Serializable()> _
Public Class TARTPURCHCollBase
    Inherits Collection(Of TARTPURCHExt)

#Region " Méthodes de la Classe "

    '~~~	Méthode ShallowClone()
    Public Overridable Function ShallowClone() As Collection(Of TARTPURCHExt)

        ' The copy shares its items with this list, so a field edited through either list shows in
        ' both; only adding or removing items is independent.
        Dim pTARTPURCHColl As New TARTPURCHCollExt
        For Each pvTARTPURCH As TARTPURCHExt In Me
            pTARTPURCHColl.Add(pvTARTPURCH)
        Next
        Return pTARTPURCHColl

    End Function


    '~~~	Méthode DeepClone()
    Public Overridable Function DeepClone() As Collection(Of TARTPURCHExt)

        Dim pTARTPURCHColl As New TARTPURCHCollExt
        Dim pTARTPURCH As TARTPURCHExt

        For Each pvTARTPURCH As TARTPURCHExt In Me

            pTARTPURCH = New TARTPURCHExt
            ' Each item's own DeepClone gives the copy separate items, so edits to the items of
            ' one list do not reach the other.
            pTARTPURCH = pvTARTPURCH.DeepClone

            pTARTPURCHColl.Add(pTARTPURCH)

        Next

        ' Returned typed as Collection(Of TARTPURCHExt) although built as TARTPURCHCollExt, so a
        ' caller needs a cast to reach the Ext members.
        Return pTARTPURCHColl

    End Function

    '~~~   Serialize()
    Function Serialize() As String

        Dim pString As String = String.Empty
        Dim pStringSer As String = String.Empty

        For Each pvTARTPURCH As TARTPURCHExt In Me

            pString = pvTARTPURCH.Serialize()
            ' Items are joined with |#|, so two items A and B give A|#|B once the trailing
            ' separator is removed.
            pStringSer &= pString + "|#|"

        Next

        ' Each item's text is at least 36 characters, so this test fails only for an empty list,
        ' which serializes to an empty string.
        If pStringSer.Length > 3 Then pStringSer = pStringSer.Remove(pStringSer.Length - 3)

        Return pStringSer

    End Function


    '~~~   Deserialize()
    Function Deserialize(ByVal pString As String) As TARTPURCHCollExt

        ' Nothing or empty input leaves the list as it was, matching what an empty list serializes
        ' to.
        If String.IsNullOrEmpty(pString) Then Return Me
        Dim sa() As String = Split(pString, "|#|")
        Dim pTARTPURCH As TARTPURCHExt

        ' Parsed items are appended after any items already present: deserializing A|#|B into a
        ' list of 3 leaves 5 items, so clear the list first to replace its content.
        For Each s As String In sa

            pTARTPURCH = New TARTPURCHExt
            pTARTPURCH.Deserialize(s)
            Me.Add(pTARTPURCH)

        Next

        ' Me is returned as TARTPURCHCollExt through an implicit conversion, which throws
        ' InvalidCastException when this list is only a TARTPURCHCollBase.
        Return Me

    End Function


#End Region

End Class

''' <summary>
''' Observable twin of TARTPURCHCollBase with the same clone and string logic; each Add in its
''' methods also raises CollectionChanged.
''' </summary>
<Serializable()> _
Public Class TARTPURCHCollObsBase
    Inherits ObservableCollection(Of TARTPURCHExt)

#Region " Méthodes de la Classe "

    '~~~	Méthode ShallowClone()
    Public Overridable Function ShallowClone() As ObservableCollection(Of TARTPURCHExt)

        ' As with the plain list, the copy shares item objects, so a field set on an item through
        ' one list is seen through the other; only membership is separate.
        Dim pTARTPURCHColl As New TARTPURCHCollObsExt
        For Each pvTARTPURCH As TARTPURCHExt In Me
            pTARTPURCHColl.Add(pvTARTPURCH)
        Next
        Return pTARTPURCHColl

    End Function


    '~~~	Méthode DeepClone()
    Public Overridable Function DeepClone() As ObservableCollection(Of TARTPURCHExt)

        Dim pTARTPURCHColl As New TARTPURCHCollObsExt
        Dim pTARTPURCH As TARTPURCHExt

        For Each pvTARTPURCH As TARTPURCHExt In Me

            pTARTPURCH = New TARTPURCHExt
            pTARTPURCH = pvTARTPURCH.DeepClone

            pTARTPURCHColl.Add(pTARTPURCH)

        Next

        Return pTARTPURCHColl

    End Function

    '~~~   Serialize()
    Function Serialize() As String

        Dim pString As String = String.Empty
        Dim pStringSer As String = String.Empty

        For Each pvTARTPURCH As TARTPURCHExt In Me

            pString = pvTARTPURCH.Serialize()
            pStringSer &= pString + "|#|"

        Next

        If pStringSer.Length > 3 Then pStringSer = pStringSer.Remove(pStringSer.Length - 3)

        Return pStringSer

    End Function

    '~~~   Deserialize()
    Function Deserialize(ByVal pString As String) As TARTPURCHCollObsExt

        If String.IsNullOrEmpty(pString) Then Return Me
        Dim sa() As String = Split(pString, "|#|")
        Dim pTARTPURCH As TARTPURCHExt

        ' Each appended item raises its own CollectionChanged, so loading n items notifies bound
        ' views n times.
        For Each s As String In sa

            pTARTPURCH = New TARTPURCHExt
            pTARTPURCH.Deserialize(s)
            Me.Add(pTARTPURCH)

        Next

        Return Me

    End Function


#End Region

End Class

''' <summary>
''' A record of 15 fields in the same property pattern as TARTPURCHBase, with a |@| string form and
''' also a binary form through BinaryFormatter.
''' </summary>
<Serializable()> _
Public Class TARTPURCOBase
    Inherits GLBTypeBase

#Region " Propriétés de la Classe "

#Region "   Properties    "

    Private pvState As Short
    Private pvSupplierPointerTable As String
    Private pvSupplierPointerId As Long
    Private pvCustomerPointerTable As String
    Private pvCustomerPointerId As Long
    Private pvArticleName As String
    Private pvReference As String
    Private pvPurchasePrice As Decimal
    Private pvPurchaseTotalCost As Decimal
    Private pvMaxOrderQuantity As Decimal
    Private pvConsumedQuantity As Decimal
    Private pvBeginDatePrice As Date
    Private pvEndDatePrice As Date
    Private pvCurrencyCd As String

    ''' <summary>
    ''' BinaryFormatter skips this field, so a binary copy arrives with it as Nothing until
    ''' OnDeserializedMethod sets it.
    ''' </summary>
    <NonSerialized()> _
    Private pvDummy50 As String

    Public Overridable Property fldState() As Short
        Get
            Return pvState
        End Get
        Set(ByVal value As Short)
            pvState = value
            NotifyPropertyChanged("fldState")
        End Set
    End Property

    Public Overridable Property fldSupplierPointerTable() As String
        Get
            Return pvSupplierPointerTable
        End Get
        Set(ByVal value As String)
            pvSupplierPointerTable = value
            NotifyPropertyChanged("fldSupplierPointerTable")
        End Set
    End Property

    Public Overridable Property fldSupplierPointerId() As Long
        Get
            Return pvSupplierPointerId
        End Get
        Set(ByVal value As Long)
            pvSupplierPointerId = value
            NotifyPropertyChanged("fldSupplierPointerId")
        End Set
    End Property

    Public Overridable Property fldCustomerPointerTable() As String
        Get
            Return pvCustomerPointerTable
        End Get
        Set(ByVal value As String)
            pvCustomerPointerTable = value
            NotifyPropertyChanged("fldCustomerPointerTable")
        End Set
    End Property

    Public Overridable Property fldCustomerPointerId() As Long
        Get
            Return pvCustomerPointerId
        End Get
        Set(ByVal value As Long)
            pvCustomerPointerId = value
            NotifyPropertyChanged("fldCustomerPointerId")
        End Set
    End Property

    Public Overridable Property fldArticleName() As String
        Get
            Return pvArticleName
        End Get
        Set(ByVal value As String)
            pvArticleName = value
            NotifyPropertyChanged("fldArticleName")
        End Set
    End Property

    Public Overridable Property fldReference() As String
        Get
            Return pvReference
        End Get
        Set(ByVal value As String)
            pvReference = value
            NotifyPropertyChanged("fldReference")
        End Set
    End Property

    Public Overridable Property fldPurchasePrice() As Decimal
        Get
            Return pvPurchasePrice
        End Get
        Set(ByVal value As Decimal)
            pvPurchasePrice = value
            NotifyPropertyChanged("fldPurchasePrice")
        End Set
    End Property

    Public Overridable Property fldPurchaseTotalCost() As Decimal
        Get
            Return pvPurchaseTotalCost
        End Get
        Set(ByVal value As Decimal)
            pvPurchaseTotalCost = value
            NotifyPropertyChanged("fldPurchaseTotalCost")
        End Set
    End Property

    Public Overridable Property fldMaxOrderQuantity() As Decimal
        Get
            Return pvMaxOrderQuantity
        End Get
        Set(ByVal value As Decimal)
            pvMaxOrderQuantity = value
            NotifyPropertyChanged("fldMaxOrderQuantity")
        End Set
    End Property

    Public Overridable Property fldConsumedQuantity() As Decimal
        Get
            Return pvConsumedQuantity
        End Get
        Set(ByVal value As Decimal)
            pvConsumedQuantity = value
            NotifyPropertyChanged("fldConsumedQuantity")
        End Set
    End Property

    Public Overridable Property fldBeginDatePrice() As Date
        Get
            Return pvBeginDatePrice
        End Get
        Set(ByVal value As Date)
            pvBeginDatePrice = value
            NotifyPropertyChanged("fldBeginDatePrice")
        End Set
    End Property

    Public Overridable Property fldEndDatePrice() As Date
        Get
            Return pvEndDatePrice
        End Get
        Set(ByVal value As Date)
            pvEndDatePrice = value
            NotifyPropertyChanged("fldEndDatePrice")
        End Set
    End Property

    Public Overridable Property fldCurrencyCd() As String
        Get
            Return pvCurrencyCd
        End Get
        Set(ByVal value As String)
            pvCurrencyCd = value
            NotifyPropertyChanged("fldCurrencyCd")
        End Set
    End Property

    Public Overridable Property fldDummy50() As String
        Get
            Return pvDummy50
        End Get
        Set(ByVal value As String)
            pvDummy50 = value
            NotifyPropertyChanged("fldDummy50")
        End Set
    End Property

#End Region

#End Region

#Region " Méthodes de la Classe "

    '~~~	Méthode Clear()
    Public Overrides Sub Clear()

        'Initialisation des Properties de la Classe
        fldState = 0
        ' As in TARTPURCHBase, each assignment goes through a setter, giving 15 notices per Clear,
        ' and both price dates end at Date.MinValue.
        fldSupplierPointerTable = String.Empty
        fldSupplierPointerId = 0
        fldCustomerPointerTable = String.Empty
        fldCustomerPointerId = 0
        fldArticleName = String.Empty
        fldReference = String.Empty
        fldPurchasePrice = 0
        fldPurchaseTotalCost = 0
        fldMaxOrderQuantity = 0
        fldConsumedQuantity = 0
        fldBeginDatePrice = Date.MinValue
        fldEndDatePrice = Date.MinValue
        fldCurrencyCd = String.Empty
        fldDummy50 = String.Empty

    End Sub

    '~~~	Méthode ShallowClone()	->	TARTPURCOExt : Copie des Properties au premier niveau
    Public Overridable Function ShallowClone() As TARTPURCOExt

        ' The implicit conversion throws InvalidCastException unless Me is a TARTPURCOExt; the
        ' copy shares every field value, fldDummy50 included.
        Return MemberwiseClone()

    End Function


    '~~~	Méthode DeepClone()	->	TARTPURCOExt :	Copie des Properties de manière récursive
    Public Overridable Function DeepClone() As TARTPURCOExt

        ' Copies all 15 properties, fldDummy50 included, through the setters of a new
        ' TARTPURCOExt.
        Dim pTARTPURCO As New TARTPURCOExt With
        {
            .fldState = Me.fldState,
            .fldSupplierPointerTable = Me.fldSupplierPointerTable,
            .fldSupplierPointerId = Me.fldSupplierPointerId,
            .fldCustomerPointerTable = Me.fldCustomerPointerTable,
            .fldCustomerPointerId = Me.fldCustomerPointerId,
            .fldArticleName = Me.fldArticleName,
            .fldReference = Me.fldReference,
            .fldPurchasePrice = Me.fldPurchasePrice,
            .fldPurchaseTotalCost = Me.fldPurchaseTotalCost,
            .fldMaxOrderQuantity = Me.fldMaxOrderQuantity,
            .fldConsumedQuantity = Me.fldConsumedQuantity,
            .fldBeginDatePrice = Me.fldBeginDatePrice,
            .fldEndDatePrice = Me.fldEndDatePrice,
            .fldCurrencyCd = Me.fldCurrencyCd,
            .fldDummy50 = Me.fldDummy50
        }

        Return pTARTPURCO

    End Function

    '~~~   Serialize()
    '      ^^^^^^^^^^^
    Public Overridable Function Serialize() As String

        Dim pString As String = String.Empty

        ' fldState comes first, written as a Short number; 15 fields leave 14 separators once the
        ' trailing one is cut, so the text is at least 42 characters.
        pString &= Me.fldState.ToString + "|@|"
        pString &= Me.fldSupplierPointerTable + "|@|"
        pString &= Me.fldSupplierPointerId.ToString + "|@|"
        pString &= Me.fldCustomerPointerTable + "|@|"
        pString &= Me.fldCustomerPointerId.ToString + "|@|"
        pString &= Me.fldArticleName + "|@|"
        pString &= Me.fldReference + "|@|"
        pString &= Me.fldPurchasePrice.ToString + "|@|"
        pString &= Me.fldPurchaseTotalCost.ToString + "|@|"
        pString &= Me.fldMaxOrderQuantity.ToString + "|@|"
        pString &= Me.fldConsumedQuantity.ToString + "|@|"
        pString &= Me.fldBeginDatePrice.ToString + "|@|"
        pString &= Me.fldEndDatePrice.ToString + "|@|"
        pString &= Me.fldCurrencyCd + "|@|"
        ' fldDummy50 is written here, so the string form keeps it where the binary form does not.
        pString &= Me.fldDummy50 + "|@|"

        pString = pString.Remove(pString.Length - 3)

        Return pString

    End Function

    '~~~   Deserialize()
    '      ^^^^^^^^^^^^^
    Public Overridable Function Deserialize(ByVal pString As String) As TARTPURCOExt

        ' Same split as in TARTPURCHBase.Deserialize, over 15 parts here.
        Dim st() As String = Split(pString, "|@|")

        ' st(0) must convert to a Short: a value outside the Short range or an empty part fails
        ' the conversion with an exception, and fewer than 15 parts ends in
        ' IndexOutOfRangeException.
        fldState = st(0)
        fldSupplierPointerTable = st(1)
        fldSupplierPointerId = st(2)
        fldCustomerPointerTable = st(3)
        fldCustomerPointerId = st(4)
        fldArticleName = st(5)
        fldReference = st(6)
        fldPurchasePrice = st(7)
        fldPurchaseTotalCost = st(8)
        fldMaxOrderQuantity = st(9)
        fldConsumedQuantity = st(10)
        ' Both price dates are read back in the current culture and lose any fraction of a second,
        ' which the written text never held.
        fldBeginDatePrice = st(11)
        fldEndDatePrice = st(12)
        fldCurrencyCd = st(13)
        fldDummy50 = st(14)

        Return Me

    End Function

    '~~~ Traite la perte de fldDummy50
    <OnDeserialized()> _
    Public Sub OnDeserializedMethod(ByVal context As System.Runtime.Serialization.StreamingContext)

        ' Runs after BinaryFormatter has rebuilt the object, so a record whose fldDummy50 was x
        ' comes out of ToByteArray and then FromByteArray with String.Empty here, set through the
        ' setter.
        If fldDummy50 Is Nothing Then fldDummy50 = String.Empty

    End Sub

    '~~~   FromByteArray()
    '      ^^^^^^^^^^^^^^^
    Public Overridable Function FromByteArray(ByVal pByteArray() As Byte) As TARTPURCOExt

        'Désérialisation
        Dim bf = New BinaryFormatter()
        ' Reads a fresh object from the bytes and returns it; Me is neither read nor changed, so
        ' any instance can act as the reader.
        Dim obj As TARTPURCOExt
        Using ms = New MemoryStream(pByteArray)
            ms.Position = 0
            ' CType throws InvalidCastException when the bytes hold another type, and a Nothing
            ' array makes the MemoryStream constructor throw ArgumentNullException.
            obj = CType(bf.Deserialize(ms), TARTPURCOExt)
        End Using

        Return obj

    End Function


    '~~~   ToByteArray()
    '      ^^^^^^^^^^^^^
    Public Function ToByteArray() As Byte()

        'Sérialisation
        Dim byteArray() As Byte
        Dim bf = New BinaryFormatter()
        Using ms = New MemoryStream()
            ' Writes Me and every object it references through serializable fields; the class is
            ' marked Serializable, and fldDummy50 is left out.
            bf.Serialize(ms, Me)
            byteArray = ms.ToArray()
        End Using

        Return byteArray

    End Function

#End Region

End Class
End Namespace
