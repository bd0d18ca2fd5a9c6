' Extends the generated TARTPUDEC record with supplier display data, revenue figures and delivery
' days, all kept in private fields. Four Boolean properties have no fields of their own; each
' reads and writes a single bit of the base field fldFlagset1. Each setter raises a change
' notification through the base class. Clear resets the private fields after the base ones, and
' DeepClone adds the supplier name to the base clone.
Namespace EXT
<Serializable()> _
Public Class TARTPUDECCollExt
    Inherits BriteVex.BASE.TARTPUDECCollBase
End Class
<Serializable()> _
Public Class TARTPUDECCollObsExt
    Inherits BriteVex.BASE.TARTPUDECCollObsBase
End Class

<Serializable()> _
Public Class TARTPUDECExt
    Inherits BriteVex.BASE.TARTPUDECBase
    Private pvSupplierName As String
    Public Property SupplierName As String
        Get
            Return Me.pvSupplierName
        End Get
        Set(ByVal value As String)
            Me.pvSupplierName = value
            MyBase.NotifyPropertyChanged("SupplierName")
        End Set
    End Property
    Private pvRevenue As Decimal
    Public Property Revenue As Decimal
        Get
            Return Me.pvRevenue
        End Get
        Set(ByVal value As Decimal)
            Me.pvRevenue = value
            MyBase.NotifyPropertyChanged("Revenue")
        End Set
    End Property
    Private pvRevenuePercentage As Decimal
    Public Property RevenuePercentage As Decimal
        Get
            Return Me.pvRevenuePercentage
        End Get
        Set(ByVal value As Decimal)
            Me.pvRevenuePercentage = value
            MyBase.NotifyPropertyChanged("RevenuePercentage")
        End Set
    End Property
    Private pvDeliveryDays As Integer
    Public Property DeliveryDays As Integer
        Get
            Return Me.pvDeliveryDays
        End Get
        Set(ByVal value As Integer)
            Me.pvDeliveryDays = value
            MyBase.NotifyPropertyChanged("DeliveryDays")
        End Set
    End Property
    ''' <summary>
    ''' Reads its bit with HasFlag after typing fldFlagset1 as the flags enum. Setting True ORs the
    ''' bit in, and setting False ANDs with its complement, so other bits are kept. Example: with
    ''' only UseForPriceCalculations set, setting this to True leaves both bits set, and setting it
    ''' back to False leaves UseForPriceCalculations alone.
    ''' </summary>
    Public Property CanAcceptOrders As Boolean
        Get
            Dim LvFlags As BriteVex.ENUMS.TARTPudecFlagSet1Enum = Me.fldFlagset1
            Return LvFlags.HasFlag(BriteVex.ENUMS.TARTPudecFlagSet1Enum.CanAcceptOrders)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Me.fldFlagset1 = Me.fldFlagset1 Or BriteVex.ENUMS.TARTPudecFlagSet1Enum.CanAcceptOrders
            Else
                Me.fldFlagset1 = Me.fldFlagset1 And Not BriteVex.ENUMS.TARTPudecFlagSet1Enum.CanAcceptOrders
            End If
            MyBase.NotifyPropertyChanged("CanAcceptOrders")
        End Set
    End Property
    ''' <summary>
    ''' Same bit handling as CanAcceptOrders, applied to its own flag in fldFlagset1.
    ''' </summary>
    Public Property UseForPriceCalculations As Boolean
        Get
            Dim LvFlags As BriteVex.ENUMS.TARTPudecFlagSet1Enum = Me.fldFlagset1
            Return LvFlags.HasFlag(BriteVex.ENUMS.TARTPudecFlagSet1Enum.UseForPriceCalculations)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Me.fldFlagset1 = Me.fldFlagset1 Or BriteVex.ENUMS.TARTPudecFlagSet1Enum.UseForPriceCalculations
            Else
                Me.fldFlagset1 = Me.fldFlagset1 And Not BriteVex.ENUMS.TARTPudecFlagSet1Enum.UseForPriceCalculations
            End If
            MyBase.NotifyPropertyChanged("UseForPriceCalculations")
        End Set
    End Property
    ''' <summary>
    ''' Same bit handling, on the HasPostAnnouncement flag; setting it touches no other bit.
    ''' </summary>
    Public Property HasPostAnnouncement As Boolean
        Get
            Dim LvFlags As BriteVex.ENUMS.TARTPudecFlagSet1Enum = Me.fldFlagset1
            Return LvFlags.HasFlag(BriteVex.ENUMS.TARTPudecFlagSet1Enum.HasPostAnnouncement)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Me.fldFlagset1 = Me.fldFlagset1 Or BriteVex.ENUMS.TARTPudecFlagSet1Enum.HasPostAnnouncement
            Else
                Me.fldFlagset1 = Me.fldFlagset1 And Not BriteVex.ENUMS.TARTPudecFlagSet1Enum.HasPostAnnouncement
            End If
            MyBase.NotifyPropertyChanged("HasPostAnnouncement")
        End Set
    End Property
    ''' <summary>
    ''' Same bit handling, on the IsPreferredSupplier flag.
    ''' </summary>
    Public Property IsPreferredSupplier As Boolean
        Get
            Dim LvFlags As BriteVex.ENUMS.TARTPudecFlagSet1Enum = Me.fldFlagset1
            Return LvFlags.HasFlag(BriteVex.ENUMS.TARTPudecFlagSet1Enum.IsPreferredSupplier)
        End Get
        Set(ByVal value As Boolean)
            If value Then
                Me.fldFlagset1 = Me.fldFlagset1 Or BriteVex.ENUMS.TARTPudecFlagSet1Enum.IsPreferredSupplier
            Else
                Me.fldFlagset1 = Me.fldFlagset1 And Not BriteVex.ENUMS.TARTPudecFlagSet1Enum.IsPreferredSupplier
            End If
            MyBase.NotifyPropertyChanged("IsPreferredSupplier")
        End Set
    End Property
    ''' <summary>
    ''' Unlike the four flag properties above, this one is a plain field and is not stored in
    ''' fldFlagset1.
    ''' </summary>
    Private pvIsMemberOfGroup As Boolean
    Public Property IsMemberOfGroup As Boolean
        Get
            Return Me.pvIsMemberOfGroup
        End Get
        Set(ByVal value As Boolean)
            Me.pvIsMemberOfGroup = value
            MyBase.NotifyPropertyChanged("IsMemberOfGroup")
        End Set
    End Property

    ''' <summary>
    ''' Only the private fields are reset here; the four flag properties report whatever fldFlagset1
    ''' holds after the base Clear.
    ''' </summary>
    Public Overrides Sub Clear()
        MyBase.Clear()
        Me.SupplierName = String.Empty
        Me.DeliveryDays = 0
        Me.Revenue = 0D
        Me.RevenuePercentage = 0D
        Me.IsMemberOfGroup = False
    End Sub
    ''' <summary>
    ''' Starts from the base clone and copies SupplierName on top; Revenue, RevenuePercentage,
    ''' DeliveryDays and IsMemberOfGroup are not copied by this method.
    ''' </summary>
    Public Overrides Function DeepClone() As TARTPUDECExt
        Dim LvResult As TARTPUDECExt = MyBase.DeepClone()
        LvResult.SupplierName = Me.SupplierName
        Return LvResult
    End Function
End Class
End Namespace
