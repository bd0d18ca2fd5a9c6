Imports System.Collections.ObjectModel

Imports WellaVan

Namespace TYPES
''' <summary>
''' One imported article row, serializable. Most properties are Overridable so a derived type can
''' change them.
''' </summary>
<Serializable()>
Public Class ArticleForImport
    Inherits GLBTypeBase

    ''' <summary>
    ''' Like every backing field here, this String starts as Nothing in a new instance. Only after
    ''' Clear does it hold String.Empty, so code reading a fresh object must handle Nothing.
    ''' </summary>
    Private pvName As String
    ''' <summary>
    ''' The setter stores the value and then calls NotifyPropertyChanged without comparing old and
    ''' new values. Assigning the same value again still makes the call.
    ''' </summary>
    Public Overridable Property fldName() As String
        Get
            Return pvName
        End Get
        Set(ByVal value As String)
            pvName = value
            ' The value is stored before the notification, so a listener that reads fldName back
            ' in its handler sees the new value.
            NotifyPropertyChanged()
        End Set
    End Property
    Private pvDescription1 As String
    Public Overridable Property fldDescription1() As String
        Get
            Return pvDescription1
        End Get
        Set(ByVal value As String)
            pvDescription1 = value
            NotifyPropertyChanged()
        End Set
    End Property
    Private pvDescription2 As String
    Public Overridable Property fldDescription2() As String
        Get
            Return pvDescription2
        End Get
        Set(ByVal value As String)
            pvDescription2 = value
            NotifyPropertyChanged()
        End Set
    End Property
    Private pvDescription3 As String
    Public Overridable Property fldDescription3() As String
        Get
            Return pvDescription3
        End Get
        Set(ByVal value As String)
            pvDescription3 = value
            NotifyPropertyChanged()
        End Set
    End Property
    ''' <summary>
    ''' Table, code and id are set through three separate properties. Nothing in this class keeps
    ''' them in step with one another.
    ''' </summary>
    Private pvSupplierPointerTable As String
    Public Overridable Property fldSupplierPointerTable() As String
        Get
            Return pvSupplierPointerTable
        End Get
        Set(ByVal value As String)
            pvSupplierPointerTable = value
            NotifyPropertyChanged()
        End Set
    End Property
    Private pvSupplierPointerCd As String
    Public Overridable Property fldSupplierPointerCd() As String
        Get
            Return pvSupplierPointerCd
        End Get
        Set(ByVal value As String)
            pvSupplierPointerCd = value
            NotifyPropertyChanged()
        End Set
    End Property
    ''' <summary>
    ''' Kept as Long, unlike PointerId in TArticlePickByLightInformationTypes, which is Integer.
    ''' </summary>
    Private pvSupplierPointerId As Long
    ''' <summary>
    ''' The id defaults to 0 in a new instance, the same value Clear assigns.
    ''' </summary>
    Public Overridable Property fldSupplierPointerId() As Long
        Get
            Return pvSupplierPointerId
        End Get
        Set(ByVal value As Long)
            pvSupplierPointerId = value
            NotifyPropertyChanged()
        End Set
    End Property
    ''' <summary>
    ''' Decimal holds prices exactly in base ten, so sums of prices avoid binary rounding. The
    ''' default is 0.
    ''' </summary>
    Private pvPurchasePrice As Decimal
    Public Overridable Property fldPurchasePrice() As Decimal
        Get
            Return pvPurchasePrice
        End Get
        Set(ByVal value As Decimal)
            pvPurchasePrice = value
            NotifyPropertyChanged()
        End Set
    End Property
    ''' <summary>
    ''' The default of a Date field equals DateTime.MinValue. A new instance and a cleared one
    ''' therefore hold the same value here.
    ''' </summary>
    Private pvLastUpdatedDate As Date
    Public Overridable Property fldLastUpdatedDate() As Date
        Get
            Return pvLastUpdatedDate
        End Get
        Set(ByVal value As Date)
            pvLastUpdatedDate = value
            NotifyPropertyChanged()
        End Set
    End Property
    ''' <summary>
    ''' fldDiscountValue is the only member that reads or writes this field. Neither member checks
    ''' the value's range, so any Decimal, including negative ones, is kept as given.
    ''' </summary>
    Private pvDiscountPerc As Decimal
    ''' <summary>
    ''' The change is raised under the name "fldDiscountPerc", not this property's name, so
    ''' listeners must watch that name.
    ''' </summary>
    Public Property fldDiscountValue() As Decimal
        Get
            Return pvDiscountPerc
        End Get
        Set(ByVal value As Decimal)
            pvDiscountPerc = value
            NotifyPropertyChanged()
        End Set
    End Property
    ''' <summary>
    ''' This property and the ones down to fldPicture are not Overridable, so a derived type cannot
    ''' replace them. fldAlter and fldReplacement are Overridable again.
    ''' </summary>
    Private pvDiscountGroup As String
    Public Property fldDiscountGroup() As String
        Get
            Return pvDiscountGroup
        End Get
        Set(ByVal value As String)
            pvDiscountGroup = value
            NotifyPropertyChanged()
        End Set
    End Property
    ''' <summary>
    ''' Decimal allows fractional order quantities, such as 2.5.
    ''' </summary>
    Private pvOrderQuantity As Decimal
    Public Property fldOrderQuantity() As Decimal
        Get
            Return pvOrderQuantity
        End Get
        Set(ByVal value As Decimal)
            pvOrderQuantity = value
            NotifyPropertyChanged()
        End Set
    End Property
    Private pvGroupName As String
    Public Property fldGroupName() As String
        Get
            Return pvGroupName
        End Get
        Set(ByVal value As String)
            pvGroupName = value
            NotifyPropertyChanged()
        End Set
    End Property
    Private pvGroupDescription As String
    Public Property fldGroupDescription() As String
        Get
            Return pvGroupDescription
        End Get
        Set(ByVal value As String)
            pvGroupDescription = value
            NotifyPropertyChanged()
        End Set
    End Property
    Private pvDocum As String
    Public Property fldDocum() As String
        Get
            Return pvDocum
        End Get
        Set(ByVal value As String)
            pvDocum = value
            NotifyPropertyChanged()
        End Set
    End Property
    Private pvPicture As String
    Public Property fldPicture() As String
        Get
            Return pvPicture
        End Get
        Set(ByVal value As String)
            pvPicture = value
            NotifyPropertyChanged()
        End Set
    End Property
    Private pvAlter As String
    Public Overridable Property fldAlter() As String
        Get
            Return pvAlter
        End Get
        Set(ByVal value As String)
            pvAlter = value
            NotifyPropertyChanged()
        End Set
    End Property
    ''' <summary>
    ''' The field name is shorter than its property, fldReplacement.
    ''' </summary>
    Private pvRepla As String
    Public Overridable Property fldReplacement() As String
        Get
            Return pvRepla
        End Get
        Set(ByVal value As String)
            pvRepla = value
            NotifyPropertyChanged()
        End Set
    End Property

    ''' <summary>
    ''' Resets every field to empty, 0 or MinValue.
    ''' </summary>
    Public Overrides Sub Clear()

        ' Clear assigns through the properties rather than the pv fields. Each reset therefore
        ' makes its own NotifyPropertyChanged call, and where a derived type overrides one of the
        ' Overridable properties, that override's setter runs instead.
        fldName = String.Empty
        fldDescription1 = String.Empty
        fldDescription2 = String.Empty
        fldDescription3 = String.Empty
        fldSupplierPointerTable = String.Empty
        fldSupplierPointerCd = String.Empty
        fldSupplierPointerId = 0
        fldPurchasePrice = 0
        ' DateTime.MinValue stands for no update date.
        fldLastUpdatedDate = DateTime.MinValue
        ' This resets pvDiscountPerc, because fldDiscountValue is the property that writes it.
        fldDiscountValue = 0
        fldDiscountGroup = String.Empty
        fldOrderQuantity = 0
        fldGroupName = String.Empty
        fldGroupDescription = String.Empty
        fldDocum = String.Empty
        fldPicture = String.Empty
        fldAlter = String.Empty
        ' After this line every String property holds String.Empty rather than Nothing. That is
        ' the one visible difference between a cleared instance and a newly created one.
        fldReplacement = String.Empty

    End Sub

End Class

''' <summary>
''' Plain list of imported rows with no extra behaviour.
''' </summary>
Public Class ArticleForImportColl
    Inherits Collection(Of ArticleForImport)

End Class
End Namespace
