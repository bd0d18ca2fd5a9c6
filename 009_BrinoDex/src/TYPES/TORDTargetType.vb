' Defines bindable data types for target calculation, target evolution series and supplier target
' groups, plus named collection types that hold them. Each entity inherits GLBTypeBase and keeps
' its values in private backing members. Every setter stores the value first and then calls
' NotifyPropertyChanged with the property name taken by NameOf. Each entity overrides Clear to
' reset every settable property through its own setter, and replaces collection properties with
' new instances. Series hold evolution points in DataPoints, and evolution options hold supplier
' targets in Targets, which HasTarget reads.
Imports System.Collections.ObjectModel
Imports WellaVan
Imports BrinoDex.EXT

Namespace TYPES
    ''' <summary>
    ''' Holds the nine figures of one target calculation, all Decimal except the Integer
    ''' DeliveryTime and WorkDays. Nothing is derived here: each value is stored as set, with no
    ''' range check, so zero or negative values are accepted and any validation belongs to the code
    ''' that fills the object.
    ''' </summary>
    Public Class TORDTargetCalculationType
        Inherits GLBTypeBase

        ''' <summary>
        ''' Private auto-properties act as backing stores. The public properties below read and
        ''' write them, so each change passes through NotifyPropertyChanged.
        ''' </summary>
        Private Property pvTargetDay As Decimal
        Private Property pvTargetNow As Decimal
        Private Property pvPurchaseDay As Decimal
        Private Property pvPurchaseCost As Decimal
        Private Property pvPurchaseNow As Decimal
        Private Property pvDecisionFactor As Decimal
        Private Property pvDeliveryTime As Integer
        Private Property pvWorkDays As Integer
        Private Property pvTargetTotal As Decimal
        Public Property TargetDay As Decimal
            Get
                Return pvTargetDay
            End Get
            Set(pvValue As Decimal)
                pvTargetDay = pvValue
                ' NameOf keeps the notified name in step with the property if it is renamed, where
                ' a literal string would silently go stale.
                NotifyPropertyChanged(NameOf(TargetDay))
            End Set
        End Property
        Public Property TargetNow As Decimal
            Get
                Return pvTargetNow
            End Get
            Set(pvValue As Decimal)
                pvTargetNow = pvValue
                NotifyPropertyChanged(NameOf(TargetNow))
            End Set
        End Property
        Public Property PurchaseDay As Decimal
            Get
                Return pvPurchaseDay
            End Get
            Set(pvValue As Decimal)
                pvPurchaseDay = pvValue
                NotifyPropertyChanged(NameOf(PurchaseDay))
            End Set
        End Property
        Public Property PurchaseCost As Decimal
            Get
                Return pvPurchaseCost
            End Get
            Set(pvValue As Decimal)
                pvPurchaseCost = pvValue
                NotifyPropertyChanged(NameOf(PurchaseCost))
            End Set
        End Property
        Public Property PurchaseNow As Decimal
            Get
                Return pvPurchaseNow
            End Get
            Set(pvValue As Decimal)
                pvPurchaseNow = pvValue
                NotifyPropertyChanged(NameOf(PurchaseNow))
            End Set
        End Property
        Public Property DecisionFactor As Decimal
            Get
                Return pvDecisionFactor
            End Get
            Set(pvValue As Decimal)
                pvDecisionFactor = pvValue
                NotifyPropertyChanged(NameOf(DecisionFactor))
            End Set
        End Property
        Public Property DeliveryTime As Integer
            Get
                Return pvDeliveryTime
            End Get
            Set(pvValue As Integer)
                pvDeliveryTime = pvValue
                NotifyPropertyChanged(NameOf(DeliveryTime))
            End Set
        End Property
        Public Property WorkDays As Integer
            Get
                Return pvWorkDays
            End Get
            Set(pvValue As Integer)
                pvWorkDays = pvValue
                NotifyPropertyChanged(NameOf(WorkDays))
            End Set
        End Property
        Public Property TargetTotal As Decimal
            Get
                Return pvTargetTotal
            End Get
            Set(pvValue As Decimal)
                pvTargetTotal = pvValue
                NotifyPropertyChanged(NameOf(TargetTotal))
            End Set
        End Property
        ''' <summary>
        ''' Assigning through the public setters rather than the backing members sends every reset
        ''' through NotifyPropertyChanged, nine calls in all.
        ''' </summary>
        Public Overrides Sub Clear()
            TargetDay = 0
            TargetNow = 0
            PurchaseDay = 0
            PurchaseCost = 0
            PurchaseNow = 0
            DecisionFactor = 0
            DeliveryTime = 0
            WorkDays = 0
            TargetTotal = 0
        End Sub
    End Class
    ''' <summary>
    ''' Collection(Of T) raises no change events, while the ObservableCollection variant below
    ''' raises CollectionChanged on add, remove and replace. Neither subclass adds members, so pick
    ''' one by whether a listener must see item changes.
    ''' </summary>
    Public Class TORDTargetCalculationCollType
        Inherits Collection(Of TORDTargetCalculationType)

    End Class
    Public Class TORDTargetCalculationCollobsType
        Inherits ObservableCollection(Of TORDTargetCalculationType)

    End Class

    Public Class TORDTargetEvolutionOptionCollObsType
        Inherits ObservableCollection(Of TORDTargetEvolutionOptionType)

    End Class
    Public Class TORDTargetEvolutionOptionType
        Inherits GLBTypeBase

        ''' <summary>
        ''' Plain fields serve as backing here, unlike the private auto-properties in the other
        ''' types. Access through the public properties behaves the same way.
        ''' </summary>
        Private pvShowPurchases As Boolean
        Private pvShowTarget As Boolean
        Private pvBrand As String
        Private pvSupplier As String
        Private pvSupplierId As Long

        Private pvTargets As TORDTGSUPCollObsExt
        Public Property ShowPurchases As Boolean
            Get
                Return pvShowPurchases
            End Get
            Set(pvValue As Boolean)
                pvShowPurchases = pvValue
                NotifyPropertyChanged(NameOf(ShowPurchases))
            End Set
        End Property
        Public Property ShowTarget As Boolean
            Get
                Return pvShowTarget
            End Get
            Set(pvValue As Boolean)
                pvShowTarget = pvValue
                NotifyPropertyChanged(NameOf(ShowTarget))
            End Set
        End Property
        ''' <summary>
        ''' Recomputed from Targets.Count on every read, with no setter and no notification of its
        ''' own. Targets must not be Nothing when this is read; Clear ensures that by assigning a
        ''' new instance.
        ''' </summary>
        Public ReadOnly Property HasTarget As Boolean
            Get
                Dim vrResult As Boolean = False
                If Targets.Count > 0 Then vrResult = True
                Return vrResult
            End Get
        End Property
        Public Property Brand As String
            Get
                Return pvBrand
            End Get
            Set(pvValue As String)
                pvBrand = pvValue
                NotifyPropertyChanged(NameOf(Brand))
            End Set
        End Property
        Public Property Supplier As String
            Get
                Return pvSupplier
            End Get
            Set(pvValue As String)
                pvSupplier = pvValue
                NotifyPropertyChanged(NameOf(Supplier))
            End Set
        End Property
        Public Property SupplierId As Long
            Get
                Return pvSupplierId
            End Get
            Set(pvValue As Long)
                pvSupplierId = pvValue
                NotifyPropertyChanged(NameOf(SupplierId))
            End Set
        End Property
        ''' <summary>
        ''' Setting Targets notifies only Targets. Items added to or removed from the collection
        ''' later do not pass through this setter.
        ''' </summary>
        Public Property Targets As TORDTGSUPCollObsExt
            Get
                Return pvTargets
            End Get
            Set(pvValue As TORDTGSUPCollObsExt)
                pvTargets = pvValue
                NotifyPropertyChanged(NameOf(Targets))
            End Set
        End Property
        ''' <summary>
        ''' Targets gets a new instance instead of being emptied in place, so any other holder of
        ''' the old collection keeps its items and is detached from this object.
        ''' </summary>
        Public Overrides Sub Clear()
            ShowPurchases = False
            ShowTarget = False
            Brand = String.Empty
            Supplier = String.Empty
            SupplierId = 0
            Targets = New TORDTGSUPCollObsExt
        End Sub
    End Class
    Public Class TORDTargetEvolutionSeriesCollObsType
        Inherits ObservableCollection(Of TORDTargetEvolutionSeriesType)
    End Class
    ''' <summary>
    ''' One named series of dated values. Because DataPoints is observable, a listener attached to
    ''' the current instance sees each added point.
    ''' </summary>
    Public Class TORDTargetEvolutionSeriesType
        Inherits GLBTypeBase

        Private Property pvSerieName As String
        Private Property pvDataPoints As TORDTargetEvolutionCollObsType
        Public Property SerieName As String
            Get
                Return pvSerieName
            End Get
            Set(pvValue As String)
                pvSerieName = pvValue
                NotifyPropertyChanged(NameOf(SerieName))
            End Set
        End Property
        Public Property DataPoints As TORDTargetEvolutionCollObsType
            Get
                Return pvDataPoints
            End Get
            Set(pvValue As TORDTargetEvolutionCollObsType)
                pvDataPoints = pvValue
                NotifyPropertyChanged(NameOf(DataPoints))
            End Set
        End Property
        ''' <summary>
        ''' Replacing DataPoints leaves any handlers attached to the old collection's
        ''' CollectionChanged behind, so listeners have to rebind after the DataPoints notification.
        ''' </summary>
        Public Overrides Sub Clear()
            SerieName = String.Empty
            DataPoints = New TORDTargetEvolutionCollObsType
        End Sub
    End Class
    ''' <summary>
    ''' Links a group id and one Decimal target to the supplier ids in Suppliers. Suppliers is a
    ''' plain Collection(Of Long), which accepts duplicates and raises no events when changed.
    ''' </summary>
    Public Class TORDTargetGroupType
        Inherits GLBTypeBase

        Private Property pvGroupId As Long
        Private Property pvTarget As Decimal
        Private Property pvSuppliers As Collection(Of Long)

        Public Property GroupId As Long
            Get
                Return pvGroupId
            End Get
            Set(pvValue As Long)
                pvGroupId = pvValue
                NotifyPropertyChanged(NameOf(GroupId))
            End Set
        End Property
        Public Property Target As Decimal
            Get
                Return pvTarget
            End Get
            Set(pvValue As Decimal)
                pvTarget = pvValue
                NotifyPropertyChanged(NameOf(Target))
            End Set
        End Property
        Public Property Suppliers As Collection(Of Long)
            Get
                Return pvSuppliers
            End Get
            Set(pvValue As Collection(Of Long))
                pvSuppliers = pvValue
                NotifyPropertyChanged(NameOf(Suppliers))
            End Set
        End Property
        ''' <summary>
        ''' Suppliers is replaced, not cleared, so a reference taken before Clear still holds the
        ''' previous ids.
        ''' </summary>
        Public Overrides Sub Clear()
            GroupId = 0
            Target = 0
            Suppliers = New Collection(Of Long)
        End Sub
    End Class
    ''' <summary>
    ''' One point of an evolution series: a date paired with a Decimal value.
    ''' </summary>
    Public Class TORDTargetEvolutionType
        Inherits GLBTypeBase

        Private Property pvDateTarget As Date
        Private Property pvValueTarget As Decimal

        Public Property DateTarget As Date
            Get
                Return pvDateTarget
            End Get
            Set(pvValue As Date)
                pvDateTarget = pvValue
                NotifyPropertyChanged(NameOf(DateTarget))
            End Set
        End Property
        Public Property ValueTarget As Decimal
            Get
                Return pvValueTarget
            End Get
            Set(pvValue As Decimal)
                pvValueTarget = pvValue
                NotifyPropertyChanged(NameOf(ValueTarget))
            End Set
        End Property

        ''' <summary>
        ''' Date is a value type and cannot be null, so the reset stores Date.MinValue, which
        ''' readers see as an ordinary date unless they check for it.
        ''' </summary>
        Public Overrides Sub Clear()
            DateTarget = Date.MinValue
            ValueTarget = 0
        End Sub
    End Class
    ''' <summary>
    ''' Non-observable and observable lists of evolution points. TORDTargetEvolutionSeriesType uses
    ''' the observable one for DataPoints.
    ''' </summary>
    Public Class TORDTargetEvolutionCollType
        Inherits Collection(Of TORDTargetEvolutionType)

    End Class

    Public Class TORDTargetEvolutionCollObsType
        Inherits ObservableCollection(Of TORDTargetEvolutionType)

    End Class
End Namespace
