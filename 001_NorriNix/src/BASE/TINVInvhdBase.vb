' Holds one record of 23 values (ids, codes, VAT totals, dates, export and payment fields) whose
' setters each raise a change notification through GLBTypeBase, and moves that record between
' forms. A record can be copied shallowly or field by field, written to and read from a single
' "|@|"-delimited text, and copied to or from a STRUCT.TINVINVHDStruct or any late-bound object
' with matching member names. The collection class clones lists of these records and joins their
' texts with "|#|", so a whole list travels as one string. Every converter lists the same 23
' properties in the same order, and the text format depends on that order being kept.
Imports System.Collections.ObjectModel

Imports WellaVan


Namespace BASE
    ''' <summary>
    ''' The attribute marks the type for .NET runtime serialization, which is separate from the text
    ''' format built by Serialize and Deserialize below. Instances are expected to be
    ''' EXT.TINVInvhdExt at run time, since several methods cast Me to that type.
    ''' </summary>
    <Serializable()>
    Public Class TINVINVHDBase : Inherits GLBTypeBase

        ''' <summary>
        ''' In this file each backing field is read and written only inside its own fld property.
        ''' Clear, DeepClone, Deserialize and the Fill methods all go through the setters, so every
        ''' change they make raises a notification.
        ''' </summary>
        Private pvInvoiceId As Long
        Private pvInvoiceNr As String
        Private pvTBL_INVTY00 As Long
        Private pvRELCustPointerTable As String
        Private pvRELCustPointerCd As String
        Private pvRELCustPointerId As Long
        Private pvTBL_INVST00 As Long
        Private pvTotalExclVat As Decimal
        Private pvTotalInclVat As Decimal
        Private pvTotalDiscount As Decimal
        Private pvTotalVat As Decimal
        Private pvInvoiceDate As DateTime
        Private pvPaymentDate As DateTime
        Private pvExpireDate As DateTime
        Private pvExported As String
        Private pvExportId As Long
        Private pvExportDateTime As DateTime
        Private pvPaymentType As Short
        Private pvPaymentNotice As String
        Private pvTransactionType As Short
        Private pvTBL_CURCD00 As String
        Private pvTBL_CATEG_ID As Long
        Private pvDummy_189 As String

