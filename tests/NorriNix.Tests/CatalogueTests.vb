Imports System.IO
Imports System.Xml.Serialization
Imports NorriNix.CD.TCDINVErrorHandling
Imports NorriNix.ENUMS
Imports NorriNix.EXT
Imports NorriNix.XSD
Imports Xunit

''' <summary>
''' Error codes and invoice enums must resolve to resource text, and a UBL invoice line must
''' serialize to the expected XML.
''' </summary>
Public Class CatalogueTests

    <Fact>
    Public Sub EveryErrorCodeOfTheCatalogueIsFound()
        ' The codes belong to several components, and all of them must be in the one
        ' ErrorDescription catalogue.
        Dim lCodes As String() = {
            BINVInvoicing2SLA.InvoiceDirectory.ErrorCreateDirectoryFailed, BINVInvoicing2SLA.InvoiceDirectory.ErrorINVCNLNKNotFound,
            BINVInvoicing2SLA.InvoiceDirectory.ErrorINVINVDT2NotFound, BINVInvoicing2SLA.InvoiceDirectory.ErrorINVINVHD2NotFound,
            BINVInvoicing2SLA.InvoiceDirectory.ErrorINVLOGACNotFound, BINVInvoicing2SLA.InvoiceDirectory.ErrorINVST00NotFound,
            BINVInvoicing2SLA.InvoiceDirectory.ErrorINVTY00NotFound, BINVInvoicing2SLA.InvoiceDirectory.ErrorParINVOICETBLNotFound,
            BINVInvoicing2SLA.Inter.ExportPathDoesNotExist, BINVPricingGroupInfoSLA.CalculateArticlePrice.ErrorDefiningRegion,
            PBLInvoiceOverview2Ext.ShowInvoice.NoDocumentSelected}
        Dim lErrors As New ErrorDescription

        For Each lCode As String In lCodes
            ' The null-conditional read turns a missing code into Nothing. The assert then fails
            ' with the code as its message instead of throwing.
            Assert.False(String.IsNullOrEmpty(lErrors.GetInfo(lCode)?.ErrorDescription), lCode)
        Next
        ' The error catalogue in the other namespace is checked on its own, with one of its codes.
        Assert.NotNull(New NorriNix.TINVErrorHandling.ErrorDescription().GetInfo(
            NorriNix.TINVErrorHandling.PBLLinkCustomerToSupplierPricesExt.ActivateOrder.NoOrderDetailLines))
    End Sub

    <Fact>
    Public Sub InvoiceStateTextComesFromTheResources()
        ' The state id 3 and the type id 2 must turn into resource text through the header's
        ' properties.
        Dim lHeader As New TINVINVHD2Ext With {.fldTBL_INVST00 = 3, .fldTBL_INVTY00 = 2}

        Assert.Equal("Payed", lHeader.InvoiceStatus)
        Assert.Equal("Credit_note", lHeader.InvoiceType)
        ' The two credit note types must have different texts, and the second must not be empty.
        Assert.NotEqual(EnumHelper.GetEnumDescription(TINVCreditNoteTypeEnum.cOnInvoiceLines),
                        EnumHelper.GetEnumDescription(TINVCreditNoteTypeEnum.cOnInvoiceLinesRecreateToSameCustomer))
        Assert.False(String.IsNullOrEmpty(EnumHelper.GetEnumDescription(TINVCreditNoteTypeEnum.cOnInvoiceLinesRecreateToSameCustomer)))
    End Sub

    <Fact>
    Public Sub UblInvoiceLineWritesItsTaxTotal()
        Dim lLine As New InvoiceLine With {.ID = "1",
            .TaxTotal = New TaxTotalLine With {
                .TaxAmount = New TaxAmount With {.CurrencyID = "EUR", .Text = "21.00"},
                .TaxSubtotal = New TaxSubtotalLine With {
                    .TaxableAmount = New TaxableAmount With {.CurrencyID = "EUR", .Text = "100.00"},
                    .TaxCategory = New TaxCategoryLine With {.Percent = 21D}}}}
        Dim lXml As New StringWriter

        ' XmlSerializer writes currencyID as an attribute of each amount and the amount text as
        ' element content.
        Call New XmlSerializer(GetType(InvoiceLine)).Serialize(lXml, lLine)

        ' The checks compare fragments of XML text, so the order of the attribute and the element
        ' content matters.
        Assert.Contains("<TaxTotal>", lXml.ToString())
        Assert.Contains("<TaxAmount currencyID=""EUR"">21.00</TaxAmount>", lXml.ToString())
        Assert.Contains("<TaxableAmount currencyID=""EUR"">100.00</TaxableAmount>", lXml.ToString())
    End Sub

End Class
