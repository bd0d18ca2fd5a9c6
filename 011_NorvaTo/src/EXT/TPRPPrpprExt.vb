' Wraps a stored property definition whose default value is kept as raw bytes, and exposes that
' value as a typed object by choosing a GLBConvert conversion from the textual data type. Property
' setters raise change notifications, including for values derived from other properties, so bound
' views stay in step. Two flag bits in fldFlagset1 back the hidden and in-use switches. DeepClone
' and Clear manage a child TPRPPrpvaExt and dirty state. Paired Fill methods copy the same fields
' to and from the base struct, the V1 struct and a late-bound Thrift object.
Imports NorvaTo.BASE
Imports NorvaTo.STRUCT
Imports MibeVan.COMMON


Namespace EXT
<Serializable()>
Public Class TPRPPrpprExt
    Inherits NorvaTo.BASE.TPRPPRPPRBase

    Public Sub New()

    End Sub


#Region "Fields"
#End Region

#Region "Properties"
    Private pvDefaultValueObject As Object
    ''' <summary>
    ''' Overridden only to raise extra notifications: DefaultValueObject is decoded from these
    ''' bytes, so any change here must also refresh that derived property.
    ''' </summary>
    Public Overrides Property fldDefaultValue As Byte()
        Get
            Return MyBase.fldDefaultValue
        End Get
        Set(value As Byte())
            MyBase.fldDefaultValue = value
            MyBase.NotifyPropertyChanged("fldDefaultValue")
            MyBase.NotifyPropertyChanged("DefaultValueObject")
        End Set
    End Property
    ''' <summary>
    ''' Reads and writes the default value as a typed object. The getter and the setter each map
    ''' fldDataType to a conversion kind with the same Select, so a new data type must be added to
    ''' both blocks or the two directions will disagree.
    ''' </summary>
    Public Property DefaultValueObject As Object
        Get
            ' An unmatched data type leaves this local at its default of zero, which the check
            ' below treats as "no conversion".
            Dim ConversionType As GLBConvert.ConversionType
            Dim wvReturn As Object = Nothing
            Select Case MyBase.fldDataType
                ' Each plain type name and its "R_" counterpart share one conversion kind. "Email"
                ' and "Enum" have no "R_" form here.
                Case "Boolean", "R_Boolean"
                    ConversionType = GLBConvert.ConversionType.Boolean
                Case "ByteArray", "R_ByteArray"
                    ConversionType = GLBConvert.ConversionType.ByteArray
                Case "Coordinate", "R_Coordinate"
                    ConversionType = GLBConvert.ConversionType.Coordinate
                Case "DateCust", "R_DateCust"
                    ConversionType = GLBConvert.ConversionType.DateCust
                Case "DateTime", "R_DateTime"
                    ConversionType = GLBConvert.ConversionType.DateTime
                Case "Integer", "R_Integer"
                    ConversionType = GLBConvert.ConversionType.Integer
                Case "LNString", "R_LNString"
                    ConversionType = GLBConvert.ConversionType.LNString
                Case "Long", "R_Long"
                    ConversionType = GLBConvert.ConversionType.Long
                Case "LString", "R_LString"
                    ConversionType = GLBConvert.ConversionType.LString
                Case "MLNString", "R_MLNString"
                    ConversionType = GLBConvert.ConversionType.MLNString
                Case "MLString", "R_MLString"
                    ConversionType = GLBConvert.ConversionType.MLString
                Case "MNString", "R_MNString"
                    ConversionType = GLBConvert.ConversionType.MNString
                Case "MString", "R_MString"
                    ConversionType = GLBConvert.ConversionType.MString
                Case "NString", "R_NString"
                    ConversionType = GLBConvert.ConversionType.NString
                ' Both pointer families, with and without the "wCAT" suffix, decode as Pointer.
                ' The "wCAT" names are matched by a separate Case further down.
                Case "PointerART", "PointerREL", "R_Pointer"
                    ConversionType = GLBConvert.ConversionType.Pointer
                Case "Short", "R_Short"
                    ConversionType = GLBConvert.ConversionType.Short
                ' DataPath values are decoded as ordinary strings.
                Case "String", "R_String", "DataPath", "R_DataPath"
                    ConversionType = GLBConvert.ConversionType.String
                Case "Decimal", "R_Decimal"
                    ConversionType = GLBConvert.ConversionType.Decimal
                Case "VOList", "R_VOList"
                    ConversionType = GLBConvert.ConversionType.VOList
                Case "Email"
                    ConversionType = GLBConvert.ConversionType.Email
                Case "Enum"
                    ConversionType = GLBConvert.ConversionType.EnumData
                Case "PointerARTwCAT", "PointerRELwCAT"
                    ConversionType = GLBConvert.ConversionType.Pointer

            End Select

            ' For an unlisted data type nothing is decoded, so the getter returns Nothing instead
            ' of raising an error.
            If ConversionType <> 0 Then
                ' The indicator is upper-cased before it is passed, so fldDefaultInd must hold a
                ' string. Clear sets it to "0".
                wvReturn = GLBConvert.ConvertFromByteArray(ConversionType, Me.fldDefaultValue, True, fldDefaultInd.ToUpper())
            End If

            Return wvReturn
        End Get
        Set(value As Object)
            ' Assigning Nothing is ignored and keeps the current bytes; it does not clear the
            ' default.
            If value Is Nothing Then
                Return
            End If
            Dim ConversionType As GLBConvert.ConversionType
            Select Case MyBase.fldDataType
                Case "Boolean", "R_Boolean"
                    ConversionType = GLBConvert.ConversionType.Boolean
                Case "ByteArray", "R_ByteArray"
                    ConversionType = GLBConvert.ConversionType.ByteArray
                Case "Coordinate", "R_Coordinate"
                    ConversionType = GLBConvert.ConversionType.Coordinate
                Case "DateCust", "R_DateCust"
                    ConversionType = GLBConvert.ConversionType.DateCust
                Case "DateTime", "R_DateTime"
                    ConversionType = GLBConvert.ConversionType.DateTime
                Case "Integer", "R_Integer"
                    ConversionType = GLBConvert.ConversionType.Integer
                Case "LNString", "R_LNString"
                    ConversionType = GLBConvert.ConversionType.LNString
                Case "Long", "R_Long"
                    ConversionType = GLBConvert.ConversionType.Long
                Case "LString", "R_LString"
                    ConversionType = GLBConvert.ConversionType.LString
                Case "MLNString", "R_MLNString"
                    ConversionType = GLBConvert.ConversionType.MLNString
                Case "MLString", "R_MLString"
                    ConversionType = GLBConvert.ConversionType.MLString
                Case "MNString", "R_MNString"
                    ConversionType = GLBConvert.ConversionType.MNString
                Case "MString", "R_MString"
                    ConversionType = GLBConvert.ConversionType.MString
                Case "NString", "R_NString"
                    ConversionType = GLBConvert.ConversionType.NString
                Case "PointerART", "PointerREL", "R_Pointer"
                    ConversionType = GLBConvert.ConversionType.Pointer
                Case "Short", "R_Short"
                    ConversionType = GLBConvert.ConversionType.Short
                Case "String", "R_String", "DataPath", "R_DataPath"
                    ConversionType = GLBConvert.ConversionType.String
                Case "Decimal", "R_Decimal"
                    ConversionType = GLBConvert.ConversionType.Decimal
                Case "VOList", "R_VOList"
                    ConversionType = GLBConvert.ConversionType.VOList
                Case "Email"
                    ConversionType = GLBConvert.ConversionType.Email
                Case "Enum"
                    ConversionType = GLBConvert.ConversionType.EnumData
                Case "PointerARTwCAT", "PointerRELwCAT"
                    ConversionType = GLBConvert.ConversionType.Pointer


            End Select
            ' For an unlisted data type the assignment is dropped and the stored bytes stay as
            ' they were.
            If ConversionType <> 0 Then
                Dim wvTmpByteArray() As Byte = GLBConvert.ConvertToByteArray(ConversionType, value)
                ' This goes through the overridden fldDefaultValue setter, so both fldDefaultValue
                ' and DefaultValueObject notifications fire.
                Me.fldDefaultValue = wvTmpByteArray
            End If
        End Set
    End Property

    ''' <summary>
    ''' Plain notifying property. GroupName below works the same way, and neither is written by the
    ''' Fill methods or by DeepClone.
    ''' </summary>
    Public Property GroupDescription As String
        Get
            Return pvGroupDescription
        End Get
        Set(value As String)
            pvGroupDescription = value
            Me.NotifyPropertyChanged("GroupDescription")
        End Set
    End Property
    Private pvGroupDescription As String

    Public Property GroupName As String
        Get
            Return pvGroupName
        End Get
        Set(value As String)
            pvGroupName = value
            Me.NotifyPropertyChanged("GroupName")
        End Set
    End Property
    Private pvGroupName As String

    ''' <summary>
    ''' Bit value 2 of fldFlagset1 holds the hidden switch. For example, a flagset of 3 reads as
    ''' hidden and in use, and a flagset of 1 reads as in use but not hidden.
    ''' </summary>
    Public Property IsHidden As Boolean
        Get
            If (Me.fldFlagset1 And 2) > 0 Then
                Return True
            Else
                Return False
            End If
        End Get

        Set(value As Boolean)
            If value Then
                ' Setting ORs in bit 2 and clearing masks it out, so bit 1 and any other bits are
                ' left untouched. For example, 3 And Not 2 gives 1.
                Me.fldFlagset1 = Me.fldFlagset1 Or 2
            Else
                Me.fldFlagset1 = Me.fldFlagset1 And Not 2
            End If
            NotifyPropertyChanged("IsHidden")

        End Set
    End Property
    Private pvIsHidden As Boolean


    ''' <summary>
    ''' Bit value 1 of fldFlagset1 holds the in-use switch, independent of the hidden bit above.
    ''' </summary>
    Public Property IsInUse As Boolean
        Get
            If (Me.fldFlagset1 And 1) > 0 Then
                Return True
            Else
                Return False
            End If
        End Get

        Set(value As Boolean)
            If value Then
                Me.fldFlagset1 = Me.fldFlagset1 Or 1
            Else
                Me.fldFlagset1 = Me.fldFlagset1 And Not 1
            End If
            NotifyPropertyChanged("IsInUse")
            ' IsNotInUse has no storage of its own and is computed from IsInUse, so it is notified
            ' here as well.
            NotifyPropertyChanged("IsNotInUse")

        End Set
    End Property
    Private pvIsInUse As Boolean

    ''' <summary>
    ''' Child TPRPPrpvaExt owned by this definition. Clear replaces it with a fresh instance, and
    ''' DeepClone copies it through its own DeepClone.
    ''' </summary>
    Public Property TPRPPrpva As TPRPPrpvaExt
        Get
            Return pvTPRPPrpva
        End Get

        Set(value As TPRPPrpvaExt)
            pvTPRPPrpva = value
            NotifyPropertyChanged("TPRPPrpva")
        End Set
    End Property
    Dim pvTPRPPrpva As TPRPPrpvaExt

    Public ReadOnly Property IsNotInUse As Boolean
        Get
            Return Not Me.IsInUse
        End Get
    End Property
    ''' <summary>
    ''' Dirty state and its message live only on this object. They are copied by DeepClone but are
    ''' not carried by any of the Fill methods.
    ''' </summary>
    Public Property IsDirty As Boolean
        Get
            Return pvIsDirty
        End Get
        Set(value As Boolean)
            pvIsDirty = value
            MyBase.NotifyPropertyChanged("IsDirty")
        End Set
    End Property
    Private pvIsDirty As Boolean
    Public Property DirtyMessage As String
        Get
            Return pvDirtyMessage
        End Get
        Set(value As String)
            pvDirtyMessage = value
            MyBase.NotifyPropertyChanged("DirtyMessage")
        End Set
    End Property
    Private pvDirtyMessage As String
