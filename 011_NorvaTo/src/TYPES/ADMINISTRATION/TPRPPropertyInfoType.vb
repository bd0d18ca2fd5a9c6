' Holds the description of one configurable property: its keys, name, value, data type, grouping
' and ordering numbers, flags and a default value stored as raw bytes. Each simple setter stores
' its field and then raises a change notification through the base class under the property's
' name. DefaultValueObject gives a typed view of those bytes. It maps the enum name of DataType to
' a GLBConvert conversion type and decodes or encodes through GLBConvert, so DataType must be set
' before a typed default is read or written. Clear resets the fields through the same setters.
' DeepClone builds an independent copy.
Imports MibeVan.COMMON
Imports WellaVan
Imports NorvaTo.ENUMS

Namespace TYPES.ADMINISTRATION
    Public Class TPRPPropertyInfoType
        Inherits GLBTypeBase

#Region "Class Members"
        Private pvKeyUid As String
        Private pvKey As String
        Private pvName As String
        Private pvValue As String
        Private pvDataType As TPRPPropertyDataTypeEnum
        ''' <summary>
        ''' Stored as a single character rather than a Boolean. Clear assigns Nothing, which for a
        ''' Char is the null character Chr(0), not a printable value.
        ''' </summary>
        Private pvDefaultInd As Char
        Private pvDomainShortCode As String
        ''' <summary>
        ''' Raw bytes whose meaning depends on DataType. DefaultValueObject decodes them, and
        ''' encodes into them, using the conversion chosen for the current DataType.
        ''' </summary>
        Private pvDefaultValue As Byte()
        Private pvDescription As String
        ''' <summary>
        ''' Exposed as GroupId, not under a name matching the field.
        ''' </summary>
        Private pvParentGroupId As Long
        Private pvId As Long
        ''' <summary>
        ''' A single character like DefaultInd, not a Boolean. After Clear it holds Chr(0).
        ''' </summary>
        Private pvIsMandatory As Char
        Private pvIsObsolete As Boolean
        ''' <summary>
        ''' Clear does not reset this flag and DeepClone does not copy it, so a clone keeps whatever
        ''' value a new instance starts with.
        ''' </summary>
        Private pvIsDirty As Boolean
        Private pvFlagset1 As Int32
        Private pvSequence As Integer
        Private pvCategoryId As Long
#End Region

