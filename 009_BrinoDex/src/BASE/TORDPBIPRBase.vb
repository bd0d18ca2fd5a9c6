Imports WellaVan
Namespace BASE
    <Serializable()>
    Public Class TORDPBIPRBase
        Inherits GLBTypeBase
        '-------------------------------------------------------------------------------------
        ' TYPE : TORDPBIPR (price group and representative of an order)
        '-------------------------------------------------------------------------------------
        Private pvCategoryId As Int64
        Private pvOrderId As Int64
        Private pvCreatedDt As DateTime
        Private pvCreationUser As String
        Private pvRepresentative As String
        Private pvPriceGroupId As Int64
        Private pvFlagSet1 As Int64
        Private pvSalesGroupSequence As Int16
        Private pvDummy96 As String
        '=========================
        Public Overridable Property fldCategoryId() As Int64
            Get
                Return pvCategoryId
            End Get
            Set(value As Int64)
                pvCategoryId = value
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
            fldCategoryId = 0
            fldOrderId = 0
            fldCreatedDt = Date.MinValue
            fldCreationUser = String.Empty
            fldRepresentative = String.Empty
            fldPriceGroupId = 0
            fldFlagSet1 = 0
            fldSalesGroupSequence = 0
            fldDummy96 = String.Empty
        End Sub
        '=========================
        Public Overridable Function ShallowClone() As EXT.TORDPBIPRExt
            Return DirectCast(MemberwiseClone(), EXT.TORDPBIPRExt)
        End Function
        '=========================
        Public Overridable Function DeepClone() As EXT.TORDPBIPRExt
            Dim tExt As New EXT.TORDPBIPRExt
            tExt.fldCategoryId = fldCategoryId
            tExt.fldOrderId = fldOrderId
            tExt.fldCreatedDt = fldCreatedDt
            tExt.fldCreationUser = fldCreationUser
            tExt.fldRepresentative = fldRepresentative
            tExt.fldPriceGroupId = fldPriceGroupId
            tExt.fldFlagSet1 = fldFlagSet1
            tExt.fldSalesGroupSequence = fldSalesGroupSequence
            tExt.fldDummy96 = fldDummy96
            Return tExt
        End Function
        '=========================
        Public Overridable Function Serialize() As String
            Dim OutputString As String = String.Empty
            OutputString &= fldCategoryId.ToString() & "|@|"
            OutputString &= fldOrderId.ToString() & "|@|"
            OutputString &= fldCreatedDt.ToString() & "|@|"
            OutputString &= fldCreationUser.ToString() & "|@|"
            OutputString &= fldRepresentative.ToString() & "|@|"
            OutputString &= fldPriceGroupId.ToString() & "|@|"
            OutputString &= fldFlagSet1.ToString() & "|@|"
            OutputString &= fldSalesGroupSequence.ToString() & "|@|"
            OutputString &= fldDummy96.ToString() & "|@|"
            OutputString = OutputString.Remove(OutputString.Length - 3)
            Return OutputString
        End Function
        '=========================
        Public Overridable Function Deserialize(pString As String) As EXT.TORDPBIPRExt
            Dim MyStringArray As String() = Split(pString, "|@|")
            fldCategoryId = MyStringArray(0)
            fldOrderId = MyStringArray(1)
            fldCreatedDt = MyStringArray(2)
            fldCreationUser = MyStringArray(3)
            fldRepresentative = MyStringArray(4)
            fldPriceGroupId = MyStringArray(5)
            fldFlagSet1 = MyStringArray(6)
            fldSalesGroupSequence = MyStringArray(7)
            fldDummy96 = MyStringArray(8)
            Return DirectCast(Me, EXT.TORDPBIPRExt)
        End Function
    End Class
    '=========================================
    <Serializable()>
    Public Class TORDPBIPRCollBase
        Inherits ObjectModel.Collection(Of EXT.TORDPBIPRExt)
        Public Overridable Function ShallowClone() As ObjectModel.Collection(Of EXT.TORDPBIPRExt)
            Return DirectCast(MemberwiseClone(), ObjectModel.Collection(Of EXT.TORDPBIPRExt))
        End Function
        '=========================
        Public Overridable Function DeepClone() As ObjectModel.Collection(Of EXT.TORDPBIPRExt)
            Dim tCollExt As New EXT.TORDPBIPRCollExt
            For Each tExtType As EXT.TORDPBIPRExt In Me
                tCollExt.Add(tExtType.DeepClone())
            Next
            Return tCollExt
        End Function
        '=========================
        Public Function Serialize() As String
            Dim tTotalString As String = String.Empty
            For Each tExtType As EXT.TORDPBIPRExt In Me
                tTotalString &= tExtType.Serialize() & "|#|"
            Next
            If tTotalString.Length > 3 Then tTotalString = tTotalString.Remove(tTotalString.Length - 3)
            Return tTotalString
        End Function
        '=========================
        Public Function Deserialize(pString As String) As EXT.TORDPBIPRCollExt
            For Each OneString As String In Split(pString, "|#|")
                Dim tExt As New EXT.TORDPBIPRExt
                tExt.Deserialize(OneString)
                Me.Add(tExt)
            Next
            Return DirectCast(Me, EXT.TORDPBIPRCollExt)
        End Function
    End Class
    '=========================================
    <Serializable()>
    Public Class TORDPBIPRCollObsBase
        Inherits ObjectModel.ObservableCollection(Of EXT.TORDPBIPRExt)
        Public Overridable Function ShallowClone() As ObjectModel.ObservableCollection(Of EXT.TORDPBIPRExt)
            Return DirectCast(MemberwiseClone(), ObjectModel.ObservableCollection(Of EXT.TORDPBIPRExt))
        End Function
        '=========================
        Public Overridable Function DeepClone() As ObjectModel.ObservableCollection(Of EXT.TORDPBIPRExt)
            Dim tCollExt As New EXT.TORDPBIPRCollObsExt
            For Each tExtType As EXT.TORDPBIPRExt In Me
                tCollExt.Add(tExtType.DeepClone())
            Next
            Return tCollExt
        End Function
        '=========================
        Public Function Serialize() As String
            Dim tTotalString As String = String.Empty
            For Each tExtType As EXT.TORDPBIPRExt In Me
                tTotalString &= tExtType.Serialize() & "|#|"
            Next
            If tTotalString.Length > 3 Then tTotalString = tTotalString.Remove(tTotalString.Length - 3)
            Return tTotalString
        End Function
        '=========================
        Public Function Deserialize(pString As String) As EXT.TORDPBIPRCollObsExt
            For Each OneString As String In Split(pString, "|#|")
                Dim tExt As New EXT.TORDPBIPRExt
                tExt.Deserialize(OneString)
                Me.Add(tExt)
            Next
            Return DirectCast(Me, EXT.TORDPBIPRCollObsExt)
        End Function
    End Class
End Namespace
