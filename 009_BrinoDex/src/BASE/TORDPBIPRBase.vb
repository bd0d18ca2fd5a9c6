Imports WellaVan
Namespace BASE
    ''' <summary>
    ''' Nine backing fields, each exposed through an Overridable property whose setter stores the
    ''' value and calls NotifyPropertyChanged with the property's name, with no check for an equal
    ''' value; Clear resets all nine.
    ''' </summary>
    <Serializable()>
    Public Class TORDPBIPRBase
        Inherits GLBTypeBase
        '-------------------------------------------------------------------------------------
        ' TYPE : TORDPBIPR (price group and representative of an order)
        '-------------------------------------------------------------------------------------
        Private pvCategoryId As Int64
        Private pvOrderId As Int64
        ''' <summary>
        ''' An unset date is DateTime.MinValue, the same value Clear assigns, so a new record and a
        ''' cleared one agree on this field.
        ''' </summary>
        Private pvCreatedDt As DateTime
        ''' <summary>
        ''' The text fields start as Nothing but Clear sets String.Empty, so a new record and a
        ''' cleared one differ here until Clear runs.
        ''' </summary>
        Private pvCreationUser As String
        Private pvRepresentative As String
        Private pvPriceGroupId As Int64
        ''' <summary>
        ''' Int64 here, but Int16 in TRELCOMPAStruct, TRELDOCARStruct and TPARPARGRBase; converting
        ''' down with CShort throws OverflowException above 32767, so a flag value of 40000 fits
        ''' here but not there.
        ''' </summary>
        Private pvFlagSet1 As Int64
        ''' <summary>
        ''' Int16, the same type as TRELPBIPRStruct.fldSalesGroupSequence, so values pass between
        ''' them without conversion.
        ''' </summary>
        Private pvSalesGroupSequence As Int16
        Private pvDummy96 As String
        '=========================
        Public Overridable Property fldCategoryId() As Int64
            Get
                Return pvCategoryId
            End Get
            Set(value As Int64)
                pvCategoryId = value
                ' Passing the property name as a literal string means that renaming a property
                ' also requires renaming this string.
                NotifyPropertyChanged("fldCategoryId")
            End Set
        End Property
        '=========================
        Public Overridable Property fldOrderId() As Int64
            Get
                Return pvOrderId
            End Get
            Set(value As Int64)
                pvOrderId = value
                NotifyPropertyChanged("fldOrderId")
            End Set
        End Property
        '=========================
        Public Overridable Property fldCreatedDt() As DateTime
            Get
                Return pvCreatedDt
            End Get
            Set(value As DateTime)
                pvCreatedDt = value
                NotifyPropertyChanged("fldCreatedDt")
            End Set
        End Property
        '=========================
        Public Overridable Property fldCreationUser() As String
            Get
                Return pvCreationUser
            End Get
            Set(value As String)
                pvCreationUser = value
                NotifyPropertyChanged("fldCreationUser")
            End Set
        End Property
        '=========================
        Public Overridable Property fldRepresentative() As String
            Get
                Return pvRepresentative
            End Get
            Set(value As String)
                pvRepresentative = value
                NotifyPropertyChanged("fldRepresentative")
            End Set
        End Property
        '=========================
        Public Overridable Property fldPriceGroupId() As Int64
            Get
                Return pvPriceGroupId
            End Get
            Set(value As Int64)
                pvPriceGroupId = value
                NotifyPropertyChanged("fldPriceGroupId")
            End Set
        End Property
        '=========================
        Public Overridable Property fldFlagSet1() As Int64
            Get
                Return pvFlagSet1
            End Get
            Set(value As Int64)
                pvFlagSet1 = value
                NotifyPropertyChanged("fldFlagSet1")
            End Set
        End Property
        '=========================
        Public Overridable Property fldSalesGroupSequence() As Int16
            Get
                Return pvSalesGroupSequence
            End Get
            Set(value As Int16)
                pvSalesGroupSequence = value
                NotifyPropertyChanged("fldSalesGroupSequence")
            End Set
        End Property
        '=========================
        Public Overridable Property fldDummy96() As String
            Get
                Return pvDummy96
            End Get
            Set(value As String)
                pvDummy96 = value
                NotifyPropertyChanged("fldDummy96")
            End Set
        End Property
        '=========================
        Public Overrides Sub Clear()
            ' Resets go through the properties, so Clear makes nine NotifyPropertyChanged calls;
            ' the numeric fields return to 0 and fldCreatedDt returns to Date.MinValue.
            fldCategoryId = 0
            fldOrderId = 0
            fldCreatedDt = Date.MinValue
            ' String.Empty rather than Nothing, so after Clear, string comparisons and Length need
            ' no Nothing check.
            fldCreationUser = String.Empty
            fldRepresentative = String.Empty
            fldPriceGroupId = 0
            fldFlagSet1 = 0
            fldSalesGroupSequence = 0
            fldDummy96 = String.Empty
        End Sub
    End Class
    '=========================================
    <Serializable()>
    Public Class TORDPBIPRCollBase
        Inherits ObjectModel.Collection(Of EXT.TORDPBIPRExt)
    End Class
    '=========================================
    <Serializable()>
    Public Class TORDPBIPRCollObsBase
        Inherits ObjectModel.ObservableCollection(Of EXT.TORDPBIPRExt)
    End Class
End Namespace
