Namespace TYPES
    ''' <summary>
    ''' Carries the inputs and results of a target calculation. Every member is only stored and
    ''' announced; this class computes none of the work day counts or TargetIncrease.
    ''' </summary>
    Public Class TORDTargetCalculationTypeV2
        Inherits WellaVan.GLBTypeBase

        ''' <summary>
        ''' The start day which is given into this object
        ''' </summary>
        Public Property StartDay As Date
            Get
                Return pvStartDay
            End Get
            Set(value As Date)
                pvStartDay = value
                NotifyPropertyChanged("StartDay")
            End Set
        End Property
        ''' <summary>
        ''' The end day which is given into this object
        ''' </summary>
        Public Property EndDay As Date
            Get
                Return pvEndDay
            End Get
            Set(value As Date)
                pvEndDay = value
                NotifyPropertyChanged("EndDay")
            End Set
        End Property
        ''' <summary>
        ''' Workdays between (and including) EndDay - StartDay. And excluding Saturday and Sunday.
        ''' </summary>
        Public Property CalculationTotalWorkDays As Integer
            Get
                ' By the rule above, a Monday through the Friday of the following week counts 10
                ' work days.
                Return pvCalculationTotalWorkDays
            End Get
            Set(value As Integer)
                pvCalculationTotalWorkDays = value
                NotifyPropertyChanged("CalculationTotalWorkDays")
            End Set
        End Property
        ''' <summary>
        ''' Amount of days as calculated with ReferenceDay till EndDay
        ''' </summary>
        Public Property UsedWorkDays As Integer
            Get
                Return pvUsedWorkDays
            End Get
            Set(value As Integer)
                pvUsedWorkDays = value
                NotifyPropertyChanged("UsedWorkDays")
            End Set
        End Property
        ''' <summary>
        ''' Total amount of euro's pet supplier in the latest month
        ''' </summary>
        Public Property Target As Double
            Get
                ' Amounts are Double, unlike the Decimal prices in the order types, so sums can
                ' carry binary rounding; for example, 0.1 + 0.2 gives 0.30000000000000004.
                Return pvTarget
            End Get
            Set(value As Double)
                pvTarget = value
                NotifyPropertyChanged("Target")
            End Set
        End Property
        ''' <summary>
        ''' Extra amount of euro's which will be used every day
        ''' </summary>
        Public Property TargetOffset As Double
            Get
                Return pvTargetOffset
            End Get
            Set(value As Double)
                pvTargetOffset = value
                NotifyPropertyChanged("TargetOffset")
            End Set
        End Property
        ''' <summary>
        ''' Calculated extra amount of euros which will be used every day
        ''' </summary>
        Public Property TargetIncrease As Double
            Get
                Return pvTargetIncrease
            End Get
            Set(value As Double)
                pvTargetIncrease = value
                NotifyPropertyChanged("TargetIncrease")
            End Set
        End Property
        ''' <summary>
        ''' Supplier group to use for the summation of all the targets
        ''' </summary>
        Public Property SupplierGroup As Long
            Get
                Return pvSupplierGroup
            End Get
            Set(value As Long)
                pvSupplierGroup = value
                NotifyPropertyChanged("SupplierGroup")
            End Set
        End Property
        ''' <summary>
        ''' All the suppliers which are connected to the SupplierGroup which has the highest associated "Limit"
        ''' </summary>
        Public Property ConnectedSuppliers As BrinoDex.EXT.TORDTGSGRCollObsExt
            Get
                Return pvConnectedSuppliers
            End Get
            Set(value As BrinoDex.EXT.TORDTGSGRCollObsExt)
                pvConnectedSuppliers = value
                NotifyPropertyChanged("ConnectedSuppliers")
            End Set
        End Property

        ''' <summary>
        ''' Private auto-properties are the backing stores; the public properties add the change
        ''' notification.
        ''' </summary>
        Private Property pvStartDay As Date
        Private Property pvEndDay As Date
        Private Property pvCalculationTotalWorkDays As Integer
        Private Property pvUsedWorkDays As Integer
        Private Property pvTarget As Double
        Private Property pvTargetOffset As Double
        Private Property pvTargetIncrease As Double
        Private Property pvSupplierGroup As Long
        Private Property pvConnectedSuppliers As BrinoDex.EXT.TORDTGSGRCollObsExt

        Public Overrides Sub Clear()
            ' Assigning Nothing to a Date gives Date.MinValue, so a cleared object holds that
            ' value in StartDay and EndDay, not an empty date.
            StartDay = Nothing
            EndDay = Nothing
            CalculationTotalWorkDays = 0
            UsedWorkDays = 0
            Target = 0
            TargetOffset = 0
            TargetIncrease = 0
            SupplierGroup = 0
            ConnectedSuppliers = New BrinoDex.EXT.TORDTGSGRCollObsExt
        End Sub
    End Class
End Namespace
