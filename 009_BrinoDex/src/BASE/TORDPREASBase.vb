Imports WellaVan
Imports BrinoDex.EXT

Namespace BASE
<Serializable()>
Public Class TORDPREASBase
    Inherits GLBTypeBase


#Region "Variables definition"

    ''' <summary>
    ''' Backing fields for the fld properties below; the methods in this class read and write them
    ''' through those properties, so each change goes through NotifyPropertyChanged.
    ''' </summary>
    Private pvBrand As String
    Private pvSupplPointerTable As String
    Private pvSupplPointerCd As String
    Private pvSupplPointerId As Long
    ''' <summary>
    ''' DateTime fields start at DateTime.MinValue, which is also what Clear stores when it assigns
    ''' Nothing.
    ''' </summary>
    Private pvETADateTimeStart As DateTime
    Private pvETADateTimeEnd As DateTime
    Private pvDUMMY_20 As String
#End Region

#Region "Property definition"

    ''' <summary>
    ''' Each setter stores the value and then passes its own property name to NotifyPropertyChanged.
    ''' There is no equality check, so assigning an unchanged value still raises the notification.
    ''' </summary>
    Public Overridable Property fldBrand As String
        Get
            Return pvBrand
        End Get
        Set (value As String)
            pvBrand = value
            NotifyPropertyChanged("fldBrand")
        End Set
    End Property

    Public Overridable Property fldSupplPointerTable As String
        Get
            Return pvSupplPointerTable
        End Get
        Set (value As String)
            pvSupplPointerTable = value
            NotifyPropertyChanged("fldSupplPointerTable")
        End Set
    End Property

    Public Overridable Property fldSupplPointerCd As String
        Get
            Return pvSupplPointerCd
        End Get
        Set (value As String)
            pvSupplPointerCd = value
            NotifyPropertyChanged("fldSupplPointerCd")
        End Set
    End Property

    Public Overridable Property fldSupplPointerId As Long
        Get
            Return pvSupplPointerId
        End Get
        Set (value As Long)
            pvSupplPointerId = value
            NotifyPropertyChanged("fldSupplPointerId")
        End Set
    End Property

    Public Overridable Property fldETADateTimeStart As DateTime
        Get
            Return pvETADateTimeStart
        End Get
        Set (value As DateTime)
            pvETADateTimeStart = value
            NotifyPropertyChanged("fldETADateTimeStart")
        End Set
    End Property

    Public Overridable Property fldETADateTimeEnd As DateTime
        Get
            Return pvETADateTimeEnd
        End Get
        Set (value As DateTime)
            pvETADateTimeEnd = value
            NotifyPropertyChanged("fldETADateTimeEnd")
        End Set
    End Property

    Public Overridable Property fldDUMMY_20 As String
        Get
            Return pvDUMMY_20
        End Get
        Set (value As String)
            pvDUMMY_20 = value
            NotifyPropertyChanged("fldDUMMY_20")
        End Set
    End Property


#End Region