#Region "Properties"
        ''' <summary>
        ''' Each property is Overridable and its setter raises the notification on every assignment,
        ''' even when the new value equals the old one. A derived type that overrides a setter must
        ''' raise the notification itself if bindings rely on it.
        ''' </summary>
        Public Overridable Property fldInvoiceId As Long
            Get
                Return pvInvoiceId
            End Get
            Set(value As Long)
                pvInvoiceId = value
                MyBase.NotifyPropertyChanged("fldInvoiceId")
            End Set
        End Property

        Public Overridable Property fldInvoiceNr As String
            Get
                Return pvInvoiceNr
            End Get
            Set(value As String)
                pvInvoiceNr = value
                MyBase.NotifyPropertyChanged("fldInvoiceNr")
            End Set
        End Property

        Public Overridable Property fldTBL_INVTY00 As Long
            Get
                Return pvTBL_INVTY00
            End Get
            Set(value As Long)
                pvTBL_INVTY00 = value
                MyBase.NotifyPropertyChanged("fldTBL_INVTY00")
            End Set
        End Property

        Public Overridable Property fldRELCustPointerTable As String
            Get
                Return pvRELCustPointerTable
            End Get
            Set(value As String)
                pvRELCustPointerTable = value
                MyBase.NotifyPropertyChanged("fldRELCustPointerTable")
            End Set
        End Property

        Public Overridable Property fldRELCustPointerCd As String
            Get
                Return pvRELCustPointerCd
            End Get
            Set(value As String)
                pvRELCustPointerCd = value
                MyBase.NotifyPropertyChanged("fldRELCustPointerCd")
            End Set
        End Property

        Public Overridable Property fldRELCustPointerId As Long
            Get
                Return pvRELCustPointerId
            End Get
            Set(value As Long)
                pvRELCustPointerId = value
                MyBase.NotifyPropertyChanged("fldRELCustPointerId")
            End Set
        End Property

        Public Overridable Property fldTBL_INVST00 As Long
            Get
                Return pvTBL_INVST00
            End Get
            Set(value As Long)
                pvTBL_INVST00 = value
                MyBase.NotifyPropertyChanged("fldTBL_INVST00")
            End Set
        End Property

        Public Overridable Property fldTotalExclVat As Decimal
            Get
                Return pvTotalExclVat
            End Get
            Set(value As Decimal)
                pvTotalExclVat = value
                MyBase.NotifyPropertyChanged("fldTotalExclVat")
            End Set
        End Property

        Public Overridable Property fldTotalInclVat As Decimal
            Get
                Return pvTotalInclVat
            End Get
            Set(value As Decimal)
                pvTotalInclVat = value
                MyBase.NotifyPropertyChanged("fldTotalInclVat")
            End Set
        End Property

        Public Overridable Property fldTotalDiscount As Decimal
            Get
                Return pvTotalDiscount
            End Get
            Set(value As Decimal)
                pvTotalDiscount = value
                MyBase.NotifyPropertyChanged("fldTotalDiscount")
            End Set
        End Property

        Public Overridable Property fldTotalVat As Decimal
            Get
                Return pvTotalVat
            End Get
            Set(value As Decimal)
                pvTotalVat = value
                MyBase.NotifyPropertyChanged("fldTotalVat")
            End Set
        End Property

        Public Overridable Property fldInvoiceDate As DateTime
            Get
                Return pvInvoiceDate
            End Get
            Set(value As DateTime)
                pvInvoiceDate = value
                MyBase.NotifyPropertyChanged("fldInvoiceDate")
            End Set
        End Property

        Public Overridable Property fldPaymentDate As DateTime
            Get
                Return pvPaymentDate
            End Get
            Set(value As DateTime)
                pvPaymentDate = value
                MyBase.NotifyPropertyChanged("fldPaymentDate")
            End Set
        End Property

        Public Overridable Property fldExpireDate As DateTime
            Get
                Return pvExpireDate
            End Get
            Set(value As DateTime)
                pvExpireDate = value
                MyBase.NotifyPropertyChanged("fldExpireDate")
            End Set
        End Property

        Public Overridable Property fldExported As String
            Get
                Return pvExported
            End Get
            Set(value As String)
                pvExported = value
                MyBase.NotifyPropertyChanged("fldExported")
            End Set
        End Property

        Public Overridable Property fldExportId As Long
            Get
                Return pvExportId
            End Get
            Set(value As Long)
                pvExportId = value
                MyBase.NotifyPropertyChanged("fldExportId")
            End Set
        End Property

        Public Overridable Property fldExportDateTime As DateTime
            Get
                Return pvExportDateTime
            End Get
            Set(value As DateTime)
                pvExportDateTime = value
                MyBase.NotifyPropertyChanged("fldExportDateTime")
            End Set
        End Property

        Public Overridable Property fldPaymentType As Short
            Get
                Return pvPaymentType
            End Get
            Set(value As Short)
                pvPaymentType = value
                MyBase.NotifyPropertyChanged("fldPaymentType")
            End Set
        End Property

        Public Overridable Property fldPaymentNotice As String
            Get
                Return pvPaymentNotice
            End Get
            Set(value As String)
                pvPaymentNotice = value
                MyBase.NotifyPropertyChanged("fldPaymentNotice")
            End Set
        End Property

        Public Overridable Property fldTransactionType As Short
            Get
                Return pvTransactionType
            End Get
            Set(value As Short)
                pvTransactionType = value
                MyBase.NotifyPropertyChanged("fldTransactionType")
            End Set
        End Property

        Public Overridable Property fldTBL_CURCD00 As String
            Get
                Return pvTBL_CURCD00
            End Get
            Set(value As String)
                pvTBL_CURCD00 = value
                MyBase.NotifyPropertyChanged("fldTBL_CURCD00")
            End Set
        End Property

        Public Overridable Property fldTBL_CATEG_ID As Long
            Get
                Return pvTBL_CATEG_ID
            End Get
            Set(value As Long)
                pvTBL_CATEG_ID = value
                MyBase.NotifyPropertyChanged("fldTBL_CATEG_ID")
            End Set
        End Property

        Public Overridable Property fldDummy_189 As String
            Get
                Return pvDummy_189
            End Get
            Set(value As String)
                pvDummy_189 = value
                MyBase.NotifyPropertyChanged("fldDummy_189")
            End Set
        End Property

#End Region

        ''' <summary>
        ''' Assigning Nothing gives each value type its default: 0 for Long, Short and Decimal,
        ''' DateTime.MinValue for dates. Strings are set to String.Empty, not Nothing. Each assignment
        ''' goes through the setter and raises its own change notification.
        ''' </summary>
        Public Overrides Sub Clear()
            fldInvoiceId = Nothing
            fldInvoiceNr = String.Empty
            fldTBL_INVTY00 = Nothing
            fldRELCustPointerTable = String.Empty
            fldRELCustPointerCd = String.Empty
            fldRELCustPointerId = Nothing
            fldTBL_INVST00 = Nothing
            fldTotalExclVat = Nothing
            fldTotalInclVat = Nothing
            fldTotalDiscount = Nothing
            fldTotalVat = Nothing
            fldInvoiceDate = Nothing
            fldPaymentDate = Nothing
            fldExpireDate = Nothing
            fldExported = String.Empty
            fldExportId = Nothing
            fldExportDateTime = Nothing
            fldPaymentType = Nothing
            fldPaymentNotice = String.Empty
            fldTransactionType = Nothing
            fldTBL_CURCD00 = String.Empty
            fldTBL_CATEG_ID = Nothing
            fldDummy_189 = String.Empty
        End Sub

