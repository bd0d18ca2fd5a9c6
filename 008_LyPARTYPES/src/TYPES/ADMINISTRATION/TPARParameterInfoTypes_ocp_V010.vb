' Holds the editable definition of a parameter and of its selectable options, each setter raising
' NotifyPropertyChanged from GLBTypeBase. Values are stored as raw byte arrays, and the
' flxDefaultValueObject and flxValueObject properties convert them to and from objects through
' GLBConvert according to flxDataType. Changing the data type or the bytes therefore also
' announces the matching object property. For NullableBinary a 32-byte prefix is put in front
' before conversion, and for Boolean the object properties return Nothing and ignore writes.
' DeepClone copies a parameter together with its option collection, option by option.
Namespace TYPES.ADMINISTRATION
Public Class TPARParameterInfoType
    Inherits WellaVan.GLBTypeBase

#Region "Properties with Notify"

    ''' <summary>
    ''' Each setter below writes its field and then raises NotifyPropertyChanged with the property
    ''' name as a literal string, so renaming a property also needs that string changed.
    ''' </summary>
    Private pvflxDomainUid As Guid
    Private pvflxParameterId As Long
    Private pvflxName As String
    Private pvflxDescription As String
    Private pvflxDataType As MibeVan.COMMON.GLBConvert.ConversionType
    Private pvflxDisplayDataType As ENUMS.TPARDisplayDataTypeEnum
    Private pvflxHasVariable As Boolean
    Private pvflxVariableDescription As String
    Private pvflxDefaultValue As Byte()
    Private pvflxValue As Byte()
    Private pvflxGroupId As Long
    Private pvflxSequence As Integer
    Private pvflxState As Integer
    Private pvflxFlagset1 As Integer
    Private pvflxTPARParameterOptionCollObs As TPARParameterOptionCollObsType
    Private pvflxExtraInformation As String

    Public Overridable Property flxDomainUid As Guid
        Get
            Return pvflxDomainUid
        End Get
        Set(value As Guid)
            pvflxDomainUid = value
            NotifyPropertyChanged("flxDomainUid")
        End Set
    End Property
    Public Overridable Property flxParameterId As Long
        Get
            Return pvflxParameterId
        End Get
        Set(value As Long)
            pvflxParameterId = value
            NotifyPropertyChanged("flxParameterId")
        End Set
    End Property
    Public Overridable Property flxName As String
        Get
            Return pvflxName
        End Get
        Set(value As String)
            pvflxName = value
            NotifyPropertyChanged("flxName")
        End Set
    End Property
    Public Overridable Property flxDescription As String
        Get
            Return pvflxDescription
        End Get
        Set(value As String)
            pvflxDescription = value
            NotifyPropertyChanged("flxDescription")
        End Set
    End Property
    ''' <summary>
    ''' Also raises flxDefaultValueObject and flxValueObject, because both convert their bytes by
    ''' this type and bound views must reread them.
    ''' </summary>
    Public Overridable Property flxDataType As MibeVan.COMMON.GLBConvert.ConversionType
        Get
            Return pvflxDataType
        End Get
        Set(value As MibeVan.COMMON.GLBConvert.ConversionType)
            pvflxDataType = value
            NotifyPropertyChanged("flxDataType")
            NotifyPropertyChanged("flxDefaultValueObject")
            NotifyPropertyChanged("flxValueObject")
        End Set
    End Property
    Public Overridable Property flxDisplayDataType As ENUMS.TPARDisplayDataTypeEnum
        Get
            Return pvflxDisplayDataType
        End Get
        Set(value As ENUMS.TPARDisplayDataTypeEnum)
            pvflxDisplayDataType = value
            NotifyPropertyChanged("flxDisplayDataType")
        End Set
    End Property

    Public Overridable Property flxHasVariable As Boolean
        Get
            Return pvflxHasVariable
        End Get
        Set(value As Boolean)
            pvflxHasVariable = value
            NotifyPropertyChanged("flxHasVariable")
        End Set
    End Property
    Public Overridable Property flxVariableDescription As String
        Get
            Return pvflxVariableDescription
        End Get
        Set(value As String)
            pvflxVariableDescription = value
            NotifyPropertyChanged("flxVariableDescription")
        End Set
    End Property

    ''' <summary>
    ''' Also raises flxDefaultValueObject, which is computed from these bytes.
    ''' </summary>
    Public Overridable Property flxDefaultValue As Byte()
        Get
            Return pvflxDefaultValue
        End Get
        Set(value As Byte())
            pvflxDefaultValue = value
            NotifyPropertyChanged("flxDefaultValue")
            NotifyPropertyChanged("flxDefaultValueObject")
        End Set
    End Property
    Public Overridable Property flxValue As Byte()
        Get
            Return pvflxValue
        End Get
        Set(value As Byte())
            pvflxValue = value
            NotifyPropertyChanged("flxValue")
            NotifyPropertyChanged("flxValueObject")
        End Set
    End Property
    Public Overridable Property flxGroupId As Long
        Get
            Return pvflxGroupId
        End Get
        Set(value As Long)
            pvflxGroupId = value
            NotifyPropertyChanged("flxGroupId")
        End Set
    End Property
    Public Overridable Property flxSequence As Integer
        Get
            Return pvflxSequence
        End Get
        Set(value As Integer)
            pvflxSequence = value
            NotifyPropertyChanged("flxSequence")
        End Set
    End Property
    Public Overridable Property flxState As Integer
        Get
            Return pvflxState
        End Get
        Set(value As Integer)
            pvflxState = value
            NotifyPropertyChanged("flxState")
        End Set
    End Property
    Public Overridable Property flxFlagset1 As Integer
        Get
            Return pvflxFlagset1
        End Get
        Set(value As Integer)
            pvflxFlagset1 = value
            NotifyPropertyChanged("flxFlagset1")
        End Set
    End Property

    ''' <summary>
    ''' Has no backing field: it is computed on each read from flxDefaultValue and flxDataType, and
    ''' a write goes back through the flxDefaultValue setter, which raises the notifications.
    ''' </summary>
    Public Property flxDefaultValueObject As Object
        Get
            Dim ReturnValue As Object = Nothing
            Dim InBuffer() As Byte

            InBuffer = Me.flxDefaultValue
            ' For NullableBinary the bytes are read behind a 32-byte prefix built from the domain,
            ' group and parameter ids. flxDefaultValue must not be Nothing here because its Length
            ' is read.
            If Me.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.NullableBinary Then
                ' PadRight only lengthens, so the text has at least 32 characters. Guid.ToString()
                ' alone gives 36, so with group 5 and parameter 7 the text is 38 characters and
                ' the 32 bytes copied below all come from the Guid.
                Dim DomainGroupIdParam As String = String.Format("{0}{1}{2}", Me.flxDomainUid.ToString(), Me.flxGroupId.ToString(), Me.flxParameterId.ToString()).PadRight(32, "0")
                Dim fldDummy20Byte() As Byte = System.Text.Encoding.ASCII.GetBytes(DomainGroupIdParam)
                ' Upper bound 32 gives 33 elements, cutting longer text; only the first 32 are
                ' copied.
                ReDim Preserve fldDummy20Byte(32)

                ' Upper bound 32 + Length - 1 sizes the buffer to exactly prefix plus value, so an
                ' empty flxDefaultValue, as Clear leaves it, gives 32 bytes.
                ReDim InBuffer(32 + Me.flxDefaultValue.Length - 1)
                Array.Copy(fldDummy20Byte, 0, InBuffer, 0, 32)
                Array.Copy(Me.flxDefaultValue, 0, InBuffer, 32, Me.flxDefaultValue.Length)
            End If

            ' For Boolean nothing is converted and Nothing is returned.
            If Me.flxDataType <> MibeVan.COMMON.GLBConvert.ConversionType.[Boolean] Then
                ReturnValue = MibeVan.COMMON.GLBConvert.ConvertFromByteArray(Me.flxDataType, InBuffer, True, "F")
            End If

            Return ReturnValue

        End Get
        Set(ByVal value As Object)
            Dim objValue As Object = value
            Dim InBuffer() As Byte
            Dim DomainGroupIdParam As String

            If Me.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.NullableBinary Then
                DomainGroupIdParam = String.Format("{0}{1}{2}", Me.flxDomainUid.ToString(), Me.flxGroupId.ToString(), Me.flxParameterId.ToString()).PadRight(32, "0")
                ' Substring(0, 32) cannot run past the end because PadRight guaranteed 32
                ' characters. A Nothing value leaves only the prefix, since & treats Nothing as an
                ' empty string.
                objValue = DomainGroupIdParam.Substring(0, 32) & CStr(value)
            End If

            ' For Boolean a write is ignored and flxDefaultValue keeps its bytes.
            If flxDataType <> MibeVan.COMMON.GLBConvert.ConversionType.[Boolean] Then
                InBuffer = MibeVan.COMMON.GLBConvert.ConvertToByteArray(Me.flxDataType, objValue)
                Me.flxDefaultValue = InBuffer
            End If

        End Set
    End Property

    ''' <summary>
    ''' Same conversion as flxDefaultValueObject, but over flxValue.
    ''' </summary>
    Public Property flxValueObject As Object
        Get
            Dim ReturnValue As Object = Nothing
            Dim InBuffer() As Byte
            InBuffer = Me.flxValue
            If Me.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.NullableBinary Then
                Dim DomainGroupIdParam As String = String.Format("{0}{1}{2}", Me.flxDomainUid.ToString(), Me.flxGroupId.ToString(), Me.flxParameterId.ToString()).PadRight(32, "0")

                ' The prefix used here is 32 '0' characters, the same for every domain, group and
                ' parameter, as in TPARParameterOptionType.
                DomainGroupIdParam = String.Empty.PadRight(32, "0")
                Dim fldDummy20Byte() As Byte = System.Text.Encoding.ASCII.GetBytes(DomainGroupIdParam)
                ReDim Preserve fldDummy20Byte(32)

                ' flxValue must not be Nothing for NullableBinary; an empty array yields a 32-byte
                ' buffer holding only the prefix.
                ReDim InBuffer(32 + Me.flxValue.Length - 1)
                Array.Copy(fldDummy20Byte, 0, InBuffer, 0, 32)
                Array.Copy(Me.flxValue, 0, InBuffer, 32, Me.flxValue.Length)
            End If

            If Me.flxDataType <> MibeVan.COMMON.GLBConvert.ConversionType.[Boolean] Then
                ReturnValue = MibeVan.COMMON.GLBConvert.ConvertFromByteArray(Me.flxDataType, InBuffer, True, "F")
            End If

            Return ReturnValue

        End Get
        Set(ByVal value As Object)
            Dim objValue As Object = value
            Dim InBuffer() As Byte
            Dim DomainGroupIdParam As String

            If Me.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.NullableBinary Then
                DomainGroupIdParam = String.Format("{0}{1}{2}", Me.flxDomainUid.ToString(), Me.flxGroupId.ToString(), Me.flxParameterId.ToString()).PadRight(32, "0")

                DomainGroupIdParam = String.Empty.PadRight(32, "0")
                ' Prepends the same 32 '0' characters to the text of value before conversion.
                objValue = DomainGroupIdParam.Substring(0, 32) & CStr(value)
            End If

            If flxDataType <> MibeVan.COMMON.GLBConvert.ConversionType.[Boolean] Then
                InBuffer = MibeVan.COMMON.GLBConvert.ConvertToByteArray(Me.flxDataType, objValue)
                Me.flxValue = InBuffer
            End If

        End Set
    End Property

    ''' <summary>
    ''' Unlike the members above it is not Overridable. DeepClone reads this collection without a
    ''' Nothing check, so it must be set, as Clear does.
    ''' </summary>
    Public Property flxTPARParameterOptionCollObs As TPARParameterOptionCollObsType
        Get
            Return pvflxTPARParameterOptionCollObs
        End Get
        Set(value As TPARParameterOptionCollObsType)
            pvflxTPARParameterOptionCollObs = value
            NotifyPropertyChanged("flxTPARParameterOptionCollObs")
        End Set
    End Property

    Public Property flxExtraInformation As String
        Get
            Return pvflxExtraInformation
        End Get
        Set(value As String)
            pvflxExtraInformation = value
            NotifyPropertyChanged("flxExtraInformation")
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Resets through the setters, so each reset raises its notification. Byte arrays become empty
    ''' rather than Nothing and a new option collection is created, so the NullableBinary paths and
    ''' DeepClone still work afterwards. Nothing gives Guid.Empty for the domain and zero for the
    ''' data type and group id.
    ''' </summary>
    Public Overrides Sub Clear()
        flxDomainUid = Nothing
        flxParameterId = 0
        flxName = String.Empty
        flxDescription = String.Empty
        flxDataType = Nothing
        flxDisplayDataType = ENUMS.TPARDisplayDataTypeEnum.Undefined
        flxHasVariable = False
        flxVariableDescription = String.Empty
        flxDefaultValue = New Byte() {}
        flxValue = New Byte() {}
        flxGroupId = Nothing
        flxSequence = 0
        flxState = 0
        flxFlagset1 = 0
        flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
        flxExtraInformation = String.Empty
    End Sub

    ''' <summary>
    ''' Byte arrays are copied, so changing an element of flxValue in the clone leaves the source
    ''' as it is. The option collection must not be Nothing.
    ''' </summary>
    Public Function DeepClone() As TPARParameterInfoType
        ' Each member is set through its setter, so the new object raises one notification per
        ' property while it is filled. Strings are shared, since they cannot be changed.
        Dim clone As TPARParameterInfoType = New TPARParameterInfoType

        clone.flxDomainUid = Me.flxDomainUid
        clone.flxParameterId = Me.flxParameterId
        clone.flxName = Me.flxName
        clone.flxDescription = Me.flxDescription
        clone.flxDataType = Me.flxDataType
        clone.flxDisplayDataType = Me.flxDisplayDataType
        clone.flxHasVariable = Me.flxHasVariable
        clone.flxVariableDescription = Me.flxVariableDescription
        clone.flxDefaultValue = If(Me.flxDefaultValue Is Nothing, Nothing, CType(Me.flxDefaultValue.Clone(), Byte()))
        clone.flxValue = If(Me.flxValue Is Nothing, Nothing, CType(Me.flxValue.Clone(), Byte()))
        clone.flxGroupId = Me.flxGroupId
        clone.flxSequence = Me.flxSequence
        clone.flxState = Me.flxState
        clone.flxFlagset1 = Me.flxFlagset1
        ' Goes through TPARParameterOptionCollObsType.DeepClone, so the clone holds new option
        ' objects rather than the source's.
        clone.flxTPARParameterOptionCollObs = Me.flxTPARParameterOptionCollObs.DeepClone
        clone.flxExtraInformation = Me.flxExtraInformation
        Return clone
    End Function
