Imports WellaVan
Namespace BASE
''' <summary>
''' Holds one record's fields as properties and converts them to and from two forms: a
''' "|@|"-delimited text in a fixed field order, and a BinaryFormatter byte array. Each setter
''' stores the value and then calls the base NotifyPropertyChanged with its own property name, with
''' no equality check, so every assignment notifies, even of an unchanged value.
''' </summary>
<Serializable()> _
Public Class TINVINVHD2Base
    Inherits GLBTypeBase

#Region "Constructor"
    Public Sub New()
        MyBase.New()
    End Sub
#End Region
#Region "Class properties"

    Private pvInvoiceId As Long
    Public Overridable Property fldInvoiceId() As Long
        Get
            Return pvInvoiceId
        End Get
        Set(ByVal value As Long)
            pvInvoiceId = value
            MyBase.NotifyPropertyChanged("fldInvoiceId")
        End Set
    End Property
    Private pvInvoiceNr As String
    Public Overridable Property fldInvoiceNr() As String
        Get
            Return pvInvoiceNr
        End Get
        Set(ByVal value As String)
            pvInvoiceNr = value
            MyBase.NotifyPropertyChanged("fldInvoiceNr")
        End Set
    End Property
    Private pvTBL_INVTY00 As Long
    Public Overridable Property fldTBL_INVTY00() As Long
        Get
            Return pvTBL_INVTY00
        End Get
        Set(ByVal value As Long)
            pvTBL_INVTY00 = value
            MyBase.NotifyPropertyChanged("fldTBL_INVTY00")
        End Set
    End Property
    Private pvRELCustPointerTable As String
    Public Overridable Property fldRELCustPointerTable() As String
        Get
            Return pvRELCustPointerTable
        End Get
        Set(ByVal value As String)
            pvRELCustPointerTable = value
            MyBase.NotifyPropertyChanged("fldRELCustPointerTable")
        End Set
    End Property
    Private pvRELCustPointerCd As String
    Public Overridable Property fldRELCustPointerCd() As String
        Get
            Return pvRELCustPointerCd
        End Get
        Set(ByVal value As String)
            pvRELCustPointerCd = value
            MyBase.NotifyPropertyChanged("fldRELCustPointerCd")
        End Set
    End Property
    Private pvRELCustPointerId As Long
    Public Overridable Property fldRELCustPointerId() As Long
        Get
            Return pvRELCustPointerId
        End Get
        Set(ByVal value As Long)
            pvRELCustPointerId = value
            MyBase.NotifyPropertyChanged("fldRELCustPointerId")
        End Set
    End Property
    Private pvTBL_INVST00 As Long
    Public Overridable Property fldTBL_INVST00() As Long
        Get
            Return pvTBL_INVST00
        End Get
        Set(ByVal value As Long)
            pvTBL_INVST00 = value
            MyBase.NotifyPropertyChanged("fldTBL_INVST00")
        End Set
    End Property
    Private pvTotalExclVat As Decimal
    Public Overridable Property fldTotalExclVat() As Decimal
        Get
            Return pvTotalExclVat
        End Get
        Set(ByVal value As Decimal)
            pvTotalExclVat = value
            MyBase.NotifyPropertyChanged("fldTotalExclVat")
        End Set
    End Property
    Private pvTotalInclVat As Decimal
    Public Overridable Property fldTotalInclVat() As Decimal
        Get
            Return pvTotalInclVat
        End Get
        Set(ByVal value As Decimal)
            pvTotalInclVat = value
            MyBase.NotifyPropertyChanged("fldTotalInclVat")
        End Set
    End Property
    Private pvTotalDiscount As Decimal
    Public Overridable Property fldTotalDiscount() As Decimal
        Get
            Return pvTotalDiscount
        End Get
        Set(ByVal value As Decimal)
            pvTotalDiscount = value
            MyBase.NotifyPropertyChanged("fldTotalDiscount")
        End Set
    End Property
    Private pvTotalVat As Decimal
    Public Overridable Property fldTotalVat() As Decimal
        Get
            Return pvTotalVat
        End Get
        Set(ByVal value As Decimal)
            pvTotalVat = value
            MyBase.NotifyPropertyChanged("fldTotalVat")
        End Set
    End Property
    Private pvInvoiceDate As Date
    Public Overridable Property fldInvoiceDate() As Date
        Get
            Return pvInvoiceDate
        End Get
        Set(ByVal value As Date)
            pvInvoiceDate = value
            MyBase.NotifyPropertyChanged("fldInvoiceDate")
        End Set
    End Property
    Private pvPaymentDate As Date
    Public Overridable Property fldPaymentDate() As Date
        Get
            Return pvPaymentDate
        End Get
        Set(ByVal value As Date)
            pvPaymentDate = value
            MyBase.NotifyPropertyChanged("fldPaymentDate")
        End Set
    End Property
    Private pvExpireDate As Date
    Public Overridable Property fldExpireDate() As Date
        Get
            Return pvExpireDate
        End Get
        Set(ByVal value As Date)
            pvExpireDate = value
            MyBase.NotifyPropertyChanged("fldExpireDate")
        End Set
    End Property
    Private pvExported As String
    Public Overridable Property fldExported() As String
        Get
            Return pvExported
        End Get
        Set(ByVal value As String)
            pvExported = value
            MyBase.NotifyPropertyChanged("fldExported")
        End Set
    End Property
    Private pvExportId As Long
    Public Overridable Property fldExportId() As Long
        Get
            Return pvExportId
        End Get
        Set(ByVal value As Long)
            pvExportId = value
            MyBase.NotifyPropertyChanged("fldExportId")
        End Set
    End Property
    Private pvExportDateTime As Date
    Public Overridable Property fldExportDateTime() As Date
        Get
            Return pvExportDateTime
        End Get
        Set(ByVal value As Date)
            pvExportDateTime = value
            MyBase.NotifyPropertyChanged("fldExportDateTime")
        End Set
    End Property
    Private pvPaymentType As Short
    Public Overridable Property fldPaymentType() As Short
        Get
            Return pvPaymentType
        End Get
        Set(ByVal value As Short)
            pvPaymentType = value
            MyBase.NotifyPropertyChanged("fldPaymentType")
        End Set
    End Property
    Private pvPaymentNotice As String
    Public Overridable Property fldPaymentNotice() As String
        Get
            Return pvPaymentNotice
        End Get
        Set(ByVal value As String)
            pvPaymentNotice = value
            MyBase.NotifyPropertyChanged("fldPaymentNotice")
        End Set
    End Property
    Private pvTransactionType As Short
    Public Overridable Property fldTransactionType() As Short
        Get
            Return pvTransactionType
        End Get
        Set(ByVal value As Short)
            pvTransactionType = value
            MyBase.NotifyPropertyChanged("fldTransactionType")
        End Set
    End Property
    Private pvCurrency As String
    Public Overridable Property fldCurrency() As String
        Get
            Return pvCurrency
        End Get
        Set(ByVal value As String)
            pvCurrency = value
            MyBase.NotifyPropertyChanged("fldCurrency")
        End Set
    End Property
    Private pvTBL_CATEG_ID As Long
    Public Overridable Property fldTBL_CATEG_ID() As Long
        Get
            Return pvTBL_CATEG_ID
        End Get
        Set(ByVal value As Long)
            pvTBL_CATEG_ID = value
            MyBase.NotifyPropertyChanged("fldTBL_CATEG_ID")
        End Set
    End Property
    Private pvFlagSet1 As Long
    Public Overridable Property fldFlagSet1() As Long
        Get
            Return pvFlagSet1
        End Get
        Set(ByVal value As Long)
            pvFlagSet1 = value
            MyBase.NotifyPropertyChanged("fldFlagSet1")
        End Set
    End Property
    Private pvUserId As Long
    Public Overridable Property fldUserId() As Long
        Get
            Return pvUserId
        End Get
        Set(ByVal value As Long)
            pvUserId = value
            MyBase.NotifyPropertyChanged("fldUserId")
        End Set
    End Property
    ''' <summary>
    ''' NonSerialized keeps this field out of the ToByteArray output, so after FromByteArray it
    ''' arrives as Nothing until OnDeserializedMethod resets it. The text form from Serialize still
    ''' carries it as its last field.
    ''' </summary>
    <NonSerialized()> _
    Private pvDummy_84 As String
    Public Overridable Property fldDummy_84() As String
        Get
            Return pvDummy_84
        End Get
        Set(ByVal value As String)
            pvDummy_84 = value
            MyBase.NotifyPropertyChanged("fldDummy_84")
        End Set
    End Property

#End Region
#Region "Framework required procedures"
    ''' <summary>
    ''' Resets each property declared here through its setter, so one change notification is raised
    ''' per property. Strings become String.Empty and numbers zero.
    ''' </summary>
    Public Overrides Sub Clear()
        fldInvoiceId = 0
        fldInvoiceNr = String.Empty
        fldTBL_INVTY00 = 0
        fldRELCustPointerTable = String.Empty
        fldRELCustPointerCd = String.Empty
        fldRELCustPointerId = 0
        fldTBL_INVST00 = 0
        fldTotalExclVat = 0D
        fldTotalInclVat = 0D
        fldTotalDiscount = 0D
        fldTotalVat = 0D
        ' Nothing assigned to a Date gives DateTime.MinValue (1 January 0001), not a null, and
        ' Serialize then writes it as ordinary date text.
        fldInvoiceDate = Nothing
        fldPaymentDate = Nothing
        fldExpireDate = Nothing
        fldExported = String.Empty
        fldExportId = 0
        fldExportDateTime = Nothing
        fldPaymentType = 0
        fldPaymentNotice = String.Empty
        fldTransactionType = 0
        fldCurrency = String.Empty
        fldTBL_CATEG_ID = 0
        fldFlagSet1 = 0
        fldUserId = 0
        fldDummy_84 = String.Empty
    End Sub
    ''' <summary>
    ''' MemberwiseClone copies all fields at once, inherited ones included, and raises no
    ''' notifications. The cast throws InvalidCastException unless the runtime type is TINVINVHD2Ext
    ''' or a type derived from it.
    ''' </summary>
    Public Overridable Function ShallowClone() As EXT.TINVINVHD2Ext
        Return CType(MemberwiseClone(), EXT.TINVINVHD2Ext)
    End Function
    ''' <summary>
    ''' Builds a fresh TINVINVHD2Ext and copies only the 25 properties declared here, through their
    ''' setters. Each assignment therefore raises a notification on the new object, and any property
    ''' override in a derived type runs.
    ''' </summary>
    Public Overridable Function DeepClone() As EXT.TINVINVHD2Ext
        Dim loObj As New EXT.TINVINVHD2Ext
        loObj.fldInvoiceId = Me.fldInvoiceId
        loObj.fldInvoiceNr = Me.fldInvoiceNr
        loObj.fldTBL_INVTY00 = Me.fldTBL_INVTY00
        loObj.fldRELCustPointerTable = Me.fldRELCustPointerTable
        loObj.fldRELCustPointerCd = Me.fldRELCustPointerCd
        loObj.fldRELCustPointerId = Me.fldRELCustPointerId
        loObj.fldTBL_INVST00 = Me.fldTBL_INVST00
        loObj.fldTotalExclVat = Me.fldTotalExclVat
        loObj.fldTotalInclVat = Me.fldTotalInclVat
        loObj.fldTotalDiscount = Me.fldTotalDiscount
        loObj.fldTotalVat = Me.fldTotalVat
        loObj.fldInvoiceDate = Me.fldInvoiceDate
        loObj.fldPaymentDate = Me.fldPaymentDate
        loObj.fldExpireDate = Me.fldExpireDate
        loObj.fldExported = Me.fldExported
        loObj.fldExportId = Me.fldExportId
        loObj.fldExportDateTime = Me.fldExportDateTime
        loObj.fldPaymentType = Me.fldPaymentType
        loObj.fldPaymentNotice = Me.fldPaymentNotice
        loObj.fldTransactionType = Me.fldTransactionType
        loObj.fldCurrency = Me.fldCurrency
        loObj.fldTBL_CATEG_ID = Me.fldTBL_CATEG_ID
        loObj.fldFlagSet1 = Me.fldFlagSet1
        loObj.fldUserId = Me.fldUserId
        loObj.fldDummy_84 = Me.fldDummy_84
        Return loObj
    End Function
    ''' <summary>
    ''' Writes the 25 properties in declaration order, each followed by "|@|", so position n here
    ''' must match index n in Deserialize. Numbers, decimals and dates use ToString with the current
    ''' culture. Example: InvoiceId 7 and InvoiceNr "A1" with everything else cleared begins
    ''' "7|@|A1|@|0|@||@||@|0|@|...".
    ''' </summary>
    Public Overridable Function Serialize() As String
        Dim retStr As String = String.Empty
        ' A string field that is Nothing concatenates as empty text, so after a round trip it
        ' reads back as String.Empty, not Nothing.
        retStr = retStr & Me.fldInvoiceId.ToString() & "|@|"
        retStr = retStr & Me.fldInvoiceNr & "|@|"
        retStr = retStr & Me.fldTBL_INVTY00.ToString() & "|@|"
        retStr = retStr & Me.fldRELCustPointerTable & "|@|"
        retStr = retStr & Me.fldRELCustPointerCd & "|@|"
        retStr = retStr & Me.fldRELCustPointerId.ToString() & "|@|"
        retStr = retStr & Me.fldTBL_INVST00.ToString() & "|@|"
        retStr = retStr & Me.fldTotalExclVat.ToString() & "|@|"
        retStr = retStr & Me.fldTotalInclVat.ToString() & "|@|"
        retStr = retStr & Me.fldTotalDiscount.ToString() & "|@|"
        retStr = retStr & Me.fldTotalVat.ToString() & "|@|"
        retStr = retStr & Me.fldInvoiceDate.ToString() & "|@|"
        retStr = retStr & Me.fldPaymentDate.ToString() & "|@|"
        retStr = retStr & Me.fldExpireDate.ToString() & "|@|"
        retStr = retStr & Me.fldExported & "|@|"
        retStr = retStr & Me.fldExportId.ToString() & "|@|"
        retStr = retStr & Me.fldExportDateTime.ToString() & "|@|"
        retStr = retStr & Me.fldPaymentType.ToString() & "|@|"
        retStr = retStr & Me.fldPaymentNotice & "|@|"
        retStr = retStr & Me.fldTransactionType.ToString() & "|@|"
        retStr = retStr & Me.fldCurrency & "|@|"
        retStr = retStr & Me.fldTBL_CATEG_ID.ToString() & "|@|"
        retStr = retStr & Me.fldFlagSet1.ToString() & "|@|"
        retStr = retStr & Me.fldUserId.ToString() & "|@|"
        retStr = retStr & Me.fldDummy_84 & "|@|"
        ' Every line above appends "|@|", so the text is always at least 75 characters long and
        ' this step only strips the final separator.
        retStr = retStr.Remove(retStr.Length - 3)
        Return retStr
    End Function
    ''' <summary>
    ''' Overwrites this instance's properties in place from text in Serialize's layout and returns
    ''' the same instance cast to TINVINVHD2Ext, so a plain base instance throws
    ''' InvalidCastException. Fewer than 25 pieces raise IndexOutOfRangeException, and pieces past
    ''' index 24 are ignored. If a conversion fails partway, the properties before it are already
    ''' assigned.
    ''' </summary>
    Public Overridable Function Deserialize(pString As String) As EXT.TINVINVHD2Ext
        Dim retObjFlds() As String = Split(pString, "|@|")
        ' The CType conversions parse numbers and dates in the current culture and throw on text
        ' they cannot read, such as an empty piece for a Long. Text written under a different
        ' culture may fail or be read with another meaning.
        Me.fldInvoiceId = CType(retObjFlds(0), Long)
        Me.fldInvoiceNr = retObjFlds(1)
        Me.fldTBL_INVTY00 = CType(retObjFlds(2), Long)
        Me.fldRELCustPointerTable = retObjFlds(3)
        Me.fldRELCustPointerCd = retObjFlds(4)
        Me.fldRELCustPointerId = CType(retObjFlds(5), Long)
        Me.fldTBL_INVST00 = CType(retObjFlds(6), Long)
        Me.fldTotalExclVat = CType(retObjFlds(7), Decimal)
        Me.fldTotalInclVat = CType(retObjFlds(8), Decimal)
        Me.fldTotalDiscount = CType(retObjFlds(9), Decimal)
        Me.fldTotalVat = CType(retObjFlds(10), Decimal)
        Me.fldInvoiceDate = CType(retObjFlds(11), Date)
        Me.fldPaymentDate = CType(retObjFlds(12), Date)
        Me.fldExpireDate = CType(retObjFlds(13), Date)
        Me.fldExported = retObjFlds(14)
        Me.fldExportId = CType(retObjFlds(15), Long)
        Me.fldExportDateTime = CType(retObjFlds(16), Date)
        ' A Short only takes -32768 to 32767, so a larger number in this piece makes the
        ' conversion throw OverflowException.
        Me.fldPaymentType = CType(retObjFlds(17), Short)
        Me.fldPaymentNotice = retObjFlds(18)
        Me.fldTransactionType = CType(retObjFlds(19), Short)
        Me.fldCurrency = retObjFlds(20)
        Me.fldTBL_CATEG_ID = CType(retObjFlds(21), Long)
        Me.fldFlagSet1 = CType(retObjFlds(22), Long)
        Me.fldUserId = CType(retObjFlds(23), Long)
        Me.fldDummy_84 = retObjFlds(24)
        Return CType(CObj(Me), EXT.TINVINVHD2Ext)
    End Function
    ''' <summary>
    ''' BinaryFormatter calls this after it rebuilds an object. It restores String.Empty through the
    ''' setter, matching what Clear sets, because the NonSerialized field comes back as Nothing.
    ''' </summary>
    <Runtime.Serialization.OnDeserialized()> _
    Public Sub OnDeserializedMethod(ByVal context As Runtime.Serialization.StreamingContext)
        If fldDummy_84 Is Nothing Then
            fldDummy_84 = String.Empty
        End If
    End Sub
    ''' <summary>
    ''' Returns a separate object rebuilt from the bytes and leaves this instance unchanged. The
    ''' cast throws InvalidCastException if the stored root object is not a TINVINVHD2Ext.
    ''' </summary>
    Public Overridable Function FromByteArray(pByteArray() As Byte) As EXT.TINVINVHD2Ext
        Dim bf As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        Dim retObj As EXT.TINVINVHD2Ext
        Using ms As New System.IO.MemoryStream(pByteArray)
            ms.Position = 0
            retObj = CType(bf.Deserialize(ms), EXT.TINVINVHD2Ext)
        End Using
        Return retObj
    End Function
    ''' <summary>
    ''' Writes this object's whole serializable graph with BinaryFormatter, leaving out fldDummy_84.
    ''' Any reached object whose type is not marked Serializable makes BinaryFormatter throw a
    ''' SerializationException.
    ''' </summary>
    Public Function ToByteArray() As Byte()
        Dim retArr() As Byte
        Dim bf As New System.Runtime.Serialization.Formatters.Binary.BinaryFormatter
        Using ms As New System.IO.MemoryStream()
            bf.Serialize(ms, Me)
            retArr = ms.ToArray
        End Using
        Return retArr
    End Function
#End Region

End Class
End Namespace
