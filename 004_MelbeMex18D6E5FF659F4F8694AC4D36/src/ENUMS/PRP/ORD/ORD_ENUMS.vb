' Assigns fixed Long codes to order properties from three sources and to the groups those
' properties belong to. A Description attribute on each value, and on each property enum, supplies
' display text that can be read through reflection. PRPGR names the groups, and each enum in the
' PRPPR namespace has the same name as one PRPGR member and holds that group's property codes. All
' codes are plain Long values in one shared numeric space, so a code identifies its property only
' while the blocks stay disjoint, and each new member must take a number inside its own block.
Imports System.ComponentModel

Namespace ENUMS.PRP.ORD

    ''' <summary>
    ''' Each group value equals the first property code of the PRPPR enum with the same name. Each
    ''' detail group sits 100 above its header group, e.g. FENVODORORDER 601000 and
    ''' FENVODORORDERDETAIL 601100.
    ''' </summary>
    Public Enum PRPGR As Long
        ''' <summary>
        ''' Casting either side to Long matches a group to its first property:
        ''' CLng(PRPGR.WIUSEORDER) and CLng(PRPPR.WIUSEORDER.OrderDate) are both 300000.
        ''' </summary>
        <Description("Wiuse Order information")> WIUSEORDER = 300000
        <Description("Wiuse order detail information")> WIUSEORDERDETAIL = 300100
        ''' <summary>
        ''' The Planmanager pair occupies 600000 to 600103 and the Fenvodor pair starts at 601000,
        ''' so the two families share the 600000s without overlapping.
        ''' </summary>
        <Description("Planmanger order information")> PLANMANAGERORDER = 600000
        <Description("Planmanger order detail information")> PLANMANAGERORDERDETAIL = 600100
        <Description("Fenvodor order information")> FENVODORORDER = 601000
        <Description("Fenvodor order detail information")> FENVODORORDERDETAIL = 601100

    End Enum

End Namespace

Namespace ENUMS.PRP.ORD.PRPPR

    ''' <summary>
    ''' Codes run from 300000 to 300010, so the next header code would be 300011, and anything from
    ''' 300100 up would collide with WIUSEORDERDETAIL.
    ''' </summary>
    <Description("Wiuse order information")>
    Public Enum WIUSEORDER As Long
        <Description("Order Date")> OrderDate = 300000
        <Description("Preferred Supply Date")> PreferredSupplyDate = 300001
        <Description("Make")> Make = 300002
        <Description("License Plate")> LicensePlate = 300003
        <Description("Model")> Model = 300004
        <Description("VIN")> VIN = 300005
        <Description("Search Method")> SearchMethod = 300006
        <Description("WACS Reference")> WACSReference = 300007
        <Description("Security Code")> SecurityCode = 300008
        <Description("Security End TimeStamp")> SecurityEndTimestamp = 300009
        <Description("Search Platform")> SearchPlatform = 300010
    End Enum


    <Description("Wiuse order detail information")>
    Public Enum WIUSEORDERDETAIL As Long
        <Description("Original article name")> OriginalArticleName = 300100
        <Description("Original article gross price")> OriginalArticleGrossPrice = 300101
    End Enum

    ''' <summary>
    ''' Codes run from 600000 to 600009, and a code of 600100 or above would read as
    ''' PLANMANAGERORDERDETAIL once cast to Long.
    ''' </summary>
    <Description("Planmanager order information")>
    Public Enum PLANMANAGERORDER As Long
        <Description("Order date")> OrderDate = 600000
        <Description("Preferred supply date")> PreferredSupplyDate = 600001
        <Description("Supplier")> Supplier = 600002
        <Description("File")> File = 600003
        <Description("Make")> Make = 600004
        <Description("Model")> Model = 600005
        <Description("License plate")> LicensePlate = 600006
        <Description("VIN")> VIN = 600007
        <Description("Orderer")> Orderer = 600008
        <Description("Comment")> Comment = 600009
    End Enum

    ''' <summary>
    ''' Codes run from 600100 to 600103 and must stay below 601000, where the Fenvodor header block
    ''' begins.
    ''' </summary>
    <Description("Planmanager order detail information")>
    Public Enum PLANMANAGERORDERDETAIL As Long
        <Description("OrderNr PlanManager")> OrderNrPlanManager = 600100
        <Description("Position PlanManager")> PositionPlanManager = 600101
        <Description("Original Article Name")> OriginalArticleName = 600102
        <Description("Original Sales Price")> OriginalSalesPrice = 600103
    End Enum

#Region "Fenvodor"

    ''' <summary>
    ''' Codes run from 601000 to 601007 and must stay below 601100, the first Fenvodor detail code.
    ''' </summary>
    <Description("Fenvodor order information")>
    Public Enum FENVODORORDER As Long
        <Description("Message type ID")> MessageTypeID = 601000
        <Description("Business unit ID")> BusinessUnitID = 601001
        <Description("Supplier ID")> SupplierID = 601002
        <Description("Supplier site ID")> SupplierSiteID = 601003
        <Description("Ordered date")> OrderedDate = 601004
        <Description("PO Number")> PONumber = 601005
        <Description("PO Header text message")> POHeaderTextMessage = 601006
        <Description("Order type")> OrderType = 601007
    End Enum


    <Description("Fenvodor order detail information")>
    Public Enum FENVODORORDERDETAIL As Long
        ''' <summary>
        ''' Codes run from 601100 to 601105, so the next detail code would be 601106.
        ''' </summary>
        <Description("PO Line number")> POLineNumber = 601100
        <Description("Product code")> ProductCode = 601101
        <Description("Contract Id")> ContractId = 601102
        <Description("Required by date")> RequiredByDate = 601103
        <Description("PO Line text message")> POLineTextMessage = 601104
        <Description("Price unit")> PriceUnit = 601105
    End Enum

#End Region

End Namespace
