' Wraps a stored property value whose raw bytes live in the inherited fldValue and fldLongValue
' fields, and exposes it as a typed object chosen by the DataType string. The ValueObject getter
' decodes fldLongValue through GLBConvert.ConvertFromByteArray. The setter encodes through
' ConvertToByteArray and writes the resulting array to both byte fields. Both map DataType to a
' ConversionType through near-identical Select Case tables, so DataType must be set before
' ValueObject is read or written. Password values also carry a 32-character header built from the
' four key fields, and DeepClone, Clear and TryParse all route through the ValueObject property.
Imports NorvaTo.BASE

Namespace EXT
    <Serializable()>
    Public Class TPRPPrpvaExt
        Inherits TPRPPRPVABase

#Region "Fields"
        ''' <summary>
        ''' Backing store for DataType; the constructor does not set it, so a new instance starts
        ''' with Nothing, which matches no Case in any of the conversion tables.
        ''' </summary>
        Private pvDataType As String
#End Region

#Region "Constructors"
        Public Sub New()
        End Sub
#End Region

#Region "Properties"
        ''' <summary>
        ''' The decoded ValueObject depends on this string, so the setter raises change
        ''' notifications for both properties; the tables below match it only by exact string.
        ''' </summary>
        Public Property DataType As String
            Get
                ' Inside a Get, assigning to the property's own name sets the return value rather
                ' than calling the getter again.
                DataType = pvDataType
            End Get
            Set(ByVal value As String)
                pvDataType = value
                NotifyPropertyChanged("DataType")
                NotifyPropertyChanged("ValueObject")
            End Set
        End Property
        ''' <summary>
        ''' Nothing is cached: each read reruns the conversion on the current fldLongValue, so a
        ''' changed DataType takes effect on the next read.
        ''' </summary>
        Public Property ValueObject As Object
            Get
                ' Not initialized: a DataType matched by no Case leaves this at the enum's zero
                ' value, and the check after the Select decides whether that counts as None.
                Dim vConvType As MibeVan.COMMON.GLBConvert.ConversionType
                Dim vValueObject As Object = Nothing
                ' Only fldLongValue is read; fldValue is written by the setter but never consulted
                ' here, and outside the Password case this array goes to the converter as is.
                Dim vByteArray() As Byte = fldLongValue

                Select Case DataType
                    Case "Boolean", "R_Boolean"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.Boolean
                    Case "ByteArray", "R_ByteArray"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.ByteArray
                    Case "Coordinate", "R_Coordinate"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.Coordinate
                    Case "DateCust", "R_DateCust"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.DateCust
                    Case "DateTime", "R_DateTime"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.DateTime
                    Case "Integer", "R_Integer"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.Integer
                    Case "LNString", "R_LNString"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.LNString
                    Case "Long", "R_Long"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.Long
                    Case "LString", "R_LString"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.LString
                    Case "MLNString", "R_MLNString"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.MLNString
                    Case "MLString", "R_MLString"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.MLString
                    Case "MNString", "R_MNString"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.MNString
                    Case "MString", "R_MString"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.MString
                    Case "NString", "R_NString"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.NString
                    ' Five pointer spellings share one conversion; the wCAT variants further down
                    ' map to the same Pointer type.
                    Case "PointerART", "PointerREL", "R_Pointer", "PointerUSR", "R_PointerUSR"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.Pointer
                    ' R_ShortData has its own Case here but maps to Short exactly as the setter's
                    ' combined Case does, so the two tables agree.
                    Case "R_ShortData"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.Short
                    Case "Short", "R_Short"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.Short
                    Case "String", "R_String"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.String
                    Case "PredefinedIcon", "R_PredefinedIcon"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.Long
                    Case "DynamicColumn", "ColumnTemplateField"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.String
                    Case "DataPath", "R_DataPath"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.String
                    Case "Decimal", "R_Decimal"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.Decimal
                    ' All list kinds, pointer lists included, decode through the single VOList
                    ' conversion.
                    Case "VOList", "R_VOList", "PointerARTList", "PointerRELList", "R_PointerARTList", "R_PointerRELList"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.VOList
                    Case "Email"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.Email
                    Case "Enum"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.Enum
                    Case "Recipe", "R_Recipe"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.Recipe
                    Case "Password"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.Password
                        ' Joins the text forms of the four key fields and pads right with '0' to
                        ' 32 characters; for example, key values 12, 345, "AB" and "C" give
                        ' "12345ABC" followed by 24 zeros. PadRight never truncates, so a longer
                        ' join stays longer.
                        Dim vHead32 As String = String.Format("{0}{1}{2}{3}", fldPRPPR_ID, fldPointerId, fldPointerTable, fldPointerCd).PadRight(32, "0"c)
                        Dim vArray() As Byte = System.Text.Encoding.ASCII.GetBytes(vHead32)
                        ' With upper bound 32 this array has 33 elements, cutting a longer header
                        ' or zero-filling a shorter one; only its first 32 bytes are copied below.
                        ReDim Preserve vArray(32)
                        ' A fresh buffer of 32 header bytes followed by the stored bytes, so
                        ' fldLongValue itself is left unchanged; fldLongValue must not be Nothing
                        ' here, since its Length is read.
                        ReDim vByteArray(32 + fldLongValue.Length - 1)
                        System.Array.Copy(vArray, 0, vByteArray, 0, 32)
                        System.Array.Copy(fldLongValue, 0, vByteArray, 32, fldLongValue.Length)
                    Case "Guid"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.String
                    Case "PointerARTwCAT", "PointerRELwCAT"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.Pointer
                    ' ETA and R_ETA sit in separate Cases but both decode as Recipe.
                    Case "ETA"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.Recipe
                    Case "R_ETA"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.Recipe
                End Select

                ' The converter runs only when a conversion was chosen; otherwise the getter
                ' returns Nothing. The True and "F" arguments are passed unchanged for every type.
                If vConvType <> MibeVan.COMMON.GLBConvert.ConversionType.None Then
                    vValueObject = MibeVan.COMMON.GLBConvert.ConvertFromByteArray(vConvType, vByteArray, True, "F")
                End If

                ValueObject = vValueObject
            End Get
            Set(ByVal value As Object)
                ' Same uninitialized rule as the getter: an unmatched DataType leaves the enum's
                ' zero value.
                Dim vConvType As MibeVan.COMMON.GLBConvert.ConversionType
                Dim vArray() As Byte
                ' Starts as the caller's value; only the Password case replaces it before
                ' encoding.
                Dim vValueObject As Object = value

                Select Case DataType
                    Case "Boolean", "R_Boolean"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.Boolean
                    Case "ByteArray", "R_ByteArray"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.ByteArray
                    Case "Coordinate", "R_Coordinate"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.Coordinate
                    Case "DateCust", "R_DateCust"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.DateCust
                    Case "DateTime", "R_DateTime"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.DateTime
                    Case "Integer", "R_Integer"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.Integer
                    Case "LNString", "R_LNString"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.LNString
                    Case "Long", "R_Long"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.Long
                    Case "LString", "R_LString"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.LString
                    Case "MLNString", "R_MLNString"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.MLNString
                    Case "MLString", "R_MLString"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.MLString
                    Case "MNString", "R_MNString"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.MNString
                    Case "MString", "R_MString"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.MString
                    Case "NString", "R_NString"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.NString
                    Case "PointerART", "PointerREL", "R_Pointer", "PointerUSR", "R_PointerUSR"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.Pointer
                    Case "Short", "R_Short", "R_ShortData"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.Short
                    Case "String", "R_String"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.String
                    Case "PredefinedIcon", "R_PredefinedIcon"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.Long
                    Case "DynamicColumn", "ColumnTemplateField"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.String
                    Case "DataPath", "R_DataPath"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.String
                    Case "Decimal", "R_Decimal"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.Decimal
                    Case "VOList", "R_VOList", "PointerARTList", "PointerRELList", "R_PointerARTList", "R_PointerRELList"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.VOList
                    Case "Email"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.Email
                    Case "Enum"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.Enum
                    Case "Recipe", "R_Recipe"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.Recipe
                    Case "Password"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.Password
                        ' Builds the same key header as the getter; PadRight guarantees at least
                        ' 32 characters, so the Substring below cannot run short.
                        Dim vHead32 As String = String.Format("{0}{1}{2}{3}", fldPRPPR_ID, fldPointerId, fldPointerTable, fldPointerCd).PadRight(32, "0"c)
                        ' The header is cut to exactly 32 characters before the value's text is
                        ' appended; a Nothing value adds nothing, so the header alone is encoded.
                        vValueObject = vHead32.Substring(0, 32) + CStr(value)
                    Case "Guid"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.String
                    Case "PointerARTwCAT", "PointerRELwCAT"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.Pointer
                    Case "ETA"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.Recipe
                    Case "R_ETA"
                        vConvType = MibeVan.COMMON.GLBConvert.ConversionType.Recipe
                End Select

                ' When no conversion is chosen, both byte fields keep their previous bytes.
                If vConvType <> MibeVan.COMMON.GLBConvert.ConversionType.None Then
                    vArray = MibeVan.COMMON.GLBConvert.ConvertToByteArray(vConvType, vValueObject)
                    ' fldValue and fldLongValue receive the same array instance, so a later
                    ' in-place change to one shows in the other.
                    fldValue = vArray
                    fldLongValue = vArray
                End If

                ' These notifications fire even when no conversion ran and the bytes are
                ' unchanged.
                NotifyPropertyChanged("ValueObject")
                NotifyPropertyChanged("fldValue")
                NotifyPropertyChanged("fldLongValue")
            End Set
        End Property
