Imports System
Imports System.Runtime.InteropServices
Imports WellaVan.STRUCT.TGLBReturnStruct

Namespace STRUCT

    ''' <summary>
    ''' Relation Company formatted as a structure
    ''' </summary>
    <Serializable()>
    <Obsolete("There is a newer version of TRELCOMPAStruct class available use TRELCOMPAStruct_V1 instead")>
    Public Structure TRELCOMPAStruct
        'Records a return

        ''' <summary>
        ''' Global BO nReturn
        ''' </summary>
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        'Properties
        ''' <summary>
        ''' Uid in table REL
        ''' </summary>
        Public Property fldId As Long
        ''' <summary>
        ''' State code
        ''' </summary>
        Public Property fldStateCd As String
        ''' <summary>
        ''' Language code
        ''' </summary>
        Public Property fldLanguageCd As String
        ''' <summary>
        ''' Company own Y/N
        ''' </summary>
        Public Property fldOwnInd As String
        ''' <summary>
        ''' Name
        ''' </summary>
        Public Property fldName As String
        ''' <summary>
        ''' Description
        ''' </summary>
        Public Property fldDescription As String
        ''' <summary>
        ''' Comment
        ''' </summary>
        Public Property fldComment As String
        ''' <summary>
        ''' Country ISO code (epay code) from REL.GEOCCODE00
        ''' </summary>
        Public Property fldCountryIsoCd As String
        ''' <summary>
        ''' Principal territory = State
        ''' </summary>
        Public Property fldState As String
        ''' <summary>
        ''' Postal code
        ''' </summary>
        Public Property fldPostalCode As String
        ''' <summary>
        ''' City name
        ''' </summary>
        Public Property fldCityName As String
        ''' <summary>
        ''' Post box
        ''' </summary>
        Public Property fldPostBox As String
        ''' <summary>
        ''' Address line 1
        ''' </summary>
        Public Property fldAddressLine1 As String
        ''' <summary>
        ''' Address line 2
        ''' </summary>
        Public Property fldAddressLine2 As String
        ''' <summary>
        ''' Address line 3
        ''' </summary>
        Public Property fldAddressLine3 As String
        ''' <summary>
        ''' Client (company) Uid from Clients applications
        ''' </summary>
        Public Property fldRELUid As String
        ''' <summary>
        ''' Country code of the vat number
        ''' </summary>
        Public Property fldVatCountryCd As String
        ''' <summary>
        ''' Vat number
        ''' </summary>
        Public Property fldVatNr As String
        ''' <summary>
        ''' Last check date of the vat number
        ''' </summary>
        Public Property fldVatLastValidate As Date
        ''' <summary>
        ''' Legal form
        ''' </summary>
        Public Property fldLegalForm As String
        ''' <summary>
        ''' IBAN
        ''' </summary>
        Public Property fldIban As String
        ''' <summary>
        ''' Bic-swift
        ''' </summary>
        Public Property fldBicSwift As String
        ''' <summary>
        ''' Domiciliation number value is "domennr.PAYCUNT.domcount" from Acnt table , ex : BE2249
        ''' </summary>
        Public Property fldDomiciliationNr As String
        ''' <summary>
        ''' Dummy 200
        ''' </summary>
        Public Property fldDummy200 As String
    End Structure
End Namespace
