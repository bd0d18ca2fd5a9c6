Namespace Global.BTRF03ServiceSL.TYPES

    ' The service's Thrift records that 010 reads (the generated code is not in the code base):
    ' classes as the generator gives them, the members their callers use, lists as List(Of T) and a
    ' list field named like its type with a trailing "_". Dates travel as OLE Automation doubles.
    ' TStructCodec writes and reads them.

    ''' <summary>
    ''' State of one supplier stock call: 2 (OK) and 9 (Error) end it.
    ''' </summary>
    Public Enum TEnumIFStockCallState As Int32
        ''' <summary>
        ''' This is the default of an unset TEIFStockCallState. As an enum it is never Nothing, so
        ''' the codec always sends it, as I32 0, even when no state was set.
        ''' </summary>
        TenuIFStockCallStateNothing = 0
        TenuIFStockCallStateReceived = 1
        TenuIFStockCallStateOK = 2
        TenuIFStockCallStateError = 9
    End Enum

    Public Class TEIFStockInfoStruct
        Public Property QuantityInStock As Double
    End Class

    ''' <summary>
    ''' Field ids go by position: Identifier is 1, TEIFStockCallState 2 and TEIFStockInfoStructColl
    ''' 3. The state arrives as I32 and is turned back into the enum, so 9 becomes
    ''' TenuIFStockCallStateError.
    ''' </summary>
    Public Class TEIFStockIdentifierStruct
        Public Property Identifier As String
        Public Property TEIFStockCallState As TEnumIFStockCallState
        Public Property TEIFStockInfoStructColl As List(Of TEIFStockInfoStruct)
    End Class

    Public Class TEIFStockResultStruct
        Public Property TGLBReturnStruct As WellaVan.STRUCT.TGLBReturnStruct
        ''' <summary>
        ''' A Nothing list is left out and reads back as Nothing, whereas an empty list reads back
        ''' as an empty List(Of TEIFStockIdentifierStruct).
        ''' </summary>
        Public Property TEIFStockIdentifierStructColl As List(Of TEIFStockIdentifierStruct)
    End Class

    Public Class TWMSStockInformationStruct_V2
        Public Property TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Public Property LocalStock As Double
        Public Property CentralStock As Double
        ''' <summary>
        ''' Boolean, like the Double fields, is a value type and always sent, here as field 4;
        ''' EstimatedDeliveryTime is omitted when Nothing.
        ''' </summary>
        Public Property CheckedWithSupplier As Boolean
        Public Property EstimatedDeliveryTime As String
    End Class

    Public Class TRELDOCARCollStruct
        Public Property TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        ''' <summary>
        ''' The elements are records from LyScdN_PELRILIO, read field by field with the same
        ''' numbering by position.
        ''' </summary>
        Public Property TRELDOCARStructColl As List(Of LyScdN_PELRILIO.TRELDOCARStruct)
    End Class

    Public Class TRELDOCARStructExt
        Public Property TRELDOCARStruct As LyScdN_PELRILIO.TRELDOCARStruct
        ''' <summary>
        ''' Byte() goes as Thrift binary, not as a list of bytes, because the codec maps it to
        ''' String before its list test.
        ''' </summary>
        Public Property Document As Byte()
    End Class

    ''' <summary>
    ''' This record has no TGLBReturn; in TRELRelationInfoStructColl it is the list element, with Id
    ''' as field 1 and Status as field 19.
    ''' </summary>
    Public Class TRELRelationInfoStruct
        Public Property Id As Int64
        Public Property Name As String
        Public Property Description As String
        Public Property Comment As String
        Public Property PointerTableCd As String
        Public Property PointerCd As String
        Public Property PointerId As Int64
        Public Property AddressLine1 As String
        Public Property AddressLine2 As String
        Public Property AddressLine3 As String
        Public Property PostBox As String
        Public Property PostalCode As String
        Public Property CityName As String
        Public Property State As String
        Public Property CountryIsoCd As String
        Public Property CountryName As String
        Public Property VatCode As String
        Public Property ExternalEclic As String
        Public Property Status As Int32
    End Class

    Public Class TRELRelationInfoStructColl
        Public Property TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Public Property TRELRelationInfoStructColl_ As List(Of TRELRelationInfoStruct)
    End Class

    Public Class TORDORDERStruct
        Public Property FldOrderId As Int64
        Public Property FldCategoryId As Int64
        Public Property FldTag As String
        ''' <summary>
        ''' Int16 goes as I16, so the peer must declare this field as I16 too, or the reader skips
        ''' it.
        ''' </summary>
        Public Property FldTBL_ORDSTATE As Int16
        Public Property FldCreatedDt As Double
        Public Property FldCurrencyCd As String
    End Class

    Public Class TORDORDERCollStruct
        Public Property TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Public Property TORDORDERStructColl As List(Of TORDORDERStruct)
    End Class

    Public Class TORDORDEDStruct
        Public Property FldOrderId As Int64
        Public Property FldOrderLine As Int64
        Public Property FldArticleName As String
        Public Property FldQuantityOrdered As Double
        Public Property FldGrossPrice As Double
        Public Property FldDiscount As Double
        Public Property FldCalcPrice As Double
    End Class

    Public Class TORDORDEDStructExt
        Public Property TORDORDEDStruct As TORDORDEDStruct
    End Class

    Public Class TORDORDERInfoStructExt
        Public Property TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Public Property TORDORDERStruct As TORDORDERStruct
        ''' <summary>
        ''' Despite its name this is a list, so it goes as TType.List of TORDORDEDStructExt records,
        ''' as field 3.
        ''' </summary>
        Public Property TORDORDEDCollStruct As List(Of TORDORDEDStructExt)
    End Class

    Public Class TORDORDEDCustomerStatusStruct
        Public Property TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Public Property TORDORDEDStruct As TORDORDEDStruct
        ''' <summary>
        ''' The quantities are value types and always sent, so a record built without them carries 0
        ''' for each.
        ''' </summary>
        Public Property QuantityInHandling As Double
        Public Property QuantityShipped As Double
    End Class

End Namespace
