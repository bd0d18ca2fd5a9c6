' Extends the base record with display properties for data binding and copies its stored fields to
' and from three struct layouts. Each extension property setter stores the value and raises a
' change notification under its own name. The overridden day setters raise a notification for the
' derived Period text instead, so anything bound to Period refreshes when either end changes. The
' Fill methods copy the base fields one at a time: the typed ones build or read a struct directly,
' and the Thrift ones do the same on an Object through late binding. Clear resets both the base
' state and the extension properties.
Imports System.Globalization
Imports System.Windows.Media
Imports WellaVan

Namespace EXT
''' <summary>
''' Actions based structures
''' </summary>
    <Serializable()> _
    Public Class TORDTGSUPExt
        Inherits BASE.TORDTGSUPBase

#Region "Variables"
        ''' <summary>
        ''' These six fields exist only on the extension and no Fill method reads or writes them, so
        ''' they do not survive a round trip through any struct layout and must be set again after a
        ''' FillType call.
        ''' </summary>
        Private pvRelationName As String
        Private pvCost As Decimal
        Private pvImage As ImageSource
        ''' <summary>
        ''' Child collection; Clear swaps in a new empty instance instead of emptying this one.
        ''' </summary>
        Private pvSubItems As TORDTGSUPCollObsExt
        Private pvConnectedRelations As String
        Private pvNeedToBeDeleted As Boolean
#End Region
#Region "Property List"
        ''' <summary>
        ''' RelationName
        ''' 
        ''' </summary>
        Public Property RelationName() As String
            Get
                Return pvRelationName
            End Get
            Set(value As String)
                pvRelationName = value
                ' Every setter raises its notification even when the value is unchanged, because
                ' no equality check is made first.
                NotifyPropertyChanged("RelationName")
            End Set
        End Property
        ''' <summary>
        ''' Cost
        ''' 
        ''' </summary>
        Public Property Cost() As Decimal
            Get
                Return pvCost
            End Get
            Set(value As Decimal)
                pvCost = value
                NotifyPropertyChanged("Cost")
            End Set
        End Property
        ''' <summary>
        ''' Image
        ''' 
        ''' </summary>
        Public Property Image() As ImageSource
            Get
                Return pvImage
            End Get
            Set(value As ImageSource)
                pvImage = value
                NotifyPropertyChanged("Image")
            End Set
        End Property
        ''' <summary>
        ''' Period
        ''' 
        ''' </summary>
        Public ReadOnly Property Period() As String
            Get
                Dim lReturn As String
                ' Built on each read from the current culture's short date pattern, so the text
                ' follows whatever culture is active at read time. For example, with the pattern
                ' dd/MM/yyyy the result is two dd/MM/yyyy strings joined by a single hyphen with
                ' no spaces. Period is read-only, so it relies on the day setters below to
                ' announce its changes.
                lReturn = Format(fldFirstDay, DateTimeFormatInfo.CurrentInfo.ShortDatePattern) & "-" & Format(fldLastDay, DateTimeFormatInfo.CurrentInfo.ShortDatePattern)
                Return lReturn
            End Get
        End Property
        ''' <summary>
        ''' fldFirstDay
        ''' 
        ''' </summary>
        Public Overrides Property fldFirstDay As Date
            Get
                Return MyBase.fldFirstDay
            End Get
            Set(value As Date)
                ' The value is stored through MyBase and the notification is raised for Period,
                ' because Period has no setter of its own and a binding on it would otherwise
                ' never refresh.
                MyBase.fldFirstDay = value
                NotifyPropertyChanged("Period")
            End Set
        End Property
        ''' <summary>
        ''' fldLastDay
        ''' 
        ''' </summary>
        Public Overrides Property fldLastDay As Date
            Get
                Return MyBase.fldLastDay
            End Get
            Set(value As Date)
                ' Same as the first day: a change to either end alters Period.
                MyBase.fldLastDay = value
                NotifyPropertyChanged("Period")
            End Set
        End Property
        ''' <summary>
        ''' SubItems
        ''' 
        ''' </summary>
        Public Property SubItems() As TORDTGSUPCollObsExt
          Get
            Return pvSubItems
          End Get
          Set(value As TORDTGSUPCollObsExt)
            pvSubItems = value
            NotifyPropertyChanged("SubItems")
          End Set
        End Property
        ''' <summary>
        ''' ConnectedRelations
        ''' 
        ''' </summary>
        Public Property ConnectedRelations() As String
            Get
                Return pvConnectedRelations
            End Get
            Set(value As String)
                pvConnectedRelations = value
                NotifyPropertyChanged("ConnectedRelations")
            End Set
        End Property
        ''' <summary>
        ''' NeedToBeDeleted
        ''' 
        ''' </summary>
        Public Property NeedToBeDeleted() As Boolean
            Get
                Return pvNeedToBeDeleted
            End Get
            Set(value As Boolean)
                pvNeedToBeDeleted = value
                NotifyPropertyChanged("NeedToBeDeleted")
            End Set
        End Property

#End Region
#Region "Public"
        ''' <summary>
        ''' Builds a new unversioned struct from the base fields without the currency code or the
        ''' supplier group id; fldDummy85 goes into the struct's fldDummy96.
        ''' </summary>
        Public Function FillStruct() As STRUCT.TORDTGSUPStruct
            Dim lTORDTGSUPStruct As New STRUCT.TORDTGSUPStruct
            lTORDTGSUPStruct.fldBrand = fldBrand
            lTORDTGSUPStruct.fldPointerTable = fldPointerTable
            lTORDTGSUPStruct.fldPointerCd = fldPointerCd
            lTORDTGSUPStruct.fldPointerId = fldPointerId
            lTORDTGSUPStruct.fldTarget = fldTarget
            lTORDTGSUPStruct.fldFirstDay = fldFirstDay
            lTORDTGSUPStruct.fldLastDay = fldLastDay
            lTORDTGSUPStruct.fldState = fldState
            lTORDTGSUPStruct.fldOrigLastDay = fldOrigLastDay

            lTORDTGSUPStruct.fldDummy96 = fldDummy85
            Return lTORDTGSUPStruct
        End Function


        ''' <summary>
        ''' Reverse of FillStruct; assigning fldFirstDay and fldLastDay goes through the overridden
        ''' setters, so one call raises Period twice.
        ''' </summary>
        Public Sub FillType(ByVal pTORDTGSUPStruct As STRUCT.TORDTGSUPStruct)
            fldBrand = pTORDTGSUPStruct.fldBrand
            fldPointerTable = pTORDTGSUPStruct.fldPointerTable
            fldPointerCd = pTORDTGSUPStruct.fldPointerCd
            fldPointerId = pTORDTGSUPStruct.fldPointerId
            fldTarget = pTORDTGSUPStruct.fldTarget
            fldFirstDay = pTORDTGSUPStruct.fldFirstDay
            fldLastDay = pTORDTGSUPStruct.fldLastDay
            fldState = pTORDTGSUPStruct.fldState
            fldOrigLastDay = pTORDTGSUPStruct.fldOrigLastDay

            ' This layout is not read for a currency code, so any earlier value is reset to empty,
            ' while fldSupplierGroupId is left untouched and keeps its previous value.
            fldCurrencyCd = String.Empty

            fldDummy85 = pTORDTGSUPStruct.fldDummy96
        End Sub


        ''' <summary>
        ''' Fills the struct the caller passed. Its members are set by late
        ''' binding, so the names are resolved only at run time.
        ''' </summary>
        Public Sub FillStructThrift(ByRef pTORDTGSUPStruct As Object)
            ' The object must expose every member written below, including fldCurrencyCd; a
            ' missing one throws on that line, after the members above it have already been
            ' written.
            pTORDTGSUPStruct.fldBrand = fldBrand
            pTORDTGSUPStruct.fldPointerTable = fldPointerTable
            pTORDTGSUPStruct.fldPointerCd = fldPointerCd
            pTORDTGSUPStruct.fldPointerId = fldPointerId
            pTORDTGSUPStruct.fldTarget = fldTarget
            pTORDTGSUPStruct.fldFirstDay = fldFirstDay
            pTORDTGSUPStruct.fldLastDay = fldLastDay
            pTORDTGSUPStruct.fldState = fldState
            pTORDTGSUPStruct.fldOrigLastDay = fldOrigLastDay

            pTORDTGSUPStruct.fldCurrencyCd = fldCurrencyCd

            pTORDTGSUPStruct.fldDummy96 = fldDummy85
        End Sub


        ''' <summary>
        ''' Late-bound counterpart of FillType: each member is read at run time and converted to the
        ''' field's type, so a missing member or an unconvertible value throws part way through and
        ''' leaves the earlier fields already overwritten.
        ''' </summary>
        Public Sub FillTypeThrift(ByVal pTORDTGSUPStruct As Object)
            fldBrand = pTORDTGSUPStruct.fldBrand
            fldPointerTable = pTORDTGSUPStruct.fldPointerTable
            fldPointerCd = pTORDTGSUPStruct.fldPointerCd
            fldPointerId = pTORDTGSUPStruct.fldPointerId
            fldTarget = pTORDTGSUPStruct.fldTarget
            fldFirstDay = pTORDTGSUPStruct.fldFirstDay
            fldLastDay = pTORDTGSUPStruct.fldLastDay
            fldState = pTORDTGSUPStruct.fldState
            fldOrigLastDay = pTORDTGSUPStruct.fldOrigLastDay

            fldCurrencyCd = String.Empty

            fldDummy85 = pTORDTGSUPStruct.fldDummy96
        End Sub


        ''' <summary>
        ''' The V1 layout carries the currency code, which is copied in both directions; fldDummy85
        ''' maps to fldDummy93 here.
        ''' </summary>
        Public Function FillStruct_V1() As STRUCT.TORDTGSUPStruct_V1
            Dim lTORDTGSUPStruct As New STRUCT.TORDTGSUPStruct_V1
            lTORDTGSUPStruct.fldBrand = fldBrand
            lTORDTGSUPStruct.fldPointerTable = fldPointerTable
            lTORDTGSUPStruct.fldPointerCd = fldPointerCd
            lTORDTGSUPStruct.fldPointerId = fldPointerId
            lTORDTGSUPStruct.fldTarget = fldTarget
            lTORDTGSUPStruct.fldFirstDay = fldFirstDay
            lTORDTGSUPStruct.fldLastDay = fldLastDay
            lTORDTGSUPStruct.fldState = fldState
            lTORDTGSUPStruct.fldOrigLastDay = fldOrigLastDay
            lTORDTGSUPStruct.fldCurrencyCd = fldCurrencyCd

            lTORDTGSUPStruct.fldDummy93 = fldDummy85
            Return lTORDTGSUPStruct
        End Function


        ''' <summary>
        ''' Reverse of FillStruct_V1; the supplier group id keeps its old value, because this layout
        ''' is not read for it.
        ''' </summary>
        Public Sub FillType_V1(ByVal pTORDTGSUPStruct As STRUCT.TORDTGSUPStruct_V1)
            fldBrand = pTORDTGSUPStruct.fldBrand
            fldPointerTable = pTORDTGSUPStruct.fldPointerTable
            fldPointerCd = pTORDTGSUPStruct.fldPointerCd
            fldPointerId = pTORDTGSUPStruct.fldPointerId
            fldTarget = pTORDTGSUPStruct.fldTarget
            fldFirstDay = pTORDTGSUPStruct.fldFirstDay
            fldLastDay = pTORDTGSUPStruct.fldLastDay
            fldState = pTORDTGSUPStruct.fldState
            fldOrigLastDay = pTORDTGSUPStruct.fldOrigLastDay
            fldCurrencyCd = pTORDTGSUPStruct.fldCurrencyCd

            fldDummy85 = pTORDTGSUPStruct.fldDummy93
        End Sub


        ''' <summary>
        ''' Late-bound V1 writer; the target needs the V1 member names, including fldDummy93.
        ''' </summary>
        Public Sub FillStructThrift_V1(ByRef pTORDTGSUPStruct As Object)
            pTORDTGSUPStruct.fldBrand = fldBrand
            pTORDTGSUPStruct.fldPointerTable = fldPointerTable
            pTORDTGSUPStruct.fldPointerCd = fldPointerCd
            pTORDTGSUPStruct.fldPointerId = fldPointerId
            pTORDTGSUPStruct.fldTarget = fldTarget
            pTORDTGSUPStruct.fldFirstDay = fldFirstDay
            pTORDTGSUPStruct.fldLastDay = fldLastDay
            pTORDTGSUPStruct.fldState = fldState
            pTORDTGSUPStruct.fldOrigLastDay = fldOrigLastDay
            pTORDTGSUPStruct.fldCurrencyCd = fldCurrencyCd

            pTORDTGSUPStruct.fldDummy93 = fldDummy85
        End Sub


        ''' <summary>
        ''' Late-bound V1 reader; unlike the unversioned reader, it takes the currency code from the
        ''' object.
        ''' </summary>
        Public Sub FillTypeThrift_V1(ByVal pTORDTGSUPStruct As Object)
            fldBrand = pTORDTGSUPStruct.fldBrand
            fldPointerTable = pTORDTGSUPStruct.fldPointerTable
            fldPointerCd = pTORDTGSUPStruct.fldPointerCd
            fldPointerId = pTORDTGSUPStruct.fldPointerId
            fldTarget = pTORDTGSUPStruct.fldTarget
            fldFirstDay = pTORDTGSUPStruct.fldFirstDay
            fldLastDay = pTORDTGSUPStruct.fldLastDay
            fldState = pTORDTGSUPStruct.fldState
            fldOrigLastDay = pTORDTGSUPStruct.fldOrigLastDay
            fldCurrencyCd = pTORDTGSUPStruct.fldCurrencyCd

            fldDummy85 = pTORDTGSUPStruct.fldDummy93
        End Sub


        ''' <summary>
        ''' The V2 layout adds the supplier group id, and its dummy member is also named fldDummy85,
        ''' so every field listed here maps to the same name.
        ''' </summary>
        Public Function FillStruct_V2() As STRUCT.TORDTGSUPStruct_V2
            Dim lTORDTGSUPStruct As New STRUCT.TORDTGSUPStruct_V2
            lTORDTGSUPStruct.fldBrand = fldBrand
            lTORDTGSUPStruct.fldPointerTable = fldPointerTable
            lTORDTGSUPStruct.fldPointerCd = fldPointerCd
            lTORDTGSUPStruct.fldPointerId = fldPointerId
            lTORDTGSUPStruct.fldTarget = fldTarget
            lTORDTGSUPStruct.fldFirstDay = fldFirstDay
            lTORDTGSUPStruct.fldLastDay = fldLastDay
            lTORDTGSUPStruct.fldState = fldState
            lTORDTGSUPStruct.fldOrigLastDay = fldOrigLastDay
            lTORDTGSUPStruct.fldCurrencyCd = fldCurrencyCd
            lTORDTGSUPStruct.fldSupplierGroupId = fldSupplierGroupId

            lTORDTGSUPStruct.fldDummy85 = fldDummy85
            Return lTORDTGSUPStruct
        End Function


        ''' <summary>
        ''' Reverse of FillStruct_V2 and the only typed reader that restores the supplier group id.
        ''' </summary>
        Public Sub FillType_V2(ByVal pTORDTGSUPStruct As STRUCT.TORDTGSUPStruct_V2)
            fldBrand = pTORDTGSUPStruct.fldBrand
            fldPointerTable = pTORDTGSUPStruct.fldPointerTable
            fldPointerCd = pTORDTGSUPStruct.fldPointerCd
            fldPointerId = pTORDTGSUPStruct.fldPointerId
            fldTarget = pTORDTGSUPStruct.fldTarget
            fldFirstDay = pTORDTGSUPStruct.fldFirstDay
            fldLastDay = pTORDTGSUPStruct.fldLastDay
            fldState = pTORDTGSUPStruct.fldState
            fldOrigLastDay = pTORDTGSUPStruct.fldOrigLastDay
            fldCurrencyCd = pTORDTGSUPStruct.fldCurrencyCd
            fldSupplierGroupId = pTORDTGSUPStruct.fldSupplierGroupId

            fldDummy85 = pTORDTGSUPStruct.fldDummy85
        End Sub


        Public Sub FillStructThrift_V2(ByRef pTORDTGSUPStruct As Object)
            pTORDTGSUPStruct.fldBrand = fldBrand
            pTORDTGSUPStruct.fldPointerTable = fldPointerTable
            pTORDTGSUPStruct.fldPointerCd = fldPointerCd
            pTORDTGSUPStruct.fldPointerId = fldPointerId
            pTORDTGSUPStruct.fldTarget = fldTarget
            pTORDTGSUPStruct.fldFirstDay = fldFirstDay
            pTORDTGSUPStruct.fldLastDay = fldLastDay
            pTORDTGSUPStruct.fldState = fldState
            pTORDTGSUPStruct.fldOrigLastDay = fldOrigLastDay
            pTORDTGSUPStruct.fldCurrencyCd = fldCurrencyCd
            pTORDTGSUPStruct.fldSupplierGroupId = fldSupplierGroupId

            pTORDTGSUPStruct.fldDummy85 = fldDummy85
        End Sub


        ''' <summary>
        ''' Objects in an older layout need the matching unversioned or V1 reader, because
        ''' fldSupplierGroupId is read here and would be missing from them.
        ''' </summary>
        Public Sub FillTypeThrift_V2(ByVal pTORDTGSUPStruct As Object)
            fldBrand = pTORDTGSUPStruct.fldBrand
            fldPointerTable = pTORDTGSUPStruct.fldPointerTable
            fldPointerCd = pTORDTGSUPStruct.fldPointerCd
            fldPointerId = pTORDTGSUPStruct.fldPointerId
            fldTarget = pTORDTGSUPStruct.fldTarget
            fldFirstDay = pTORDTGSUPStruct.fldFirstDay
            fldLastDay = pTORDTGSUPStruct.fldLastDay
            fldState = pTORDTGSUPStruct.fldState
            fldOrigLastDay = pTORDTGSUPStruct.fldOrigLastDay
            fldCurrencyCd = pTORDTGSUPStruct.fldCurrencyCd
            fldSupplierGroupId = pTORDTGSUPStruct.fldSupplierGroupId

            fldDummy85 = pTORDTGSUPStruct.fldDummy85
        End Sub

#End Region
#Region "Over Functions"
        ''' <summary>
        ''' Clear
        ''' 
        ''' </summary>
        Public Overrides Sub Clear()
            ' The base state is reset first, then each extension property through its setter, so
            ' every reset raises its own notification.
            MyBase.Clear()
            RelationName = String.Empty
            Cost = 0
            ' The image comes from a resource lookup rather than Nothing, so a cleared item still
            ' has an image.
            Image = GLBResource.ConvertUri("AlroRex00S", "actionstock-no", 32)
            ' A new empty collection replaces the old one, so references held elsewhere to the old
            ' collection keep their items.
            SubItems = New TORDTGSUPCollObsExt()
            ConnectedRelations = String.Empty
            NeedToBeDeleted = False
        End Sub
#End Region
    End Class
End Namespace
