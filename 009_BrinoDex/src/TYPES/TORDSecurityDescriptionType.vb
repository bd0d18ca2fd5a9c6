' Builds the catalogue of order security rights when constructed: for each right it fills a new
' MNMSecurityInfoType with description, title, GUID key and numeric id, then registers it with
' AddSecurityInfo under that key. The ten keys and ids repeat as literals the values held in the
' PBL classes rather than referencing those constants, so a change on either side must be copied
' to the other.
Imports LyMNM_TYPES.TYPES

Namespace TYPES


    Public Class TORDSecurityDescriptionType
        Inherits MNMSecurityDescriptionType


#Region "constructur(s)"

        Public Sub New()

            ' One variable is reused, but a new instance is created before each right, so no two
            ' registered entries share an object.
            Dim lvKeyRightInfoType As New MNMSecurityInfoType

            ' Keys from The Order Extension
            lvKeyRightInfoType.KeyDescription = "Allowed to select supplier"
            lvKeyRightInfoType.KeyTitle = "Selection Supplier"
            lvKeyRightInfoType.KeyUid = "{8AEF9888-F3B8-43A3-AB84-F76D78605F1E}"
            lvKeyRightInfoType.RightId = 30000
            ' The registration key is read back from the same object, so it cannot differ from the
            ' entry's own KeyUid.
            AddSecurityInfo(lvKeyRightInfoType.KeyUid, lvKeyRightInfoType)

            lvKeyRightInfoType = New MNMSecurityInfoType
            lvKeyRightInfoType.KeyDescription = "Allow price calculation based on supplier"
            lvKeyRightInfoType.KeyTitle = "Price calculation via supplier"
            lvKeyRightInfoType.KeyUid = "{144D859E-24A4-4190-9011-455A66F10EFC}"
            ' The blocks are not in id order: 30004 is registered before 30002 and 30003.
            lvKeyRightInfoType.RightId = 30004
            AddSecurityInfo(lvKeyRightInfoType.KeyUid, lvKeyRightInfoType)

            lvKeyRightInfoType = New MNMSecurityInfoType
            lvKeyRightInfoType.KeyDescription = "User can create credit notes"
            lvKeyRightInfoType.KeyTitle = "Create credit notes"
            lvKeyRightInfoType.KeyUid = "{BCB885EA-0749-4868-A0A3-19FA1149CB2E}"
            lvKeyRightInfoType.RightId = 30002
            AddSecurityInfo(lvKeyRightInfoType.KeyUid, lvKeyRightInfoType)

            lvKeyRightInfoType = New MNMSecurityInfoType
            lvKeyRightInfoType.KeyDescription = "User can create proforma/prepayment invoices"
            lvKeyRightInfoType.KeyTitle = "Create proforma/prepayment"
            ' This key is PBLOrderExt.CreateProformaRight, while id 30003 is the enum's
            ' HasCreatePrePaymentRight; both name this one right.
            lvKeyRightInfoType.KeyUid = "{07794301-D690-4B55-AFC5-25EFECC3D781}"
            lvKeyRightInfoType.RightId = 30003
            AddSecurityInfo(lvKeyRightInfoType.KeyUid, lvKeyRightInfoType)

            lvKeyRightInfoType = New MNMSecurityInfoType
            lvKeyRightInfoType.KeyDescription = "User can edit information after activation"
            lvKeyRightInfoType.KeyTitle = "Edit after activation"
            lvKeyRightInfoType.KeyUid = "{8269101F-EA3D-4807-8B0B-52A863FA9904}"
            lvKeyRightInfoType.RightId = 30010
            AddSecurityInfo(lvKeyRightInfoType.KeyUid, lvKeyRightInfoType)

            lvKeyRightInfoType = New MNMSecurityInfoType
            ' Only this entry sets RightCd; the other nine leave it at whatever the
            ' MNMSecurityInfoType constructor gives.
            lvKeyRightInfoType.RightCd = "ORD_RGT_CANEDITTAG"
            lvKeyRightInfoType.KeyDescription = "User can edit tag and remark information after activation"
            lvKeyRightInfoType.KeyTitle = "Edit right for tag and remark after activation"
            lvKeyRightInfoType.KeyUid = "{A975EED5-4338-4AE5-8864-24D0C56C2A14}"
            lvKeyRightInfoType.RightId = 30011
            AddSecurityInfo(lvKeyRightInfoType.KeyUid, lvKeyRightInfoType)

            lvKeyRightInfoType = New MNMSecurityInfoType
            lvKeyRightInfoType.KeyDescription = "Link order category to other relation/article/invoice categories"
            lvKeyRightInfoType.KeyTitle = "Link Categories"
            ' Ids from 30100 upward match the separate PBL classes for category linking,
            ' customer-supplier links, the sales orderbook and purchase times.
            lvKeyRightInfoType.KeyUid = "{5D560303-DF91-485E-B02F-2757D53CF556}"
            lvKeyRightInfoType.RightId = 30100
            AddSecurityInfo(lvKeyRightInfoType.KeyUid, lvKeyRightInfoType)

            lvKeyRightInfoType = New MNMSecurityInfoType
            lvKeyRightInfoType.KeyDescription = "User can open customer supplier link"
            lvKeyRightInfoType.KeyTitle = "Create/update customer-supplier link"
            lvKeyRightInfoType.KeyUid = "{75620019-72CB-4510-9B5C-1E870FA03E66}"
            lvKeyRightInfoType.RightId = 30101
            AddSecurityInfo(lvKeyRightInfoType.KeyUid, lvKeyRightInfoType)

            lvKeyRightInfoType = New MNMSecurityInfoType
            lvKeyRightInfoType.KeyDescription = "User can access open sales orderbook"
            lvKeyRightInfoType.KeyTitle = "Open Sales Orderbook"
            lvKeyRightInfoType.KeyUid = "{3B898A0F-F1EE-4477-A243-77396A78C74C}"
            lvKeyRightInfoType.RightId = 30102
            AddSecurityInfo(lvKeyRightInfoType.KeyUid, lvKeyRightInfoType)

            lvKeyRightInfoType = New MNMSecurityInfoType
            lvKeyRightInfoType.KeyDescription = "User can edit purchase times"
            lvKeyRightInfoType.KeyTitle = "Edit purchase times"
            lvKeyRightInfoType.KeyUid = "{67771F94-A38A-4599-913B-1602AFD646DE}"
            lvKeyRightInfoType.RightId = 30103
            AddSecurityInfo(lvKeyRightInfoType.KeyUid, lvKeyRightInfoType)

        End Sub

#End Region


    End Class

End Namespace
