' Holds 31 typed values for one record and moves them between several forms: a "|@|"-delimited
' string (Serialize/Deserialize), a STRUCT.TINVINVDT2Struct (FillStruct/FillType), any object with
' the same member names reached by late binding (the Thrift pair), and copies typed as
' EXT.TINVINVDT2Ext. Every setter calls the inherited NotifyPropertyChanged, so each method that
' writes through the properties makes one such call per field. The fields appear in the same order
' in every method, and for the string form that order is the column index, so adding or removing a
' field means editing each method in step. ShallowClone and Deserialize cast Me, or a copy of it,
' to EXT.TINVINVDT2Ext, so they need the instance to be of that type.
Imports WellaVan

Namespace BASE
#Region "TINVINVDT2Base"
    ''' <summary>
    ''' This attribute is for .NET runtime serializers and is separate from the Serialize method
    ''' below, which builds its own delimited text.
    ''' </summary>
    <Serializable>
    Public Class TINVINVDT2Base
        Inherits WellaVan.GLBTypeBase

#Region "Constructors"
        ''' <summary>
        ''' A new instance keeps language defaults: numeric fields are 0 and string fields are
        ''' Nothing. After Clear the string fields are String.Empty instead, so FillStruct copies
        ''' Nothing from a fresh instance but empty text from a cleared one.
        ''' </summary>
        Public Sub New()
        End Sub
#End Region
#Region "Properties"
#Region "Extended Properties"
#Region "Properties"
        ''' <summary>
        ''' Each property below follows one pattern: a private backing field, a getter that returns
        ''' it, and a setter that stores the value and then calls NotifyPropertyChanged with the
        ''' property's own name as a string literal.
        ''' </summary>
        Private pvInvoiceId As Int64

        Public Overridable Property fldInvoiceId As Int64
            Get
                Return Me.pvInvoiceId
            End Get
            Set(value As Int64)
                Me.pvInvoiceId = value

                ' The setter does not compare the new value with the old one, so assigning the
                ' same value still makes the call. The literal must match the property name
                ' exactly, and renaming a property means changing its literal too.
                NotifyPropertyChanged("fldInvoiceId")
            End Set
        End Property

        Private pvLineId As Int64

        Public Overridable Property fldLineId As Int64
            Get
                Return Me.pvLineId
            End Get
            Set(value As Int64)
                Me.pvLineId = value

                NotifyPropertyChanged("fldLineId")
            End Set
        End Property


        Private pvARTName As String

        Public Overridable Property fldARTName As String
            Get
                Return Me.pvARTName
            End Get
            Set(value As String)
                Me.pvARTName = value

                NotifyPropertyChanged("fldARTName")
            End Set
        End Property

        Private pvARTDescription As String

        Public Overridable Property fldARTDescription As String
            Get
                Return Me.pvARTDescription
            End Get
            Set(value As String)
                Me.pvARTDescription = value

                NotifyPropertyChanged("fldARTDescription")
            End Set
        End Property


        Private pvCurrency As String

        Public Overridable Property fldCurrency As String
            Get
                Return Me.pvCurrency
            End Get
            Set(value As String)
                Me.pvCurrency = value

                NotifyPropertyChanged("fldCurrency")
            End Set
        End Property


        Private pvVatCode As String

        Public Overridable Property fldVatCode As String
            Get
                Return Me.pvVatCode
            End Get
            Set(value As String)
                Me.pvVatCode = value

                NotifyPropertyChanged("fldVatCode")
            End Set
        End Property


        Private pvDimension As String

        Public Overridable Property fldDimension As String
            Get
                Return Me.pvDimension
            End Get
            Set(value As String)
                Me.pvDimension = value

                NotifyPropertyChanged("fldDimension")
            End Set
        End Property

        Private pvSOURCEPointerTable As String

        Public Overridable Property fldSOURCEPointerTable As String
            Get
                Return Me.pvSOURCEPointerTable
            End Get
            Set(value As String)
                Me.pvSOURCEPointerTable = value

                NotifyPropertyChanged("fldSOURCEPointerTable")
            End Set
        End Property

        Private pvSOURCEPointerCd As String

        Public Overridable Property fldSOURCEPointerCd As String
            Get
                Return Me.pvSOURCEPointerCd
            End Get
            Set(value As String)
                Me.pvSOURCEPointerCd = value

                NotifyPropertyChanged("fldSOURCEPointerCd")
            End Set
        End Property

        Private pvSOURCECategoryId As Int64

        Public Overridable Property fldSOURCECategoryId As Int64
            Get
                Return Me.pvSOURCECategoryId
            End Get
            Set(value As Int64)
                Me.pvSOURCECategoryId = value

                NotifyPropertyChanged("fldSOURCECategoryId")
            End Set
        End Property


        Private pvSOURCEPointerId As Int64

        Public Overridable Property fldSOURCEPointerId As Int64
            Get
                Return Me.pvSOURCEPointerId
            End Get
            Set(value As Int64)
                Me.pvSOURCEPointerId = value

                NotifyPropertyChanged("fldSOURCEPointerId")
            End Set
        End Property


        ''' <summary>
        ''' This is a 32-bit Integer, while the other id-like fields are Int64. Deserialize converts
        ''' column 11 with CType to Integer, so text outside the Int32 range makes that conversion
        ''' throw.
        ''' </summary>
        Private pvSOURCEPointerLine As Integer

        Public Overridable Property fldSOURCEPointerLine As Integer
            Get
                Return Me.pvSOURCEPointerLine
            End Get
            Set(value As Integer)
                Me.pvSOURCEPointerLine = value

                NotifyPropertyChanged("fldSOURCEPointerLine")
            End Set
        End Property

        ''' <summary>
        ''' The class stores quantity, prices, VAT and totals exactly as they are assigned. No code
        ''' here derives any of them from the others, so callers must keep them consistent.
        ''' </summary>
        Private pvQuant As Decimal

        Public Overridable Property fldQuant As Decimal
            Get
                Return Me.pvQuant
            End Get
            Set(value As Decimal)
                Me.pvQuant = value

                NotifyPropertyChanged("fldQuant")
            End Set
        End Property


        Private pvGrossPriceExclVat As Decimal

        Public Overridable Property fldGrossPriceExclVat As Decimal
            Get
                Return Me.pvGrossPriceExclVat
            End Get
            Set(value As Decimal)
                Me.pvGrossPriceExclVat = value

                NotifyPropertyChanged("fldGrossPriceExclVat")
            End Set
        End Property


        Private pvDiscount As Decimal

        Public Overridable Property fldDiscount As Decimal
            Get
                Return Me.pvDiscount
            End Get
            Set(value As Decimal)
                Me.pvDiscount = value

                NotifyPropertyChanged("fldDiscount")
            End Set
        End Property


        ''' <summary>
        ''' fldDiscount and fldDiscountPerc are stored independently, and setting one does not
        ''' update the other.
        ''' </summary>
        Private pvDiscountPerc As Decimal

        Public Overridable Property fldDiscountPerc As Decimal
            Get
                Return Me.pvDiscountPerc
            End Get
            Set(value As Decimal)
                Me.pvDiscountPerc = value

                NotifyPropertyChanged("fldDiscountPerc")
            End Set
        End Property


        Private pvCalcPriceExclVat As Decimal

        Public Overridable Property fldCalcPriceExclVat As Decimal
            Get
                Return Me.pvCalcPriceExclVat
            End Get
            Set(value As Decimal)
                Me.pvCalcPriceExclVat = value

                NotifyPropertyChanged("fldCalcPriceExclVat")
            End Set
        End Property


        Private pvVat As Decimal

        Public Overridable Property fldVat As Decimal
            Get
                Return Me.pvVat
            End Get
            Set(value As Decimal)
                Me.pvVat = value

                NotifyPropertyChanged("fldVat")
            End Set
        End Property


        Private pvTotalExclVat As Decimal

        Public Overridable Property fldTotalExclVat As Decimal
            Get
                Return Me.pvTotalExclVat
            End Get
            Set(value As Decimal)
                Me.pvTotalExclVat = value

                NotifyPropertyChanged("fldTotalExclVat")
            End Set
        End Property


        Private pvTotalInclVat As Decimal

        Public Overridable Property fldTotalInclVat As Decimal
            Get
                Return Me.pvTotalInclVat
            End Get
            Set(value As Decimal)
                Me.pvTotalInclVat = value

                NotifyPropertyChanged("fldTotalInclVat")
            End Set
        End Property


        Private pvCreditnoteId As Int64

        Public Overridable Property fldCreditnoteId As Int64
            Get
                Return Me.pvCreditnoteId
            End Get
            Set(value As Int64)
                Me.pvCreditnoteId = value

                NotifyPropertyChanged("fldCreditnoteId")
            End Set
        End Property


        Private pvNetPriceExclVAT As Decimal

        Public Overridable Property fldNetPriceExclVAT As Decimal
            Get
                Return Me.pvNetPriceExclVAT
            End Get
            Set(value As Decimal)
                Me.pvNetPriceExclVAT = value

                NotifyPropertyChanged("fldNetPriceExclVAT")
            End Set
        End Property


        Private pvCOO As String

        Public Overridable Property fldCOO As String
            Get
                Return Me.pvCOO
            End Get
            Set(value As String)
                Me.pvCOO = value

                NotifyPropertyChanged("fldCOO")
            End Set
        End Property

        Private pvDummy_1 As String

        Public Overridable Property fldDummy_1 As String
            Get
                Return Me.pvDummy_1
            End Get
            Set(value As String)
                Me.pvDummy_1 = value

                NotifyPropertyChanged("fldDummy_1")
            End Set
        End Property

        Private pvComment As String

        Public Overridable Property fldComment As String
            Get
                Return Me.pvComment
            End Get
            Set(value As String)
                Me.pvComment = value

                NotifyPropertyChanged("fldComment")
            End Set
        End Property


        Private pvExported As String

        Public Overridable Property fldExported As String
            Get
                Return Me.pvExported
            End Get
            Set(value As String)
                Me.pvExported = value

                NotifyPropertyChanged("fldExported")
            End Set
        End Property


        Private pvExportId As Int64

        Public Overridable Property fldExportId As Int64
            Get
                Return Me.pvExportId
            End Get
            Set(value As Int64)
                Me.pvExportId = value

                NotifyPropertyChanged("fldExportId")
            End Set
        End Property


        Private pvBrand As String

        Public Overridable Property fldBrand As String
            Get
                Return Me.pvBrand
            End Get
            Set(value As String)
                Me.pvBrand = value

                NotifyPropertyChanged("fldBrand")
            End Set
        End Property


        Private pvHSCode As String

        Public Overridable Property fldHSCode As String
            Get
                Return Me.pvHSCode
            End Get
            Set(value As String)
                Me.pvHSCode = value

                NotifyPropertyChanged("fldHSCode")
            End Set
        End Property

        Private pvQuantFromLocalStock As Decimal

        Public Overridable Property fldQuantFromLocalStock As Decimal
            Get
                Return Me.pvQuantFromLocalStock
            End Get
            Set(value As Decimal)
                Me.pvQuantFromLocalStock = value

                NotifyPropertyChanged("fldQuantFromLocalStock")
            End Set
        End Property

        Private pvDummy_160 As String

        Public Overridable Property fldDummy_160 As String
            Get
                Return Me.pvDummy_160
            End Get
            Set(value As String)
                Me.pvDummy_160 = value

                NotifyPropertyChanged("fldDummy_160")
            End Set
        End Property


#End Region
#End Region
#End Region
#Region "Methods"
        ''' <summary>
        ''' Resets every field through its setter, so listeners receive one change notification per
        ''' field, 31 in all. Strings become String.Empty rather than Nothing.
        ''' </summary>
        Public Overrides Sub Clear()
            ' Assigning Nothing to a value-type property gives that type's default, so every
            ' Int64, Integer and Decimal field becomes 0. This matches a new instance, whereas the
            ' string fields differ from a new instance because they become String.Empty.
            fldInvoiceId = Nothing
            fldLineId = Nothing
            fldARTName = String.Empty
            fldARTDescription = String.Empty
            fldCurrency = String.Empty
            fldVatCode = String.Empty
            fldDimension = String.Empty
            fldSOURCEPointerTable = String.Empty
            fldSOURCEPointerCd = String.Empty
            fldSOURCECategoryId = Nothing
            fldSOURCEPointerId = Nothing
            fldSOURCEPointerLine = Nothing
            fldQuant = Nothing
            fldGrossPriceExclVat = Nothing
            fldDiscount = Nothing
            fldDiscountPerc = Nothing
            fldCalcPriceExclVat = Nothing
            fldVat = Nothing
            fldTotalExclVat = Nothing
            fldTotalInclVat = Nothing
            fldCreditnoteId = Nothing
            fldNetPriceExclVAT = Nothing
            fldCOO = String.Empty
            fldDummy_1 = String.Empty
            fldComment = String.Empty
            fldExported = String.Empty
            fldExportId = Nothing
            fldBrand = String.Empty
            fldHSCode = String.Empty
            fldQuantFromLocalStock = Nothing
            fldDummy_160 = String.Empty
        End Sub

        ''' <summary>
        ''' MemberwiseClone copies every instance field, including any declared in
        ''' WellaVan.GLBTypeBase. It copies them without running setters, so the copy triggers no
        ''' NotifyPropertyChanged calls.
        ''' </summary>
        Public Overridable Function ShallowClone() As EXT.TINVINVDT2Ext
            ' MemberwiseClone returns an object of Me's runtime type, so the CType only succeeds
            ' when Me is an EXT.TINVINVDT2Ext or a type derived from it. For a plain
            ' TINVINVDT2Base it throws InvalidCastException.
            Return CType(Me.MemberwiseClone(), EXT.TINVINVDT2Ext)
        End Function

        ''' <summary>
        ''' Unlike ShallowClone, this works from any instance, because it builds a fresh
        ''' EXT.TINVINVDT2Ext. It copies only the 31 properties declared here, and it copies them
        ''' through the clone's setters, so the clone makes one NotifyPropertyChanged call per
        ''' field. Any other state keeps whatever a newly constructed EXT.TINVINVDT2Ext holds.
        ''' </summary>
        Public Overridable Function DeepClone() As EXT.TINVINVDT2Ext
            Dim vNewClone As New EXT.TINVINVDT2Ext

            ' Every field is either a value type or an immutable String, so copying each value is
            ' enough to leave the clone independent of the source.
            vNewClone.fldInvoiceId = fldInvoiceId
            vNewClone.fldLineId = fldLineId
            vNewClone.fldARTName = fldARTName
            vNewClone.fldARTDescription = fldARTDescription
            vNewClone.fldCurrency = fldCurrency
            vNewClone.fldVatCode = fldVatCode
            vNewClone.fldDimension = fldDimension
            vNewClone.fldSOURCEPointerTable = fldSOURCEPointerTable
            vNewClone.fldSOURCEPointerCd = fldSOURCEPointerCd
            vNewClone.fldSOURCECategoryId = fldSOURCECategoryId
            vNewClone.fldSOURCEPointerId = fldSOURCEPointerId
            vNewClone.fldSOURCEPointerLine = fldSOURCEPointerLine
            vNewClone.fldQuant = fldQuant
            vNewClone.fldGrossPriceExclVat = fldGrossPriceExclVat
            vNewClone.fldDiscount = fldDiscount
            vNewClone.fldDiscountPerc = fldDiscountPerc
            vNewClone.fldCalcPriceExclVat = fldCalcPriceExclVat
            vNewClone.fldVat = fldVat
            vNewClone.fldTotalExclVat = fldTotalExclVat
            vNewClone.fldTotalInclVat = fldTotalInclVat
            vNewClone.fldCreditnoteId = fldCreditnoteId
            vNewClone.fldNetPriceExclVAT = fldNetPriceExclVAT
            vNewClone.fldCOO = fldCOO
            vNewClone.fldDummy_1 = fldDummy_1
            vNewClone.fldComment = fldComment
            vNewClone.fldExported = fldExported
            vNewClone.fldExportId = fldExportId
            vNewClone.fldBrand = fldBrand
            vNewClone.fldHSCode = fldHSCode
            vNewClone.fldQuantFromLocalStock = fldQuantFromLocalStock
            vNewClone.fldDummy_160 = fldDummy_160
            Return vNewClone
        End Function

        ''' <summary>
        ''' Produces 31 values joined by "|@|" in the same order that Deserialize reads them by
        ''' index. A freshly cleared instance gives "0|@|0|@||@|…", and Deserialize turns that back
        ''' into 0 for the numbers and empty text for the strings. String fields must not contain
        ''' "|@|", because Split would then yield extra columns and every later field would shift.
        ''' </summary>
        Public Overridable Function Serialize() As String
            Dim vResult As String = String.Empty

            ' A string field that is Nothing is written as empty text.
            vResult += fldInvoiceId.ToString & "|@|"
            vResult += fldLineId.ToString & "|@|"
            vResult += fldARTName & "|@|"
            vResult += fldARTDescription & "|@|"
            vResult += fldCurrency & "|@|"
            vResult += fldVatCode & "|@|"
            vResult += fldDimension & "|@|"
            vResult += fldSOURCEPointerTable & "|@|"
            vResult += fldSOURCEPointerCd & "|@|"
            ' Numeric values use ToString with no format, so they are written in the current
            ' culture. Deserialize parses them with CType, which also uses the current culture, so
            ' a string only reads back correctly under a culture with the same decimal separator.
            vResult += fldSOURCECategoryId.ToString & "|@|"
            vResult += fldSOURCEPointerId.ToString & "|@|"
            vResult += fldSOURCEPointerLine.ToString & "|@|"
            ' Decimal.ToString keeps the scale, so a quantity of 1.50 is written as "1.50", and
            ' CType reads it back with the same two decimals.
            vResult += fldQuant.ToString & "|@|"
            vResult += fldGrossPriceExclVat.ToString & "|@|"
            vResult += fldDiscount.ToString & "|@|"
            vResult += fldDiscountPerc.ToString & "|@|"
            vResult += fldCalcPriceExclVat.ToString & "|@|"
            vResult += fldVat.ToString & "|@|"
            vResult += fldTotalExclVat.ToString & "|@|"
            vResult += fldTotalInclVat.ToString & "|@|"
            vResult += fldCreditnoteId.ToString & "|@|"
            vResult += fldNetPriceExclVAT.ToString & "|@|"
            vResult += fldCOO & "|@|"
            vResult += fldDummy_1 & "|@|"
            vResult += fldComment & "|@|"
            vResult += fldExported & "|@|"
            vResult += fldExportId.ToString & "|@|"
            vResult += fldBrand & "|@|"
            vResult += fldHSCode & "|@|"
            vResult += fldQuantFromLocalStock.ToString & "|@|"
            vResult += fldDummy_160 & "|@|"

            ' Each field appends its value plus the three-character delimiter, so the text always
            ' ends in "|@|". Removing the last three characters drops only that trailing
            ' delimiter. For example, "7|@|2|@|" would become "7|@|2".
            vResult = vResult.Remove(vResult.Length - 3)
            Return vResult
        End Function

        ''' <summary>
        ''' Overwrites this instance rather than creating a new one, and goes through the setters,
        ''' so it makes one NotifyPropertyChanged call per field. Input must have at least 31
        ''' columns. With fewer, indexing throws IndexOutOfRangeException partway through, and the
        ''' fields already assigned keep their new values.
        ''' </summary>
        Public Overridable Function Deserialize(pString As String) As EXT.TINVINVDT2Ext
            Dim columns() As String = Split(pString, "|@|")

            ' An empty or non-numeric column makes CType throw InvalidCastException here or at any
            ' later numeric column. Because assignment runs in column order, the earlier fields
            ' are already changed when that happens.
            fldInvoiceId = CType(columns(0), Int64)
            fldLineId = CType(columns(1), Int64)
            fldARTName = columns(2)
            fldARTDescription = columns(3)
            fldCurrency = columns(4)
            fldVatCode = columns(5)
            fldDimension = columns(6)
            fldSOURCEPointerTable = columns(7)
            fldSOURCEPointerCd = columns(8)
            fldSOURCECategoryId = CType(columns(9), Int64)
            fldSOURCEPointerId = CType(columns(10), Int64)
            fldSOURCEPointerLine = CType(columns(11), Integer)
            fldQuant = CType(columns(12), Decimal)
            fldGrossPriceExclVat = CType(columns(13), Decimal)
            fldDiscount = CType(columns(14), Decimal)
            fldDiscountPerc = CType(columns(15), Decimal)
            fldCalcPriceExclVat = CType(columns(16), Decimal)
            fldVat = CType(columns(17), Decimal)
            fldTotalExclVat = CType(columns(18), Decimal)
            fldTotalInclVat = CType(columns(19), Decimal)
            fldCreditnoteId = CType(columns(20), Int64)
            fldNetPriceExclVAT = CType(columns(21), Decimal)
            fldCOO = columns(22)
            fldDummy_1 = columns(23)
            fldComment = columns(24)
            fldExported = columns(25)
            fldExportId = CType(columns(26), Int64)
            fldBrand = columns(27)
            fldHSCode = columns(28)
            fldQuantFromLocalStock = CType(columns(29), Decimal)
            ' Column 30 is the last one read, so any extra columns after it are ignored.
            fldDummy_160 = columns(30)
            ' Returns Me cast to EXT.TINVINVDT2Ext rather than a copy, so the caller receives this
            ' same object. The cast throws InvalidCastException if the instance is not of that
            ' type.
            Return CType(Me, EXT.TINVINVDT2Ext)
        End Function

        ''' <summary>
        ''' Builds a new STRUCT.TINVINVDT2Struct with each of the 31 values copied field by field.
        ''' FillType is the reverse direction.
        ''' </summary>
        Public Function FillStruct() As STRUCT.TINVINVDT2Struct
            With Me
                Dim vTINVINVDT2Struct As New STRUCT.TINVINVDT2Struct With {
                        .fldInvoiceId = Me.fldInvoiceId,
                        .fldLineId = Me.fldLineId,
                        .fldARTName = Me.fldARTName,
                        .fldARTDescription = Me.fldARTDescription,
                        .fldCurrency = Me.fldCurrency,
                        .fldVatCode = Me.fldVatCode,
                        .fldDimension = Me.fldDimension,
                        .fldSOURCEPointerTable = Me.fldSOURCEPointerTable,
                        .fldSOURCEPointerCd = Me.fldSOURCEPointerCd,
                        .fldSOURCECategoryId = Me.fldSOURCECategoryId,
                        .fldSOURCEPointerId = Me.fldSOURCEPointerId,
                        .fldSOURCEPointerLine = Me.fldSOURCEPointerLine,
                        .fldQuant = Me.fldQuant,
                        .fldGrossPriceExclVat = Me.fldGrossPriceExclVat,
                        .fldDiscount = Me.fldDiscount,
                        .fldDiscountPerc = Me.fldDiscountPerc,
                        .fldCalcPriceExclVat = Me.fldCalcPriceExclVat,
                        .fldVat = Me.fldVat,
                        .fldTotalExclVat = Me.fldTotalExclVat,
                        .fldTotalInclVat = Me.fldTotalInclVat,
                        .fldCreditnoteId = Me.fldCreditnoteId,
                        .fldNetPriceExclVAT = Me.fldNetPriceExclVAT,
                        .fldCOO = Me.fldCOO,
                        .fldDummy_1 = Me.fldDummy_1,
                        .fldComment = Me.fldComment,
                        .fldExported = Me.fldExported,
                        .fldExportId = Me.fldExportId,
                        .fldBrand = Me.fldBrand,
                        .fldHSCode = Me.fldHSCode,
                        .fldQuantFromLocalStock = Me.fldQuantFromLocalStock,
                        .fldDummy_160 = Me.fldDummy_160
                        }
                Return vTINVINVDT2Struct
            End With
        End Function

        ''' <summary>
        ''' Copies each struct field into this instance through the setters, in the same order as
        ''' elsewhere, so it makes one NotifyPropertyChanged call per field.
        ''' </summary>
        Public Sub FillType(pTINVINVDT2Struct As STRUCT.TINVINVDT2Struct)
            With Me
                .fldInvoiceId = pTINVINVDT2Struct.fldInvoiceId
                .fldLineId = pTINVINVDT2Struct.fldLineId
                .fldARTName = pTINVINVDT2Struct.fldARTName
                .fldARTDescription = pTINVINVDT2Struct.fldARTDescription
                .fldCurrency = pTINVINVDT2Struct.fldCurrency
                .fldVatCode = pTINVINVDT2Struct.fldVatCode
                .fldDimension = pTINVINVDT2Struct.fldDimension
                .fldSOURCEPointerTable = pTINVINVDT2Struct.fldSOURCEPointerTable
                .fldSOURCEPointerCd = pTINVINVDT2Struct.fldSOURCEPointerCd
                .fldSOURCECategoryId = pTINVINVDT2Struct.fldSOURCECategoryId
                .fldSOURCEPointerId = pTINVINVDT2Struct.fldSOURCEPointerId
                .fldSOURCEPointerLine = pTINVINVDT2Struct.fldSOURCEPointerLine
                .fldQuant = pTINVINVDT2Struct.fldQuant
                .fldGrossPriceExclVat = pTINVINVDT2Struct.fldGrossPriceExclVat
                .fldDiscount = pTINVINVDT2Struct.fldDiscount
                .fldDiscountPerc = pTINVINVDT2Struct.fldDiscountPerc
                .fldCalcPriceExclVat = pTINVINVDT2Struct.fldCalcPriceExclVat
                .fldVat = pTINVINVDT2Struct.fldVat
                .fldTotalExclVat = pTINVINVDT2Struct.fldTotalExclVat
                .fldTotalInclVat = pTINVINVDT2Struct.fldTotalInclVat
                .fldCreditnoteId = pTINVINVDT2Struct.fldCreditnoteId
                .fldNetPriceExclVAT = pTINVINVDT2Struct.fldNetPriceExclVAT
                .fldCOO = pTINVINVDT2Struct.fldCOO
                .fldDummy_1 = pTINVINVDT2Struct.fldDummy_1
                .fldComment = pTINVINVDT2Struct.fldComment
                .fldExported = pTINVINVDT2Struct.fldExported
                .fldExportId = pTINVINVDT2Struct.fldExportId
                .fldBrand = pTINVINVDT2Struct.fldBrand
                .fldHSCode = pTINVINVDT2Struct.fldHSCode
                .fldQuantFromLocalStock = pTINVINVDT2Struct.fldQuantFromLocalStock
                .fldDummy_160 = pTINVINVDT2Struct.fldDummy_160
            End With
        End Sub

        ''' <summary>
        ''' The parameter is typed Object, so each member access is late-bound and resolved by name
        ''' at run time. The target must expose all 31 member names with types that accept these
        ''' values. A missing member or a failed conversion throws at run time, after the earlier
        ''' members have already been assigned.
        ''' </summary>
        Public Sub FillStructThrift(ByRef pTINVINVDT2Struct As Object)
            With Me
                pTINVINVDT2Struct.fldInvoiceId = .fldInvoiceId
                pTINVINVDT2Struct.fldLineId = .fldLineId
                pTINVINVDT2Struct.fldARTName = .fldARTName
                pTINVINVDT2Struct.fldARTDescription = .fldARTDescription
                pTINVINVDT2Struct.fldCurrency = .fldCurrency
                pTINVINVDT2Struct.fldVatCode = .fldVatCode
                pTINVINVDT2Struct.fldDimension = .fldDimension
                pTINVINVDT2Struct.fldSOURCEPointerTable = .fldSOURCEPointerTable
                pTINVINVDT2Struct.fldSOURCEPointerCd = .fldSOURCEPointerCd
                pTINVINVDT2Struct.fldSOURCECategoryId = .fldSOURCECategoryId
                pTINVINVDT2Struct.fldSOURCEPointerId = .fldSOURCEPointerId
                pTINVINVDT2Struct.fldSOURCEPointerLine = .fldSOURCEPointerLine
                pTINVINVDT2Struct.fldQuant = .fldQuant
                pTINVINVDT2Struct.fldGrossPriceExclVat = .fldGrossPriceExclVat
                pTINVINVDT2Struct.fldDiscount = .fldDiscount
                pTINVINVDT2Struct.fldDiscountPerc = .fldDiscountPerc
                pTINVINVDT2Struct.fldCalcPriceExclVat = .fldCalcPriceExclVat
                pTINVINVDT2Struct.fldVat = .fldVat
                pTINVINVDT2Struct.fldTotalExclVat = .fldTotalExclVat
                pTINVINVDT2Struct.fldTotalInclVat = .fldTotalInclVat
                pTINVINVDT2Struct.fldCreditnoteId = .fldCreditnoteId
                pTINVINVDT2Struct.fldNetPriceExclVAT = .fldNetPriceExclVAT
                pTINVINVDT2Struct.fldCOO = .fldCOO
                pTINVINVDT2Struct.fldDummy_1 = .fldDummy_1
                pTINVINVDT2Struct.fldComment = .fldComment
                pTINVINVDT2Struct.fldExported = .fldExported
                pTINVINVDT2Struct.fldExportId = .fldExportId
                pTINVINVDT2Struct.fldBrand = .fldBrand
                pTINVINVDT2Struct.fldHSCode = .fldHSCode
                pTINVINVDT2Struct.fldQuantFromLocalStock = .fldQuantFromLocalStock
                pTINVINVDT2Struct.fldDummy_160 = .fldDummy_160
            End With
        End Sub

        ''' <summary>
        ''' Reads each member from the Object by name at run time and converts it to the property's
        ''' type on assignment. As with FillStructThrift, a missing member or an unconvertible value
        ''' throws midway and leaves the earlier fields changed. Each assignment goes through a
        ''' setter, so it also makes one NotifyPropertyChanged call per field.
        ''' </summary>
        Public Sub FillTypeThrift(pTINVINVDT2Struct As Object)
            With Me
                .fldInvoiceId = pTINVINVDT2Struct.fldInvoiceId
                .fldLineId = pTINVINVDT2Struct.fldLineId
                .fldARTName = pTINVINVDT2Struct.fldARTName
                .fldARTDescription = pTINVINVDT2Struct.fldARTDescription
                .fldCurrency = pTINVINVDT2Struct.fldCurrency
                .fldVatCode = pTINVINVDT2Struct.fldVatCode
                .fldDimension = pTINVINVDT2Struct.fldDimension
                .fldSOURCEPointerTable = pTINVINVDT2Struct.fldSOURCEPointerTable
                .fldSOURCEPointerCd = pTINVINVDT2Struct.fldSOURCEPointerCd
                .fldSOURCECategoryId = pTINVINVDT2Struct.fldSOURCECategoryId
                .fldSOURCEPointerId = pTINVINVDT2Struct.fldSOURCEPointerId
                .fldSOURCEPointerLine = pTINVINVDT2Struct.fldSOURCEPointerLine
                .fldQuant = pTINVINVDT2Struct.fldQuant
                .fldGrossPriceExclVat = pTINVINVDT2Struct.fldGrossPriceExclVat
                .fldDiscount = pTINVINVDT2Struct.fldDiscount
                .fldDiscountPerc = pTINVINVDT2Struct.fldDiscountPerc
                .fldCalcPriceExclVat = pTINVINVDT2Struct.fldCalcPriceExclVat
                .fldVat = pTINVINVDT2Struct.fldVat
                .fldTotalExclVat = pTINVINVDT2Struct.fldTotalExclVat
                .fldTotalInclVat = pTINVINVDT2Struct.fldTotalInclVat
                .fldCreditnoteId = pTINVINVDT2Struct.fldCreditnoteId
                .fldNetPriceExclVAT = pTINVINVDT2Struct.fldNetPriceExclVAT
                .fldCOO = pTINVINVDT2Struct.fldCOO
                .fldDummy_1 = pTINVINVDT2Struct.fldDummy_1
                .fldComment = pTINVINVDT2Struct.fldComment
                .fldExported = pTINVINVDT2Struct.fldExported
                .fldExportId = pTINVINVDT2Struct.fldExportId
                .fldBrand = pTINVINVDT2Struct.fldBrand
                .fldHSCode = pTINVINVDT2Struct.fldHSCode
                .fldQuantFromLocalStock = pTINVINVDT2Struct.fldQuantFromLocalStock
                .fldDummy_160 = pTINVINVDT2Struct.fldDummy_160
            End With
        End Sub

#End Region
    End Class

#End Region


End Namespace
