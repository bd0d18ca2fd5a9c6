' Parameter value item that keeps its value as bytes in fldValue and exposes it decoded through
' flxValueObject, using the converter chosen by flxDataType. Because both directions use that
' type, flxDataType must be set before flxValueObject is read or written; a type of 0 turns
' conversion off. DeepClone and Clear rely on this order. The two collection classes only forward
' construction to their bases.
Imports MibeVan.COMMON.GLBConvert
Imports LyPAR_TYPES.ENUMS
Imports LyPAR_TYPES.TYPES.ADMINISTRATION

Namespace EXT
<Serializable> _
Public Class TPARPARVAExt
    Inherits LyPAR_TYPES.BASE.TPARPARVABase

#Region "Fields/Properties and typed Notifications"

    Public Property flxDataType As ConversionType
        Get
            Return pvflxDataType
        End Get
        Set(value As ConversionType)
            pvflxDataType = value
            NotifyPropertyChanged("flxDataType")
            ' The decoded value depends on the type, so its binding is refreshed too.
            NotifyPropertyChanged("flxValueObject")
        End Set
    End Property
    Private pvflxDataType As ConversionType


    Public Property flxDisplayDataType As TPARDisplayDataTypeEnum
        Get
            Return pvflxDisplayDataType
        End Get
        Set(value As TPARDisplayDataTypeEnum)
            pvflxDisplayDataType = value
            NotifyPropertyChanged("flxDisplayDataType")
        End Set
    End Property
    Private pvflxDisplayDataType As TPARDisplayDataTypeEnum



    ''' <summary>
    ''' For NullableBinary, the text of fldDomainUid followed by fldParameterId becomes a 32-byte
    ''' header in front of fldValue before decoding. Text longer than 32 characters is cut to 32.
    ''' Text of 10 characters is padded with '0' up to 32.
    ''' </summary>
    Public Property flxValueObject() As Object
        Get
            Dim pfldvalue As Object = Nothing
            Dim pfldBytevalue As Byte() = fldValue
            If flxDataType = ConversionType.NullableBinary Then
                Dim tempName As String = String.Format("{0}{1}", fldDomainUid.ToString(), fldParameterId.ToString()).PadRight(32, "0"c)
                Dim tempNameArray As Byte() = System.Text.Encoding.ASCII.GetBytes(tempName)
                ' Resizes to 33 bytes, padding or cutting the ASCII header; only the first 32 are
                ' copied below.
                ReDim Preserve tempNameArray(32)
                ' The buffer is the header plus the stored bytes: with a 5-byte fldValue it holds
                ' 37 bytes, header at 0 to 31 and value at 32 to 36.
                pfldBytevalue = New Byte(32 + Me.fldValue.Length - 1) {}
                Array.Copy(tempNameArray, 0, pfldBytevalue, 0, 32)
                Array.Copy(fldValue, 0, pfldBytevalue, 32, fldValue.Length)
            End If
            ' With type 0 no conversion is done and the getter returns Nothing.
            If flxDataType <> 0 Then
                pfldvalue = ConvertFromByteArray(flxDataType, pfldBytevalue, True, "F")
            End If
            Return pfldvalue
        End Get
        Set(value As Object)
            Dim pfldBytevalue As Byte() = Nothing

            Dim pClientData As String
            Dim pClientShortName As String

            Dim inputValue As Object = value

            If flxDataType = ConversionType.NullableBinary Then
                pClientShortName = String.Format("{0}{1}", fldDomainUid.ToString(), fldParameterId.ToString()).PadRight(32, "0"c)
                ' For this type the value must be a String; the header is cut to exactly 32
                ' characters and prefixed, and the combined text is converted to bytes.
                pClientData = pClientShortName.Substring(0, 32) + CType(value, String)
                inputValue = pClientData
            End If

            ' With type 0, fldValue is left unchanged, but both notifications below are still
            ' raised.
            If flxDataType <> 0 Then
                pfldBytevalue = ConvertToByteArray(flxDataType, inputValue)
                fldValue = pfldBytevalue
            End If
            NotifyPropertyChanged("flxValueObject")
            NotifyPropertyChanged("fldValue")

        End Set
    End Property

    Public Property flxTPARParameterOptionCollObs() As TPARParameterOptionCollObsType
        Get
            Return pvflxTPARParameterOptionCollObs
        End Get
        Set(value As TPARParameterOptionCollObsType)
            pvflxTPARParameterOptionCollObs = value
            NotifyPropertyChanged("flxTPARParameterOptionCollObs")
        End Set
    End Property
    Private pvflxTPARParameterOptionCollObs As TPARParameterOptionCollObsType

#End Region

    Public Overrides Function DeepClone() As TPARPARVAExt
        Dim _clone As New TPARPARVAExt
        ' Replaces the new instance with the base clone. The type is copied before the value so
        ' the setter encodes with the right converter, and the decoded value is written back into
        ' the clone's fldValue. The option collection must be set; its deep copy is not shared
        ' with the original.
        _clone = MyBase.DeepClone()
        _clone.flxDataType = Me.flxDataType
        _clone.flxDisplayDataType = Me.flxDisplayDataType
        _clone.flxValueObject = Me.flxValueObject
        _clone.flxTPARParameterOptionCollObs = Me.flxTPARParameterOptionCollObs.DeepClone
        Return _clone
    End Function

    Public Overrides Sub Clear()
        MyBase.Clear()
        flxDisplayDataType = TPARDisplayDataTypeEnum.Undefined
        ' The type is reset before the value so that assigning Nothing skips conversion and only
        ' raises notifications.
        flxDataType = 0
        flxValueObject = Nothing
        ' A new empty option collection is assigned; holders of the old one keep its items.
        flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
    End Sub

End Class

<Serializable> _
Public Class TPARPARVACollExt
    Inherits LyPAR_TYPES.BASE.TPARPARVACollBase

    Public Sub New()
        MyBase.New()
    End Sub

End Class
<Serializable> _
Public Class TPARPARVACollObsExt
    Inherits LyPAR_TYPES.BASE.TPARPARVACollObsBase

    Public Sub New()
        MyBase.New()

    End Sub
End Class

End Namespace
