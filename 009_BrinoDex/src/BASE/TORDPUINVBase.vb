Imports WellaVan
Imports BrinoDex.EXT
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO

Namespace BASE
<Serializable()>
Public Class TORDPUINVBase
    Inherits GLBTypeBase


#Region "Variables definition"

    ''' <summary>
    ''' Backing fields for the fld properties below; the methods in this class read and write them
    ''' through those properties, so each change goes through NotifyPropertyChanged.
    ''' </summary>
    Private pvDocumentSupplier As String
    Private pvDocumentId As Long
    Private pvDateTimeDocument As DateTime
    Private pvSupplPointerTable As String
    Private pvSupplPointerCd As String
    Private pvSupplPointerId As Long
    Private pvPurchOrderCategoryId As Long
    Private pvPurchOrderId As Long
    Private pvPurchOrderLine As Integer
    Private pvQuantityInvoiced As Decimal
    Private pvNetPrice As Decimal
    Private pvFlagSet1 As Integer
    ''' <summary>
    ''' BinaryFormatter skips this field, so ToByteArray never carries its value; the text format
    ''' from Serialize still includes it as its last piece.
    ''' </summary>
    <NonSerialized()> Private pvDUMMY_150 As String
#End Region

#Region "Property definition"

    ''' <summary>
    ''' Each setter stores the value and passes its own name to NotifyPropertyChanged without
    ''' comparing first, so an unchanged value still notifies.
    ''' </summary>
    Public Overridable Property fldDocumentSupplier As String
        Get
            Return pvDocumentSupplier
        End Get
        Set (value As String)
            pvDocumentSupplier = value
            NotifyPropertyChanged("fldDocumentSupplier")
        End Set
    End Property

    Public Overridable Property fldDocumentId As Long
        Get
            Return pvDocumentId
        End Get
        Set (value As Long)
            pvDocumentId = value
            NotifyPropertyChanged("fldDocumentId")
        End Set
    End Property

    Public Overridable Property fldDateTimeDocument As DateTime
        Get
            Return pvDateTimeDocument
        End Get
        Set (value As DateTime)
            pvDateTimeDocument = value
            NotifyPropertyChanged("fldDateTimeDocument")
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

    Public Overridable Property fldPurchOrderCategoryId As Long
        Get
            Return pvPurchOrderCategoryId
        End Get
        Set (value As Long)
            pvPurchOrderCategoryId = value
            NotifyPropertyChanged("fldPurchOrderCategoryId")
        End Set
    End Property

    Public Overridable Property fldPurchOrderId As Long
        Get
            Return pvPurchOrderId
        End Get
        Set (value As Long)
            pvPurchOrderId = value
            NotifyPropertyChanged("fldPurchOrderId")
        End Set
    End Property

    Public Overridable Property fldPurchOrderLine As Integer
        Get
            Return pvPurchOrderLine
        End Get
        Set (value As Integer)
            pvPurchOrderLine = value
            NotifyPropertyChanged("fldPurchOrderLine")
        End Set
    End Property

    Public Overridable Property fldQuantityInvoiced As Decimal
        Get
            Return pvQuantityInvoiced
        End Get
        Set (value As Decimal)
            pvQuantityInvoiced = value
            NotifyPropertyChanged("fldQuantityInvoiced")
        End Set
    End Property

    Public Overridable Property fldNetPrice As Decimal
        Get
            Return pvNetPrice
        End Get
        Set (value As Decimal)
            pvNetPrice = value
            NotifyPropertyChanged("fldNetPrice")
        End Set
    End Property

    Public Overridable Property fldFlagSet1 As Integer
        Get
            Return pvFlagSet1
        End Get
        Set (value As Integer)
            pvFlagSet1 = value
            NotifyPropertyChanged("fldFlagSet1")
        End Set
    End Property

    Public Overridable Property fldDUMMY_150 As String
        Get
            Return pvDUMMY_150
        End Get
        Set (value As String)
            pvDUMMY_150 = value
            NotifyPropertyChanged("fldDUMMY_150")
        End Set
    End Property


#End Region