#Region "Clone"

        ''' <summary>
        ''' MemberwiseClone copies every field of the instance, including any held by GLBTypeBase or
        ''' a derived type. Strings and other reference-typed fields end up shared. The DirectCast
        ''' succeeds only when Me is an EXT.TINVInvhdExt or a type derived from it, and throws
        ''' InvalidCastException otherwise.
        ''' </summary>
        Public Overridable Function ShallowClone() As EXT.TINVInvhdExt
            Return DirectCast(Me.MemberwiseClone(), EXT.TINVInvhdExt)
        End Function

        ''' <summary>
        ''' Always returns a new EXT.TINVInvhdExt, whatever the runtime type of Me. Only the 23
        ''' properties listed here are copied, through their setters, so other state on the source
        ''' is not carried over. The strings are shared, but strings are immutable, so changes to
        ''' one copy never show in the other.
        ''' </summary>
        Public Overridable Function DeepClone() As EXT.TINVInvhdExt
            Dim tmpResult As New EXT.TINVInvhdExt
            tmpResult.fldInvoiceId = Me.fldInvoiceId
            tmpResult.fldInvoiceNr = Me.fldInvoiceNr
            tmpResult.fldTBL_INVTY00 = Me.fldTBL_INVTY00
            tmpResult.fldRELCustPointerTable = Me.fldRELCustPointerTable
            tmpResult.fldRELCustPointerCd = Me.fldRELCustPointerCd
            tmpResult.fldRELCustPointerId = Me.fldRELCustPointerId
            tmpResult.fldTBL_INVST00 = Me.fldTBL_INVST00
            tmpResult.fldTotalExclVat = Me.fldTotalExclVat
            tmpResult.fldTotalInclVat = Me.fldTotalInclVat
            tmpResult.fldTotalDiscount = Me.fldTotalDiscount
            tmpResult.fldTotalVat = Me.fldTotalVat
            tmpResult.fldInvoiceDate = Me.fldInvoiceDate
            tmpResult.fldPaymentDate = Me.fldPaymentDate
            tmpResult.fldExpireDate = Me.fldExpireDate
            tmpResult.fldExported = Me.fldExported
            tmpResult.fldExportId = Me.fldExportId
            tmpResult.fldExportDateTime = Me.fldExportDateTime
            tmpResult.fldPaymentType = Me.fldPaymentType
            tmpResult.fldPaymentNotice = Me.fldPaymentNotice
            tmpResult.fldTransactionType = Me.fldTransactionType
            tmpResult.fldTBL_CURCD00 = Me.fldTBL_CURCD00
            tmpResult.fldTBL_CATEG_ID = Me.fldTBL_CATEG_ID
            tmpResult.fldDummy_189 = Me.fldDummy_189
            Return tmpResult
        End Function

#End Region

