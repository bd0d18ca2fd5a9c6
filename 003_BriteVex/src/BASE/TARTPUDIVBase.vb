' Defines a change-notifying record of nine fields, plus plain and observable collections of such
' records. Each property setter stores the value and then calls NotifyPropertyChanged with its own
' name. Clear, DeepClone, Deserialize, FillType and FillTypeThrift all assign through the
' properties, so each raises one notification per field. A record's text form joins the fields
' with "|@|" in a fixed order, and the collections join record texts with "|#|", so Serialize and
' Deserialize must keep the same field order. FillStruct and FillType copy to and from a typed
' structure, while the Thrift pair does the same through late-bound member names on any object.
Imports WellaVan
Imports System.Collections.ObjectModel
Imports LyGLB00B.BASE

Namespace BASE
    <Serializable()> _
    Public Class TARTPUDIVBase
        Inherits WellaVan.GLBTypeBase

#Region " Class Code "
        ''' <summary>
        ''' Writing a backing field directly skips the change notification that its property's
        ''' setter raises.
        ''' </summary>
        Private pvBrand As String

        Public Overridable Property fldBrand() As [String]
            Get
                Return pvBrand
            End Get
            Set(value As [String])
                ' There is no equality check, so assigning the value already held still raises a
                ' notification.
                pvBrand = value
                ' The text passed is the property's own name, so renaming the property needs this
                ' string changed with it.
                Me.NotifyPropertyChanged("fldBrand")
            End Set
        End Property

        Private pvARTCatId As Int64

        Public Overridable Property fldARTCatId() As [Int64]
            Get
                Return pvARTCatId
            End Get
            Set(value As [Int64])
                pvARTCatId = value
                Me.NotifyPropertyChanged("fldARTCatId")
            End Set
        End Property

        Private pvSupplPointerTable As String

        Public Overridable Property fldSupplPointerTable() As [String]
            Get
                Return pvSupplPointerTable
            End Get
            Set(value As [String])
                pvSupplPointerTable = value
                Me.NotifyPropertyChanged("fldSupplPointerTable")
            End Set
        End Property

        Private pvSupplPointerCd As String

        Public Overridable Property fldSupplPointerCd() As [String]
            Get
                Return pvSupplPointerCd
            End Get
            Set(value As [String])
                pvSupplPointerCd = value
                Me.NotifyPropertyChanged("fldSupplPointerCd")
            End Set
        End Property

        Private pvSupplPointerId As Int64

        Public Overridable Property fldSupplPointerId() As [Int64]
            Get
                Return pvSupplPointerId
            End Get
            Set(value As [Int64])
                pvSupplPointerId = value
                Me.NotifyPropertyChanged("fldSupplPointerId")
            End Set
        End Property

        Private pvPurchaseCost As [Decimal]

        Public Overridable Property fldPurchaseCost() As [Decimal]
            Get
                Return pvPurchaseCost
            End Get
            Set(value As [Decimal])
                pvPurchaseCost = value
                Me.NotifyPropertyChanged("fldPurchaseCost")
            End Set
        End Property

        Private pvMaxToOrder As Int32

        Public Overridable Property fldMaxToOrder() As [Int32]
            Get
                Return pvMaxToOrder
            End Get
            Set(value As [Int32])
                pvMaxToOrder = value
                Me.NotifyPropertyChanged("fldMaxToOrder")
            End Set
        End Property

        Private pvDeliveryCycle As String

        Public Overridable Property fldDeliveryCycle() As [String]
            Get
                Return pvDeliveryCycle
            End Get
            Set(value As [String])
                pvDeliveryCycle = value
                Me.NotifyPropertyChanged("fldDeliveryCycle")
            End Set
        End Property

        Private pvDummy_50 As String

        Public Overridable Property fldDummy_50() As [String]
            Get
                Return pvDummy_50
            End Get
            Set(value As [String])
                pvDummy_50 = value
                Me.NotifyPropertyChanged("fldDummy_50")
            End Set
        End Property