#Region "Custom Public Methods"
    ''' <summary>
    ''' Resets each field through its setter, so every reset raises a notification; strings become
    ''' empty rather than Nothing, numbers 0, dates DateTime.MinValue.
    ''' </summary>
    Public Overrides Sub Clear()
        fldBrand = String.Empty
        fldSupplPointerTable = String.Empty
        fldSupplPointerCd = String.Empty
        fldSupplPointerId = 0
        fldETADateTimeStart = Nothing
        fldETADateTimeEnd = Nothing
        fldDUMMY_20 = String.Empty
    End Sub

    ''' <summary>
    ''' MemberwiseClone copies every field, including the base class's; the cast succeeds only when
    ''' the runtime object is a TORDPREASExt, otherwise it throws InvalidCastException.
    ''' </summary>
    Public Overridable Function ShallowClone() As TORDPREASExt
        Return CType (Me.MemberwiseClone(), TORDPREASExt)
    End Function

    ''' <summary>
    ''' Copies the seven values into a new TORDPREASExt through its setters; all are strings or
    ''' value types, so the copy can change independently, but base class state is not carried over.
    ''' </summary>
    Public Overridable Function DeepClone() As TORDPREASExt
        Dim coll As New TORDPREASExt()
        coll.fldBrand = fldBrand
        coll.fldSupplPointerTable = fldSupplPointerTable
        coll.fldSupplPointerCd = fldSupplPointerCd
        coll.fldSupplPointerId = fldSupplPointerId
        coll.fldETADateTimeStart = fldETADateTimeStart
        coll.fldETADateTimeEnd = fldETADateTimeEnd
        coll.fldDUMMY_20 = fldDUMMY_20

        Return coll
    End Function

    ''' <summary>
    ''' Writes the seven values in the fixed order Deserialize reads them, joined by "|@|", e.g.
    ''' "B|@|T|@|C|@|5|@|start|@|end|@|X". A Nothing string concatenates as empty text. A value
    ''' containing "|@|" would shift every later field on reading.
    ''' </summary>
    Public Overridable Function Serialize() As String
        Dim pString As String = String.Empty

        pString &= fldBrand &  "|@|"
        pString &= fldSupplPointerTable &  "|@|"
        pString &= fldSupplPointerCd &  "|@|"
        ' Numbers and dates are written with culture-dependent ToString and read back by implicit
        ' conversion, so both ends need the same culture.
        pString &= fldSupplPointerId.ToString &  "|@|"
        pString &= fldETADateTimeStart.ToString &  "|@|"
        pString &= fldETADateTimeEnd.ToString &  "|@|"
        pString &= fldDUMMY_20 &  "|@|"

        ' Truncate by last '|@|' delimiter
        pString = pString.Remove(pString.Length-3)

        Return pString
    End Function

    ''' <summary>
    ''' Overwrites this object's fields and returns this same instance. Fewer than seven pieces
    ''' makes words(n) throw IndexOutOfRangeException; extra pieces are ignored.
    ''' </summary>
    Public Overridable Function Deserialize(pString As String) As TORDPREASExt
        Dim words() As String = Split(pString, "|@|")

        fldBrand = words(0)
        fldSupplPointerTable = words(1)
        fldSupplPointerCd = words(2)
        ' Implicit conversion to Long and DateTime throws InvalidCastException on unparsable text,
        ' leaving the fields assigned above already changed.
        fldSupplPointerId = words(3)
        fldETADateTimeStart = words(4)
        fldETADateTimeEnd = words(5)
        fldDUMMY_20 = words(6)

        Return Me
    End Function

    Public Function FillStruct() As STRUCT.TORDPREASStruct
        Dim pEntity As New STRUCT.TORDPREASStruct()

        pEntity.fldBrand = fldBrand
        pEntity.fldSupplPointerTable = fldSupplPointerTable
        pEntity.fldSupplPointerCd = fldSupplPointerCd
        pEntity.fldSupplPointerId = fldSupplPointerId
        pEntity.fldETADateTimeStart = fldETADateTimeStart
        pEntity.fldETADateTimeEnd = fldETADateTimeEnd
        pEntity.fldDUMMY_20 = fldDUMMY_20

        Return pEntity
    End Function

    Public Sub FillType(pTORDPREASStruct As STRUCT.TORDPREASStruct)

        fldBrand = pTORDPREASStruct.fldBrand
        fldSupplPointerTable = pTORDPREASStruct.fldSupplPointerTable
        fldSupplPointerCd = pTORDPREASStruct.fldSupplPointerCd
        fldSupplPointerId = pTORDPREASStruct.fldSupplPointerId
        fldETADateTimeStart = pTORDPREASStruct.fldETADateTimeStart
        fldETADateTimeEnd = pTORDPREASStruct.fldETADateTimeEnd
        fldDUMMY_20 = pTORDPREASStruct.fldDUMMY_20

    End Sub

    ''' <summary>
    ''' Late-bound member access: any target with these seven settable members works, and a missing
    ''' member fails only at runtime.
    ''' </summary>
    Public Sub FillStructThrift(ByRef pTORDPREASStruct As Object)


        pTORDPREASStruct.fldBrand = fldBrand
        pTORDPREASStruct.fldSupplPointerTable = fldSupplPointerTable
        pTORDPREASStruct.fldSupplPointerCd = fldSupplPointerCd
        pTORDPREASStruct.fldSupplPointerId = fldSupplPointerId
        pTORDPREASStruct.fldETADateTimeStart = fldETADateTimeStart
        pTORDPREASStruct.fldETADateTimeEnd = fldETADateTimeEnd
        pTORDPREASStruct.fldDUMMY_20 = fldDUMMY_20

    End Sub

    ''' <summary>
    ''' Reads the seven members late-bound and converts them to the property types at runtime,
    ''' raising one notification per field.
    ''' </summary>
    Public Sub FillTypeThrift(pTORDPREASStruct As Object)
        fldBrand = pTORDPREASStruct.fldBrand
        fldSupplPointerTable = pTORDPREASStruct.fldSupplPointerTable
        fldSupplPointerCd = pTORDPREASStruct.fldSupplPointerCd
        fldSupplPointerId = pTORDPREASStruct.fldSupplPointerId
        fldETADateTimeStart = pTORDPREASStruct.fldETADateTimeStart
        fldETADateTimeEnd = pTORDPREASStruct.fldETADateTimeEnd
        fldDUMMY_20 = pTORDPREASStruct.fldDUMMY_20
    End Sub

#End Region

End Class

End Namespace