#Region "ToString"

        ''' <summary>
        ''' Writes all 23 properties in declaration order, joined by "|@|". Deserialize reads them
        ''' back by position, so a field added, removed or reordered must change both methods in
        ''' step. A String property that is Nothing is written as empty text. A text value that
        ''' contains "|@|" or "|#|" shifts every later part when read back.
        ''' </summary>
        Public Overridable Function Serialize() As String
            ' Each value is appended followed by "|@|", and the final separator is trimmed
            ' afterwards. Numbers, decimals and dates go through ToString with the current
            ' culture. Text written under one culture may therefore fail to parse, or parse to a
            ' different value, in Deserialize under another culture, for example a decimal comma
            ' against a decimal point.
            Dim result As String = String.Empty
            result &= Me.fldInvoiceId.ToString & "|@|"
            result &= Me.fldInvoiceNr & "|@|"
            result &= Me.fldTBL_INVTY00.ToString & "|@|"
            result &= Me.fldRELCustPointerTable & "|@|"
            result &= Me.fldRELCustPointerCd & "|@|"
            result &= Me.fldRELCustPointerId.ToString & "|@|"
            result &= Me.fldTBL_INVST00.ToString & "|@|"
            result &= Me.fldTotalExclVat.ToString & "|@|"
            result &= Me.fldTotalInclVat.ToString & "|@|"
            result &= Me.fldTotalDiscount.ToString & "|@|"
            result &= Me.fldTotalVat.ToString & "|@|"
            result &= Me.fldInvoiceDate.ToString & "|@|"
            result &= Me.fldPaymentDate.ToString & "|@|"
            result &= Me.fldExpireDate.ToString & "|@|"
            result &= Me.fldExported & "|@|"
            result &= Me.fldExportId.ToString & "|@|"
            result &= Me.fldExportDateTime.ToString & "|@|"
            result &= Me.fldPaymentType.ToString & "|@|"
            result &= Me.fldPaymentNotice & "|@|"
            result &= Me.fldTransactionType.ToString & "|@|"
            result &= Me.fldTBL_CURCD00 & "|@|"
            result &= Me.fldTBL_CATEG_ID.ToString & "|@|"
            result &= Me.fldDummy_189 & "|@|"

            ' Exactly one trailing "|@|" remains after the last property, so removing the last
            ' three characters drops it. For example, "7|@|A|@|" becomes "7|@|A". The result
            ' always has 22 separators and 23 parts, even when every string is empty.
            result = result.Remove(result.Length - 3)

            Return result
        End Function

        Public Overridable Function Deserialize(pString As String) As EXT.TINVInvhdExt
            ' VB Split on an empty string yields one empty part, so CLng("") throws
            ' InvalidCastException at the first line. Text with fewer than 23 parts throws
            ' IndexOutOfRangeException once it reaches the missing index, and parts past index 22
            ' are ignored. Properties are assigned one by one, so any failure leaves the earlier
            ' ones already changed on Me.
            Dim parts() As String = Split(pString, "|@|")
            ' CLng, CDec, CDate and CShort parse with the current culture, matching the ToString
            ' calls in Serialize only when both run under the same culture. An empty part for a
            ' numeric or date field throws InvalidCastException, and a value outside the Short
            ' range throws OverflowException at CShort.
            Me.fldInvoiceId = CLng(parts(0))
            Me.fldInvoiceNr = parts(1)
            Me.fldTBL_INVTY00 = CLng(parts(2))
            Me.fldRELCustPointerTable = parts(3)
            Me.fldRELCustPointerCd = parts(4)
            Me.fldRELCustPointerId = CLng(parts(5))
            Me.fldTBL_INVST00 = CLng(parts(6))
            Me.fldTotalExclVat = CDec(parts(7))
            Me.fldTotalInclVat = CDec(parts(8))
            Me.fldTotalDiscount = CDec(parts(9))
            Me.fldTotalVat = CDec(parts(10))
            Me.fldInvoiceDate = CDate(parts(11))
            Me.fldPaymentDate = CDate(parts(12))
            Me.fldExpireDate = CDate(parts(13))
            Me.fldExported = parts(14)
            Me.fldExportId = CLng(parts(15))
            Me.fldExportDateTime = CDate(parts(16))
            Me.fldPaymentType = CShort(parts(17))
            Me.fldPaymentNotice = parts(18)
            Me.fldTransactionType = CShort(parts(19))
            Me.fldTBL_CURCD00 = parts(20)
            Me.fldTBL_CATEG_ID = CLng(parts(21))
            Me.fldDummy_189 = parts(22)
            ' Returns the same instance, not a copy, so callers can chain the call. The cast
            ' throws if Me is not an EXT.TINVInvhdExt, and this happens only after all 23
            ' properties have already been overwritten.
            Return DirectCast(Me, EXT.TINVInvhdExt)
        End Function
