' Declares the string keys, each a braced GUID literal, that identify error conditions, grouped
' into one class per check or lookup and one namespace per service area. The values are
' compile-time constants, so callers pass or compare them as exact strings. ErrorDescription uses
' every constant in this file as the key for exactly one entry, pairing it with a description and
' a help text. Several classes reuse member names such as NameMissing, so a key is unambiguous
' only when it is qualified by its class.
Namespace TRELErrorHandling.BRELMNMRelationSLE
    ''' <summary>
    ''' ErrorDescription registers these three keys through AddErrorInfo. It adds every other key in
    ''' this file straight to ErrorHandlerDict.
    ''' </summary>
    Public Class Common
        Public Const ThriftEndpointDown As String = "{129F6478-3D21-4968-88E2-5BB51BDB91AF}"
        Public Const NoExistingBatchTemplate As String = "{6339F43B-9797-421F-878E-113FBCA794F8}"
        Public Const NoPrinterFound As String = "{74E83CFD-316E-4718-82CF-813F19AF2913}"
    End Class
End Namespace

Namespace TRELErrorHandling.BRELFinCheckSL
    ''' <summary>
    ''' Three outcomes of VAT number checking: a bad endpoint setting, a rejected number, and a
    ''' fault while calling the service.
    ''' </summary>
    Public Class ValidateVATNumber
        Public Const MissingOrInvalidEndpoint As String = "{626EDF7D-B40C-45DA-8EF3-31EB9F59265D}"
        Public Const VATNumberInvalid As String = "{7FAB7356-582E-4BDA-85B5-766D4A360991}"
        Public Const CommunicationFault As String = "{35E1CCD1-9679-4D5A-A6EF-47A525AF6335}"
    End Class

End Namespace