#Region "Properties"
        ''' <summary>
        ''' Like the other simple setters in this class, it assigns the field and then raises
        ''' NotifyPropertyChanged, even when the new value equals the old one. The string passed
        ''' must match the property name exactly, or listeners bound to it will not refresh.
        ''' </summary>
        Public Overridable Property KeyUid() As String
            Get
                Return pvKeyUid
            End Get
            Set(ByVal value As String)
                pvKeyUid = value
                MyBase.NotifyPropertyChanged("KeyUid")
            End Set
        End Property
        Public Overridable Property Key() As String
            Get
                Return pvKey
            End Get
            Set(ByVal value As String)
                pvKey = value
                MyBase.NotifyPropertyChanged("Key")
            End Set
        End Property
        Public Overridable Property [Name]() As String
            Get
                Return pvName
            End Get
            Set(ByVal value As String)
                pvName = value
                MyBase.NotifyPropertyChanged("Name")
            End Set
        End Property
        Public Overridable Property Value() As String
            Get
                Return pvValue
            End Get
            Set(ByVal value As String)
                pvValue = value
                MyBase.NotifyPropertyChanged("Value")
            End Set
        End Property
        Public Overridable Property DataType() As TPRPPropertyDataTypeEnum
            Get
                Return pvDataType
            End Get
            Set(ByVal value As TPRPPropertyDataTypeEnum)
                pvDataType = value
                MyBase.NotifyPropertyChanged("DataType")
            End Set
        End Property
        Public Overridable Property DefaultInd() As Char
            Get
                Return pvDefaultInd
            End Get
            Set(ByVal value As Char)
                pvDefaultInd = value
                MyBase.NotifyPropertyChanged("DefaultInd")
            End Set
        End Property
        Public Overridable Property DomainShortCode() As String
            Get
                Return pvDomainShortCode
            End Get
            Set(ByVal value As String)
                pvDomainShortCode = value
                MyBase.NotifyPropertyChanged("DomainShortCode")
            End Set
        End Property
        ''' <summary>
        ''' The getter returns the stored array itself, so changing its bytes in place alters this
        ''' object's default without raising any notification.
        ''' </summary>
        Public Overridable Property DefaultValue() As Byte()
            Get
                Return pvDefaultValue
            End Get
            Set(ByVal value As Byte())
                pvDefaultValue = value
                ' Both names are raised because DefaultValueObject is computed from these bytes
                ' and has no field of its own. Listeners on either property therefore refresh when
                ' the bytes are replaced.
                MyBase.NotifyPropertyChanged("DefaultValue")
                MyBase.NotifyPropertyChanged("DefaultValueObject")
            End Set
        End Property
        Public Overrides Property Description() As String
            Get
                Return pvDescription
            End Get
            Set(ByVal value As String)
                pvDescription = value
                MyBase.NotifyPropertyChanged("Description")
            End Set
        End Property
        ''' <summary>
        ''' Reads and writes pvParentGroupId. The notification uses the public name "GroupId".
        ''' </summary>
        Public Overridable Property GroupId() As Long
            Get
                Return pvParentGroupId
            End Get
            Set(ByVal value As Long)
                pvParentGroupId = value
                MyBase.NotifyPropertyChanged("GroupId")
            End Set
        End Property
        Public Overridable Property Id() As Long
            Get
                Return pvId
            End Get
            Set(ByVal value As Long)
                pvId = value
                MyBase.NotifyPropertyChanged("Id")
            End Set
        End Property
        Public Overridable Property IsMandatory() As Char
            Get
                Return pvIsMandatory
            End Get
            Set(ByVal value As Char)
                pvIsMandatory = value
                MyBase.NotifyPropertyChanged("IsMandatory")
            End Set
        End Property
        Public Overridable Property IsObsolete() As Boolean
            Get
                Return pvIsObsolete
            End Get
            Set(ByVal value As Boolean)
                pvIsObsolete = value
                MyBase.NotifyPropertyChanged("IsObsolete")
            End Set
        End Property
        Public Overridable Property IsDirty() As Boolean
            Get
                Return pvIsDirty
            End Get
            Set(ByVal value As Boolean)
                pvIsDirty = value
                MyBase.NotifyPropertyChanged("IsDirty")
            End Set
        End Property
        Public Overridable Property Sequence() As Integer
            Get
                Return pvSequence
            End Get
            Set(ByVal value As Integer)
                pvSequence = value
                MyBase.NotifyPropertyChanged("Sequence")
            End Set
        End Property
        Public Overridable Property Flagset1() As Int32
            Get
                Return pvFlagset1
            End Get
            Set(ByVal value As Int32)
                pvFlagset1 = value
                MyBase.NotifyPropertyChanged("Flagset1")
            End Set
        End Property
        Public Overridable Property CategoryId() As Long
            Get
                Return pvCategoryId
            End Get
            Set(ByVal value As Long)
                pvCategoryId = value
                MyBase.NotifyPropertyChanged("CategoryId")
            End Set
        End Property
        ''' <summary>
        ''' Not Overridable and not backed by a field; every read decodes DefaultValue afresh.
        ''' Changing DataType neither re-encodes the stored bytes nor raises a notification for this
        ''' property. Bytes written under one type are simply decoded under the new one.
        ''' </summary>
        Public Property DefaultValueObject As Object
            Get
                Dim vConvType As GLBConvert.ConversionType
                Dim vReturn As Object = Nothing

                ' The cases compare against the enum member name as text, so each name must be
                ' spelled as the member is. Several names share one conversion, for example
                ' "Double" decodes as DB_Coordinate and "PredefinedIcon" as DB_Long. This table is
                ' repeated in the setter and the two must stay in step.
                Select Case Me.DataType.ToString
                    Case "Boolean", "R_Boolean" : vConvType = GLBConvert.ConversionType.DB_Boolean
                    Case "ByteArray", "R_ByteArray", "Image" : vConvType = GLBConvert.ConversionType.DB_ByteArray
                    Case "Coordinate", "R_Coordinate", "Double" : vConvType = GLBConvert.ConversionType.DB_Coordinate
                    Case "DateCust", "R_DateCust", "DATE" : vConvType = GLBConvert.ConversionType.DB_DateCust
                    Case "DateTime", "R_DateTime", "TIMESTAMP", "TIME" : vConvType = GLBConvert.ConversionType.DB_DateTime
                    Case "Integer", "R_Integer" : vConvType = GLBConvert.ConversionType.DB_Integer
                    Case "LNString", "R_LNString" : vConvType = GLBConvert.ConversionType.DB_LNString
                    Case "Long", "R_Long", "Int64" : vConvType = GLBConvert.ConversionType.DB_Long
                    Case "LString", "R_LString" : vConvType = GLBConvert.ConversionType.DB_LString
                    Case "MLNString", "R_MLNString" : vConvType = GLBConvert.ConversionType.DB_MLNString
                    Case "MLString", "R_MLString" : vConvType = GLBConvert.ConversionType.DB_MLString
                    Case "MNString", "R_MNString" : vConvType = GLBConvert.ConversionType.DB_MNString
                    Case "MString", "R_MString" : vConvType = GLBConvert.ConversionType.DB_MString
                    Case "NString", "R_NString", "wideString" : vConvType = GLBConvert.ConversionType.DB_NString
                    Case "PointerART", "PointerREL", "R_Pointer", "PointerUSR", "R_PointerUSR", "User", "Employee", "PointerARTwCAT", "PointerRELwCAT"
                        vConvType = GLBConvert.ConversionType.DB_Pointer
                    ' Same result as the Short case below; the setter folds both into one case.
                    Case "R_ShortData" : vConvType = GLBConvert.ConversionType.DB_Short
                    Case "Short", "R_Short" : vConvType = GLBConvert.ConversionType.DB_Short
                    Case "String", "R_String", "STRING50", "Text", "URL", "Guid" : vConvType = GLBConvert.ConversionType.DB_String
                    Case "PredefinedIcon", "R_PredefinedIcon" : vConvType = GLBConvert.ConversionType.DB_Long
                    Case "DynamicColumn", "ColumnTemplateField" : vConvType = GLBConvert.ConversionType.DB_String
                    Case "DataPath", "R_DataPath" : vConvType = GLBConvert.ConversionType.DB_String
                    Case "Decimal", "R_Decimal", "Decimal33" : vConvType = GLBConvert.ConversionType.DB_Decimal
                    ' List-shaped types here and on the next line are decoded as TXT_Binary rather
                    ' than as individual DB conversions.
                    Case "R_VOList", "PointerARTList", "PointerRELList", "R_PointerARTList", "R_PointerRELList", "LIST_OF_TRANSPORTERS" : vConvType = GLBConvert.ConversionType.TXT_Binary
                    Case "VOList", "LIST_OF_CODES", "EnumeratedString", "EnumeratedStringList", "WideStringList" : vConvType = GLBConvert.ConversionType.TXT_Binary
                    Case "Email" : vConvType = GLBConvert.ConversionType.TXT_Email
                    Case "Enum" : vConvType = GLBConvert.ConversionType.DB_Enum
                    Case "Recipe", "R_Recipe", "ETA", "R_ETA" : vConvType = GLBConvert.ConversionType.Recipe
                End Select

                ' A DataType name that matches no case, such as Undefined after Clear, leaves
                ' vConvType at its default of 0. The getter then returns Nothing without calling
                ' the converter.
                If vConvType <> 0 Then
                    ' The whole stored array is handed to the converter. After Clear this is an
                    ' empty array, not Nothing.
                    vReturn = GLBConvert.ConvertFromByteArray(vConvType, Me.DefaultValue, True, "F")
                End If
                Return vReturn
            End Get
            Set(ByVal value As Object)
                Dim vConvType As GLBConvert.ConversionType
                Dim vArray As Byte()

                ' Must match the getter's cases. A name mapped differently here would write bytes
                ' that the getter reads back with another conversion.
                Select Case Me.DataType.ToString
                    Case "Boolean", "R_Boolean" : vConvType = GLBConvert.ConversionType.DB_Boolean
                    Case "ByteArray", "R_ByteArray", "Image" : vConvType = GLBConvert.ConversionType.DB_ByteArray
                    Case "Coordinate", "R_Coordinate", "Double" : vConvType = GLBConvert.ConversionType.DB_Coordinate
                    Case "DateCust", "R_DateCust", "DATE" : vConvType = GLBConvert.ConversionType.DB_DateCust
                    Case "DateTime", "R_DateTime", "TIMESTAMP", "TIME" : vConvType = GLBConvert.ConversionType.DB_DateTime
                    Case "Integer", "R_Integer" : vConvType = GLBConvert.ConversionType.DB_Integer
                    Case "LNString", "R_LNString" : vConvType = GLBConvert.ConversionType.DB_LNString
                    Case "Long", "R_Long", "Int64" : vConvType = GLBConvert.ConversionType.DB_Long
                    Case "LString", "R_LString" : vConvType = GLBConvert.ConversionType.DB_LString
                    Case "MLNString", "R_MLNString" : vConvType = GLBConvert.ConversionType.DB_MLNString
                    Case "MLString", "R_MLString" : vConvType = GLBConvert.ConversionType.DB_MLString
                    Case "MNString", "R_MNString" : vConvType = GLBConvert.ConversionType.DB_MNString
                    Case "MString", "R_MString" : vConvType = GLBConvert.ConversionType.DB_MString
                    Case "NString", "R_NString", "wideString" : vConvType = GLBConvert.ConversionType.DB_NString
                    Case "PointerART", "PointerREL", "R_Pointer", "PointerUSR", "R_PointerUSR", "User", "Employee", "PointerARTwCAT", "PointerRELwCAT"
                        vConvType = GLBConvert.ConversionType.DB_Pointer
                    Case "Short", "R_Short", "R_ShortData" : vConvType = GLBConvert.ConversionType.DB_Short
                    Case "String", "R_String", "STRING50", "Text", "URL", "Guid" : vConvType = GLBConvert.ConversionType.DB_String
                    Case "PredefinedIcon", "R_PredefinedIcon" : vConvType = GLBConvert.ConversionType.DB_Long
                    Case "DynamicColumn", "ColumnTemplateField" : vConvType = GLBConvert.ConversionType.DB_String
                    Case "DataPath", "R_DataPath" : vConvType = GLBConvert.ConversionType.DB_String
                    Case "Decimal", "R_Decimal", "Decimal33" : vConvType = GLBConvert.ConversionType.DB_Decimal
                    Case "R_VOList", "PointerARTList", "PointerRELList", "R_PointerARTList", "R_PointerRELList", "LIST_OF_TRANSPORTERS" : vConvType = GLBConvert.ConversionType.TXT_Binary
                    Case "VOList", "LIST_OF_CODES", "EnumeratedString", "EnumeratedStringList", "WideStringList" : vConvType = GLBConvert.ConversionType.TXT_Binary
                    Case "Email" : vConvType = GLBConvert.ConversionType.TXT_Email
                    Case "Enum" : vConvType = GLBConvert.ConversionType.DB_Enum
                    Case "Recipe", "R_Recipe", "ETA", "R_ETA" : vConvType = GLBConvert.ConversionType.Recipe
                End Select

                ' With no matching case the assignment is dropped: DefaultValue keeps its old
                ' bytes and no notification is raised.
                If vConvType <> 0 Then
                    vArray = GLBConvert.ConvertToByteArray(vConvType, value)
                    ' Assigning through the property rather than the field raises notifications
                    ' for both DefaultValue and DefaultValueObject.
                    DefaultValue = vArray
                End If
            End Set
        End Property
#End Region

        ''' <summary>
        ''' Resets through the public setters, so each reset raises its own change notification.
        ''' DataType becomes Undefined, which matches no conversion case, so DefaultValueObject then
        ''' returns Nothing. DefaultValue becomes an empty array rather than Nothing. IsDirty is
        ''' left as it was.
        ''' </summary>
        Public Overrides Sub Clear()
            Me.KeyUid = ""
            Me.Key = ""
            Me.DataType = TPRPPropertyDataTypeEnum.Undefined
            Me.Name = ""
            Me.Value = ""
            Me.DefaultInd = Nothing
            Me.DomainShortCode = ""
            Me.DefaultValue = New Byte() {}
            Me.Description = ""
            Me.GroupId = 0
            Me.Id = 0
            Me.IsMandatory = Nothing
            Me.IsObsolete = False
            Me.Flagset1 = 0
            Me.Sequence = 0
            Me.CategoryId = 0
        End Sub

        ''' <summary>
        ''' Copies field by field through the setters of a new instance, so the clone raises a
        ''' notification for each assignment while it is being filled.
        ''' </summary>
        Public Function DeepClone() As TPRPPropertyInfoType
            Dim lresult As New TPRPPropertyInfoType

            lresult.KeyUid = Me.KeyUid
            lresult.Key = Me.Key
            ' DataType and DefaultValue can be copied in either order, because the raw bytes are
            ' copied directly instead of going through DefaultValueObject, which would depend on
            ' DataType.
            lresult.DataType = Me.DataType
            lresult.Name = Me.Name
            ' Strings are shared between both instances, which is harmless because .NET strings
            ' are immutable.
            lresult.Value = Me.Value
            lresult.DefaultInd = Me.DefaultInd
            lresult.DomainShortCode = Me.DomainShortCode
            ' The byte array is copied, so changing its bytes in place affects only one of them.
            lresult.DefaultValue = If(Me.DefaultValue Is Nothing, Nothing, DirectCast(Me.DefaultValue.Clone(), Byte()))
            lresult.Description = Me.Description
            lresult.GroupId = Me.GroupId
            lresult.Id = Me.Id
            lresult.IsMandatory = Me.IsMandatory
            lresult.IsObsolete = Me.IsObsolete
            ' Copied as a single Int32, so every bit in the set carries over together.
            lresult.Flagset1 = Me.Flagset1
            lresult.Sequence = Me.Sequence
            ' Returns a new instance; the only array it carries is the copied DefaultValue, so
            ' later changes to either object's fields or default bytes do not reach the other.
            lresult.CategoryId = Me.CategoryId

            Return lresult
        End Function
    End Class
End Namespace