#End Region

#Region "Struct"
        ''' <summary>
        ''' Copies the 23 properties into a new TINVINVHDStruct by name. FillType below is its
        ''' inverse. When adding a property, update both methods, and the Thrift pair, in the same
        ''' order as Serialize.
        ''' </summary>
        Public Function FillStruct() As STRUCT.TINVINVHDStruct

            Dim tmpStruct As New STRUCT.TINVINVHDStruct

            tmpStruct.fldInvoiceId = Me.fldInvoiceId
            tmpStruct.fldInvoiceNr = Me.fldInvoiceNr
            tmpStruct.fldTBL_INVTY00 = Me.fldTBL_INVTY00
            tmpStruct.fldRELCustPointerTable = Me.fldRELCustPointerTable
            tmpStruct.fldRELCustPointerCd = Me.fldRELCustPointerCd
            tmpStruct.fldRELCustPointerId = Me.fldRELCustPointerId
            tmpStruct.fldTBL_INVST00 = Me.fldTBL_INVST00
            tmpStruct.fldTotalExclVat = Me.fldTotalExclVat
            tmpStruct.fldTotalInclVat = Me.fldTotalInclVat
            tmpStruct.fldTotalDiscount = Me.fldTotalDiscount
            tmpStruct.fldTotalVat = Me.fldTotalVat
            tmpStruct.fldInvoiceDate = Me.fldInvoiceDate
            tmpStruct.fldPaymentDate = Me.fldPaymentDate
            tmpStruct.fldExpireDate = Me.fldExpireDate
            tmpStruct.fldExported = Me.fldExported
            tmpStruct.fldExportId = Me.fldExportId
            tmpStruct.fldExportDateTime = Me.fldExportDateTime
            tmpStruct.fldPaymentType = Me.fldPaymentType
            tmpStruct.fldPaymentNotice = Me.fldPaymentNotice
            tmpStruct.fldTransactionType = Me.fldTransactionType
            tmpStruct.fldTBL_CURCD00 = Me.fldTBL_CURCD00
            tmpStruct.fldTBL_CATEG_ID = Me.fldTBL_CATEG_ID
            tmpStruct.fldDummy_189 = Me.fldDummy_189

            Return tmpStruct
        End Function

        ''' <summary>
        ''' Assigns through the setters, so a bound object gets 23 notifications, one per property,
        ''' in declaration order. The record is not cleared first, but since every property is
        ''' assigned, nothing from the previous values survives.
        ''' </summary>
        Public Sub FillType(pTINVINVHDStruct As STRUCT.TINVINVHDStruct)

            Me.fldInvoiceId = pTINVINVHDStruct.fldInvoiceId
            Me.fldInvoiceNr = pTINVINVHDStruct.fldInvoiceNr
            Me.fldTBL_INVTY00 = pTINVINVHDStruct.fldTBL_INVTY00
            Me.fldRELCustPointerTable = pTINVINVHDStruct.fldRELCustPointerTable
            Me.fldRELCustPointerCd = pTINVINVHDStruct.fldRELCustPointerCd
            Me.fldRELCustPointerId = pTINVINVHDStruct.fldRELCustPointerId
            Me.fldTBL_INVST00 = pTINVINVHDStruct.fldTBL_INVST00
            Me.fldTotalExclVat = pTINVINVHDStruct.fldTotalExclVat
            Me.fldTotalInclVat = pTINVINVHDStruct.fldTotalInclVat
            Me.fldTotalDiscount = pTINVINVHDStruct.fldTotalDiscount
            Me.fldTotalVat = pTINVINVHDStruct.fldTotalVat
            Me.fldInvoiceDate = pTINVINVHDStruct.fldInvoiceDate
            Me.fldPaymentDate = pTINVINVHDStruct.fldPaymentDate
            Me.fldExpireDate = pTINVINVHDStruct.fldExpireDate
            Me.fldExported = pTINVINVHDStruct.fldExported
            Me.fldExportId = pTINVINVHDStruct.fldExportId
            Me.fldExportDateTime = pTINVINVHDStruct.fldExportDateTime
            Me.fldPaymentType = pTINVINVHDStruct.fldPaymentType
            Me.fldPaymentNotice = pTINVINVHDStruct.fldPaymentNotice
            Me.fldTransactionType = pTINVINVHDStruct.fldTransactionType
            Me.fldTBL_CURCD00 = pTINVINVHDStruct.fldTBL_CURCD00
            Me.fldTBL_CATEG_ID = pTINVINVHDStruct.fldTBL_CATEG_ID
            Me.fldDummy_189 = pTINVINVHDStruct.fldDummy_189
        End Sub

        ''' <summary>
        ''' The parameter is typed Object, so each member access is late-bound and resolved by name
        ''' at run time. The target needs writable members with these exact names and compatible
        ''' types. Otherwise the call throws partway through, with the earlier members already set.
        ''' </summary>
        Public Sub FillStructThrift(ByRef pTINVINVHDStruct As Object)


            pTINVINVHDStruct.fldInvoiceId = Me.fldInvoiceId
            pTINVINVHDStruct.fldInvoiceNr = Me.fldInvoiceNr
            pTINVINVHDStruct.fldTBL_INVTY00 = Me.fldTBL_INVTY00
            pTINVINVHDStruct.fldRELCustPointerTable = Me.fldRELCustPointerTable
            pTINVINVHDStruct.fldRELCustPointerCd = Me.fldRELCustPointerCd
            pTINVINVHDStruct.fldRELCustPointerId = Me.fldRELCustPointerId
            pTINVINVHDStruct.fldTBL_INVST00 = Me.fldTBL_INVST00
            pTINVINVHDStruct.fldTotalExclVat = Me.fldTotalExclVat
            pTINVINVHDStruct.fldTotalInclVat = Me.fldTotalInclVat
            pTINVINVHDStruct.fldTotalDiscount = Me.fldTotalDiscount
            pTINVINVHDStruct.fldTotalVat = Me.fldTotalVat
            pTINVINVHDStruct.fldInvoiceDate = Me.fldInvoiceDate
            pTINVINVHDStruct.fldPaymentDate = Me.fldPaymentDate
            pTINVINVHDStruct.fldExpireDate = Me.fldExpireDate
            pTINVINVHDStruct.fldExported = Me.fldExported
            pTINVINVHDStruct.fldExportId = Me.fldExportId
            pTINVINVHDStruct.fldExportDateTime = Me.fldExportDateTime
            pTINVINVHDStruct.fldPaymentType = Me.fldPaymentType
            pTINVINVHDStruct.fldPaymentNotice = Me.fldPaymentNotice
            pTINVINVHDStruct.fldTransactionType = Me.fldTransactionType
            pTINVINVHDStruct.fldTBL_CURCD00 = Me.fldTBL_CURCD00
            pTINVINVHDStruct.fldTBL_CATEG_ID = Me.fldTBL_CATEG_ID
            pTINVINVHDStruct.fldDummy_189 = Me.fldDummy_189
        End Sub

        ''' <summary>
        ''' Late-bound reads like FillStructThrift. Each value is converted to the property type on
        ''' assignment, so a source member of an incompatible type, or a missing one, throws at that
        ''' line. When that happens, the properties before it have already been updated.
        ''' </summary>
        Public Sub FillTypeThrift(pTINVINVHDStruct As Object)

            Me.fldInvoiceId = pTINVINVHDStruct.fldInvoiceId
            Me.fldInvoiceNr = pTINVINVHDStruct.fldInvoiceNr
            Me.fldTBL_INVTY00 = pTINVINVHDStruct.fldTBL_INVTY00
            Me.fldRELCustPointerTable = pTINVINVHDStruct.fldRELCustPointerTable
            Me.fldRELCustPointerCd = pTINVINVHDStruct.fldRELCustPointerCd
            Me.fldRELCustPointerId = pTINVINVHDStruct.fldRELCustPointerId
            Me.fldTBL_INVST00 = pTINVINVHDStruct.fldTBL_INVST00
            Me.fldTotalExclVat = pTINVINVHDStruct.fldTotalExclVat
            Me.fldTotalInclVat = pTINVINVHDStruct.fldTotalInclVat
            Me.fldTotalDiscount = pTINVINVHDStruct.fldTotalDiscount
            Me.fldTotalVat = pTINVINVHDStruct.fldTotalVat
            Me.fldInvoiceDate = pTINVINVHDStruct.fldInvoiceDate
            Me.fldPaymentDate = pTINVINVHDStruct.fldPaymentDate
            Me.fldExpireDate = pTINVINVHDStruct.fldExpireDate
            Me.fldExported = pTINVINVHDStruct.fldExported
            Me.fldExportId = pTINVINVHDStruct.fldExportId
            Me.fldExportDateTime = pTINVINVHDStruct.fldExportDateTime
            Me.fldPaymentType = pTINVINVHDStruct.fldPaymentType
            Me.fldPaymentNotice = pTINVINVHDStruct.fldPaymentNotice
            Me.fldTransactionType = pTINVINVHDStruct.fldTransactionType
            Me.fldTBL_CURCD00 = pTINVINVHDStruct.fldTBL_CURCD00
            Me.fldTBL_CATEG_ID = pTINVINVHDStruct.fldTBL_CATEG_ID
            Me.fldDummy_189 = pTINVINVHDStruct.fldDummy_189
        End Sub
