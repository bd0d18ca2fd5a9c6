Option Explicit On
Option Infer On

Imports WellaVan
Imports BriteVex.STRUCT
Imports BriteVex.EXT

Namespace BASE

    <Serializable()>
    Public Class TARTSTATSBase
        Inherits GLBTypeBase


#Region "Properties"
        ''' <summary>
        ''' Backing fields. Serialize writes them and Deserialize reads them in this exact order, so
        ''' a new field must be added at the same position in both.
        ''' </summary>
        Private pvBrandShortCode As String
        Private pvArticleName As String
        ''' <summary>
        ''' Decimal keeps quantities and revenue exact in base ten. These values travel through
        ''' Serialize as text in the current culture's format.
        ''' </summary>
        Private pvSalesQuantity As Decimal
        Private pvOutstandingPurchQty As Decimal
        Private pvRevenue As Decimal
        Private pvInStock As Decimal
        Private pvDummy20 As String

        ''' <summary>
        ''' Every setter stores the value and then raises NotifyPropertyChanged from GLBTypeBase,
        ''' even when the value is unchanged. So Clear, DeepClone, Deserialize and the Fill methods
        ''' each raise one notification per field.
        ''' </summary>
        Public Overridable Property fldBrandShortCode As String
            Get
                Return pvBrandShortCode
            End Get
            Set(value As String)
                pvBrandShortCode = value
                NotifyPropertyChanged("fldBrandShortCode")
            End Set
        End Property

        Public Overridable Property fldArticleName As String
            Get
                Return pvArticleName
            End Get
            Set(value As String)
                pvArticleName = value
                NotifyPropertyChanged("fldArticleName")
            End Set
        End Property

        Public Overridable Property fldSalesQuantity As Decimal
            Get
                Return pvSalesQuantity
            End Get
            Set(value As Decimal)
                pvSalesQuantity = value
                NotifyPropertyChanged("fldSalesQuantity")
            End Set
        End Property

        Public Overridable Property fldOutstandingPurchQty As Decimal
            Get
                Return pvOutstandingPurchQty
            End Get
            Set(value As Decimal)
                pvOutstandingPurchQty = value
                NotifyPropertyChanged("fldOutstandingPurchQty")
            End Set
        End Property

        Public Overridable Property fldRevenue As Decimal
            Get
                Return pvRevenue
            End Get
            Set(value As Decimal)
                pvRevenue = value
                NotifyPropertyChanged("fldRevenue")
            End Set
        End Property

        Public Overridable Property fldInStock As Decimal
            Get
                Return pvInStock
            End Get
            Set(value As Decimal)
                pvInStock = value
                NotifyPropertyChanged("fldInStock")
            End Set
        End Property

        Public Overridable Property fldDummy20 As String
            Get
                Return pvDummy20
            End Get
            Set(value As String)
                pvDummy20 = value
                NotifyPropertyChanged("fldDummy20")
            End Set
        End Property
#End Region

        ''' <summary>
        ''' Goes through the properties, so listeners see each reset. Strings become String.Empty
        ''' rather than Nothing.
        ''' </summary>
        Public Overrides Sub Clear()
            fldBrandShortCode = String.Empty
            fldArticleName = String.Empty
            fldSalesQuantity = 0
            fldOutstandingPurchQty = 0
            fldRevenue = 0
            fldInStock = 0
            fldDummy20 = String.Empty

        End Sub

        ''' <summary>
        ''' MemberwiseClone keeps the runtime type, so the DirectCast succeeds only when this
        ''' instance is a TARTSTATSExt or derives from it. The fields declared here are Strings and
        ''' Decimals, so nothing mutable declared in this class is shared.
        ''' </summary>
        Public Overridable Function ShallowClone() As TARTSTATSExt
            Return DirectCast(Me.MemberwiseClone(), TARTSTATSExt)
        End Function

        ''' <summary>
        ''' Builds a new TARTSTATSExt from the seven properties; state kept in GLBTypeBase is not
        ''' copied.
        ''' </summary>
        Public Overridable Function DeepClone() As TARTSTATSExt
            Dim pARTSTATS As New TARTSTATSExt

            pARTSTATS.fldBrandShortCode = Me.fldBrandShortCode
            pARTSTATS.fldArticleName = Me.fldArticleName
            pARTSTATS.fldSalesQuantity = Me.fldSalesQuantity
            pARTSTATS.fldOutstandingPurchQty = Me.fldOutstandingPurchQty
            pARTSTATS.fldRevenue = Me.fldRevenue
            pARTSTATS.fldInStock = Me.fldInStock
            pARTSTATS.fldDummy20 = Me.fldDummy20

            Return pARTSTATS
        End Function

        ''' <summary>
        ''' Joins the seven fields with "|@|" and removes the final three characters, which are the
        ''' last separator. Example, under a culture using "." as the decimal mark: "AB", "X", 2, 0,
        ''' 19.90, 5 and an empty fldDummy20 give "AB|@|X|@|2|@|0|@|19.90|@|5|@|", where the
        ''' trailing empty piece is fldDummy20.
        ''' </summary>
        Public Overridable Function Serialize() As String

            Dim pLine As String = String.Empty
            pLine = pLine & Me.fldBrandShortCode & "|@|"
            pLine = pLine & Me.fldArticleName & "|@|"
            pLine = pLine & Me.fldSalesQuantity.ToString() & "|@|"
            pLine = pLine & Me.fldOutstandingPurchQty.ToString() & "|@|"
            pLine = pLine & Me.fldRevenue.ToString() & "|@|"
            pLine = pLine & Me.fldInStock.ToString() & "|@|"
            ' A field holding "|@|" would shift the fields after it when the line is read back.
            pLine = pLine & Me.fldDummy20 & "|@|"

            ' Remove the trailing separator and exit
            pLine = pLine.Remove(pLine.Length - 3)
            Return pLine
        End Function

        ''' <summary>
        ''' Overwrites this instance from a line made by Serialize and returns Me through an
        ''' implicit narrowing to TARTSTATSExt. Fewer than seven pieces throws
        ''' IndexOutOfRangeException, extra pieces are ignored, and a non-numeric piece throws
        ''' InvalidCastException. In each failure case the fields read before it stay changed.
        ''' </summary>
        Public Overridable Function Deserialize(ByVal pString As String) As TARTSTATSExt

            Dim pRESULT As String() = Split(pString, "|@|", , vbBinaryCompare)
            Dim CurrentEntry As Integer = 0

            Me.fldBrandShortCode = pRESULT(CurrentEntry) : CurrentEntry += 1
            Me.fldArticleName = pRESULT(CurrentEntry) : CurrentEntry += 1
            ' The text is converted to Decimal implicitly with the current culture, so text
            ' written under one culture may fail or change value under another.
            Me.fldSalesQuantity = pRESULT(CurrentEntry) : CurrentEntry += 1
            Me.fldOutstandingPurchQty = pRESULT(CurrentEntry) : CurrentEntry += 1
            Me.fldRevenue = pRESULT(CurrentEntry) : CurrentEntry += 1
            Me.fldInStock = pRESULT(CurrentEntry) : CurrentEntry += 1
            Me.fldDummy20 = pRESULT(CurrentEntry) : CurrentEntry += 1


            Return Me
        End Function