#Region "Custom Public Methods"
    ''' <summary>
    ''' Resets each field through its setter, raising a notification per field; strings become empty
    ''' rather than Nothing, numbers 0, the date DateTime.MinValue.
    ''' </summary>
    Public Overrides Sub Clear()
        fldDocumentSupplier = String.Empty
        fldDocumentId = 0
        fldDateTimeDocument = Nothing
        fldSupplPointerTable = String.Empty
        fldSupplPointerCd = String.Empty
        fldSupplPointerId = 0
        fldPurchOrderCategoryId = 0
        fldPurchOrderId = 0
        fldPurchOrderLine = 0
        fldQuantityInvoiced = 0
        fldNetPrice = 0
        fldFlagSet1 = 0
        fldDUMMY_150 = String.Empty
    End Sub

    ''' <summary>
    ''' MemberwiseClone copies every field, including the base class's; the cast succeeds only when
    ''' the runtime object is a TORDPUINVExt, otherwise it throws InvalidCastException.
    ''' </summary>
    Public Overridable Function ShallowClone() As TORDPUINVExt
        Return CType (Me.MemberwiseClone(), TORDPUINVExt)
    End Function

    ''' <summary>
    ''' Copies the thirteen values into a new TORDPUINVExt; all are strings or value types, so the
    ''' copy changes independently, but base class state is not carried over.
    ''' </summary>
    Public Overridable Function DeepClone() As TORDPUINVExt
        Dim coll As New TORDPUINVExt()
        coll.fldDocumentSupplier = fldDocumentSupplier
        coll.fldDocumentId = fldDocumentId
        coll.fldDateTimeDocument = fldDateTimeDocument
        coll.fldSupplPointerTable = fldSupplPointerTable
        coll.fldSupplPointerCd = fldSupplPointerCd
        coll.fldSupplPointerId = fldSupplPointerId
        coll.fldPurchOrderCategoryId = fldPurchOrderCategoryId
        coll.fldPurchOrderId = fldPurchOrderId
        coll.fldPurchOrderLine = fldPurchOrderLine
        coll.fldQuantityInvoiced = fldQuantityInvoiced
        coll.fldNetPrice = fldNetPrice
        coll.fldFlagSet1 = fldFlagSet1
        coll.fldDUMMY_150 = fldDUMMY_150

        Return coll
    End Function

    ''' <summary>
    ''' Writes thirteen values in the fixed order Deserialize reads them, joined by "|@|", leaving
    ''' twelve delimiters after truncation. A Nothing string concatenates as empty; a value
    ''' containing "|@|" would shift every later field on reading.
    ''' </summary>
    Public Overridable Function Serialize() As String
        Dim pString As String = String.Empty

        pString &= fldDocumentSupplier &  "|@|"
        pString &= fldDocumentId.ToString &  "|@|"
        pString &= fldDateTimeDocument.ToString &  "|@|"
        pString &= fldSupplPointerTable &  "|@|"
        pString &= fldSupplPointerCd &  "|@|"
        pString &= fldSupplPointerId.ToString &  "|@|"
        pString &= fldPurchOrderCategoryId.ToString &  "|@|"
        pString &= fldPurchOrderId.ToString &  "|@|"
        pString &= fldPurchOrderLine.ToString &  "|@|"
        ' Decimal and date text follows the current culture, e.g. the decimal separator, and
        ' Deserialize converts it back the same way, so both ends need the same culture.
        pString &= fldQuantityInvoiced.ToString &  "|@|"
        pString &= fldNetPrice.ToString &  "|@|"
        pString &= fldFlagSet1.ToString &  "|@|"
        pString &= fldDUMMY_150 &  "|@|"

        ' Truncate by last '|@|' delimiter
        pString = pString.Remove(pString.Length-3)

        Return pString
    End Function

    ''' <summary>
    ''' Overwrites this object's fields and returns this same instance. Fewer than thirteen pieces
    ''' makes words(n) throw IndexOutOfRangeException; extra pieces are ignored.
    ''' </summary>
    Public Overridable Function Deserialize(pString As String) As TORDPUINVExt
        Dim words() As String = Split(pString, "|@|")

        fldDocumentSupplier = words(0)
        fldDocumentId = words(1)
        fldDateTimeDocument = words(2)
        fldSupplPointerTable = words(3)
        fldSupplPointerCd = words(4)
        fldSupplPointerId = words(5)
        fldPurchOrderCategoryId = words(6)
        fldPurchOrderId = words(7)
        ' Implicit conversions to Integer, Long, Decimal and DateTime throw on unparsable or
        ' out-of-range text, leaving earlier fields already changed.
        fldPurchOrderLine = words(8)
        fldQuantityInvoiced = words(9)
        fldNetPrice = words(10)
        fldFlagSet1 = words(11)
        fldDUMMY_150 = words(12)

        Return Me
    End Function

    ''' <summary>
    ''' Runs after BinaryFormatter has filled the object. Since pvDUMMY_150 is NonSerialized it
    ''' always arrives as Nothing, so this sets the String.Empty that Clear also uses.
    ''' </summary>
    <OnDeserialized()> Public Sub OnDeserializedMethod(ByVal context As StreamingContext)
        'This method allows to deserialize objects or collections of previous versions, without the field that is added
        If fldDUMMY_150 Is Nothing Then
            fldDUMMY_150 = String.Empty
        End If
    End Sub

      ''' <summary>
      ''' Ignores this instance and returns a new object built from the bytes; if they hold another
      ''' type, CType throws InvalidCastException. Using disposes the stream even though Return
      ''' exits inside it.
      ''' </summary>
      Public Overridable Function FromByteArray(pByteArray As Byte()) As TORDPUINVExt
        Dim formatter As BinaryFormatter = New BinaryFormatter()

        Using stream As MemoryStream = New MemoryStream(pByteArray)
            stream.Position = 0
            Return CType(formatter.Deserialize(stream), TORDPUINVExt)
        End Using
    End Function

    ''' <summary>
    ''' Writes this object and the serializable state it reaches, minus fldDUMMY_150; ToArray copies
    ''' every written byte regardless of stream position.
    ''' </summary>
    Public Function ToByteArray() As Byte()
        Dim formatter As BinaryFormatter = New BinaryFormatter()

        Using stream As MemoryStream = New MemoryStream()
            formatter.Serialize(stream, Me)

            Return stream.ToArray()
        End Using
    End Function

#End Region

End Class

End Namespace