#End Region

    End Class

    ''' <summary>
    ''' Items are typed as EXT.TINVInvhdExt. The clone and Deserialize methods cast or create
    ''' EXT.TINVInvhdCollExt, so instances are expected to be of that derived type.
    ''' </summary>
    <Serializable()>
    Public Class TINVINVHDCollBase : Inherits Collection(Of EXT.TINVInvhdExt)

#Region "Clone"

        ''' <summary>
        ''' The clone is a new list, so Add or Remove on one does not show in the other. The items
        ''' themselves are shared.
        ''' </summary>
        Public Overridable Function ShallowClone() As Collection(Of EXT.TINVInvhdExt)
            Dim tmpResult As New EXT.TINVInvhdCollExt
            For Each tmpType As EXT.TINVInvhdExt In Me
                tmpResult.Add(tmpType)
            Next
            Return tmpResult
        End Function

        ''' <summary>
        ''' Each item is copied with its own DeepClone, so changing a property on a cloned header
        ''' does not affect the original. Any item state beyond the 23 properties that DeepClone
        ''' copies is not carried over. The returned object is an EXT.TINVInvhdCollExt exposed as
        ''' Collection.
        ''' </summary>
        Public Overridable Function DeepClone() As Collection(Of EXT.TINVInvhdExt)
            Dim tmpResult As New EXT.TINVInvhdCollExt
            Dim tmpANAARTCateg As EXT.TINVInvhdExt
            For Each tmpType As EXT.TINVInvhdExt In Me
                tmpANAARTCateg = New EXT.TINVInvhdExt
                tmpANAARTCateg = tmpType.DeepClone()
                tmpResult.Add(tmpANAARTCateg)
            Next

            Return tmpResult
        End Function

