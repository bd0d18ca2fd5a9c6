' The service's Thrift records of companies, their documents and article codes, as 010 reads
' them (see BTRF03ServiceSL/TYPES.vb): LyScdN_PELRILIO is where BASE/TRELCompaBase.vb and
' BASE/TRELDOCARBase.vb take them from, LyREL00T where TARTTransType.vb and 003's
' TARTTransExt.FillTypeThrift do.
Namespace Global.LyScdN_PELRILIO

    ''' <summary>
    ''' The codec numbers these properties by position, so TGLBReturn is Thrift field 1, FldId field
    ''' 2 and FldDummy200 field 25; moving, adding or removing a property renumbers every later
    ''' field and breaks reading against the service.
    ''' </summary>
    Public Class TRELCOMPAStruct
        Public Property TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Public Property FldId As Int64
        Public Property FldStateCd As String
        Public Property FldLanguageCd As String
        Public Property FldOwnInd As String
        Public Property FldName As String
        Public Property FldDescription As String
        Public Property FldComment As String
        Public Property FldCountryIsoCd As String
        Public Property FldState As String
        Public Property FldPostalCode As String
        Public Property FldCityName As String
        Public Property FldPostBox As String
        Public Property FldAddressLine1 As String
        Public Property FldAddressLine2 As String
        Public Property FldAddressLine3 As String
        Public Property FldRELUid As String
        Public Property FldVatCountryCd As String
        Public Property FldVatNr As String
        ''' <summary>
        ''' A Double goes as TType.Double; a Date property would instead go as I64 through
        ''' Date.ToBinary.
        ''' </summary>
        Public Property FldVatLastValidate As Double
        Public Property FldLegalForm As String
        Public Property FldIban As String
        Public Property FldBicSwift As String
        Public Property FldDomiciliationNr As String
        Public Property FldDummy200 As String
    End Class

    ''' <summary>
    ''' The Int64, Int16 and Int32 properties are value types, so they are never Nothing and the
    ''' codec always writes them; a String left Nothing is omitted and reads back as Nothing.
    ''' </summary>
    Public Class TRELDOCARStruct
        Public Property TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        Public Property FldId As Int64
        Public Property FldDocGUID As String
        Public Property FldPointerTable As String
        Public Property FldPointerCd As String
        Public Property FldPointerId As Int64
        Public Property FldDocType As Int16
        Public Property FldDocumentKey As String
        Public Property FldDateTimeDocument As Double
        Public Property FldFileType As String
        Public Property FldStateCd As Int16
        Public Property FldDescription As String
        Public Property FldLanguageCd As String
        Public Property FldVersion As Int32
        Public Property FldFlagSet1 As Int16
        Public Property FldDummy200 As String
    End Class

End Namespace

Namespace Global.LyREL00T

    ''' <summary>
    ''' Element record of TARTTRANSStructColl, with no TGLBReturn of its own: FldType is field 1 and
    ''' FldDummy10 field 7.
    ''' </summary>
    Public Class TARTTRANSStruct
        Public Property FldType As String
        Public Property FldStateCd As Int16
        Public Property FldCode As String
        Public Property FldShortCode As String
        Public Property FldIntCompCode As String
        Public Property FldIsAlter As String
        Public Property FldDummy10 As String
    End Class

    Public Class TARTTRANSStructColl
        Public Property TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
        ''' <summary>
        ''' A list left Nothing is omitted on write and stays Nothing on read; an empty list comes
        ''' back as an empty List(Of TARTTRANSStruct), built by its parameterless constructor.
        ''' </summary>
        Public Property TARTTRANSStructColl_ As List(Of TARTTRANSStruct)
    End Class

End Namespace

Namespace Global.LyINV00T

    Public Class TARTARTICStruct
        Public Property FldName As String
        Public Property FldDescription1 As String
        Public Property FldDescription2 As String
        Public Property FldDescription3 As String
    End Class

End Namespace