#Region " Clear Method "
        ''' <summary>
        ''' Resets strings to String.Empty rather than Nothing. It goes through the properties, so
        ''' every field raises a change notification.
        ''' </summary>
        Public Overrides Sub Clear()

            ' After Clear, Serialize gives "|@|0|@||@||@|0|@|0|@|0|@||@|", with empty text for the
            ' string fields and 0 for the numbers.
            fldBrand = String.Empty
            fldARTCatId = 0
            fldSupplPointerTable = String.Empty
            fldSupplPointerCd = String.Empty
            fldSupplPointerId = 0
            fldPurchaseCost = 0
            fldMaxToOrder = 0
            fldDeliveryCycle = String.Empty
            fldDummy_50 = String.Empty

        End Sub
#End Region

#Region " Clone Methods "
        ''' <summary>
        ''' MemberwiseClone returns Object, and the conversion to TARTPUDIVExt succeeds only when
        ''' this instance is a TARTPUDIVExt or derived from it. No setter runs, so no notification
        ''' fires. The nine fields are strings or numbers, and .NET strings cannot be changed in
        ''' place, so for these fields the copy shares nothing that one side could alter under the
        ''' other.
        ''' </summary>
        Public Overridable Function ShallowClone() As EXT.TARTPUDIVExt
            Return MemberwiseClone()
        End Function

        ''' <summary>
        ''' The copy is built through the setters of a new TARTPUDIVExt, so it raises nine
        ''' notifications on itself. Only these nine fields are copied; anything held by GLBTypeBase
        ''' keeps what the TARTPUDIVExt constructor gives.
        ''' </summary>
        Public Overridable Function DeepClone() As EXT.TARTPUDIVExt
            Dim resTARTPUDIVExt As EXT.TARTPUDIVExt

            'deep cloning start
            resTARTPUDIVExt = New EXT.TARTPUDIVExt
            'string
            resTARTPUDIVExt.fldBrand = fldBrand
            'integer
            resTARTPUDIVExt.fldARTCatId = fldARTCatId
            'string
            resTARTPUDIVExt.fldSupplPointerTable = fldSupplPointerTable
            'string
            resTARTPUDIVExt.fldSupplPointerCd = fldSupplPointerCd
            'integer
            resTARTPUDIVExt.fldSupplPointerId = fldSupplPointerId
            'decimal
            resTARTPUDIVExt.fldPurchaseCost = fldPurchaseCost
            'integer
            resTARTPUDIVExt.fldMaxToOrder = fldMaxToOrder
            'string
            resTARTPUDIVExt.fldDeliveryCycle = fldDeliveryCycle
            'string
            resTARTPUDIVExt.fldDummy_50 = fldDummy_50

            Return resTARTPUDIVExt

        End Function
#End Region