#End Region

#Region "ToString"

        ''' <summary>
        ''' Joins each header's Serialize text with "|#|". Two items "A" and "B" give "A|#|B|#|",
        ''' which is trimmed to "A|#|B". An empty collection gives an empty string, which
        ''' Deserialize below treats as no items.
        ''' </summary>
        Public Function Serialize() As String
            Dim lType As String = String.Empty
            Dim result As String = String.Empty
            For Each pInvHD As EXT.TINVInvhdExt In Me
                lType = pInvHD.Serialize()
                result &= lType & "|#|"
            Next
            ' The length check skips trimming when the loop added nothing. Any non-empty result
            ' ends with "|#|" and is at least that long, because every header text has at least
            ' its 22 "|@|" separators.
            If result.Length > 3 Then
                result = result.Remove(result.Length - 3)
            End If

            Return result
        End Function

        ''' <summary>
        ''' Items are appended to whatever the collection already holds; it is not cleared first. An
        ''' empty string, the text of an empty collection, adds no headers.
        ''' </summary>
        Public Function Deserialize(pString As String) As EXT.TINVInvhdCollExt
            ' Only Nothing or an empty string return early. Any other text goes through Split, and
            ' each part becomes one new header.
            If String.IsNullOrEmpty(pString) Then Return DirectCast(Me, EXT.TINVInvhdCollExt)
            Dim types() As String = Split(pString, "|#|")
            Dim lType As EXT.TINVInvhdExt
            For Each lString As String In types
                lType = New EXT.TINVInvhdExt
                ' Each part goes through the header's Deserialize, which throws on malformed text.
                ' Because Add comes after that call, a failing part is never added, but headers
                ' from earlier parts stay in the collection.
                lType.Deserialize(lString)
                MyBase.Add(lType)
            Next
            Return DirectCast(Me, EXT.TINVInvhdCollExt)
        End Function

#End Region

    End Class

End Namespace
