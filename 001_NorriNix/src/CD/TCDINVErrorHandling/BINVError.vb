' Maps error codes, written as GUID strings, to a description and a help text taken from the
' project resources. It also publishes the same codes as constants, grouped by the component that
' raises them. ErrorDescription's constructor fills the dictionary it shares with its base, and
' callers look errors up by passing one of the constants below. Each constant's text must
' therefore match its dictionary key exactly, braces and case included.
Namespace CD.TCDINVErrorHandling

#Region "Error descriptions"

    Public Class ErrorDescription
        Inherits WellaVan.TYPES.GLBErrorDescriptionType

        ''' <summary>
        ''' After construction this points at the base's dictionary, and because it is a public
        ''' field, any holder of the object can add or remove entries.
        ''' </summary>
        Public ErrorDictionary As Generic.Dictionary(Of String, WellaVan.TYPES.GLBErrorInfoType)

        ''' <summary>
        ''' Registers eleven codes, ten through Dictionary.Add, which throws ArgumentException when
        ''' a key is already present in the base's dictionary.
        ''' </summary>
        Public Sub New()

            ' The base's dictionary, so GetInfo finds every code added below.
            ErrorDictionary = ErrorHandlerDict

            Dim lErrorInfo As WellaVan.TYPES.GLBErrorInfoType

            ' A new GLBErrorInfoType is created for each code, so no two entries share an object
            ' and changing one entry's text leaves the others alone.
            lErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
            lErrorInfo.ErrorDescription = My.Resources.Creation_of_new_invoice_subdir
            lErrorInfo.Help = My.Resources.Check_rights_or_check_database
            ErrorDictionary.Add("{772EA333-2AD6-41C6-816C-F559B5772065}", lErrorInfo)

            lErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
            lErrorInfo.ErrorDescription = My.Resources.Table_INVCNLNK_not_found_in_em
            lErrorInfo.Help = My.Resources.Check_if_directory_EmmptyFiles
            ' The six table-not-found codes all reuse the help resource
            ' Check_if_directory_EmmptyFiles and differ only in their description.
            ErrorDictionary.Add("{76FCCB2B-8BA8-41FF-9C85-EC2114F23C0A}", lErrorInfo)

            lErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
            lErrorInfo.ErrorDescription = My.Resources.Table_INVINVDT2_not_found_in_e
            lErrorInfo.Help = My.Resources.Check_if_directory_EmmptyFiles
            ErrorDictionary.Add("{97588F2F-48EE-409A-82FD-1870FA7B1D80}", lErrorInfo)

            lErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
            lErrorInfo.ErrorDescription = My.Resources.Table_INVINVHD2_not_found_in_e
            lErrorInfo.Help = My.Resources.Check_if_directory_EmmptyFiles
            ErrorDictionary.Add("{25FAF317-A557-403B-B117-9A4FD709EB69}", lErrorInfo)

            lErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
            lErrorInfo.ErrorDescription = My.Resources.Table_INVLOGAC_not_found_in_em
            lErrorInfo.Help = My.Resources.Check_if_directory_EmmptyFiles
            ErrorDictionary.Add("{228BCA23-B79F-412B-8A23-B65E651C39E7}", lErrorInfo)

            lErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
            lErrorInfo.ErrorDescription = My.Resources.Table_INVST00_not_found_in_emp
            lErrorInfo.Help = My.Resources.Check_if_directory_EmmptyFiles
            ErrorDictionary.Add("{8CA127C7-8967-4ACB-B2D0-6B5B914AF0C5}", lErrorInfo)

            lErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
            lErrorInfo.ErrorDescription = My.Resources.Table_INVTY00_not_found_in_emp
            lErrorInfo.Help = My.Resources.Check_if_directory_EmmptyFiles
            ErrorDictionary.Add("{D9CCE1D7-56EB-4D91-B8B7-3676C6CE7FFF}", lErrorInfo)

            lErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
            lErrorInfo.ErrorDescription = My.Resources.Parameter_INV_PAR_INVOICETBL_i
            lErrorInfo.Help = My.Resources.Add_parameter_INV_PAR_INVOICET
            ErrorDictionary.Add("{B805508A-2DDD-422A-B69B-7A466F20F88E}", lErrorInfo)

            lErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
            lErrorInfo.ErrorDescription = My.Resources.Path_does_not_exist
            lErrorInfo.Help = My.Resources.Path_to_export_invoice_to_does
            ' This entry goes through the base's AddErrorInfo instead of calling
            ' ErrorDictionary.Add.
            AddErrorInfo("{0E3717D5-FD0C-407C-A7D7-04132F3C9BA8}", lErrorInfo)

            lErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
            lErrorInfo.ErrorDescription = My.Resources.Issue_with_region_definition
            lErrorInfo.Help = My.Resources.Check_Relation_Info
            ErrorDictionary.Add("{01D9E357-80FE-4FA2-8E92-25C6F2BE579D}", lErrorInfo)

            lErrorInfo = New WellaVan.TYPES.GLBErrorInfoType
            lErrorInfo.ErrorDescription = My.Resources.There_was_no_invoice_selected_
            lErrorInfo.Help = My.Resources.Select_an_inovice
            ErrorDictionary.Add("{EFF774D7-12F0-402D-A06B-29DDF002A1D1}", lErrorInfo)

        End Sub

    End Class

