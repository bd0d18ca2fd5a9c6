' Builds the error catalogue: the constructor pairs each of the 43 key constants from
' BRELMNMRelationSLE, BRELFinCheckSL and BRELInfoSLA with a GLBErrorInfoType holding a description
' and a help text, then hands the pair to the inherited GLBErrorDescriptionType. Each key is
' registered once, and no key in the file is left out. Three keys go through AddErrorInfo and the
' rest are added directly to ErrorHandlerDict. The texts come from My.Resources, so they are read
' when the constructor runs, in the UI culture current at that moment.
Namespace TRELErrorHandling
Public Class ErrorDescription
    Inherits WellaVan.TYPES.GLBErrorDescriptionType

    ''' <summary>
    ''' All registration happens here, so an instance holds the full catalogue as soon as it is
    ''' built. To add an error, declare a constant in BRELErrorHandling.vb and add a block here that
    ''' creates a GLBErrorInfoType, sets both texts and registers it under that constant.
    ''' </summary>
    Public Sub New()
        ' LyREL errors/faults
        Dim ErrorInfo As New WellaVan.TYPES.GLBErrorInfoType
        ErrorInfo.ErrorDescription = My.Resources.Thrift_endpoint_is_down_unable
        ErrorInfo.Help = My.Resources.Restart_the_thrift_endpoint
        ' The three shared keys from BRELMNMRelationSLE.Common are passed to the base type's
        ' AddErrorInfo method. Every later entry writes the same kind of key-and-info pair into
        ' ErrorHandlerDict itself.
        MyBase.AddErrorInfo(BRELMNMRelationSLE.Common.ThriftEndpointDown, ErrorInfo)

        ' Each entry gets a new GLBErrorInfoType rather than reusing the previous object. This
        ' keeps each key's description and help separate even if the base keeps the object it
        ' receives, so keep this pattern for new entries.
        ErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
        ErrorInfo.ErrorDescription = My.Resources.The_batch_template_file_does_n
        ErrorInfo.Help = My.Resources.Fill_in_the_right_path_to_the_
        MyBase.AddErrorInfo(BRELMNMRelationSLE.Common.NoExistingBatchTemplate, ErrorInfo)

        ErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
        ErrorInfo.ErrorDescription = My.Resources.There_is_no_printer_found
        ErrorInfo.Help = My.Resources.Make_sure_the_printer_is_conne
        MyBase.AddErrorInfo(BRELMNMRelationSLE.Common.NoPrinterFound, ErrorInfo)


        ' SOAP

        '   Verify VATNumber
        ErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
        ErrorInfo.ErrorDescription = My.Resources.The_VIES_endpoint_address_is_m
        ErrorInfo.Help = My.Resources.Add_the_endpoint_URI_to_the_re
        ' From here on, entries go straight into the inherited ErrorHandlerDict. Every key
        ' constant is distinct, so no key is added twice.
        MyBase.ErrorHandlerDict.Add(BRELFinCheckSL.ValidateVATNumber.MissingOrInvalidEndpoint, ErrorInfo)

        ErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
        ErrorInfo.ErrorDescription = My.Resources.The_provided_VATNumber_is_not_
        ErrorInfo.Help = My.Resources.Verify_that_the_provided_VATNu
        MyBase.ErrorHandlerDict.Add(BRELFinCheckSL.ValidateVATNumber.VATNumberInvalid, ErrorInfo)

        ErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
        ErrorInfo.ErrorDescription = My.Resources.An_error_returned_when_calling
        ErrorInfo.Help = My.Resources.The_VIES_service_might_be_down
        ' A communication fault has its own help resource, separate from the invalid-number case,
        ' so callers can show a message about the service rather than the input.
        MyBase.ErrorHandlerDict.Add(BRELFinCheckSL.ValidateVATNumber.CommunicationFault, ErrorInfo)

        '   Verify password
        'TRELErrorHandling.BRELInfoSLA.ValidatePassword
        ErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
        ErrorInfo.ErrorDescription = My.Resources.No_password_was_provided
        ErrorInfo.Help = My.Resources.Please_provide_a_password
        MyBase.ErrorHandlerDict.Add(BRELInfoSLA.ValidatePassword.PasswordMissing, ErrorInfo)

        ErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
        ErrorInfo.ErrorDescription = My.Resources.The_provided_password_was_to_s
        ErrorInfo.Help = My.Resources.Please_provide_a_password_of_s
        MyBase.ErrorHandlerDict.Add(BRELInfoSLA.ValidatePassword.PasswordToShort, ErrorInfo)

        ErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
        ErrorInfo.ErrorDescription = My.Resources.SECURITY_The_pasword_does_not_
        ErrorInfo.Help = My.Resources.Make_sure_the_pasword_contains
        ' The number rule is registered before the special-character rule. The two description
        ' resources differ only by the trailing 0 in SECURITY_The_pasword_does_not_0, so swapping
        ' them would attach each message to the other key.
        MyBase.ErrorHandlerDict.Add(BRELInfoSLA.ValidatePassword.PasswordNoNumberCharacter, ErrorInfo)

        ErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
        ErrorInfo.ErrorDescription = My.Resources.SECURITY_The_pasword_does_not_0
        ErrorInfo.Help = My.Resources.Make_sure_the_password_contain
        MyBase.ErrorHandlerDict.Add(BRELInfoSLA.ValidatePassword.PasswordNoSpecialCharacter, ErrorInfo)
        '   Login
        'TRELErrorHandling.BRELInfoSLA.LogInEmployeeWithBadgeNumber
        ErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
        ErrorInfo.ErrorDescription = My.Resources.User_logged_on_other_machine
        ErrorInfo.Help = My.Resources.Logout_from_other_machine_or_c
        ' This is the only badge-login condition whose help points at another machine. The
        ' remaining four concern unknown badges, users, ids or scanner right files.
        MyBase.ErrorHandlerDict.Add(BRELInfoSLA.LogInEmployeeWithBadgeNumber.LoggedInOnOtherMachine, ErrorInfo)

        ErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
        ErrorInfo.ErrorDescription = My.Resources.Wrong_badgenumber
        ErrorInfo.Help = My.Resources.Please_check_badgenumber
        MyBase.ErrorHandlerDict.Add(BRELInfoSLA.LogInEmployeeWithBadgeNumber.UnknownBadge, ErrorInfo)

        ErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
        ErrorInfo.ErrorDescription = My.Resources.Unknown_user
        ErrorInfo.Help = My.Resources.Check_user
        MyBase.ErrorHandlerDict.Add(BRELInfoSLA.LogInEmployeeWithBadgeNumber.UnknownUser, ErrorInfo)


        ErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
        ErrorInfo.ErrorDescription = My.Resources.Unknown_scanner_right_file
        ErrorInfo.Help = My.Resources.Check_scanner_right_file
        MyBase.ErrorHandlerDict.Add(BRELInfoSLA.LogInEmployeeWithBadgeNumber.UnknownScannerRightFile, ErrorInfo)

        ErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
        ErrorInfo.ErrorDescription = My.Resources.Unknown_user_Id
        ErrorInfo.Help = My.Resources.Check_user_id_of_the_employee
        MyBase.ErrorHandlerDict.Add(BRELInfoSLA.LogInEmployeeWithBadgeNumber.UnknownUserId, ErrorInfo)


        '   Validate and create company
        'TRELErrorHandling.BRELInfoSLA.ValidateCompany
        'TRELErrorHandling.BRELInfoSLA.ValidateDepartment
        ErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
        ErrorInfo.ErrorDescription = My.Resources.COMPANY_No_company_information
        ErrorInfo.Help = My.Resources.No_company_information_was_pro
        ' CompanyMissing, and DepartmentMissing below, cover the whole record being absent. They
        ' are separate from the per-field keys that follow.
        MyBase.ErrorHandlerDict.Add(BRELInfoSLA.ValidateCompany.CompanyMissing, ErrorInfo)

        ErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
        ErrorInfo.ErrorDescription = My.Resources.COMPANY_No_name_entered
        ' The help resource The_name_is_a_required_field is shared by the company, department and
        ' employee NameMissing entries, and the country, postal code, city and address line help
        ' texts are shared the same way. Only the prefixed description (COMPANY_, DELIVERY_ or
        ' PERSONAL_) tells which record the field belongs to.
        ErrorInfo.Help = My.Resources.The_name_is_a_required_field
        MyBase.ErrorHandlerDict.Add(BRELInfoSLA.ValidateCompany.NameMissing, ErrorInfo)

        ErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
        ErrorInfo.ErrorDescription = My.Resources.COMPANY_No_VAT_nr_entered
        ErrorInfo.Help = My.Resources.The_VAT_nr_is_a_required_field
        ' Only the company block has a VAT number entry, matching the constants declared for
        ' ValidateCompany.
        MyBase.ErrorHandlerDict.Add(BRELInfoSLA.ValidateCompany.VATNrMissing, ErrorInfo)

        ErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
        ErrorInfo.ErrorDescription = My.Resources.COMPANY_No_country_name_entere
        ErrorInfo.Help = My.Resources.The_country_name_is_a_required
        MyBase.ErrorHandlerDict.Add(BRELInfoSLA.ValidateCompany.CountryMissing, ErrorInfo)

        ErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
        ErrorInfo.ErrorDescription = My.Resources.COMPANY_No_postalcode_entered
        ErrorInfo.Help = My.Resources.The_postalcode_is_a_required_f
        MyBase.ErrorHandlerDict.Add(BRELInfoSLA.ValidateCompany.PostalCodeMissing, ErrorInfo)

        ErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
        ErrorInfo.ErrorDescription = My.Resources.COMPANY_No_city_name_entered
        ErrorInfo.Help = My.Resources.The_city_name_is_a_required_fi
        MyBase.ErrorHandlerDict.Add(BRELInfoSLA.ValidateCompany.CityNameMissing, ErrorInfo)

        ErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
        ErrorInfo.ErrorDescription = My.Resources.COMPANY_Addressline_1_is_empty
        ErrorInfo.Help = My.Resources.The_addressline_1_entry_is_a_r
        MyBase.ErrorHandlerDict.Add(BRELInfoSLA.ValidateCompany.AddressLine1Missing, ErrorInfo)

        ErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
        ErrorInfo.ErrorDescription = My.Resources.DELIVERY_No_delivery_informati
        ErrorInfo.Help = My.Resources.No_delivery_information_was_pr
        ' Department keys take descriptions from DELIVERY_ resources. The names of the constants
        ' and the names of the texts therefore differ.
        MyBase.ErrorHandlerDict.Add(BRELInfoSLA.ValidateDepartment.DepartmentMissing, ErrorInfo)

        ErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
        ErrorInfo.ErrorDescription = My.Resources.DELIVERY_No_name_entered
        ErrorInfo.Help = My.Resources.The_name_is_a_required_field
        MyBase.ErrorHandlerDict.Add(BRELInfoSLA.ValidateDepartment.NameMissing, ErrorInfo)

        ErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
        ErrorInfo.ErrorDescription = My.Resources.DELIVERY_No_country_name_enter
        ErrorInfo.Help = My.Resources.The_country_name_is_a_required
        MyBase.ErrorHandlerDict.Add(BRELInfoSLA.ValidateDepartment.CountryMissing, ErrorInfo)

        ErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
        ErrorInfo.ErrorDescription = My.Resources.DELIVERY_No_postalcode_entered
        ErrorInfo.Help = My.Resources.The_postalcode_is_a_required_f
        MyBase.ErrorHandlerDict.Add(BRELInfoSLA.ValidateDepartment.PostalCodeMissing, ErrorInfo)

        ErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
        ErrorInfo.ErrorDescription = My.Resources.DELIVERY_No_city_name_entered
        ErrorInfo.Help = My.Resources.The_city_name_is_a_required_fi
        MyBase.ErrorHandlerDict.Add(BRELInfoSLA.ValidateDepartment.CityNameMissing, ErrorInfo)

        ErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
        ErrorInfo.ErrorDescription = My.Resources.DELIVERY_Addressline_1_is_empt
        ErrorInfo.Help = My.Resources.The_addressline_1_entry_is_a_r
        MyBase.ErrorHandlerDict.Add(BRELInfoSLA.ValidateDepartment.AddressLine1Missing, ErrorInfo)

        '   Validate and create user
        'TRELErrorHandling.BRELInfoSLA.ValidateEmployee

        ErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
        ErrorInfo.ErrorDescription = My.Resources.PERSONAL_Email_already_in_use
        ErrorInfo.Help = My.Resources.An_account_was_already_created
        ' EmailInUse heads the employee block and has no company or department counterpart.
        MyBase.ErrorHandlerDict.Add(BRELInfoSLA.ValidateEmployee.EmailInUse, ErrorInfo)

        ErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
        ErrorInfo.ErrorDescription = My.Resources.PERSONAL_No_personal_informati
        ErrorInfo.Help = My.Resources.No_personal_information_was_pr
        MyBase.ErrorHandlerDict.Add(BRELInfoSLA.ValidateEmployee.EmployeeMissing, ErrorInfo)

        ErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
        ErrorInfo.ErrorDescription = My.Resources.PERSONAL_No_name_entered
        ErrorInfo.Help = My.Resources.The_name_is_a_required_field
        MyBase.ErrorHandlerDict.Add(BRELInfoSLA.ValidateEmployee.NameMissing, ErrorInfo)

        ErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
        ErrorInfo.ErrorDescription = My.Resources.PERSONAL_No_country_name_enter
        ErrorInfo.Help = My.Resources.The_country_name_is_a_required
        MyBase.ErrorHandlerDict.Add(BRELInfoSLA.ValidateEmployee.CountryMissing, ErrorInfo)

        ErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
        ErrorInfo.ErrorDescription = My.Resources.PERSONAL_No_postalcode_entered
        ErrorInfo.Help = My.Resources.The_postalcode_is_a_required_f
        MyBase.ErrorHandlerDict.Add(BRELInfoSLA.ValidateEmployee.PostalCodeMissing, ErrorInfo)

        ErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
        ErrorInfo.ErrorDescription = My.Resources.PERSONAL_No_city_name_entered
        ErrorInfo.Help = My.Resources.The_city_name_is_a_required_fi
        MyBase.ErrorHandlerDict.Add(BRELInfoSLA.ValidateEmployee.CityNameMissing, ErrorInfo)

        ErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
        ErrorInfo.ErrorDescription = My.Resources.PERSONAL_Addressline_1_is_empt
        ErrorInfo.Help = My.Resources.The_addressline_1_entry_is_a_r
        MyBase.ErrorHandlerDict.Add(BRELInfoSLA.ValidateEmployee.AddressLine1Missing, ErrorInfo)

        '   Login with account
        'TRELErrorHandling.BRELInfoSLA.LogInWithAccount
        ErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
        ErrorInfo.ErrorDescription = My.Resources.Account_not_activated
        ErrorInfo.Help = My.Resources.The_account_has_not_been_activ
        MyBase.ErrorHandlerDict.Add(BRELInfoSLA.LogInWithAccount.AccountNotActivated, ErrorInfo)

        ErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
        ErrorInfo.ErrorDescription = My.Resources.Account_blocked
        ErrorInfo.Help = My.Resources.The_account_has_been_blocked_p
        MyBase.ErrorHandlerDict.Add(BRELInfoSLA.LogInWithAccount.AccountBlocked, ErrorInfo)

        ErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
        ErrorInfo.ErrorDescription = My.Resources.The_combination_email_address_
        ErrorInfo.Help = My.Resources.Eigher_the_email_address_is_in
        ' One key covers a wrong password for an existing account. Activation and blocking each
        ' have their own key above.
        MyBase.ErrorHandlerDict.Add(BRELInfoSLA.LogInWithAccount.AccountPasswordIncorrect, ErrorInfo)

        'TRELErrorHandling.BRELInfoSLA.SetVATCOCollObs
        ErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
        ErrorInfo.ErrorDescription = My.Resources.One_of_the_vat_codes_could_not
        ErrorInfo.Help = My.Resources.One_of_the_vat_codes_could_not0
        ' The description and the help are two separate resources whose names differ only by a
        ' trailing 0.
        MyBase.ErrorHandlerDict.Add(BRELInfoSLA.SetVATCOCollObs.VATCodeFailed, ErrorInfo)

        'TRELErrorHandling.BRELInfoSLA.UpdatePasswordByToken
        ErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
        ErrorInfo.ErrorDescription = My.Resources.The_Password_and_the_password_
        ErrorInfo.Help = My.Resources.Make_sure_the_values_for_passw
        ' Token password updates have two outcomes: the two entered passwords differ, or the token
        ' is missing or invalid.
        MyBase.ErrorHandlerDict.Add(BRELInfoSLA.UpdatePasswordByToken.PasswordMismatch, ErrorInfo)

        ErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
        ErrorInfo.ErrorDescription = My.Resources.The_provide_token_was_missing_
        ErrorInfo.Help = My.Resources.The_used_token_might_have_expi
        MyBase.ErrorHandlerDict.Add(BRELInfoSLA.UpdatePasswordByToken.TokenMissingInvalid, ErrorInfo)

        'TRELErrorHandling.BRELInfoSLA.GetCompanyOfPRPRelationUId
        ErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
        ErrorInfo.ErrorDescription = My.Resources.No_customer_found_for_UID
        ErrorInfo.Help = My.Resources.The_given_UID_is_not_found_as_
        ' NoCustomerFound and MultipleCustomersFound below cover zero matches and more than one
        ' match for an identifier lookup, under two different lookup classes.
        MyBase.ErrorHandlerDict.Add(BRELInfoSLA.GetCompanyOfPRPRelationUId.NoCustomerFound, ErrorInfo)

        'TRELErrorHandling.BRELInfoSLA.GetRELCompaByPurchaseIdentificationUid
        ErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
        ErrorInfo.ErrorDescription = My.Resources.Multiple_customers_found_with_
        ErrorInfo.Help = My.Resources.The_given_Indentification_UID_
        MyBase.ErrorHandlerDict.Add(BRELInfoSLA.GetRELCompaByPurchaseIdentificationUid.MultipleCustomersFound, ErrorInfo)


    End Sub


End Class
End Namespace