#Region " Serialize & Deserialize Methods"
        ''' <summary>
        ''' Fields are written at positions 0 to 8, the same order Deserialize reads them. The
        ''' numbers use ToString, which follows the current culture, so a cost of 12.5 may be
        ''' written as "12,5" and must be read back under the same culture.
        ''' </summary>
        Public Overridable Function Serialize() As String
            Dim resTARTPUDIVExt As String = String.Empty

            ' A string field that is Nothing is written as empty text. Field text must not contain
            ' "|@|" or "|#|", since nothing is escaped and the text would split wrongly when read
            ' back.
            resTARTPUDIVExt = resTARTPUDIVExt & fldBrand & "|@|"
            ' For example, Brand "X", ARTCatId 5 and everything else empty or zero gives
            ' "X|@|5|@||@||@|0|@|0|@|0|@||@|" once the trailing marker is cut.
            resTARTPUDIVExt = resTARTPUDIVExt & fldARTCatId.ToString & "|@|"
            resTARTPUDIVExt = resTARTPUDIVExt & fldSupplPointerTable & "|@|"
            resTARTPUDIVExt = resTARTPUDIVExt & fldSupplPointerCd & "|@|"
            resTARTPUDIVExt = resTARTPUDIVExt & fldSupplPointerId.ToString & "|@|"
            resTARTPUDIVExt = resTARTPUDIVExt & fldPurchaseCost.ToString & "|@|"
            resTARTPUDIVExt = resTARTPUDIVExt & fldMaxToOrder.ToString & "|@|"
            resTARTPUDIVExt = resTARTPUDIVExt & fldDeliveryCycle & "|@|"
            resTARTPUDIVExt = resTARTPUDIVExt & fldDummy_50 & "|@|"

            'remove last '|@|'
            resTARTPUDIVExt = resTARTPUDIVExt.Remove(resTARTPUDIVExt.Length - 3)

            ' Nine "|@|" markers are always appended before the cut, so removing three characters
            ' cannot fail, and the result holds eight separators.
            Return resTARTPUDIVExt

        End Function

        ''' <summary>
        ''' At least nine parts are expected. With fewer parts, reading arr1 raises
        ''' IndexOutOfRangeException, and any parts beyond the ninth are ignored. Numeric parts are
        ''' converted from text at run time using the current culture, so non-numeric or empty text
        ''' raises InvalidCastException. Fields are assigned in order, so a failure part-way leaves
        ''' the earlier fields already changed. The result is this same instance.
        ''' </summary>
        Public Overridable Function Deserialize(pString As String) As EXT.TARTPUDIVExt

            Dim arr1() As String = Split(pString, "|@|")

            fldBrand = arr1(0)
            fldARTCatId = arr1(1)
            fldSupplPointerTable = arr1(2)
            fldSupplPointerCd = arr1(3)
            fldSupplPointerId = arr1(4)
            fldPurchaseCost = arr1(5)
            fldMaxToOrder = arr1(6)
            fldDeliveryCycle = arr1(7)
            fldDummy_50 = arr1(8)

            Return Me

        End Function
#End Region

#Region " Structure Methods "
        ''' <summary>
        ''' The values go into a new structure rather than through any setter, so nothing on this
        ''' object notifies.
        ''' </summary>
        Public Function FillStruct() As STRUCT.TARTPUDIVStruct

            Dim resStruct As New STRUCT.TARTPUDIVStruct
            resStruct.fldBrand = fldBrand
            resStruct.fldARTCatId = fldARTCatId
            resStruct.fldSupplPointerTable = fldSupplPointerTable
            resStruct.fldSupplPointerCd = fldSupplPointerCd
            resStruct.fldSupplPointerId = fldSupplPointerId
            resStruct.fldPurchaseCost = fldPurchaseCost
            resStruct.fldMaxToOrder = fldMaxToOrder
            resStruct.fldDeliveryCycle = fldDeliveryCycle
            resStruct.fldDummy_50 = fldDummy_50

            Return resStruct

        End Function

        ''' <summary>
        ''' Each field goes through its setter, so loading a structure raises nine notifications
        ''' even for values that are unchanged.
        ''' </summary>
        Public Sub FillType(pTARTPUDIVStruct As STRUCT.TARTPUDIVStruct)

            fldBrand = pTARTPUDIVStruct.fldBrand
            fldARTCatId = pTARTPUDIVStruct.fldARTCatId
            fldSupplPointerTable = pTARTPUDIVStruct.fldSupplPointerTable
            fldSupplPointerCd = pTARTPUDIVStruct.fldSupplPointerCd
            fldSupplPointerId = pTARTPUDIVStruct.fldSupplPointerId
            fldPurchaseCost = pTARTPUDIVStruct.fldPurchaseCost
            fldMaxToOrder = pTARTPUDIVStruct.fldMaxToOrder
            fldDeliveryCycle = pTARTPUDIVStruct.fldDeliveryCycle
            fldDummy_50 = pTARTPUDIVStruct.fldDummy_50

        End Sub
#End Region

