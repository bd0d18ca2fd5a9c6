Imports Veltalix.ACC.Clients.LyACCTCP
Imports LyMNM_TYPES
Imports EvraRio.BASE

Namespace EXT
''' <summary>
''' Class for the table TRELCOMPA
''' </summary>
Public Class TRELCompaExt
    Inherits TRELCOMPABase

    ''' <summary>
    ''' Writing either part keeps the parts as given and announces fldIban, which is read from both
    ''' parts.
    ''' </summary>
    Public Property IbanCountry As String
        Get
            Return pvIbanCountry
        End Get
        Set(value As String)
            pvIbanCountry = value
            NotifyPropertyChanged("IbanCountry")
            ' The joined fldIban getter reads this part, so a listener bound to fldIban is told
            ' here as well. No length check is made: "B" or "BEL" is stored as given, and the
            ' joined value moves accordingly.
            NotifyPropertyChanged("fldIban")
        End Set
    End Property

    ''' <summary>
    ''' This mirrors IbanCountry: it stores the value unchecked and raises notices for itself and
    ''' for fldIban. Example: country "BE" and account "12" read back as fldIban "BE12".
    ''' </summary>
    Public Property IbanAccount As String
        Get
            Return pvIbanAccount
        End Get
        Set(value As String)
            pvIbanAccount = value
            NotifyPropertyChanged("IbanAccount")
            NotifyPropertyChanged("fldIban")
        End Set
    End Property
    ''' <summary>
    ''' IsSelected and the three display properties below are never copied by any FillStruct or
    ''' FillType method. Only their setters and Clear write them, so they do not survive a round
    ''' trip through a struct.
    ''' </summary>
    Public Property IsSelected As Boolean
        Get
            Return pvIsSelected
        End Get
        Set(value As Boolean)
            pvIsSelected = value
            NotifyPropertyChanged("IsSelected")
        End Set
    End Property
    ''' <summary>
    ''' The value is never stored, only joined from the parts.
    ''' </summary>
    Public Overrides Property fldIban As String
        Get
            ' VB's & treats Nothing as an empty string. A fresh instance with both parts Nothing
            ' therefore returns "" here, not Nothing. Likewise, "BE" with a Nothing account
            ' returns "BE".
            Return IbanCountry & IbanAccount
        End Get
        Set(value As String)
            ' The first two characters become the country and the rest the account. Example:
            ' "BE12" gives "BE" and "12".
            If Len(value) >= 2 Then
                ' The backing fields are written directly rather than through IbanCountry and
                ' IbanAccount. This way fldIban is announced once, at the end, instead of once per
                ' part. Exactly two characters, such as "BE", give an account of "" from
                ' Substring(2).
                pvIbanCountry = value.Substring(0, 2)
                NotifyPropertyChanged("IbanCountry")
                pvIbanAccount = value.Substring(2)
                NotifyPropertyChanged("IbanAccount")
            Else
                ' Only the country is replaced here. Given "B" while the account holds "12", the
                ' getter then returns "B12". An empty value with the same account returns "12".
                pvIbanCountry = value
                NotifyPropertyChanged("IbanCountry")
            End If
            ' This is raised after both parts are stored, so a listener reading fldIban sees the
            ' new joined value.
            NotifyPropertyChanged("fldIban")
        End Set
    End Property
    ''' <summary>
    ''' This is a display value held only on this class; no struct or Thrift copy carries it.
    ''' </summary>
    Public Property CountryName As String
        Get
            Return pvCountryName
        End Get
        Set(value As String)
            pvCountryName = value
            NotifyPropertyChanged("CountryName")
        End Set
    End Property
    Public Property ShipmentRegion As String
        Get
            Return pvShipmentRegion
        End Get
        Set(value As String)
            pvShipmentRegion = value
            NotifyPropertyChanged("ShipmentRegion")
        End Set
    End Property

    Public Property ClaimPeriod As String
        Get
            Return pvClaimPeriod
        End Get
        Set(value As String)
            pvClaimPeriod = value
            NotifyPropertyChanged("ClaimPeriod")
        End Set
    End Property


    ''' <summary>
    ''' These backing fields start as Nothing until a setter or Clear assigns them.
    ''' </summary>
    Dim pvIbanCountry As String
    Dim pvIbanAccount As String
    Dim pvIsSelected As Boolean

    Dim pvCountryName As String
    Dim pvShipmentRegion As String

    Dim pvClaimPeriod As String

    ''' <summary>
    ''' The old struct has no fldFlagSet1, so the flags are not carried over, and fldDummy198 goes
    ''' into its fldDummy200 field.
    ''' </summary>
    <Obsolete("There is a newer version of FillStruct methode available use FillStruct_V1 instead")>
    Public Function FillStruct() As STRUCT.TRELCOMPAStruct
        ' The struct is built new on each call and returned by value. Changing it later does not
        ' touch this object.
        Dim loRELCOMPAStruct As STRUCT.TRELCOMPAStruct = New STRUCT.TRELCOMPAStruct

        loRELCOMPAStruct.fldId = fldId
        loRELCOMPAStruct.fldStateCd = fldStateCd
        loRELCOMPAStruct.fldLanguageCd = fldLanguageCd
        loRELCOMPAStruct.fldOwnInd = fldOwnInd
        loRELCOMPAStruct.fldName = fldName
        loRELCOMPAStruct.fldDescription = fldDescription
        loRELCOMPAStruct.fldComment = fldComment
        loRELCOMPAStruct.fldCountryIsoCd = fldCountryIsoCd
        loRELCOMPAStruct.fldState = fldState
        loRELCOMPAStruct.fldPostalCode = fldPostalCode
        loRELCOMPAStruct.fldCityName = fldCityName
        loRELCOMPAStruct.fldPostBox = fldPostBox
        loRELCOMPAStruct.fldAddressLine1 = fldAddressLine1
        loRELCOMPAStruct.fldAddressLine2 = fldAddressLine2
        loRELCOMPAStruct.fldAddressLine3 = fldAddressLine3
        loRELCOMPAStruct.fldRELUid = fldRELUid
        loRELCOMPAStruct.fldVatCountryCd = fldVatCountryCd
        loRELCOMPAStruct.fldVatNr = fldVatNr
        loRELCOMPAStruct.fldVatLastValidate = fldVatLastValidate
        loRELCOMPAStruct.fldLegalForm = fldLegalForm
        ' This reads the getter, so the struct receives IbanCountry & IbanAccount as they are now,
        ' not the last value assigned to fldIban.
        loRELCOMPAStruct.fldIban = fldIban
        loRELCOMPAStruct.fldBicSwift = fldBicSwift
        loRELCOMPAStruct.fldDomiciliationNr = fldDomiciliationNr
        loRELCOMPAStruct.fldDummy200 = fldDummy198


        Return loRELCOMPAStruct
    End Function
    ''' <summary>
    ''' This copies every field, including fldFlagSet1. fldIban is sent as the country and account
    ''' parts joined.
    ''' </summary>
    Public Function FillStruct_V1() As STRUCT.TRELCOMPAStruct_V1
        ' This is the counterpart of FillType_V1. Together they carry the same field list,
        ' including fldFlagSet1 and fldDummy198 under matching names.
        Dim loRELCOMPAStruct_V1 As STRUCT.TRELCOMPAStruct_V1 = New STRUCT.TRELCOMPAStruct_V1

        loRELCOMPAStruct_V1.fldId = fldId
        loRELCOMPAStruct_V1.fldStateCd = fldStateCd
        loRELCOMPAStruct_V1.fldLanguageCd = fldLanguageCd
        loRELCOMPAStruct_V1.fldOwnInd = fldOwnInd
        loRELCOMPAStruct_V1.fldName = fldName
        loRELCOMPAStruct_V1.fldDescription = fldDescription
        loRELCOMPAStruct_V1.fldComment = fldComment
        loRELCOMPAStruct_V1.fldCountryIsoCd = fldCountryIsoCd
        loRELCOMPAStruct_V1.fldState = fldState
        loRELCOMPAStruct_V1.fldPostalCode = fldPostalCode
        loRELCOMPAStruct_V1.fldCityName = fldCityName
        loRELCOMPAStruct_V1.fldPostBox = fldPostBox
        loRELCOMPAStruct_V1.fldAddressLine1 = fldAddressLine1
        loRELCOMPAStruct_V1.fldAddressLine2 = fldAddressLine2
        loRELCOMPAStruct_V1.fldAddressLine3 = fldAddressLine3
        loRELCOMPAStruct_V1.fldRELUid = fldRELUid
        loRELCOMPAStruct_V1.fldVatCountryCd = fldVatCountryCd
        loRELCOMPAStruct_V1.fldVatNr = fldVatNr
        loRELCOMPAStruct_V1.fldVatLastValidate = fldVatLastValidate
        loRELCOMPAStruct_V1.fldLegalForm = fldLegalForm
        loRELCOMPAStruct_V1.fldIban = fldIban
        loRELCOMPAStruct_V1.fldBicSwift = fldBicSwift
        loRELCOMPAStruct_V1.fldDomiciliationNr = fldDomiciliationNr
        ' Of the two struct writers, only this one and FillStructThrift_V1 pass fldFlagSet1 on.
        ' The old struct has no field for it.
        loRELCOMPAStruct_V1.fldFlagSet1 = fldFlagSet1
        loRELCOMPAStruct_V1.fldDummy198 = fldDummy198

        Return loRELCOMPAStruct_V1
    End Function

    ''' <summary>
    ''' The old struct carries no flags, so fldFlagSet1 is reset to 0, and its fldDummy200 fills
    ''' fldDummy198.
    ''' </summary>
    <Obsolete("There is a newer version of FillType methode available use FillType_V1 instead")>
    Public Sub FillType(pTRELCOMPAStruct As STRUCT.TRELCOMPAStruct)
        fldId = pTRELCOMPAStruct.fldId
        fldStateCd = pTRELCOMPAStruct.fldStateCd
        fldLanguageCd = pTRELCOMPAStruct.fldLanguageCd
        fldOwnInd = pTRELCOMPAStruct.fldOwnInd
        fldName = pTRELCOMPAStruct.fldName
        fldDescription = pTRELCOMPAStruct.fldDescription
        fldComment = pTRELCOMPAStruct.fldComment
        fldCountryIsoCd = pTRELCOMPAStruct.fldCountryIsoCd
        fldState = pTRELCOMPAStruct.fldState
        fldPostalCode = pTRELCOMPAStruct.fldPostalCode
        fldCityName = pTRELCOMPAStruct.fldCityName
        fldPostBox = pTRELCOMPAStruct.fldPostBox
        fldAddressLine1 = pTRELCOMPAStruct.fldAddressLine1
        fldAddressLine2 = pTRELCOMPAStruct.fldAddressLine2
        fldAddressLine3 = pTRELCOMPAStruct.fldAddressLine3
        fldRELUid = pTRELCOMPAStruct.fldRELUid
        fldVatCountryCd = pTRELCOMPAStruct.fldVatCountryCd
        fldVatNr = pTRELCOMPAStruct.fldVatNr
        fldVatLastValidate = pTRELCOMPAStruct.fldVatLastValidate
        fldLegalForm = pTRELCOMPAStruct.fldLegalForm
        ' Assigning fldIban splits it into IbanCountry and IbanAccount and raises their change
        ' notices.
        fldIban = pTRELCOMPAStruct.fldIban
        fldBicSwift = pTRELCOMPAStruct.fldBicSwift
        fldDomiciliationNr = pTRELCOMPAStruct.fldDomiciliationNr
        fldFlagSet1 = 0
        fldDummy198 = pTRELCOMPAStruct.fldDummy200
    End Sub
    ''' <summary>
    ''' This loads every V1 field, including fldFlagSet1 and fldDummy198. A struct made by
    ''' FillStruct_V1 reads back unchanged when its fldIban has at least two characters. A shorter
    ''' fldIban replaces only the country and keeps the old account, as the setter shows.
    ''' </summary>
    Public Sub FillType_V1(pTRELCOMPAStruct As STRUCT.TRELCOMPAStruct_V1)
        fldId = pTRELCOMPAStruct.fldId
        fldStateCd = pTRELCOMPAStruct.fldStateCd
        fldLanguageCd = pTRELCOMPAStruct.fldLanguageCd
        fldOwnInd = pTRELCOMPAStruct.fldOwnInd
        fldName = pTRELCOMPAStruct.fldName
        fldDescription = pTRELCOMPAStruct.fldDescription
        fldComment = pTRELCOMPAStruct.fldComment
        fldCountryIsoCd = pTRELCOMPAStruct.fldCountryIsoCd
        fldState = pTRELCOMPAStruct.fldState
        fldPostalCode = pTRELCOMPAStruct.fldPostalCode
        fldCityName = pTRELCOMPAStruct.fldCityName
        fldPostBox = pTRELCOMPAStruct.fldPostBox
        fldAddressLine1 = pTRELCOMPAStruct.fldAddressLine1
        fldAddressLine2 = pTRELCOMPAStruct.fldAddressLine2
        fldAddressLine3 = pTRELCOMPAStruct.fldAddressLine3
        fldRELUid = pTRELCOMPAStruct.fldRELUid
        fldVatCountryCd = pTRELCOMPAStruct.fldVatCountryCd
        fldVatNr = pTRELCOMPAStruct.fldVatNr
        fldVatLastValidate = pTRELCOMPAStruct.fldVatLastValidate
        fldLegalForm = pTRELCOMPAStruct.fldLegalForm
        ' Assigning fldIban splits it into IbanCountry and IbanAccount and raises their change
        ' notices.
        fldIban = pTRELCOMPAStruct.fldIban
        fldBicSwift = pTRELCOMPAStruct.fldBicSwift
        fldDomiciliationNr = pTRELCOMPAStruct.fldDomiciliationNr
        ' This takes the flags from the struct, where the obsolete FillType sets them to 0.
        fldFlagSet1 = pTRELCOMPAStruct.fldFlagSet1
        fldDummy198 = pTRELCOMPAStruct.fldDummy198
    End Sub

    ''' <summary>
    ''' The target is late-bound, so any object that exposes these member names can be filled. A
    ''' missing member fails at run time with MissingMemberException, which leaves the members set
    ''' before it already written.
    ''' </summary>
    <Obsolete("There is a newer version of FillStructThrift methode available use FillStructThrift_V1 instead")>
    Public Sub FillStructThrift(ByRef pTRELCOMPAStruct As Object)

        ' The target here uses the old layout: fldDummy198 goes out as fldDummy200 and no flags
        ' are written, as in FillStruct.
        pTRELCOMPAStruct.fldId = fldId
        pTRELCOMPAStruct.fldStateCd = fldStateCd
        pTRELCOMPAStruct.fldLanguageCd = fldLanguageCd
        pTRELCOMPAStruct.fldOwnInd = fldOwnInd
        pTRELCOMPAStruct.fldName = fldName
        pTRELCOMPAStruct.fldDescription = fldDescription
        pTRELCOMPAStruct.fldComment = fldComment
        pTRELCOMPAStruct.fldCountryIsoCd = fldCountryIsoCd
        pTRELCOMPAStruct.fldState = fldState
        pTRELCOMPAStruct.fldPostalCode = fldPostalCode
        pTRELCOMPAStruct.fldCityName = fldCityName
        pTRELCOMPAStruct.fldPostBox = fldPostBox
        pTRELCOMPAStruct.fldAddressLine1 = fldAddressLine1
        pTRELCOMPAStruct.fldAddressLine2 = fldAddressLine2
        pTRELCOMPAStruct.fldAddressLine3 = fldAddressLine3
        pTRELCOMPAStruct.fldRELUid = fldRELUid
        pTRELCOMPAStruct.fldVatCountryCd = fldVatCountryCd
        pTRELCOMPAStruct.fldVatNr = fldVatNr
        pTRELCOMPAStruct.fldVatLastValidate = fldVatLastValidate
        pTRELCOMPAStruct.fldLegalForm = fldLegalForm
        pTRELCOMPAStruct.fldIban = fldIban
        pTRELCOMPAStruct.fldBicSwift = fldBicSwift
        pTRELCOMPAStruct.fldDomiciliationNr = fldDomiciliationNr
        pTRELCOMPAStruct.fldDummy200 = fldDummy198

    End Sub
    ''' <summary>
    ''' This is the late-bound form of FillStruct_V1. The target must expose fldFlagSet1 and
    ''' fldDummy198, and any member it lacks fails at run time.
    ''' </summary>
    Public Sub FillStructThrift_V1(ByRef pTRELCOMPAStruct As Object)

        pTRELCOMPAStruct.fldId = fldId
        pTRELCOMPAStruct.fldStateCd = fldStateCd
        pTRELCOMPAStruct.fldLanguageCd = fldLanguageCd
        pTRELCOMPAStruct.fldOwnInd = fldOwnInd
        pTRELCOMPAStruct.fldName = fldName
        pTRELCOMPAStruct.fldDescription = fldDescription
        pTRELCOMPAStruct.fldComment = fldComment
        pTRELCOMPAStruct.fldCountryIsoCd = fldCountryIsoCd
        pTRELCOMPAStruct.fldState = fldState
        pTRELCOMPAStruct.fldPostalCode = fldPostalCode
        pTRELCOMPAStruct.fldCityName = fldCityName
        pTRELCOMPAStruct.fldPostBox = fldPostBox
        pTRELCOMPAStruct.fldAddressLine1 = fldAddressLine1
        pTRELCOMPAStruct.fldAddressLine2 = fldAddressLine2
        pTRELCOMPAStruct.fldAddressLine3 = fldAddressLine3
        pTRELCOMPAStruct.fldRELUid = fldRELUid
        pTRELCOMPAStruct.fldVatCountryCd = fldVatCountryCd
        pTRELCOMPAStruct.fldVatNr = fldVatNr
        pTRELCOMPAStruct.fldVatLastValidate = fldVatLastValidate
        pTRELCOMPAStruct.fldLegalForm = fldLegalForm
        ' As in the typed writers, this sends the joined IBAN parts.
        pTRELCOMPAStruct.fldIban = fldIban
        pTRELCOMPAStruct.fldBicSwift = fldBicSwift
        pTRELCOMPAStruct.fldDomiciliationNr = fldDomiciliationNr
        ' fldFlagSet1 is written only by this method and FillStruct_V1; the old-layout writers
        ' skip it.
        pTRELCOMPAStruct.fldFlagSet1 = fldFlagSet1
        pTRELCOMPAStruct.fldDummy198 = fldDummy198

    End Sub

    ''' <summary>
    ''' Reads are late-bound, so the argument must expose the V1 names, including fldFlagSet1 and
    ''' fldDummy198. A member that is not there fails at run time with MissingMemberException.
    ''' </summary>
    Public Sub FillTypeThrift(pTRELCOMPAStruct As Object)

        ' Each late-bound read returns Object. Each assignment converts it at run time to the
        ' property's type, so a value that cannot convert throws at that assignment.
        fldId = pTRELCOMPAStruct.fldId
        fldStateCd = pTRELCOMPAStruct.fldStateCd
        fldLanguageCd = pTRELCOMPAStruct.fldLanguageCd
        fldOwnInd = pTRELCOMPAStruct.fldOwnInd
        fldName = pTRELCOMPAStruct.fldName
        fldDescription = pTRELCOMPAStruct.fldDescription
        fldComment = pTRELCOMPAStruct.fldComment
        fldCountryIsoCd = pTRELCOMPAStruct.fldCountryIsoCd
        fldState = pTRELCOMPAStruct.fldState
        fldPostalCode = pTRELCOMPAStruct.fldPostalCode
        fldCityName = pTRELCOMPAStruct.fldCityName
        fldPostBox = pTRELCOMPAStruct.fldPostBox
        fldAddressLine1 = pTRELCOMPAStruct.fldAddressLine1
        fldAddressLine2 = pTRELCOMPAStruct.fldAddressLine2
        fldAddressLine3 = pTRELCOMPAStruct.fldAddressLine3
        fldRELUid = pTRELCOMPAStruct.fldRELUid
        fldVatCountryCd = pTRELCOMPAStruct.fldVatCountryCd
        fldVatNr = pTRELCOMPAStruct.fldVatNr
        fldVatLastValidate = pTRELCOMPAStruct.fldVatLastValidate
        fldLegalForm = pTRELCOMPAStruct.fldLegalForm
        ' This goes through the fldIban setter. A value of two or more characters splits into
        ' country and account, and a shorter one replaces only the country.
        fldIban = pTRELCOMPAStruct.fldIban
        fldBicSwift = pTRELCOMPAStruct.fldBicSwift
        fldDomiciliationNr = pTRELCOMPAStruct.fldDomiciliationNr
        fldFlagSet1 = pTRELCOMPAStruct.fldFlagSet1
        fldDummy198 = pTRELCOMPAStruct.fldDummy198

    End Sub

    ''' <summary>
    ''' This resets to an active record with fldOwnInd "0" and empty country, language, VAT, IBAN
    ''' and display fields. MyBase.Clear runs first so these values win.
    ''' </summary>
    Public Overrides Sub Clear()
        MyBase.Clear()
        ' These defaults are set after MyBase.Clear so that whatever the base assigns to these
        ' fields is overwritten.
        fldStateCd = "ACT"
        fldOwnInd = "0"
        fldCountryIsoCd = String.Empty
        fldLanguageCd = String.Empty
        ' With an empty value, the setter takes its short-value branch. It sets the country to ""
        ' and raises the IbanCountry and fldIban notices.
        fldIban = String.Empty
        fldVatCountryCd = String.Empty
        ' This is needed because fldIban = "" only empties the country part and leaves the old
        ' account. This assignment also clears the account.
        IbanAccount = String.Empty
        ' The country is already "" from the fldIban assignment above. Setting it again raises
        ' IbanCountry and fldIban once more, after the account is cleared.
        IbanCountry = String.Empty
        ' The extension-only properties are reset here because no FillStruct or FillType method
        ' ever writes them, so a stale selection or display value would otherwise outlive the
        ' record.
        IsSelected = False
        CountryName = String.Empty
        ShipmentRegion = String.Empty
        ClaimPeriod = String.Empty
    End Sub


End Class
End Namespace
