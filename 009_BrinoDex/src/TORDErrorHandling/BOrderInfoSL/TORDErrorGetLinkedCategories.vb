' Declares error-code constants, with one class for each order operation. Each value is a
' GUID-formatted string wrapped in braces. The classes hold no fields, methods or logic, so
' callers name a code as Class.Constant and the class name shows which operation the code belongs
' to. Constants with the same name in different classes, such as EndOfFile, carry different values
' and are not interchangeable.
Namespace TORDErrorHandling.BOrderInfoSL

    ''' <summary>
    ''' Public Const values are compile-time constants. A consuming assembly embeds the string when
    ''' it is built, so a changed value here only reaches callers after they are recompiled.
    ''' </summary>
    Public Class GetLinkedCategories

        Public Const NoLinkedCategory = "{C576F1E3-13CF-4C13-922A-E0EBF7CC6B9A}"
        Public Const NoArticleCategoryfound = "{D1178220-DB67-4113-97A6-2BF2EC0A39A4}"
        Public Const NoRelInvoiceCategory = "{1E8ED977-742E-4EBF-B43D-FBAAFF118095}"
        Public Const NoRelDeliveryCategory = "{8CB82D62-40CF-4A05-814A-245C22F1337D}"
        Public Const NoRelSupplierfound = "{2B290937-39A6-485E-8106-5B482FDAF047}"
        Public Const NoinvoiceCategoryfound = "{05A344E6-1C7F-4854-942C-0EFA8DD53466}"
        Public Const NoBundleCategoryfound = "{BE930427-A6A9-4CAE-A6A0-E74225FA916E}"

    End Class

    Public Class GetEmployeeNameAndSignatureOfCurrentUser

        Public Const PathToSignatureDoesNotExists = "{22BB597C-D499-40E3-8A13-4B0272BC950A}"

    End Class

    Public Class GetFirstOrder

        ''' <summary>
        ''' EndOfFile appears in GetFirstOrder, GetLastOrder, GetNextOrder and GetPreviousOrder with
        ''' four different values, so a caller checking a result must use the constant of the
        ''' navigation call it made.
        ''' </summary>
        Public Const EndOfFile = "{6CDD9655-2451-4815-B55B-C4750EAABBC9}"

    End Class

    Public Class GetLastOrder

        Public Const EndOfFile = "{4AC8195F-9554-427B-95E8-795DEAC97A3B}"

    End Class

    Public Class GetNextOrder

        Public Const EndOfFile = "{A2EBDA12-967A-448E-94C1-5F6022DE35F5}"

    End Class

    Public Class GetPreviousOrder

        Public Const EndOfFile = "{34590128-0D5C-41F5-9E3E-2AD5E536443F}"

    End Class


    ''' <summary>
    ''' This ActivateOrder is separate from the ActivateOrder class in
    ''' TORDErrorHandling.PBLOrderExt. Code that imports both namespaces has to qualify the name to
    ''' reach these constants.
    ''' </summary>
    Public Class ActivateOrder

        Public Const OfferCanNotBeActivated = "{CA599EAC-62E7-46DC-8FC0-F56C0A9B8B17}"
        Public Const OrderCanNotBeActivatedWrongArticle = "{2DE0EBD8-3CA6-4132-8A31-B926FA93AD86}"
        Public Const OrderCanNotBeActivatedWrongStatus = "{B638FF3F-4DCB-4A5F-90EB-D2F56B8F4ED2}"
        Public Const OrderCanNotBeActivatedNoTasksOnCyclicOrder = "{07C0DFFC-86AE-46FD-A40D-09E09B145B6E}"
        Public Const OrderCanNotBeActivatedNoProductionOnCyclicOrder = "{606FD925-4393-46CE-880A-9F4850E1BE81}"

        Public Const OrderCanNotBeActivatedWrongQuantityTask = "{937990F6-DDE2-4941-8268-CDF7A9072E26}"
        Public Const OrderCanNotBeActivatedRequestedDateBeforeNow = "{4B420B2D-3529-4432-A24D-B2ED91268003}"
        Public Const OrderCanNotBeActivatedRequestedDateNotAchievable = "{4A96471D-B645-4A5D-816F-4F153A689FA3}"
        Public Const OrderCanNotBeActivatedLowQuantity = "{AD325B25-D643-4EA8-AA3B-A20F17C14E4A}"
        Public Const OrderCanNotBeActivatedWrongQuantity = "{9F54B55A-6567-42FF-9D0E-1805C61D8451}"

        Public Const OrderCanNotBeActivatedScrapDifference = "{28B2126F-3210-48BA-ACEA-06D4A6402606}"

    End Class

    Public Class ExportPublishKeepOrCancel

        ''' <summary>
        ''' NoCustomerSelected here has a different value from ValidateOrder.NoCustomerSelected in
        ''' PBLOrderExt, so a check against one never matches the other.
        ''' </summary>
        Public Const NoCustomerSelected = "{A494F60F-FCA4-43F5-9672-C36C30ED3576}"
        Public Const NoRecordsFound = "{23116AF2-B0CC-4EAB-93FE-88EADB87E851}"
        Public Const StateNotSupported = "{A7C60DBE-5488-42E1-9692-22E7B9B7C617}"
        Public Const ReportNotFound = "{AE6EF582-2439-4EC0-9A9B-8A0B127DD062}"


    End Class

    Public Class OrderAnnulation

        Public Const OrderCanNotBeCancelledWrongStatus = "{6FB4814B-4C22-46DC-8480-B0AD4F5EF574}"


    End Class

    Public Class SaveCopyOrder

        Public Const OrderCopyNotAllowedWrongStatus = "{03225EF6-889C-4D3F-9DA6-05F76C9D7826}"
        Public Const OrderNumberRangeNotDefined = "{322E1ADB-7CAE-4166-8CDF-938C938B468A}"

    End Class

    Public Class CreateCreditNoteByPointer

        Public Const TooManyCredits = "{CFDA3141-B5D9-45E4-9B10-3AE6E14F06EC}"


    End Class

    ''' <summary>
    ''' A new code needs a value that no other constant uses, because codes are told apart only by
    ''' their strings and a reused value would make two errors identical.
    ''' </summary>
    Public Class SetOrderNumberRange

        Public Const OverlappingNumberRanges = "{0AFEA7AD-F8CE-4DC2-817F-6056BCF19123}"
        Public Const RangeInverted = "{24CC4CBF-65B5-4E7A-A91E-9623884C0551}"
        Public Const RangeToSmall = "{7834B5EC-C74F-470F-B39E-987C51D82A9E}"

    End Class

    Public Class GetPreannouncementFromXML

        Public Const NoPONumber = "{1DA501C1-7A95-450A-9F89-5724FC4E52F6}"
        Public Const NoPurchaseOrderFound = "{076202B4-FE42-4BF6-963E-68CA4CC65D02}"

    End Class

    Public Class CheckPreannouncementImport

        Public Const NotAllTheSameBrand = "{31DAB0BF-E6C3-4E5E-BBB5-547928D0E416}"
        Public Const NotAllTheSameSupplier = "{DCBB1505-C45A-49DE-B3A3-D72D3615D3E5}"

    End Class

End Namespace