#Region " Structure Methods for Thrift Contracts"

        ''' <summary>
        ''' The target is typed Object, so each member is found by name at run time. A target
        ''' lacking one of these names raises MissingMemberException on that line, after the earlier
        ''' members have already been set.
        ''' </summary>
        Public Sub FillStructThrift(ByRef pTARTPUDIVStruct As Object)

            pTARTPUDIVStruct.fldBrand = fldBrand
            pTARTPUDIVStruct.fldARTCatId = fldARTCatId
            pTARTPUDIVStruct.fldSupplPointerTable = fldSupplPointerTable
            pTARTPUDIVStruct.fldSupplPointerCd = fldSupplPointerCd
            pTARTPUDIVStruct.fldSupplPointerId = fldSupplPointerId
            pTARTPUDIVStruct.fldPurchaseCost = fldPurchaseCost
            pTARTPUDIVStruct.fldMaxToOrder = fldMaxToOrder
            pTARTPUDIVStruct.fldDeliveryCycle = fldDeliveryCycle
            pTARTPUDIVStruct.fldDummy_50 = fldDummy_50

        End Sub

        ''' <summary>
        ''' Values read by name are converted to each property's type at run time, so a source whose
        ''' fldARTCatId holds non-numeric text fails with InvalidCastException, leaving fldBrand
        ''' already set.
        ''' </summary>
        Public Sub FillTypeThrift(pTARTPUDIVStruct As Object)
            fldBrand = pTARTPUDIVStruct.fldBrand
            fldARTCatId = pTARTPUDIVStruct.fldARTCatId
            fldSupplPointerTable = pTARTPUDIVStruct.fldSupplPointerTable
            fldSupplPointerCd = pTARTPUDIVStruct.fldSupplPointerCd
            fldSupplPointerId = pTARTPUDIVStruct.fldSupplPointerId
            fldPurchaseCost = pTARTPUDIVStruct.fldPurchaseCost
            fldMaxToOrder = pTARTPUDIVStruct.fldMaxToOrder
            fldDeliveryCycle = pTARTPUDIVStruct.fldDeliveryCycle
            fldDummy_50 = pTARTPUDIVStruct.fldDummy_50

        End Sub
#End Region
#End Region

    End Class

    <Serializable()> _
    Public Class TARTPUDIVCollBase
        Inherits Collection(Of EXT.TARTPUDIVExt)
#Region " Class Code"