#End Region

#Region "Functions"
    ''' <summary>
    ''' Builds an independent copy field by field. The default-value byte array is cloned so the
    ''' copy and the source can change their bytes separately, and the child is deep-cloned through
    ''' its own DeepClone.
    ''' </summary>
    Public Overrides Function DeepClone() As TPRPPrpprExt
        Dim pTPRPPrpprClone As New TPRPPrpprExt
        pTPRPPrpprClone.fldId = Me.fldId
        pTPRPPrpprClone.fldName = Me.fldName
        pTPRPPrpprClone.fldDescription = Me.fldDescription
        pTPRPPrpprClone.fldDataType = Me.fldDataType
        pTPRPPrpprClone.fldDefaultInd = Me.fldDefaultInd
        ' The new array is assigned through the overridden setter, so the clone raises its own
        ' notifications while it is being filled.
        pTPRPPrpprClone.fldDefaultValue = If(Me.fldDefaultValue Is Nothing, Nothing, DirectCast(Me.fldDefaultValue.Clone(), Byte()))
        pTPRPPrpprClone.fldIsMandatory = Me.fldIsMandatory
        pTPRPPrpprClone.fldImageUrl = Me.fldImageUrl
        pTPRPPrpprClone.fldGroupId = Me.fldGroupId
        pTPRPPrpprClone.fldFlagset1 = Me.fldFlagset1
        pTPRPPrpprClone.fldSequence = Me.fldSequence
        pTPRPPrpprClone.fldCategoryId = Me.fldCategoryId
        pTPRPPrpprClone.fldDummy174 = Me.fldDummy174

        ' DeepClone is called on the current child, so the source is expected to have one. After
        ' Clear it always does.
        pTPRPPrpprClone.TPRPPrpva = Me.TPRPPrpva.DeepClone()
        pTPRPPrpprClone.IsDirty = Me.IsDirty
        pTPRPPrpprClone.DirtyMessage = Me.DirtyMessage

        Return pTPRPPrpprClone

    End Function

    ''' <summary>
    ''' Resets the base fields first, then applies the defaults used here: both indicators become
    ''' "0", the group texts become empty, the dirty state is cleared and a new empty child is
    ''' attached.
    ''' </summary>
    Public Overrides Sub Clear()
        MyBase.Clear()
        Me.fldDefaultInd = "0"
        Me.fldIsMandatory = "0"
        Me.GroupDescription = String.Empty
        Me.GroupName = String.Empty

        Me.IsDirty = False
        Me.DirtyMessage = ""

        Me.TPRPPrpva = New TPRPPrpvaExt()
    End Sub

    ''' <summary>
    ''' Copies the persisted fields into the base struct. This struct gets no category id here.
    ''' </summary>
    Public Function FillStruct() As TPRPPRPPRStruct
        Dim pTPRPPRPPRStruct As New TPRPPRPPRStruct
        pTPRPPRPPRStruct.fldId = Me.fldId
        pTPRPPRPPRStruct.fldName = Me.fldName
        pTPRPPRPPRStruct.fldDescription = Me.fldDescription
        pTPRPPRPPRStruct.fldDataType = Me.fldDataType
        pTPRPPRPPRStruct.fldDefaultInd = Me.fldDefaultInd
        ' The byte array is handed over as is, without the copy that DeepClone makes.
        pTPRPPRPPRStruct.fldDefaultValue = Me.fldDefaultValue
        pTPRPPRPPRStruct.fldIsMandatory = Me.fldIsMandatory
        pTPRPPRPPRStruct.fldImageUrl = Me.fldImageUrl
        pTPRPPRPPRStruct.fldFlagset1 = Me.fldFlagset1
        pTPRPPRPPRStruct.fldGroupId = Me.fldGroupId
        pTPRPPRPPRStruct.fldSequence = Me.fldSequence
        ' The struct names this field fldDummy182, and it maps to this object's fldDummy174.
        ' FillType reverses the same pairing.
        pTPRPPRPPRStruct.fldDummy182 = Me.fldDummy174

        Return pTPRPPRPPRStruct
    End Function

    ''' <summary>
    ''' Loads the fields from the base struct through the property setters, so change notifications
    ''' fire.
    ''' </summary>
    Public Sub FillType(pTPRPPRPPRStruct As TPRPPRPPRStruct)
        Me.fldId = pTPRPPRPPRStruct.fldId
        Me.fldName = pTPRPPRPPRStruct.fldName
        Me.fldDescription = pTPRPPRPPRStruct.fldDescription
        Me.fldDataType = pTPRPPRPPRStruct.fldDataType
        Me.fldDefaultInd = pTPRPPRPPRStruct.fldDefaultInd
        Me.fldDefaultValue = pTPRPPRPPRStruct.fldDefaultValue
        Me.fldIsMandatory = pTPRPPRPPRStruct.fldIsMandatory
        Me.fldImageUrl = pTPRPPRPPRStruct.fldImageUrl
        Me.fldFlagset1 = pTPRPPRPPRStruct.fldFlagset1
        Me.fldGroupId = pTPRPPRPPRStruct.fldGroupId
        Me.fldSequence = pTPRPPRPPRStruct.fldSequence
        ' The base struct supplies no category id, so it is reset to 0. A round trip through
        ' FillStruct and FillType therefore loses any category id that was set.
        Me.fldCategoryId = 0
        Me.fldDummy174 = pTPRPPRPPRStruct.fldDummy182
    End Sub
    ''' <summary>
    ''' V1 variant of FillStruct. It also carries fldCategoryId, and fldDummy174 keeps the same name
    ''' on both sides.
    ''' </summary>
    Public Function FillStruct_V1() As TPRPPRPPRStruct_V1
        Dim pTPRPPRPPRStruct As New TPRPPRPPRStruct_V1
        pTPRPPRPPRStruct.fldId = Me.fldId
        pTPRPPRPPRStruct.fldName = Me.fldName
        pTPRPPRPPRStruct.fldDescription = Me.fldDescription
        pTPRPPRPPRStruct.fldDataType = Me.fldDataType
        pTPRPPRPPRStruct.fldDefaultInd = Me.fldDefaultInd
        pTPRPPRPPRStruct.fldDefaultValue = Me.fldDefaultValue
        pTPRPPRPPRStruct.fldIsMandatory = Me.fldIsMandatory
        pTPRPPRPPRStruct.fldImageUrl = Me.fldImageUrl
        pTPRPPRPPRStruct.fldFlagset1 = Me.fldFlagset1
        pTPRPPRPPRStruct.fldGroupId = Me.fldGroupId
        pTPRPPRPPRStruct.fldSequence = Me.fldSequence
        pTPRPPRPPRStruct.fldCategoryId = Me.fldCategoryId
        pTPRPPRPPRStruct.fldDummy174 = Me.fldDummy174
        Return pTPRPPRPPRStruct
    End Function

    ''' <summary>
    ''' Reverse of FillStruct_V1. Unlike FillType, it restores the category id from the struct.
    ''' </summary>
    Public Sub FillType_V1(pTPRPPRPPRStruct As TPRPPRPPRStruct_V1)
        Me.fldId = pTPRPPRPPRStruct.fldId
        Me.fldName = pTPRPPRPPRStruct.fldName
        Me.fldDescription = pTPRPPRPPRStruct.fldDescription
        Me.fldDataType = pTPRPPRPPRStruct.fldDataType
        Me.fldDefaultInd = pTPRPPRPPRStruct.fldDefaultInd
        Me.fldDefaultValue = pTPRPPRPPRStruct.fldDefaultValue
        Me.fldIsMandatory = pTPRPPRPPRStruct.fldIsMandatory
        Me.fldImageUrl = pTPRPPRPPRStruct.fldImageUrl
        Me.fldFlagset1 = pTPRPPRPPRStruct.fldFlagset1
        Me.fldGroupId = pTPRPPRPPRStruct.fldGroupId
        Me.fldSequence = pTPRPPRPPRStruct.fldSequence
        Me.fldCategoryId = pTPRPPRPPRStruct.fldCategoryId
        Me.fldDummy174 = pTPRPPRPPRStruct.fldDummy174
    End Sub