#End Region

#Region "Methods"
        ''' <summary>
        ''' The order matters here. The key fields and DataType are copied before ValueObject,
        ''' because the ValueObject setter uses DataType to pick the conversion and the key fields
        ''' to build the password header. That assignment then re-encodes the value read from the
        ''' copied bytes and overwrites the fldValue and fldLongValue copied just above.
        ''' </summary>
        Public Overrides Function DeepClone() As TPRPPrpvaExt
            Dim uClone As New TPRPPrpvaExt()
            uClone.fldPRPPR_ID = Me.fldPRPPR_ID
            uClone.fldPointerTable = Me.fldPointerTable
            uClone.fldPointerCd = Me.fldPointerCd
            uClone.fldPointerId = Me.fldPointerId
            ' Array.Clone gives each byte field its own buffer, so the clone shares no array with
            ' the source; a Nothing array stays Nothing.
            uClone.fldValue = If(Me.fldValue Is Nothing, Nothing, DirectCast(Me.fldValue.Clone(), Byte()))
            uClone.fldLongValue = If(Me.fldLongValue Is Nothing, Nothing, DirectCast(Me.fldLongValue.Clone(), Byte()))
            uClone.fldDummy200 = Me.fldDummy200
            uClone.DataType = Me.DataType
            uClone.ValueObject = uClone.ValueObject
            Return uClone
        End Function
        ''' <summary>
        ''' Runs the base reset first, then empties DataType before clearing ValueObject, so the
        ''' setter matches no Case; whether it still encodes depends on the enum's zero value being
        ''' None, and its three change notifications fire either way.
        ''' </summary>
        Public Overrides Sub Clear()
            MyBase.Clear()
            DataType = String.Empty
            ValueObject = Nothing
        End Sub
        ''' <summary>
        ''' Returns a GLBReturnCode whose ReturnCode is set to -1 only when the outer block catches
        ''' an exception, and only then is pException filled; otherwise pException is left as the
        ''' caller passed it.
        ''' </summary>
        Public Function TryParse(ByRef pValueObject As Object, ByRef pException As WellaVan.GLBExceptionBase, Optional pDefaultValue As Object = Nothing) As WellaVan.GLBReturnCode
            Dim vReturn As New WellaVan.GLBReturnCode

            Try
                ' Cleared first, so a failing getter below leaves Nothing rather than the caller's
                ' earlier value.
                pValueObject = Nothing

                ' Any exception from the getter is swallowed here and treated like a Nothing
                ' result, so it never reaches the outer Catch or changes the return code.
                Try
                    pValueObject = Me.ValueObject
                Catch ex As Exception
                End Try

                ' Fallback order: the decoded value, then pDefaultValue, then a per-type default
                ' chosen from DataType.
                If Not (pValueObject Is Nothing) Then
                    'OK
                ElseIf Not (pDefaultValue Is Nothing) Then
                    pValueObject = pDefaultValue
                Else
                    ' Numeric kinds get CType(0, Object), which boxes an Integer 0 whatever the
                    ' DataType, so a caller expecting Long, Short or Decimal must still convert;
                    ' date kinds get the default Date, midnight on 1 January of year 1.
                    Select Case DataType
                        Case "Boolean", "R_Boolean"
                            pValueObject = CType(False, Object)
                        ' ByteArray is the only listed kind whose fallback is still Nothing.
                        Case "ByteArray", "R_ByteArray"
                            pValueObject = Nothing
                        Case "Coordinate", "R_Coordinate"
                            pValueObject = CType(0, Object)
                        Case "DateCust", "R_DateCust"
                            pValueObject = CType(Nothing, Date)
                        Case "DateTime", "R_DateTime"
                            pValueObject = CType(Nothing, Date)
                        Case "Integer", "R_Integer"
                            pValueObject = CType(0, Object)
                        Case "Long", "R_Long"
                            pValueObject = CType(0, Object)
                        Case "R_ShortData"
                            pValueObject = CType(0, Object)
                        Case "Short", "R_Short"
                            pValueObject = CType(0, Object)
                        Case "PredefinedIcon", "R_PredefinedIcon"
                            pValueObject = CType(0, Object)
                        Case "Decimal", "R_Decimal"
                            pValueObject = CType(0, Object)
                        ' Every other kind, including strings, pointers, lists, passwords and an
                        ' empty or Nothing DataType, falls back to an empty string.
                        Case Else
                            pValueObject = String.Empty
                    End Select
                End If
            Catch ex As Exception
                ' The exception is wrapped for the caller instead of rethrown; vReturn is still
                ' returned below.
                pException = New WellaVan.GLBExceptionBase(ex)
                vReturn.ReturnCode = -1
            End Try

            Return vReturn
        End Function
#End Region

    End Class

End Namespace