#End Region

    Namespace BINVInvoicing2SLA

        ''' <summary>
        ''' Every value in this class is a key that ErrorDescription's constructor registers.
        ''' </summary>
        Public Class InvoiceDirectory
            '{772EA333-2AD6-41C6-816C-F559B5772065}
            Public Const ErrorCreateDirectoryFailed = "{772EA333-2AD6-41C6-816C-F559B5772065}"
            Public Const ErrorINVCNLNKNotFound = "{76FCCB2B-8BA8-41FF-9C85-EC2114F23C0A}"
            Public Const ErrorINVINVDT2NotFound = "{97588F2F-48EE-409A-82FD-1870FA7B1D80}"
            Public Const ErrorINVINVHD2NotFound = "{25FAF317-A557-403B-B117-9A4FD709EB69}"
            Public Const ErrorINVLOGACNotFound = "{228BCA23-B79F-412B-8A23-B65E651C39E7}"
            Public Const ErrorINVST00NotFound = "{8CA127C7-8967-4ACB-B2D0-6B5B914AF0C5}"
            Public Const ErrorINVTY00NotFound = "{D9CCE1D7-56EB-4D91-B8B7-3676C6CE7FFF}"
            Public Const ErrorParINVOICETBLNotFound = "{B805508A-2DDD-422A-B69B-7A466F20F88E}"
        End Class

        Public Class Inter
            ''' <summary>
            ''' This is the same key as the Path_does_not_exist entry added through AddErrorInfo.
            ''' </summary>
            Public Const ExportPathDoesNotExist = "{0E3717D5-FD0C-407C-A7D7-04132F3C9BA8}"
        End Class
    End Namespace

    Namespace BINVPricingGroupInfoSLA
        Public Class CalculateArticlePrice
            'UPDATE ERROR CODES WITH WellaVan.TYPES.ErrorDescription.ItemErrorDescription(pErrorCode)
            'IN CALLING APPLICATION

            Public Const ErrorDefiningRegion = "{01D9E357-80FE-4FA2-8E92-25C6F2BE579D}" 'changed error text
            ''' <summary>
            ''' Of this class's seven codes, ErrorDescription's constructor registers only
            ''' ErrorDefiningRegion; a lookup of the other six finds no entry from it.
            ''' </summary>
            Public Const ErrorDefiningPurchasePrice = "{1C3D9671-28DE-4F13-B5FF-7B44A5DE4189}"
            Public Const ErrorDefiningArticlePriceGroup = "{B58CEBD7-83FA-46D3-80C7-32AD996AB016}"
            Public Const ErrorDefiningRelationPriceGroup = "{E2A40716-4824-475E-A393-010CE1B0C04D}"
            Public Const ErrorDefiningSalesPriceInRegion = "{3BA72ED6-F459-4FF7-A25D-294A535B626B}"
            Public Const ErrorDefiningStaticPrice = "{6A76F584-5E62-461F-B5A9-D472623A3225}"

            Public Const UnknownError = "{A6CE1993-B427-478A-B57C-798109818149}"
        End Class

    End Namespace

    Namespace PBLInvoiceOverview2Ext
        Public Class ShowInvoice
            '{EFF774D7-12F0-402D-A06B-29DDF002A1D1}
            Public Const NoDocumentSelected = "{EFF774D7-12F0-402D-A06B-29DDF002A1D1}"
        End Class
    End Namespace

End Namespace