#Region "Struct - Type Fillings"
        'Typefilling
        Public Function FillStruct() As TARTSTATSStruct
            ' Copies the seven properties into a new TARTSTATSStruct; FillType below does the
            ' reverse through the setters.
            Dim pRet As New TARTSTATSStruct

            pRet.fldBrandShortCode = Me.fldBrandShortCode
            pRet.fldArticleName = Me.fldArticleName
            pRet.fldSalesQuantity = Me.fldSalesQuantity
            pRet.fldOutstandingPurchQty = Me.fldOutstandingPurchQty
            pRet.fldRevenue = Me.fldRevenue
            pRet.fldInStock = Me.fldInStock
            pRet.fldDummy20 = Me.fldDummy20

            Return pRet
        End Function

        Public Sub FillType(ByVal pTARTSTATSStruct As TARTSTATSStruct)

            Me.fldBrandShortCode = pTARTSTATSStruct.fldBrandShortCode
            Me.fldArticleName = pTARTSTATSStruct.fldArticleName
            Me.fldSalesQuantity = pTARTSTATSStruct.fldSalesQuantity
            Me.fldOutstandingPurchQty = pTARTSTATSStruct.fldOutstandingPurchQty
            Me.fldRevenue = pTARTSTATSStruct.fldRevenue
            Me.fldInStock = pTARTSTATSStruct.fldInStock
            Me.fldDummy20 = pTARTSTATSStruct.fldDummy20
        End Sub

        ''' <summary>
        ''' Writes the members of an Object by late binding, so any object with writable members of
        ''' these names is accepted. A missing member fails only at run time, after the earlier
        ''' members are set.
        ''' </summary>
        Public Sub FillStructThrift(ByRef pTARTSTATSStruct As Object)
            pTARTSTATSStruct.fldBrandShortCode = Me.fldBrandShortCode
            pTARTSTATSStruct.fldArticleName = Me.fldArticleName
            pTARTSTATSStruct.fldSalesQuantity = Me.fldSalesQuantity
            pTARTSTATSStruct.fldOutstandingPurchQty = Me.fldOutstandingPurchQty
            pTARTSTATSStruct.fldRevenue = Me.fldRevenue
            pTARTSTATSStruct.fldInStock = Me.fldInStock
            pTARTSTATSStruct.fldDummy20 = Me.fldDummy20
        End Sub

        ''' <summary>
        ''' Reads the members by late binding and converts each to the property's type at run time;
        ''' a failure leaves the earlier fields assigned.
        ''' </summary>
        Public Sub FillTypeThrift(ByVal pTARTSTATSStruct As Object)

            Me.fldBrandShortCode = pTARTSTATSStruct.fldBrandShortCode
            Me.fldArticleName = pTARTSTATSStruct.fldArticleName
            Me.fldSalesQuantity = pTARTSTATSStruct.fldSalesQuantity
            Me.fldOutstandingPurchQty = pTARTSTATSStruct.fldOutstandingPurchQty
            Me.fldRevenue = pTARTSTATSStruct.fldRevenue
            Me.fldInStock = pTARTSTATSStruct.fldInStock
            Me.fldDummy20 = pTARTSTATSStruct.fldDummy20
        End Sub
#End Region

    End Class

End Namespace