Namespace TRELErrorHandling.BRELInfoSLA
    ''' <summary>
    ''' ErrorDescription registers PasswordNoNumberCharacter before PasswordNoSpecialCharacter, the
    ''' reverse of the order declared here. Check the pairing there when editing either constant.
    ''' </summary>
    Public Class ValidatePassword
        Public Const PasswordMissing As String = "{766F67FE-4BFB-4A9B-B94B-A3C08C89FF3A}"
        Public Const PasswordToShort As String = "{92F7CAA7-0041-4EC4-8DF1-811F2A7DED67}"
        Public Const PasswordNoSpecialCharacter As String = "{15958416-D88E-4251-8089-B29383F889B3}"
        Public Const PasswordNoNumberCharacter As String = "{6DA3E770-9DF6-40EC-AD6C-1493757184DB}"
    End Class
    ''' <summary>
    ''' Five distinct keys for badge login, so a caller can tell an unknown badge, user, user id or
    ''' scanner right file apart from a session already open elsewhere.
    ''' </summary>
    Public Class LogInEmployeeWithBadgeNumber
        Public Const LoggedInOnOtherMachine As String = "{264CE520-2917-4860-97AC-871EFED0BC1C}"
        Public Const UnknownBadge As String = "{48A424F4-64E5-4576-A720-93C97DFBF4F7}"
        Public Const UnknownUser As String = "{6FC5B940-7BD5-4231-A462-EE2A130AD917}"
        Public Const UnknownScannerRightFile As String = "{C80E60E9-57DE-4F82-8784-14333F3BFB67}"
        Public Const UnknownUserId As String = "{C0458AB8-952E-43AF-B7D3-BA16C187AEAC}"
    End Class
    ''' <summary>
    ''' The field keys here repeat by name in ValidateDepartment and ValidateEmployee but hold
    ''' different GUIDs. The same missing field therefore resolves to a separate entry, and a
    ''' separate description, for each class.
    ''' </summary>
    Public Class ValidateCompany
        Public Const CompanyMissing As String = "{EE2D4D1B-C27D-401A-8598-847B055B2D5A}"
        Public Const NameMissing As String = "{ADB876F8-68D8-4D8C-AA88-4C63A1E9D673}"
        ''' <summary>
        ''' Only ValidateCompany declares a VAT number key; the department and employee checks have
        ''' no counterpart.
        ''' </summary>
        Public Const VATNrMissing As String = "{F7E985D1-2961-4060-A2ED-5655152B55A3}"
        Public Const CountryMissing As String = "{1880DF9C-AD51-49D6-9305-0FDF3DACF202}"
        Public Const PostalCodeMissing As String = "{B93C3FD7-3379-430B-BE0D-F33104F67F4B}"
        Public Const CityNameMissing As String = "{2B14C9E7-09F2-4465-9329-464BCA8A3418}"
        Public Const AddressLine1Missing As String = "{63182DB7-D822-45B8-ABE3-3D35A5626469}"
    End Class
    Public Class ValidateDepartment
        Public Const DepartmentMissing As String = "{9EDCEE31-CD2F-4598-9D8A-C89E8C60EC07}"
        Public Const NameMissing As String = "{1BBE20F9-7A19-479E-B18D-BF18C860B1CC}"
        Public Const CountryMissing As String = "{7EB0DC58-5CFF-481B-AC70-7310905C1125}"
        Public Const PostalCodeMissing As String = "{370C714F-4B94-490F-8E6A-660E36CB78C2}"
        Public Const CityNameMissing As String = "{76A11A94-0008-456B-9535-F51065ADEB86}"
        Public Const AddressLine1Missing As String = "{138BD5B3-67E3-464B-AB3E-E207F39257ED}"
    End Class
    ''' <summary>
    ''' EmailInUse is the one key here with no same-named member in the company or department
    ''' classes.
    ''' </summary>
    Public Class ValidateEmployee
        Public Const EmailInUse As String = "{6ADF383D-AE67-4874-B186-25F56DF59F29}"
        Public Const EmployeeMissing As String = "{13C89575-C6B3-49DB-BD38-977C0528FAAB}"
        Public Const NameMissing As String = "{21C2A8AE-9331-4C10-868A-EF129725FE0E}"
        Public Const CountryMissing As String = "{B5921F40-DC44-4AA2-A4BC-998E6BEA733F}"
        Public Const PostalCodeMissing As String = "{FB4332CD-C147-4083-B6E6-E36A78FFEE60}"
        Public Const CityNameMissing As String = "{33C5F6BA-CCD5-4236-8909-7C3295219376}"
        Public Const AddressLine1Missing As String = "{84F9B27D-DAA8-44FB-8020-DA88B961FA6D}"
    End Class
    Public Class LogInWithAccount
        Public Const AccountNotActivated As String = "{437E761C-2193-49C0-BBCA-D7FD16F67FFD}"
        Public Const AccountBlocked As String = "{24652E97-C71C-46F6-8246-433CFBF2DCE9}"
        Public Const AccountPasswordIncorrect As String = "{7E6C701B-7A46-4C40-BB70-10F37A832A40}"
    End Class
    ''' <summary>
    ''' A single key covers every VAT code failure. The caller cannot tell from the key which code
    ''' failed.
    ''' </summary>
    Public Class SetVATCOCollObs
        Public Const VATCodeFailed As String = "{5895B370-28B7-4F12-BE7E-1DE1A3DBB0CA}"
    End Class
    Public Class UpdatePasswordByToken
        Public Const PasswordMismatch As String = "{CB09CCBB-F322-40D0-8582-7E9E0F4B35AB}"
        Public Const TokenMissingInvalid As String = "{8E4DD550-58B1-4BF5-AA89-0158A5118B03}"
    End Class
    ''' <summary>
    ''' This class and GetRELCompaByPurchaseIdentificationUid each hold one key. One covers no match
    ''' for the identifier and the other covers more than one match.
    ''' </summary>
    Public Class GetCompanyOfPRPRelationUId
        Public Const NoCustomerFound As String = "{39850A0F-931B-40B1-AEC9-2229C1DDCA9B}"
    End Class
    Public Class GetRELCompaByPurchaseIdentificationUid
        Public Const MultipleCustomersFound As String = "{EE17DF23-902C-48E8-83C7-589987B73085}"
    End Class
End Namespace
