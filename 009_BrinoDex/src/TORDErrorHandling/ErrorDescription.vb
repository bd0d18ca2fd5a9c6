Option Explicit On
Option Infer Off
Option Strict On

Imports Ly = WellaVan.TYPES

Namespace TORDErrorHandling
    ''' <summary>
    ''' Builds the whole table of order-module errors, each under a fixed GUID string. The GUID is
    ''' the key, so changing one means every place that raises that error must use the new string.
    ''' </summary>
    Public Class ErrorDescription
        Inherits Ly.GLBErrorDescriptionType
#Region " Constructor and destructor"
        ''' <summary>
        ''' Creates an error description
        ''' </summary>
        Public Sub New()
            ' One variable serves every entry. It is pointed at a fresh GLBErrorInfoType before
            ' each block fills it, and the constructor ends once the last pair is registered. The
            ' full table is therefore in place as soon as New returns, and nothing else in this
            ' class adds entries.
            Dim errorInfo As Ly.GLBErrorInfoType

            ' A new instance before each entry keeps entries independent, whether or not
            ' AddErrorInfo keeps the reference it is given.
            errorInfo = New Ly.GLBErrorInfoType
            ' {0} marks where one argument is inserted, here the order category.
            errorInfo.ErrorDescription = "No link to addresses and invoices found for order category {0}"
            ' Help is the remedy shown next to the description. It has no placeholder, so for this
            ' identifier only the description needs a formatting argument.
            errorInfo.Help = "Add correct categories via category screen"
            ' The key is registered as this exact string, braces and hyphens included. Code that
            ' raises the error has to pass the same text to reach this entry.
            Me.AddErrorInfo("{C576F1E3-13CF-4C13-922A-E0EBF7CC6B9A}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            ' The {0} slot receives the article category that could not be found. Formatted with
            ' "PAINT", the description reads "Following article category not found : PAINT".
            errorInfo.ErrorDescription = "Following article category not found : {0}"
            errorInfo.Help = "Add article category"
            Me.AddErrorInfo("{D1178220-DB67-4113-97A6-2BF2EC0A39A4}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            ' This entry and the next two cover three relation address categories: invoice,
            ' delivery and supplier. Each has its own identifier, so the GUID the caller passes
            ' decides which wording the user sees.
            errorInfo.ErrorDescription = "Following relation invoice address category not found : {0}"
            errorInfo.Help = "Add relation invoice category"
            Me.AddErrorInfo("{1E8ED977-742E-4EBF-B43D-FBAAFF118095}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            errorInfo.ErrorDescription = "Following relation delivery address category not found : {0}"
            errorInfo.Help = "Add relation delivery category"
            Me.AddErrorInfo("{8CB82D62-40CF-4A05-814A-245C22F1337D}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            errorInfo.ErrorDescription = "Following relation supplier address category not found : {0}"
            errorInfo.Help = "Add relation supplier category"
            Me.AddErrorInfo("{2B290937-39A6-485E-8106-5B482FDAF047}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            ' Invoice and bundle categories follow the same "not found : {0}" pattern, each with
            ' its own identifier and help text.
            errorInfo.ErrorDescription = "Following invoice category not found : {0}"
            errorInfo.Help = "Add invoice category"
            Me.AddErrorInfo("{05A344E6-1C7F-4854-942C-0EFA8DD53466}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            errorInfo.ErrorDescription = "Following bundle category not found : {0}"
            errorInfo.Help = "Add bundle category"
            Me.AddErrorInfo("{BE930427-A6A9-4CAE-A6A0-E74225FA916E}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            ' The text is fixed and has no placeholder, so the offending path does not appear in
            ' the message. The help sends the user to the relation property that holds the path.
            errorInfo.ErrorDescription = "The path to the signature does not exists"
            errorInfo.Help = "Make sure the property in the relation contains a valid path"
            Me.AddErrorInfo("{22BB597C-D499-40E3-8A13-4B0272BC950A}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            ' Resource-backed texts are read while this constructor runs, so they take the UI
            ' culture current at that moment. Changing the culture afterwards does not update an
            ' existing instance. The literal texts elsewhere stay English in every culture.
            errorInfo.ErrorDescription = My.Resources.Resources.End_of_data
            errorInfo.Help = My.Resources.Resources.No_more_records
            ' These four identifiers carry identical end-of-data texts. Only the GUID tells the
            ' cases apart, so keep them separate even though the wording matches.
            Me.AddErrorInfo("{6CDD9655-2451-4815-B55B-C4750EAABBC9}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            errorInfo.ErrorDescription = My.Resources.Resources.End_of_data
            errorInfo.Help = My.Resources.Resources.No_more_records
            Me.AddErrorInfo("{4AC8195F-9554-427B-95E8-795DEAC97A3B}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            errorInfo.ErrorDescription = My.Resources.Resources.End_of_data
            errorInfo.Help = My.Resources.Resources.No_more_records
            Me.AddErrorInfo("{A2EBDA12-967A-448E-94C1-5F6022DE35F5}", errorInfo)
            errorInfo = New Ly.GLBErrorInfoType
            errorInfo.ErrorDescription = My.Resources.Resources.End_of_data
            errorInfo.Help = My.Resources.Resources.No_more_records
            Me.AddErrorInfo("{34590128-0D5C-41F5-9E3E-2AD5E536443F}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            ' This entry and the next both concern activation. This one covers offers, and the
            ' next covers an order whose status does not allow it. Each description has a matching
            ' help resource.
            errorInfo.ErrorDescription = My.Resources.Resources.Offer_can_not_be_activated
            errorInfo.Help = My.Resources.Resources.No_offers_can_be_activated
            Me.AddErrorInfo("{CA599EAC-62E7-46DC-8FC0-F56C0A9B8B17}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            errorInfo.ErrorDescription = My.Resources.Resources.Order_has_wrong_status_for_act
            errorInfo.Help = My.Resources.Resources.Only_new_orders_can_be_activat
            Me.AddErrorInfo("{B638FF3F-4DCB-4A5F-90EB-D2F56B8F4ED2}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            ' The 1 here is message text only. The check that a task line's quantity equals 1 lies
            ' with the code that raises this identifier, so the two must change together.
            errorInfo.ErrorDescription = "Quantity ordered for a task must be 1"
            errorInfo.Help = "Modify quantity ordered for a task to 1"
            Me.AddErrorInfo("{937990F6-DDE2-4941-8268-CDF7A9072E26}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            ' Tasks and production orders in cyclic orders have separate identifiers but the same
            ' help text. Only the description tells the user which kind of line was rejected.
            errorInfo.ErrorDescription = "No tasks allowed in cyclic orders"
            errorInfo.Help = "Delete orderline in cyclic order"
            Me.AddErrorInfo("{07C0DFFC-86AE-46FD-A40D-09E09B145B6E}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            errorInfo.ErrorDescription = "No production order allowed in cyclic orders"
            errorInfo.Help = "Delete orderline in cyclic order"
            Me.AddErrorInfo("{606FD925-4393-46CE-880A-9F4850E1BE81}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            ' {0} identifies the orderline that carries the wrong article.
            errorInfo.ErrorDescription = "Wrong article on orderline {0}"
            errorInfo.Help = "Correct the wrong articles"
            Me.AddErrorInfo("{2DE0EBD8-3CA6-4132-8A31-B926FA93AD86}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            ' There is no placeholder, so the requested date itself is not shown. The supplier
            ' variant below does insert a value, the earliest allowed date.
            errorInfo.ErrorDescription = "Requested delivery date is before today"
            errorInfo.Help = "Correct delivery date in the properties of the order"
            Me.AddErrorInfo("{4B420B2D-3529-4432-A24D-B2ED91268003}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            ' The leading space in the second part keeps "supplier." and "Minimum" apart once
            ' joined. {0} takes the earliest allowed date.
            errorInfo.ErrorDescription = "Requested delivery date is before delivery date of the supplier." &
                                         " Minimum date = {0}"
            errorInfo.Help = "Correct delivery date in the properties of the order"
            Me.AddErrorInfo("{4A96471D-B645-4A5D-816F-4F153A689FA3}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            ' The leading space again separates the joined parts. {0} receives the orderline.
            errorInfo.ErrorDescription = "Quantity ordered must be higher than minimum order quantity" &
                                         " on orderline {0}"
            errorInfo.Help = "Modify quantity"
            Me.AddErrorInfo("{AD325B25-D643-4EA8-AA3B-A20F17C14E4A}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            ' This text describes a quantity that is not a whole multiple of the minimum order
            ' quantity. With a minimum of 6, a quantity of 14 matches this wording, while 4
            ' matches the previous entry.
            errorInfo.ErrorDescription = "Quantity ordered is not multiplication of minimum order quantity" &
                                         " on orderline {0}"
            errorInfo.Help = "Modify quantity ordered "
            Me.AddErrorInfo("{9F54B55A-6567-42FF-9D0E-1805C61D8451}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            ' Here {0} takes the article, unlike the two quantity entries above, which take the
            ' orderline.
            errorInfo.ErrorDescription = "Quantity scrap is different from quantity ordered on article {0}."
            errorInfo.Help = "Modify quantity scrap "
            Me.AddErrorInfo("{28B2126F-3210-48BA-ACEA-06D4A6402606}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            errorInfo.ErrorDescription = "No customer selected"
            ' This entry and the next two belong to the email flow: no customer, no records for
            ' the chosen state, and an unsupported state.
            errorInfo.Help = "Make sure you select a customer before sending an email."
            Me.AddErrorInfo("{A494F60F-FCA4-43F5-9672-C36C30ED3576}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            errorInfo.ErrorDescription = "No records found"
            errorInfo.Help = "Make sure there are records for the selected state before sending an email."
            Me.AddErrorInfo("{23116AF2-B0CC-4EAB-93FE-88EADB87E851}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            errorInfo.ErrorDescription = "State not supported"
            ' The leading space of the second part separates the two sentences. Neither text has a
            ' placeholder.
            errorInfo.Help = "You can only select keep or cancels and delivery stops." &
                " Other states are not supported."
            Me.AddErrorInfo("{A7C60DBE-5488-42E1-9692-22E7B9B7C617}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            errorInfo.ErrorDescription = "Report not found: {0}"
            ' Help repeats {0}, so the report name must be supplied when formatting the help as
            ' well as the description.
            errorInfo.Help = "Make sure the report exits: {0}"
            Me.AddErrorInfo("{AE6EF582-2439-4EC0-9A9B-8A0B127DD062}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            ' This is the annulment counterpart of the activation status entry above. Its
            ' description and help again come from resources.
            errorInfo.ErrorDescription = My.Resources.Resources.Order_has_wrong_status_for_ann
            errorInfo.Help = My.Resources.Resources.Only_new_orders_can_be_annulat
            Me.AddErrorInfo("{6FB4814B-4C22-46DC-8480-B0AD4F5EF574}", errorInfo)


            errorInfo = New Ly.GLBErrorInfoType
            ' A resource-backed pair whose help resource points toward creating a new offer or
            ' order instead.
            errorInfo.ErrorDescription = My.Resources.Resources.An_Offer_or_External_Offer_can
            errorInfo.Help = My.Resources.Resources.Create_new_offer_or_order
            Me.AddErrorInfo("{03225EF6-889C-4D3F-9DA6-05F76C9D7826}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            ' The help resource names a parameter setting to check. The order range this refers to
            ' is not defined in this class.
            errorInfo.ErrorDescription = My.Resources.Resources.Order_range_not_defined_in_the
            errorInfo.Help = My.Resources.Resources.Please_check_paramaters_ORDPAR
            Me.AddErrorInfo("{322E1ADB-7CAE-4166-8CDF-938C938B468A}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            ' Once joined, the text reads "...the number invoiced for this order". There is no
            ' placeholder, so the order is not named.
            errorInfo.ErrorDescription = "The quantity on credit notes exceeded the number invoiced" &
                                         " for this order"
            errorInfo.Help = "Search other order for additional credits"
            Me.AddErrorInfo("{CFDA3141-B5D9-45E4-9B10-3AE6E14F06EC}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            ' This entry and the two below cover separate range faults: overlap with another
            ' range, minimum above maximum, and minimum equal to maximum.
            errorInfo.ErrorDescription = "The range is overlapping with an existing range"
            errorInfo.Help = "Make sure the range does not overlap with another ordertype"
            Me.AddErrorInfo("{0AFEA7AD-F8CE-4DC2-817F-6056BCF19123}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            ' Minimum 200 with maximum 100 matches this message, while 100 with 100 matches the
            ' next one. Together they require the minimum to be strictly below the maximum.
            errorInfo.ErrorDescription = "The minimum range value is larger than the maxium range value."
            errorInfo.Help = "The minimum range value should be smaller than the maximum range value of a range, try switching the values."
            Me.AddErrorInfo("{24CC4CBF-65B5-4E7A-A91E-9623884C0551}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            ' For a minimum of 100 and a maximum of 100, switching the values would change
            ' nothing. That is why this help advises widening the range instead of swapping values
            ' as the previous entry suggests.
            errorInfo.ErrorDescription = "The minimum range value and maxium range value are identical."
            errorInfo.Help = "The minimum range value should be smaller than the maximum range value of a range, increase the range by changing the range values."
            Me.AddErrorInfo("{7834B5EC-C74F-470F-B39E-987C51D82A9E}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            ' The two manifest entries that start here refer to a PO number. This one covers a
            ' missing number, and the next covers a PO number with no matching purchase orderline.
            errorInfo.ErrorDescription = "The manifest has no PO number filled in"
            errorInfo.Help = "The PO number should be filled in"
            Me.AddErrorInfo("{1DA501C1-7A95-450A-9F89-5724FC4E52F6}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            errorInfo.ErrorDescription = "There is no purchase orderline for PO number and article"
            ' The joined help lists the fields the match relies on. The leading space keeps "PO
            ' number" and "and" apart.
            errorInfo.Help = "There needs to be a purchase orderline with purchaseorderId equals PO number" &
                " and ArticleNameOrdered (without prefix) equals to OrderedPartNumber"
            Me.AddErrorInfo("{076202B4-FE42-4BF6-963E-68CA4CC65D02}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            ' Brand and supplier mismatches each have their own identifier and text. Neither
            ' message names the offending record.
            errorInfo.ErrorDescription = "There are records with another brand"
            errorInfo.Help = "Make sure all records contain articles from the same brand"
            Me.AddErrorInfo("{31DAB0BF-E6C3-4E5E-BBB5-547928D0E416}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            errorInfo.ErrorDescription = "There are records with another supplier"
            errorInfo.Help = "Make sure all records refer to an order with the same supplier"
            Me.AddErrorInfo("{DCBB1505-C45A-49DE-B3A3-D72D3615D3E5}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            ' The help ties this entry to activation: an order without lines gets this message.
            errorInfo.ErrorDescription = "No order detail lines"
            errorInfo.Help = "Add order lines before order can be activated"
            Me.AddErrorInfo("{F5B21461-E6D8-4C37-A460-A8F6D86783DE}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            ' Same texts as a later entry but with its own identifier, so either can be raised
            ' independently.
            errorInfo.ErrorDescription = My.Resources.Resources.No_category_selected
            errorInfo.Help = My.Resources.Resources.Select_category
            Me.AddErrorInfo("{5D8FC67D-F477-4E6A-9592-6E1240B8828E}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            ' Like the category entries around it, this selection prompt takes both texts from
            ' resources.
            errorInfo.ErrorDescription = My.Resources.Resources.No_ordernumber_selected
            errorInfo.Help = My.Resources.Resources.Select_an_ordernumber
            Me.AddErrorInfo("{204B8D29-D0A8-4752-94FC-76D3A9119C5C}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            ' The two document-location entries cover a table location and a documents location.
            ' Both help texts point to the parameters.
            errorInfo.ErrorDescription = "No table location found for documents"
            errorInfo.Help = "Select in parameters location for table"
            Me.AddErrorInfo("{A578942C-919C-45E7-85DC-644CCB7636EE}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            errorInfo.ErrorDescription = "No location found for documents"
            errorInfo.Help = "Select in parameters location for documents"
            Me.AddErrorInfo("{584FAD4F-7B7E-4282-97A5-482088AA93EC}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            ' This is the later twin of the earlier category entry. Both read the same resources,
            ' so editing either resource text changes both messages, while the identifiers stay
            ' distinct.
            errorInfo.ErrorDescription = My.Resources.Resources.No_category_selected
            errorInfo.Help = My.Resources.Resources.Select_category
            Me.AddErrorInfo("{2462484F-D186-4424-8ECA-5C2A9CB5397F}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            errorInfo.ErrorDescription = My.Resources.Resources.No_customer_selected
            errorInfo.Help = My.Resources.Resources.Select_a_customer
            Me.AddErrorInfo("{37169B5F-9674-462A-A193-BDB5B7E325B9}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            errorInfo.ErrorDescription = My.Resources.Resources.No_delivery_address_selected
            errorInfo.Help = My.Resources.Resources.Select_delivery_address
            Me.AddErrorInfo("{002A779D-9C83-438D-B75E-52B3EF5E3EC6}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            ' The help resource asks for matching addresses, which means this entry covers a
            ' delivery address that differs from the invoice address.
            errorInfo.ErrorDescription = My.Resources.Resources.Delivery_address_and_invoice_a
            errorInfo.Help = My.Resources.Resources.Select_same_addresses
            Me.AddErrorInfo("{F99B1A08-61C4-4FE8-8680-FF2F103E02E5}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            ' Plain English literal without a placeholder, like the order category entry that
            ' follows.
            errorInfo.ErrorDescription = "Empty article"
            errorInfo.Help = "Fill an article in"
            Me.AddErrorInfo("{C7CA155D-CEB1-4FAF-9733-7006B9BDC0A5}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            errorInfo.ErrorDescription = "No order category selected"
            errorInfo.Help = "Select order category"
            Me.AddErrorInfo("{19756C73-0F06-48B2-9ADD-78B4B02316DE}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            ' The wording covers an end value below the begin value: begin 500 with end 499
            ' matches. The trailing space is part of the stored text.
            errorInfo.ErrorDescription = "End ordernumber lower than begin ordernumber "
            errorInfo.Help = "Correct the order range"
            Me.AddErrorInfo("{33C502B8-609B-4B17-8E3C-62A776111BEE}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            ' The 2000 is literal text and does not set the limit. Keep it equal to the limit that
            ' raises this identifier.
            errorInfo.ErrorDescription = "Order range too long. Maximum order range is 2000 orders"
            errorInfo.Help = "Take a smaller order range"
            Me.AddErrorInfo("{947B566A-40D1-4F71-B18B-5823A977FAFD}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            ' End date before begin date, for example begin on the 10th and end on the 9th,
            ' matches this text. It mirrors the order-number pair above, and each is followed by
            ' its maximum-length entry.
            errorInfo.ErrorDescription = "End date lower than begin date "
            errorInfo.Help = "Correct the period"
            Me.AddErrorInfo("{E4B55792-555A-4957-8911-2A75F4C7EC22}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            ' The 31 days is literal text as well. Keep it equal to the enforced period.
            errorInfo.ErrorDescription = "Date range too long. Maximum date range is 31 days"
            errorInfo.Help = "Take a smaller perid"
            Me.AddErrorInfo("{75115EE5-C408-46FB-9771-231E754C836C}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            ' The description covers a customer filter that is switched on with no customer
            ' chosen. The help is a shorter wording of the same condition.
            errorInfo.ErrorDescription = "Customer filter is selected but no customer selected"
            errorInfo.Help = "No Customer selected"
            Me.AddErrorInfo("{F8E11E7C-E18D-40E0-AADD-BBDF666B6BD8}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            ' Description and help use the same resource here and in the next four entries, so
            ' both show identical text.
            errorInfo.ErrorDescription = My.Resources.Resources.No_correct_dates
            errorInfo.Help = My.Resources.Resources.No_correct_dates
            Me.AddErrorInfo("{F9967464-877A-41FE-B811-759DF2824CD3}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            ' Same pattern as the dates entry above: one resource fills both fields, so
            ' description and help are identical.
            errorInfo.ErrorDescription = My.Resources.Resources.No_relation_selected
            errorInfo.Help = My.Resources.Resources.No_relation_selected
            Me.AddErrorInfo("{9BE13A1E-D78D-4524-BAFB-2E5EF81599B4}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            errorInfo.ErrorDescription = My.Resources.Resources.No_target
            errorInfo.Help = My.Resources.Resources.No_target
            Me.AddErrorInfo("{E02B13D1-2876-479B-87BE-A22E64E782DB}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            errorInfo.ErrorDescription = My.Resources.Resources.No_brand_selected
            errorInfo.Help = My.Resources.Resources.No_brand_selected
            Me.AddErrorInfo("{8349D854-562E-4F71-AC74-A23B9850D55E}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            ' End_date_has_passed fills both fields as well, so the user sees the same sentence
            ' twice.
            errorInfo.ErrorDescription = My.Resources.Resources.End_date_has_passed
            errorInfo.Help = My.Resources.Resources.End_date_has_passed
            Me.AddErrorInfo("{EDF876FD-A9F2-4839-AE75-AF55FACB519D}", errorInfo)

            errorInfo = New Ly.GLBErrorInfoType
            ' Final entry of the table. Its description and help come from two different
            ' resources, unlike the five entries just before it.
            errorInfo.ErrorDescription = My.Resources.Resources.Supplier_is_already_member_of_
            errorInfo.Help = My.Resources.Resources.Make_sure_the_supplier_isn_t_i
            Me.AddErrorInfo("{7C1520E5-6D79-4258-A1B7-13808BB9BFAA}", errorInfo)

        End Sub
#End Region

#Region "Public Shared functions"

#End Region

#Region "Public properties"

#End Region

#Region "Private functions and procedures"
#End Region

#Region "Private classes"

#End Region

    End Class
End Namespace