#Region " Clone Methods "
        ''' <summary>
        ''' The copy has its own underlying item list holding the same items.
        ''' </summary>
        Public Overridable Function ShallowClone() As Collection(Of EXT.TARTPUDIVExt)
            Dim resCollTARTPUDIVExt As New EXT.TARTPUDIVCollExt
            For Each itemTARTPUDIVExt As EXT.TARTPUDIVExt In Me
                resCollTARTPUDIVExt.Add(itemTARTPUDIVExt)
            Next
            Return resCollTARTPUDIVExt
        End Function

        ''' <summary>
        ''' Each copy comes from TARTPUDIVExt.DeepClone, so later changes to a copy's fields do not
        ''' reach the original records.
        ''' </summary>
        Public Overridable Function DeepClone() As Collection(Of EXT.TARTPUDIVExt)
            Dim resCollTARTPUDIVExt As New EXT.TARTPUDIVCollExt
            Dim resTARTPUDIVExt As EXT.TARTPUDIVExt

            For Each itemTARTPUDIVExt As EXT.TARTPUDIVExt In Me
                resTARTPUDIVExt = New EXT.TARTPUDIVExt
                resTARTPUDIVExt = itemTARTPUDIVExt.DeepClone
                resCollTARTPUDIVExt.Add(resTARTPUDIVExt)
            Next

            Return resCollTARTPUDIVExt

        End Function
#End Region

#Region " Serialize & Deserialize Methods"
        ''' <summary>
        ''' The record marker "|#|" differs from the field marker "|@|", so splitting on one never
        ''' cuts the other. Two records give "X|@|...|#|Y|@|...".
        ''' </summary>
        Public Function Serialize() As String
            Dim resTARTPUDIVExt As String = String.Empty
            Dim resColl As String = String.Empty

            For Each itemTARTPUDIVExt As EXT.TARTPUDIVExt In Me
                resTARTPUDIVExt = itemTARTPUDIVExt.Serialize
                resColl = resColl & resTARTPUDIVExt & "|#|"
            Next

            'remove last '|#|' if present
            If resColl.Length > 3 Then
                resColl = resColl.Remove(resColl.Length - 3)
            End If

            Return resColl

        End Function

        ''' <summary>
        ''' An empty or Nothing string adds nothing and returns at once. A record text without nine
        ''' parts makes TARTPUDIVExt.Deserialize throw, and the records parsed before it stay in the
        ''' collection. Returning Me as TARTPUDIVCollExt works only when the instance is of that
        ''' type.
        ''' </summary>
        Public Function Deserialize(pString As String) As EXT.TARTPUDIVCollExt
            If String.IsNullOrEmpty(pString) Then Return Me
            Dim arr1() As String = Split(pString, "|#|")
            Dim resTARTPUDIVExt As EXT.TARTPUDIVExt

            For Each itemString As String In arr1
                resTARTPUDIVExt = New EXT.TARTPUDIVExt
                resTARTPUDIVExt.Deserialize(itemString)
                Me.Add(resTARTPUDIVExt)
            Next

            Return Me

        End Function
#End Region
#End Region

    End Class

    <Serializable()> _
    Public Class TARTPUDIVCollObsBase
        Inherits ObservableCollection(Of EXT.TARTPUDIVExt)
#Region " Class Code"

#Region " Clone Methods "
        ''' <summary>
        ''' The copy holds the same record objects, so a property change made through one collection
        ''' shows, and notifies, through both. Handlers on this collection's CollectionChanged are
        ''' not carried over to the copy.
        ''' </summary>
        Public Overridable Function ShallowClone() As ObservableCollection(Of EXT.TARTPUDIVExt)
            Dim resCollTARTPUDIVExt As New EXT.TARTPUDIVCollObsExt
            For Each itemTARTPUDIVExt As EXT.TARTPUDIVExt In Me
                resCollTARTPUDIVExt.Add(itemTARTPUDIVExt)
            Next
            Return resCollTARTPUDIVExt
        End Function

        Public Overridable Function DeepClone() As ObservableCollection(Of EXT.TARTPUDIVExt)
            Dim resCollTARTPUDIVExt As New EXT.TARTPUDIVCollObsExt
            Dim resTARTPUDIVExt As EXT.TARTPUDIVExt

            For Each itemTARTPUDIVExt As EXT.TARTPUDIVExt In Me
                resTARTPUDIVExt = New EXT.TARTPUDIVExt
                resTARTPUDIVExt = itemTARTPUDIVExt.DeepClone
                resCollTARTPUDIVExt.Add(resTARTPUDIVExt)
            Next

            Return resCollTARTPUDIVExt

        End Function
#End Region

#Region " Serialize & Deserialize Methods"
        ''' <summary>
        ''' The format is the same as the plain collection's, so text written by one can be loaded
        ''' by the other.
        ''' </summary>
        Public Function Serialize() As String
            Dim resTARTPUDIVExt As String = String.Empty
            Dim resColl As String = String.Empty

            For Each itemTARTPUDIVExt As EXT.TARTPUDIVExt In Me
                resTARTPUDIVExt = itemTARTPUDIVExt.Serialize
                resColl = resColl & resTARTPUDIVExt & "|#|"
            Next

            'remove last '|#|' if present
            If resColl.Length > 3 Then
                resColl = resColl.Remove(resColl.Length - 3)
            End If

            Return resColl

        End Function

        ''' <summary>
        ''' Items are appended to any already present, and each Add raises CollectionChanged once
        ''' per record.
        ''' </summary>
        Public Function Deserialize(pString As String) As EXT.TARTPUDIVCollObsExt
            If String.IsNullOrEmpty(pString) Then Return Me
            Dim arr1() As String = Split(pString, "|#|")
            Dim resTARTPUDIVExt As EXT.TARTPUDIVExt

            For Each itemString As String In arr1
                resTARTPUDIVExt = New EXT.TARTPUDIVExt
                resTARTPUDIVExt.Deserialize(itemString)
                Me.Add(resTARTPUDIVExt)
            Next

            Return Me

        End Function
#End Region
#End Region

    End Class
End Namespace