End Class

''' <summary>
''' Observable list of parameter definitions; TPARParameterDescriptionType keeps one per domain and
''' group.
''' </summary>
Public Class TPARParameterInfoCollObsType
    Inherits ObjectModel.ObservableCollection(Of TPARParameterInfoType)

End Class

Public Class TPARParameterOptionCollObsType
    Inherits ObjectModel.ObservableCollection(Of TPARParameterOptionType)

    ''' <summary>
    ''' Copies each option in the original order.
    ''' </summary>
    Public Function DeepClone() As TPARParameterOptionCollObsType
        Dim clone As TPARParameterOptionCollObsType = New TPARParameterOptionCollObsType
        Dim TPARParameterOptionClone As TPARParameterOptionType

        ' An empty source gives an empty clone; a Nothing element would throw on its DeepClone
        ' call.
        For Each TPARParameterOption In Me
            TPARParameterOptionClone = New TPARParameterOptionType
            TPARParameterOptionClone = TPARParameterOption.DeepClone
            clone.Add(TPARParameterOptionClone)
        Next
        Return clone
    End Function
End Class

''' <summary>
''' One selectable option of a parameter, whose byte value is read through flxValueObject by the
''' same data type rules as TPARParameterInfoType.
''' </summary>
Public Class TPARParameterOptionType
    Inherits WellaVan.GLBTypeBase

#Region "Properties with Notify"
    Private pvflxDescription As String
    Private pvflxTitle As String
    Private pvflxValue As Byte()
    Private pvflxDataType As MibeVan.COMMON.GLBConvert.ConversionType
    Private pvflxDisplayDataType As ENUMS.TPARDisplayDataTypeEnum

    Public Property flxDescription As String
        Get
            Return pvflxDescription
        End Get
        Set(value As String)
            pvflxDescription = value
            NotifyPropertyChanged("flxDescription")
        End Set
    End Property
    Public Property flxTitle As String
        Get
            Return pvflxTitle
        End Get
        Set(value As String)
            pvflxTitle = value
            NotifyPropertyChanged("flxTitle")
        End Set
    End Property
    Public Property flxValue As Byte()
        Get
            Return pvflxValue
        End Get
        Set(value As Byte())
            pvflxValue = value
            NotifyPropertyChanged("flxValue")
            NotifyPropertyChanged("flxValueObject")
        End Set
    End Property

    ''' <summary>
    ''' Also raises flxValueObject, which converts flxValue by this type.
    ''' </summary>
    Public Overridable Property flxDataType As MibeVan.COMMON.GLBConvert.ConversionType
        Get
            Return pvflxDataType
        End Get
        Set(value As MibeVan.COMMON.GLBConvert.ConversionType)
            pvflxDataType = value
            NotifyPropertyChanged("flxDataType")
            NotifyPropertyChanged("flxValueObject")
        End Set
    End Property

    Public Property flxValueObject As Object
        Get
            Dim ReturnValue As Object = Nothing
            Dim InBuffer() As Byte

            InBuffer = Me.flxValue
            ' For NullableBinary the stored bytes are read behind 32 '0' characters. flxValue must
            ' not be Nothing here, and an empty array gives a 32-byte buffer.
            If Me.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.NullableBinary Then

                Dim DomainGroupIdParam As String = String.Empty.PadRight(32, "0")
                Dim fldDummy20Byte() As Byte = System.Text.Encoding.ASCII.GetBytes(DomainGroupIdParam)
                ReDim Preserve fldDummy20Byte(32)

                ReDim InBuffer(32 + Me.flxValue.Length - 1)
                Array.Copy(fldDummy20Byte, 0, InBuffer, 0, 32)
                Array.Copy(Me.flxValue, 0, InBuffer, 32, Me.flxValue.Length)
            End If

            ' For Boolean nothing is converted and the result is Nothing.
            If Me.flxDataType <> MibeVan.COMMON.GLBConvert.ConversionType.[Boolean] Then
                ReturnValue = MibeVan.COMMON.GLBConvert.ConvertFromByteArray(Me.flxDataType, InBuffer, True, "F")
            End If

            Return ReturnValue

        End Get
        Set(ByVal value As Object)
            Dim objValue As Object = value
            Dim InBuffer() As Byte
            Dim DomainGroupIdParam As String

            ' The same 32-character prefix goes in front of the text of value; a Boolean write is
            ' ignored below.
            If Me.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.NullableBinary Then
                DomainGroupIdParam = String.Empty.PadRight(32, "0")
                objValue = DomainGroupIdParam.Substring(0, 32) & CStr(value)
            End If

            If flxDataType <> MibeVan.COMMON.GLBConvert.ConversionType.[Boolean] Then
                InBuffer = MibeVan.COMMON.GLBConvert.ConvertToByteArray(Me.flxDataType, objValue)
                Me.flxValue = InBuffer
            End If

        End Set
    End Property


    Public Property flxDisplayDataType As ENUMS.TPARDisplayDataTypeEnum
        Get
            Return pvflxDisplayDataType
        End Get
        Set(value As ENUMS.TPARDisplayDataTypeEnum)
            pvflxDisplayDataType = value
            NotifyPropertyChanged("flxDisplayDataType")
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Leaves an empty byte array, so flxValueObject can still be read in NullableBinary mode.
    ''' </summary>
    Public Overrides Sub Clear()
        flxDescription = String.Empty
        flxTitle = String.Empty
        flxValue = New Byte() {}
        flxDataType = Nothing
        flxDisplayDataType = ENUMS.TPARDisplayDataTypeEnum.Undefined
    End Sub

    ''' <summary>
    ''' Copies the flxValue array of the source option.
    ''' </summary>
    Public Function DeepClone() As TPARParameterOptionType
        ' The setters raise one notification per member while the clone is filled.
        Dim clone As TPARParameterOptionType = New TPARParameterOptionType

        clone.flxDescription = Me.flxDescription
        clone.flxTitle = Me.flxTitle
        clone.flxValue = If(Me.flxValue Is Nothing, Nothing, CType(Me.flxValue.Clone(), Byte()))
        clone.flxDataType = Me.flxDataType
        clone.flxDisplayDataType = Me.flxDisplayDataType
        Return clone
    End Function

End Class


End Namespace