#Region "Thrift"
    ''' <summary>
    ''' Late-bound copy into a Thrift-generated object. Because the parameter is typed Object, each
    ''' member is resolved at run time by name, so the target must expose every listed member or the
    ''' assignment fails when it runs. The field set matches FillStruct_V1.
    ''' </summary>
    Public Sub FillStructThrift(ByRef pTPRPPRPPRStruct As Object)
        pTPRPPRPPRStruct.fldId = Me.fldId
        pTPRPPRPPRStruct.fldName = Me.fldName
        pTPRPPRPPRStruct.fldDescription = Me.fldDescription
        pTPRPPRPPRStruct.fldDataType = Me.fldDataType
        pTPRPPRPPRStruct.fldDefaultInd = Me.fldDefaultInd
        pTPRPPRPPRStruct.fldDefaultValue = Me.fldDefaultValue
        pTPRPPRPPRStruct.fldIsMandatory = Me.fldIsMandatory
        pTPRPPRPPRStruct.fldImageUrl = Me.fldImageUrl
        pTPRPPRPPRStruct.fldFlagset1 = Me.fldFlagset1
        pTPRPPRPPRStruct.fldGroupId = Me.fldGroupId
        pTPRPPRPPRStruct.fldSequence = Me.fldSequence
        pTPRPPRPPRStruct.fldCategoryId = Me.fldCategoryId
        pTPRPPRPPRStruct.fldDummy174 = Me.fldDummy174

    End Sub

    ''' <summary>
    ''' Late-bound reverse of FillStructThrift. Members are read by name at run time, and the values
    ''' are converted to this object's field types as they are assigned.
    ''' </summary>
    Public Sub FillTypeThrift(pTPRPPRPPRStruct As Object)
        Me.fldId = pTPRPPRPPRStruct.fldId
        Me.fldName = pTPRPPRPPRStruct.fldName
        Me.fldDescription = pTPRPPRPPRStruct.fldDescription
        Me.fldDataType = pTPRPPRPPRStruct.fldDataType
        Me.fldDefaultInd = pTPRPPRPPRStruct.fldDefaultInd
        Me.fldDefaultValue = pTPRPPRPPRStruct.fldDefaultValue
        Me.fldIsMandatory = pTPRPPRPPRStruct.fldIsMandatory
        Me.fldImageUrl = pTPRPPRPPRStruct.fldImageUrl
        Me.fldFlagset1 = pTPRPPRPPRStruct.fldFlagset1
        Me.fldGroupId = pTPRPPRPPRStruct.fldGroupId

        Me.fldSequence = pTPRPPRPPRStruct.fldSequence
        ' Unlike FillType, the category id is taken from the source rather than reset to 0.
        Me.fldCategoryId = pTPRPPRPPRStruct.fldCategoryId
        Me.fldDummy174 = pTPRPPRPPRStruct.fldDummy174
    End Sub
#End Region
#End Region


End Class
End Namespace
