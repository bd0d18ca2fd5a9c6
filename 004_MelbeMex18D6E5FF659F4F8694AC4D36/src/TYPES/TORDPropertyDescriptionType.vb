' Fills an ORD-domain property description with 41 fixed property definitions at construction
' time. They are split into order header and order detail groups. Each definition is a fresh
' TPRPPropertyInfoType, filled field by field and then passed to the inherited AddPPropertyInfo,
' keyed by its KeyUid string. Its Key text joins the domain code, the group member and the
' property member with pipes, so the same property name can recur in several groups. Sequence and
' the two-digit name prefix restart at 1 in each group. No entry is mandatory, obsolete or given a
' default.
Imports LyGLB = WellaVan.TYPES
Imports LyADM = NorvaTo.TYPES.ADMINISTRATION
Imports LyDTP = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum
Imports AlroRex = MelbeMex_18D6E5FF_659F_4F86_94AC_4D36D3615FF2.ENUMS.PRP.ORD

Namespace TYPES

    ''' <summary>
    ''' Defines the ORD Property Description and Property Information
    ''' </summary>
    Public Class TORDPropertyDescriptionType

        Inherits NorvaTo.TYPES.PROPERTY.TPRPPropertyDescriptionType

        ''' <summary>
        ''' Constructor
        ''' </summary>
        Public Sub New()

            ' Builds the full list of order property descriptions once, when the object is
            ' created. Nothing is read from outside; every identifier, name, type and order value
            ' is a literal or enum member written here. The entries fall into six groups:
            ' WIUSEORDER, WIUSEORDERDETAIL, PLANMANAGERORDER, PLANMANAGERORDERDETAIL, FENVODORORDER
            ' and FENVODORORDERDETAIL. Visual Basic requires MyBase.New to be the first statement,
            ' so base initialisation is complete before any AddPPropertyInfo call below.
            MyBase.New()

            ' With Me only supplies the target for the leading-dot .AddPPropertyInfo calls. Every
            ' field assignment names pPrpInfo in full, so these lines do not depend on the With
            ' block. Any new entry must still sit inside the block, or its leading-dot call will
            ' not compile.
            With Me

                ' One working variable is reused for all 41 entries. Each block gives it a New
                ' instance before setting any field, so the next block never writes into the
                ' object already handed to AddPPropertyInfo. If a New were dropped, two calls
                ' would receive the same object, and its fields would end up holding the later
                ' entry's values.
                Dim pPrpInfo As LyADM.TPRPPropertyInfoType

                ' Order Header
                '
                '*******************************************************************************************************
                '               OrderHeader
                '*******************************************************************************************************

                ' Order Date
                pPrpInfo = New LyADM.TPRPPropertyInfoType
                ' KeyUid is both a field of the entry and the first argument to AddPPropertyInfo
                ' at the end of the block, so it must be set before that call. It is a fixed
                ' braced GUID literal rather than Guid.NewGuid(), so the same entry gets the same
                ' identifier each time this object is built. A new entry needs a literal not used
                ' anywhere else in this constructor.
                pPrpInfo.KeyUid = "{9543281D-9579-4948-A355-3937128208EE}"
                ' An interpolated value is formatted with its ToString, which for an enum member
                ' is the member's name. If PRPGR and PRPPR hold enum members, this Key reads
                ' ORD|WIUSEORDER|OrderDate. The leading ORD segment is typed by hand here and
                ' again in DomainShortCode, so the two must be changed together.
                pPrpInfo.Key = $"ORD|{AlroRex.PRPGR.WIUSEORDER}|{AlroRex.PRPPR.WIUSEORDER.OrderDate}"
                ' GroupId and Id hold the same two members that form the second and third segments
                ' of Key. If one is changed without the other, the Key text names a different
                ' group or property than the fields do, and lookups by Key and by GroupId/Id stop
                ' agreeing.
                pPrpInfo.GroupId = AlroRex.PRPGR.WIUSEORDER
                pPrpInfo.Id = AlroRex.PRPPR.WIUSEORDER.OrderDate
                ' The two-digit prefix repeats Sequence. The leading zero keeps plain text sorting
                ' in step with Sequence. For example, 09 - Security Code sorts before 10 -
                ' Security End Timestamp, whereas a bare 9 would sort after 10 as text.
                pPrpInfo.Name = "01 - Order Date"
                ' DATE is taken as a named member of LyGLB.PRPDTP. Most entries further down
                ' instead set DataType by converting an integer to the LyDTP enum with CType, so
                ' both forms feed the same field.
                pPrpInfo.DataType = LyGLB.PRPDTP.DATE
                pPrpInfo.Description = ""
                pPrpInfo.DefaultInd = LyGLB.PRPDTI.NON_DEFAULT
                ' DefaultValue is a zero-length byte array rather than Nothing in all 41 entries,
                ' paired with DefaultInd NON_DEFAULT each time. Code reading DefaultValue from
                ' these entries therefore gets an array it can take Length of without a null
                ' check.
                pPrpInfo.DefaultValue = New Byte() {}
                ' DomainShortCode is ORD in all 41 entries, the same text as the first segment of
                ' each Key.
                pPrpInfo.DomainShortCode = "ORD"
                ' Flagset1 is 0 in all 41 entries, so no bit is set on any of them.
                pPrpInfo.Flagset1 = 0
                ' DirectCast performs no conversion here. It only makes the compiler look up
                ' IsChecked on WellaVan.GLBTypeBase instead of on TPRPPropertyInfoType. The line
                ' compiles only while TPRPPropertyInfoType derives from GLBTypeBase. IsChecked is
                ' set to False in every block.
                DirectCast(pPrpInfo, WellaVan.GLBTypeBase).IsChecked = False
                ' All 41 entries are NON_MANDATORY and have IsObsolete set to False. A group with
                ' a required property would be the first to differ here.
                pPrpInfo.IsMandatory = LyGLB.PRPDTM.NON_MANDATORY
                pPrpInfo.IsObsolete = False
                ' Sequence counts up by one per entry, from 1 here to 11 at Search Platform, then
                ' restarts at 1 in each later group. Sequence alone therefore does not identify an
                ' entry across groups; pair it with GroupId.
                pPrpInfo.Sequence = 1
                pPrpInfo.Value = ""
                ' Registers the finished entry under its KeyUid. The call comes last in each
                ' block, because an assignment placed after it would still change the object just
                ' added rather than start a separate entry.
                .AddPPropertyInfo(pPrpInfo.KeyUid, pPrpInfo)

                ' PreferredSupplyDate
                pPrpInfo = New LyADM.TPRPPropertyInfoType
                pPrpInfo.KeyUid = "{8673FFB8-9D6B-478B-8B9C-1CE4139523A3}"
                pPrpInfo.Key = $"ORD|{AlroRex.PRPGR.WIUSEORDER}|{AlroRex.PRPPR.WIUSEORDER.PreferredSupplyDate}"
                pPrpInfo.GroupId = AlroRex.PRPGR.WIUSEORDER
                pPrpInfo.Id = AlroRex.PRPPR.WIUSEORDER.PreferredSupplyDate
                pPrpInfo.Name = "02 - Preferred Supply Date"
                pPrpInfo.DataType = LyGLB.PRPDTP.DATE
                pPrpInfo.Description = ""
                pPrpInfo.DefaultInd = LyGLB.PRPDTI.NON_DEFAULT
                pPrpInfo.DefaultValue = New Byte() {}
                pPrpInfo.DomainShortCode = "ORD"
                pPrpInfo.Flagset1 = 0
                DirectCast(pPrpInfo, WellaVan.GLBTypeBase).IsChecked = False
                pPrpInfo.IsMandatory = LyGLB.PRPDTM.NON_MANDATORY
                pPrpInfo.IsObsolete = False
                ' Preferred Supply Date is the second DATE entry in WIUSEORDER. If entries are
                ' reordered, its prefix 02 and Sequence 2 must be changed together.
                pPrpInfo.Sequence = 2
                pPrpInfo.Value = ""
                .AddPPropertyInfo(pPrpInfo.KeyUid, pPrpInfo)

                ' Make
                pPrpInfo = New LyADM.TPRPPropertyInfoType
                pPrpInfo.KeyUid = "{FCC5E71A-BF0D-40BF-8CF1-53C27414358E}"
                pPrpInfo.Key = $"ORD|{AlroRex.PRPGR.WIUSEORDER}|{AlroRex.PRPPR.WIUSEORDER.Make}"
                pPrpInfo.GroupId = AlroRex.PRPGR.WIUSEORDER
                pPrpInfo.Id = AlroRex.PRPPR.WIUSEORDER.Make
                pPrpInfo.Name = "03 - Make"
                ' CType turns the integer 43 into the LyDTP enum. Visual Basic does not check that
                ' 43 is a defined member of that enum, so a mistyped number still compiles and
                ' runs. Make, License Plate, Model, VIN and Search Method in this group all use
                ' 43.
                pPrpInfo.DataType = CType(43, LyDTP)
                pPrpInfo.Description = ""
                pPrpInfo.DefaultInd = LyGLB.PRPDTI.NON_DEFAULT
                pPrpInfo.DefaultValue = New Byte() {}
                pPrpInfo.DomainShortCode = "ORD"
                pPrpInfo.Flagset1 = 0
                DirectCast(pPrpInfo, WellaVan.GLBTypeBase).IsChecked = False
                pPrpInfo.IsMandatory = LyGLB.PRPDTM.NON_MANDATORY
                pPrpInfo.IsObsolete = False
                pPrpInfo.Sequence = 3
                pPrpInfo.Value = ""
                .AddPPropertyInfo(pPrpInfo.KeyUid, pPrpInfo)

                ' LicensePlate
                pPrpInfo = New LyADM.TPRPPropertyInfoType
                pPrpInfo.KeyUid = "{19990BC9-E821-4F11-AFE4-8639A5AFFAC7}"
                pPrpInfo.Key = $"ORD|{AlroRex.PRPGR.WIUSEORDER}|{AlroRex.PRPPR.WIUSEORDER.LicensePlate}"
                pPrpInfo.GroupId = AlroRex.PRPGR.WIUSEORDER
                pPrpInfo.Id = AlroRex.PRPPR.WIUSEORDER.LicensePlate
                pPrpInfo.Name = "04 - License Plate"
                pPrpInfo.DataType = CType(43, LyDTP)
                pPrpInfo.Description = ""
                pPrpInfo.DefaultInd = LyGLB.PRPDTI.NON_DEFAULT
                pPrpInfo.DefaultValue = New Byte() {}
                pPrpInfo.DomainShortCode = "ORD"
                pPrpInfo.Flagset1 = 0
                DirectCast(pPrpInfo, WellaVan.GLBTypeBase).IsChecked = False
                pPrpInfo.IsMandatory = LyGLB.PRPDTM.NON_MANDATORY
                pPrpInfo.IsObsolete = False
                ' License Plate sits between Make and Model here, at Sequence 4. In
                ' PLANMANAGERORDER it follows Model at Sequence 7, so each group sets its own
                ' order and copies do not share positions.
                pPrpInfo.Sequence = 4
                pPrpInfo.Value = ""
                .AddPPropertyInfo(pPrpInfo.KeyUid, pPrpInfo)

                ' Model
                pPrpInfo = New LyADM.TPRPPropertyInfoType
                pPrpInfo.KeyUid = "{D84E7E5D-FD9C-4737-8497-81B11CD866AC}"
                pPrpInfo.Key = $"ORD|{AlroRex.PRPGR.WIUSEORDER}|{AlroRex.PRPPR.WIUSEORDER.Model}"
                pPrpInfo.GroupId = AlroRex.PRPGR.WIUSEORDER
                pPrpInfo.Id = AlroRex.PRPPR.WIUSEORDER.Model
                pPrpInfo.Name = "05 - Model"
                pPrpInfo.DataType = CType(43, LyDTP)
                pPrpInfo.Description = ""
                pPrpInfo.DefaultInd = LyGLB.PRPDTI.NON_DEFAULT
                pPrpInfo.DefaultValue = New Byte() {}
                pPrpInfo.DomainShortCode = "ORD"
                pPrpInfo.Flagset1 = 0
                DirectCast(pPrpInfo, WellaVan.GLBTypeBase).IsChecked = False
                pPrpInfo.IsMandatory = LyGLB.PRPDTM.NON_MANDATORY
                pPrpInfo.IsObsolete = False
                pPrpInfo.Sequence = 5
                pPrpInfo.Value = ""
                .AddPPropertyInfo(pPrpInfo.KeyUid, pPrpInfo)

                ' VIN
                pPrpInfo = New LyADM.TPRPPropertyInfoType
                pPrpInfo.KeyUid = "{2ABC25A8-9CAC-4C14-9F3E-C09EB9663515}"
                pPrpInfo.Key = $"ORD|{AlroRex.PRPGR.WIUSEORDER}|{AlroRex.PRPPR.WIUSEORDER.VIN}"
                pPrpInfo.GroupId = AlroRex.PRPGR.WIUSEORDER
                pPrpInfo.Id = AlroRex.PRPPR.WIUSEORDER.VIN
                pPrpInfo.Name = "06 - VIN"
                ' VIN uses 43 here, but the VIN entry of PLANMANAGERORDER uses 45. A shared
                ' property name does not mean a shared DataType across groups.
                pPrpInfo.DataType = CType(43, LyDTP)
                pPrpInfo.Description = ""
                pPrpInfo.DefaultInd = LyGLB.PRPDTI.NON_DEFAULT
                pPrpInfo.DefaultValue = New Byte() {}
                pPrpInfo.DomainShortCode = "ORD"
                pPrpInfo.Flagset1 = 0
                DirectCast(pPrpInfo, WellaVan.GLBTypeBase).IsChecked = False
                pPrpInfo.IsMandatory = LyGLB.PRPDTM.NON_MANDATORY
                pPrpInfo.IsObsolete = False
                pPrpInfo.Sequence = 6
                pPrpInfo.Value = ""
                .AddPPropertyInfo(pPrpInfo.KeyUid, pPrpInfo)

                ' SearchMethod
                pPrpInfo = New LyADM.TPRPPropertyInfoType
                pPrpInfo.KeyUid = "{1B561C0D-8B00-403E-A4AE-7E1C4A2BABC8}"
                pPrpInfo.Key = $"ORD|{AlroRex.PRPGR.WIUSEORDER}|{AlroRex.PRPPR.WIUSEORDER.SearchMethod}"
                pPrpInfo.GroupId = AlroRex.PRPGR.WIUSEORDER
                pPrpInfo.Id = AlroRex.PRPPR.WIUSEORDER.SearchMethod
                pPrpInfo.Name = "07 - Search Method"
                pPrpInfo.DataType = CType(43, LyDTP)
                pPrpInfo.Description = ""
                pPrpInfo.DefaultInd = LyGLB.PRPDTI.NON_DEFAULT
                pPrpInfo.DefaultValue = New Byte() {}
                pPrpInfo.DomainShortCode = "ORD"
                pPrpInfo.Flagset1 = 0
                DirectCast(pPrpInfo, WellaVan.GLBTypeBase).IsChecked = False
                pPrpInfo.IsMandatory = LyGLB.PRPDTM.NON_MANDATORY
                pPrpInfo.IsObsolete = False
                pPrpInfo.Sequence = 7
                pPrpInfo.Value = ""
                .AddPPropertyInfo(pPrpInfo.KeyUid, pPrpInfo)

                ' GlassTypology WACSReference
                pPrpInfo = New LyADM.TPRPPropertyInfoType
                pPrpInfo.KeyUid = "{479B095E-A24A-4588-952A-B618FBAF8BFA}"
                ' Key, Id and Name all use the WACSReference member, and these fields are what
                ' identify the entry.
                pPrpInfo.Key = $"ORD|{AlroRex.PRPGR.WIUSEORDER}|{AlroRex.PRPPR.WIUSEORDER.WACSReference}"
                pPrpInfo.GroupId = AlroRex.PRPGR.WIUSEORDER
                pPrpInfo.Id = AlroRex.PRPPR.WIUSEORDER.WACSReference
                pPrpInfo.Name = "08 - WACS Reference"
                ' DataType is chosen entry by entry rather than per group. WACS Reference and
                ' Security Code use 45, while the five entries before them use 43. When adding an
                ' entry, copy the number from the entry you model it on.
                pPrpInfo.DataType = CType(45, LyDTP)
                pPrpInfo.Description = ""
                pPrpInfo.DefaultInd = LyGLB.PRPDTI.NON_DEFAULT
                pPrpInfo.DefaultValue = New Byte() {}
                pPrpInfo.DomainShortCode = "ORD"
                pPrpInfo.Flagset1 = 0
                DirectCast(pPrpInfo, WellaVan.GLBTypeBase).IsChecked = False
                pPrpInfo.IsMandatory = LyGLB.PRPDTM.NON_MANDATORY
                pPrpInfo.IsObsolete = False
                pPrpInfo.Sequence = 8
                pPrpInfo.Value = ""
                .AddPPropertyInfo(pPrpInfo.KeyUid, pPrpInfo)

                ' SecurityCode
                pPrpInfo = New LyADM.TPRPPropertyInfoType
                pPrpInfo.KeyUid = "{A2E13856-770E-4DD3-BA73-8C8E641C086B}"
                pPrpInfo.Key = $"ORD|{AlroRex.PRPGR.WIUSEORDER}|{AlroRex.PRPPR.WIUSEORDER.SecurityCode}"
                pPrpInfo.GroupId = AlroRex.PRPGR.WIUSEORDER
                pPrpInfo.Id = AlroRex.PRPPR.WIUSEORDER.SecurityCode
                pPrpInfo.Name = "09 - Security Code"
                pPrpInfo.DataType = CType(45, LyDTP)
                pPrpInfo.Description = ""
                pPrpInfo.DefaultInd = LyGLB.PRPDTI.NON_DEFAULT
                pPrpInfo.DefaultValue = New Byte() {}
                pPrpInfo.DomainShortCode = "ORD"
                pPrpInfo.Flagset1 = 0
                DirectCast(pPrpInfo, WellaVan.GLBTypeBase).IsChecked = False
                pPrpInfo.IsMandatory = LyGLB.PRPDTM.NON_MANDATORY
                pPrpInfo.IsObsolete = False
                pPrpInfo.Sequence = 9
                pPrpInfo.Value = ""
                .AddPPropertyInfo(pPrpInfo.KeyUid, pPrpInfo)

                ' SecurityEndTimestamp
                pPrpInfo = New LyADM.TPRPPropertyInfoType
                pPrpInfo.KeyUid = "{B70A6A24-4025-4194-80C8-0B8DEFA089B9}"
                pPrpInfo.Key = $"ORD|{AlroRex.PRPGR.WIUSEORDER}|{AlroRex.PRPPR.WIUSEORDER.SecurityEndTimestamp}"
                pPrpInfo.GroupId = AlroRex.PRPGR.WIUSEORDER
                pPrpInfo.Id = AlroRex.PRPPR.WIUSEORDER.SecurityEndTimestamp
                pPrpInfo.Name = "10 - Security End Timestamp"
                ' Security End Timestamp is the only entry in this constructor set from the
                ' integer 8. Search Platform below is the only one set from 42. Both go through
                ' the same unchecked CType conversion to LyDTP.
                pPrpInfo.DataType = CType(8, LyDTP)
                pPrpInfo.Description = ""
                pPrpInfo.DefaultInd = LyGLB.PRPDTI.NON_DEFAULT
                pPrpInfo.DefaultValue = New Byte() {}
                pPrpInfo.DomainShortCode = "ORD"
                pPrpInfo.Flagset1 = 0
                DirectCast(pPrpInfo, WellaVan.GLBTypeBase).IsChecked = False
                pPrpInfo.IsMandatory = LyGLB.PRPDTM.NON_MANDATORY
                pPrpInfo.IsObsolete = False
                pPrpInfo.Sequence = 10
                pPrpInfo.Value = ""
                .AddPPropertyInfo(pPrpInfo.KeyUid, pPrpInfo)

                ' SearchPlatform
                pPrpInfo = New LyADM.TPRPPropertyInfoType
                pPrpInfo.KeyUid = "{EAF1E726-C9BF-4347-9794-D82D5911D678}"
                pPrpInfo.Key = $"ORD|{AlroRex.PRPGR.WIUSEORDER}|{AlroRex.PRPPR.WIUSEORDER.SearchPlatform}"
                pPrpInfo.GroupId = AlroRex.PRPGR.WIUSEORDER
                pPrpInfo.Id = AlroRex.PRPPR.WIUSEORDER.SearchPlatform
                pPrpInfo.Name = "11 - Search Platform"
                pPrpInfo.DataType = CType(42, LyDTP)
                pPrpInfo.Description = ""
                pPrpInfo.DefaultInd = LyGLB.PRPDTI.NON_DEFAULT
                pPrpInfo.DefaultValue = New Byte() {}
                pPrpInfo.DomainShortCode = "ORD"
                pPrpInfo.Flagset1 = 0
                DirectCast(pPrpInfo, WellaVan.GLBTypeBase).IsChecked = False
                pPrpInfo.IsMandatory = LyGLB.PRPDTM.NON_MANDATORY
                pPrpInfo.IsObsolete = False
                ' Search Platform closes WIUSEORDER at Sequence 11. A new header property for this
                ' group would take Sequence 12 and the prefix 12.
                pPrpInfo.Sequence = 11
                pPrpInfo.Value = ""
                .AddPPropertyInfo(pPrpInfo.KeyUid, pPrpInfo)

                ' Order Detail
                '
                '*******************************************************************************************************
                '               OrderDetail
                '*******************************************************************************************************

                ' OriginalArticleName
                pPrpInfo = New LyADM.TPRPPropertyInfoType
                ' This is the first WIUSEORDERDETAIL entry. Sequence starts again at 1, so this
                ' entry and the WIUSEORDER Order Date both have Sequence 1 and differ only by
                ' GroupId, Key and KeyUid.
                pPrpInfo.KeyUid = "{A0F44F85-95AF-4D5F-9721-C8CA5C43DD21}"
                ' The group segment switches to WIUSEORDERDETAIL. If both are enum members, the
                ' Key reads ORD|WIUSEORDERDETAIL|OriginalArticleName.
                pPrpInfo.Key = $"ORD|{AlroRex.PRPGR.WIUSEORDERDETAIL}|{AlroRex.PRPPR.WIUSEORDERDETAIL.OriginalArticleName}"
                pPrpInfo.GroupId = AlroRex.PRPGR.WIUSEORDERDETAIL
                pPrpInfo.Id = AlroRex.PRPPR.WIUSEORDERDETAIL.OriginalArticleName
                pPrpInfo.Name = "01 - Original Article Name"
                pPrpInfo.DataType = CType(43, LyDTP)
                pPrpInfo.Description = ""
                pPrpInfo.DefaultInd = LyGLB.PRPDTI.NON_DEFAULT
                pPrpInfo.DefaultValue = New Byte() {}
                pPrpInfo.DomainShortCode = "ORD"
                pPrpInfo.Flagset1 = 0
                DirectCast(pPrpInfo, WellaVan.GLBTypeBase).IsChecked = False
                pPrpInfo.IsMandatory = LyGLB.PRPDTM.NON_MANDATORY
                pPrpInfo.IsObsolete = False
                pPrpInfo.Sequence = 1
                pPrpInfo.Value = ""
                .AddPPropertyInfo(pPrpInfo.KeyUid, pPrpInfo)

                ' OriginalArticleNetPrice
                pPrpInfo = New LyADM.TPRPPropertyInfoType
                pPrpInfo.KeyUid = "{0FA3E6CB-11A5-4477-B76F-7474113F1832}"
                ' Key, Id and Name all refer to the OriginalArticleGrossPrice member, so this
                ' block registers the gross price property.
                pPrpInfo.Key = $"ORD|{AlroRex.PRPGR.WIUSEORDERDETAIL}|{AlroRex.PRPPR.WIUSEORDERDETAIL.OriginalArticleGrossPrice}"
                pPrpInfo.GroupId = AlroRex.PRPGR.WIUSEORDERDETAIL
                pPrpInfo.Id = AlroRex.PRPPR.WIUSEORDERDETAIL.OriginalArticleGrossPrice
                pPrpInfo.Name = "02 - Original Article Gross Price"
                ' This is the only entry in the constructor typed PRPDTP.CRCY. Its Sequence 2 is
                ' the last in WIUSEORDERDETAIL, which holds two entries.
                pPrpInfo.DataType = LyGLB.PRPDTP.CRCY
                pPrpInfo.Description = ""
                pPrpInfo.DefaultInd = LyGLB.PRPDTI.NON_DEFAULT
                pPrpInfo.DefaultValue = New Byte() {}
                pPrpInfo.DomainShortCode = "ORD"
                pPrpInfo.Flagset1 = 0
                DirectCast(pPrpInfo, WellaVan.GLBTypeBase).IsChecked = False
                pPrpInfo.IsMandatory = LyGLB.PRPDTM.NON_MANDATORY
                pPrpInfo.IsObsolete = False
                pPrpInfo.Sequence = 2
                pPrpInfo.Value = ""
                .AddPPropertyInfo(pPrpInfo.KeyUid, pPrpInfo)

                ' Order Header for PlanManager
                '
                '*******************************************************************************************************
                '               OrderHeader
                '*******************************************************************************************************

                ' Order Date
                pPrpInfo = New LyADM.TPRPPropertyInfoType
                ' PLANMANAGERORDER begins here and repeats six WIUSEORDER property names: Order
                ' Date, Preferred Supply Date, Make, Model, License Plate and VIN. Each copy has
                ' its own KeyUid and its own member of PRPPR.PLANMANAGERORDER, so editing one
                ' group's entry leaves the other untouched.
                pPrpInfo.KeyUid = "{26534D4B-BC73-4D5B-B63D-B8CB56356CE1}"
                ' Under the enum-name formatting described above, this Key reads
                ' ORD|PLANMANAGERORDER|OrderDate. It differs from the WIUSEORDER Order Date Key
                ' only in the middle segment.
                pPrpInfo.Key = $"ORD|{AlroRex.PRPGR.PLANMANAGERORDER}|{AlroRex.PRPPR.PLANMANAGERORDER.OrderDate}"
                pPrpInfo.GroupId = AlroRex.PRPGR.PLANMANAGERORDER
                pPrpInfo.Id = AlroRex.PRPPR.PLANMANAGERORDER.OrderDate
                pPrpInfo.Name = "01 - Order Date"
                pPrpInfo.DataType = LyGLB.PRPDTP.DATE
                pPrpInfo.Description = ""
                pPrpInfo.DefaultInd = LyGLB.PRPDTI.NON_DEFAULT
                pPrpInfo.DefaultValue = New Byte() {}
                pPrpInfo.DomainShortCode = "ORD"
                pPrpInfo.Flagset1 = 0
                DirectCast(pPrpInfo, WellaVan.GLBTypeBase).IsChecked = False
                pPrpInfo.IsMandatory = LyGLB.PRPDTM.NON_MANDATORY
                pPrpInfo.IsObsolete = False
                pPrpInfo.Sequence = 1
                pPrpInfo.Value = ""
                .AddPPropertyInfo(pPrpInfo.KeyUid, pPrpInfo)

                ' PreferredSupplyDate
                pPrpInfo = New LyADM.TPRPPropertyInfoType
                pPrpInfo.KeyUid = "{7F20BB85-87DA-433A-8463-C7D1406720CE}"
                pPrpInfo.Key = $"ORD|{AlroRex.PRPGR.PLANMANAGERORDER}|{AlroRex.PRPPR.PLANMANAGERORDER.PreferredSupplyDate}"
                pPrpInfo.GroupId = AlroRex.PRPGR.PLANMANAGERORDER
                pPrpInfo.Id = AlroRex.PRPPR.PLANMANAGERORDER.PreferredSupplyDate
                pPrpInfo.Name = "02 - Preferred Supply Date"
                ' Both date entries of this group use PRPDTP.DATE, the same choice as the matching
                ' WIUSEORDER entries.
                pPrpInfo.DataType = LyGLB.PRPDTP.DATE
                pPrpInfo.Description = ""
                pPrpInfo.DefaultInd = LyGLB.PRPDTI.NON_DEFAULT
                pPrpInfo.DefaultValue = New Byte() {}
                pPrpInfo.DomainShortCode = "ORD"
                pPrpInfo.Flagset1 = 0
                DirectCast(pPrpInfo, WellaVan.GLBTypeBase).IsChecked = False
                pPrpInfo.IsMandatory = LyGLB.PRPDTM.NON_MANDATORY
                pPrpInfo.IsObsolete = False
                pPrpInfo.Sequence = 2
                pPrpInfo.Value = ""
                .AddPPropertyInfo(pPrpInfo.KeyUid, pPrpInfo)

                ' Supplier
                pPrpInfo = New LyADM.TPRPPropertyInfoType
                pPrpInfo.KeyUid = "{3ABA9E61-A3FE-408B-A9A9-2C7F5DA03284}"
                pPrpInfo.Key = $"ORD|{AlroRex.PRPGR.PLANMANAGERORDER}|{AlroRex.PRPPR.PLANMANAGERORDER.Supplier}"
                pPrpInfo.GroupId = AlroRex.PRPGR.PLANMANAGERORDER
                pPrpInfo.Id = AlroRex.PRPPR.PLANMANAGERORDER.Supplier
                pPrpInfo.Name = "03 - Supplier"
                ' Every PLANMANAGERORDER entry from Supplier through Orderer is set from 45. The
                ' matching Make, Model, License Plate and VIN entries in WIUSEORDER use 43.
                pPrpInfo.DataType = CType(45, LyDTP)
                pPrpInfo.Description = ""
                pPrpInfo.DefaultInd = LyGLB.PRPDTI.NON_DEFAULT
                pPrpInfo.DefaultValue = New Byte() {}
                pPrpInfo.DomainShortCode = "ORD"
                pPrpInfo.Flagset1 = 0
                DirectCast(pPrpInfo, WellaVan.GLBTypeBase).IsChecked = False
                pPrpInfo.IsMandatory = LyGLB.PRPDTM.NON_MANDATORY
                pPrpInfo.IsObsolete = False
                pPrpInfo.Sequence = 3
                pPrpInfo.Value = ""
                .AddPPropertyInfo(pPrpInfo.KeyUid, pPrpInfo)

                ' File
                pPrpInfo = New LyADM.TPRPPropertyInfoType
                pPrpInfo.KeyUid = "{18409F74-D222-46A4-89A5-BBBCDB62AA42}"
                pPrpInfo.Key = $"ORD|{AlroRex.PRPGR.PLANMANAGERORDER}|{AlroRex.PRPPR.PLANMANAGERORDER.File}"
                pPrpInfo.GroupId = AlroRex.PRPGR.PLANMANAGERORDER
                pPrpInfo.Id = AlroRex.PRPPR.PLANMANAGERORDER.File
                pPrpInfo.Name = "04 - File"
                pPrpInfo.DataType = CType(45, LyDTP)
                pPrpInfo.Description = ""
                pPrpInfo.DefaultInd = LyGLB.PRPDTI.NON_DEFAULT
                pPrpInfo.DefaultValue = New Byte() {}
                pPrpInfo.DomainShortCode = "ORD"
                pPrpInfo.Flagset1 = 0
                DirectCast(pPrpInfo, WellaVan.GLBTypeBase).IsChecked = False
                pPrpInfo.IsMandatory = LyGLB.PRPDTM.NON_MANDATORY
                pPrpInfo.IsObsolete = False
                ' File takes Sequence 4 and prefix 04. This pushes Make to 5 here, two places
                ' later than in WIUSEORDER.
                pPrpInfo.Sequence = 4
                pPrpInfo.Value = ""
                .AddPPropertyInfo(pPrpInfo.KeyUid, pPrpInfo)

                ' Make
                pPrpInfo = New LyADM.TPRPPropertyInfoType
                pPrpInfo.KeyUid = "{0DA095A0-327E-40D7-AFF4-75B0D34A6808}"
                pPrpInfo.Key = $"ORD|{AlroRex.PRPGR.PLANMANAGERORDER}|{AlroRex.PRPPR.PLANMANAGERORDER.Make}"
                pPrpInfo.GroupId = AlroRex.PRPGR.PLANMANAGERORDER
                pPrpInfo.Id = AlroRex.PRPPR.PLANMANAGERORDER.Make
                pPrpInfo.Name = "05 - Make"
                pPrpInfo.DataType = CType(45, LyDTP)
                pPrpInfo.Description = ""
                pPrpInfo.DefaultInd = LyGLB.PRPDTI.NON_DEFAULT
                pPrpInfo.DefaultValue = New Byte() {}
                pPrpInfo.DomainShortCode = "ORD"
                pPrpInfo.Flagset1 = 0
                DirectCast(pPrpInfo, WellaVan.GLBTypeBase).IsChecked = False
                pPrpInfo.IsMandatory = LyGLB.PRPDTM.NON_MANDATORY
                pPrpInfo.IsObsolete = False
                pPrpInfo.Sequence = 5
                pPrpInfo.Value = ""
                .AddPPropertyInfo(pPrpInfo.KeyUid, pPrpInfo)

                ' Model
                pPrpInfo = New LyADM.TPRPPropertyInfoType
                pPrpInfo.KeyUid = "{D1FFE91A-F0FF-45B4-A8FB-B55F40BE5DD0}"
                pPrpInfo.Key = $"ORD|{AlroRex.PRPGR.PLANMANAGERORDER}|{AlroRex.PRPPR.PLANMANAGERORDER.Model}"
                pPrpInfo.GroupId = AlroRex.PRPGR.PLANMANAGERORDER
                pPrpInfo.Id = AlroRex.PRPPR.PLANMANAGERORDER.Model
                pPrpInfo.Name = "06 - Model"
                pPrpInfo.DataType = CType(45, LyDTP)
                pPrpInfo.Description = ""
                pPrpInfo.DefaultInd = LyGLB.PRPDTI.NON_DEFAULT
                pPrpInfo.DefaultValue = New Byte() {}
                pPrpInfo.DomainShortCode = "ORD"
                pPrpInfo.Flagset1 = 0
                DirectCast(pPrpInfo, WellaVan.GLBTypeBase).IsChecked = False
                pPrpInfo.IsMandatory = LyGLB.PRPDTM.NON_MANDATORY
                pPrpInfo.IsObsolete = False
                pPrpInfo.Sequence = 6
                pPrpInfo.Value = ""
                .AddPPropertyInfo(pPrpInfo.KeyUid, pPrpInfo)

                ' LicensePlate
                pPrpInfo = New LyADM.TPRPPropertyInfoType
                pPrpInfo.KeyUid = "{FC974C38-33CB-4F93-80B0-80CAB8D255FC}"
                pPrpInfo.Key = $"ORD|{AlroRex.PRPGR.PLANMANAGERORDER}|{AlroRex.PRPPR.PLANMANAGERORDER.LicensePlate}"
                pPrpInfo.GroupId = AlroRex.PRPGR.PLANMANAGERORDER
                pPrpInfo.Id = AlroRex.PRPPR.PLANMANAGERORDER.LicensePlate
                ' This Name is written LicensePlate without a space, while WIUSEORDER uses License
                ' Plate. Names are free text per entry, so any match on Name must allow for both
                ' spellings.
                pPrpInfo.Name = "07 - LicensePlate"
                pPrpInfo.DataType = CType(45, LyDTP)
                pPrpInfo.Description = ""
                pPrpInfo.DefaultInd = LyGLB.PRPDTI.NON_DEFAULT
                pPrpInfo.DefaultValue = New Byte() {}
                pPrpInfo.DomainShortCode = "ORD"
                pPrpInfo.Flagset1 = 0
                DirectCast(pPrpInfo, WellaVan.GLBTypeBase).IsChecked = False
                pPrpInfo.IsMandatory = LyGLB.PRPDTM.NON_MANDATORY
                pPrpInfo.IsObsolete = False
                pPrpInfo.Sequence = 7
                pPrpInfo.Value = ""
                .AddPPropertyInfo(pPrpInfo.KeyUid, pPrpInfo)

                ' VIN
                pPrpInfo = New LyADM.TPRPPropertyInfoType
                pPrpInfo.KeyUid = "{BF87B9F1-6D5C-405E-B6D4-84AF2F69A7A8}"
                pPrpInfo.Key = $"ORD|{AlroRex.PRPGR.PLANMANAGERORDER}|{AlroRex.PRPPR.PLANMANAGERORDER.VIN}"
                pPrpInfo.GroupId = AlroRex.PRPGR.PLANMANAGERORDER
                pPrpInfo.Id = AlroRex.PRPPR.PLANMANAGERORDER.VIN
                pPrpInfo.Name = "08 - VIN"
                pPrpInfo.DataType = CType(45, LyDTP)
                pPrpInfo.Description = ""
                pPrpInfo.DefaultInd = LyGLB.PRPDTI.NON_DEFAULT
                pPrpInfo.DefaultValue = New Byte() {}
                pPrpInfo.DomainShortCode = "ORD"
                pPrpInfo.Flagset1 = 0
                DirectCast(pPrpInfo, WellaVan.GLBTypeBase).IsChecked = False
                pPrpInfo.IsMandatory = LyGLB.PRPDTM.NON_MANDATORY
                pPrpInfo.IsObsolete = False
                pPrpInfo.Sequence = 8
                pPrpInfo.Value = ""
                .AddPPropertyInfo(pPrpInfo.KeyUid, pPrpInfo)

                ' Orderer
                pPrpInfo = New LyADM.TPRPPropertyInfoType
                pPrpInfo.KeyUid = "{AF6A9A65-516C-45F4-A756-D9592F8DF379}"
                pPrpInfo.Key = $"ORD|{AlroRex.PRPGR.PLANMANAGERORDER}|{AlroRex.PRPPR.PLANMANAGERORDER.Orderer}"
                pPrpInfo.GroupId = AlroRex.PRPGR.PLANMANAGERORDER
                pPrpInfo.Id = AlroRex.PRPPR.PLANMANAGERORDER.Orderer
                ' Orderer at Sequence 9 is the last PLANMANAGERORDER entry set from 45. The next
                ' entry switches to a named data type.
                pPrpInfo.Name = "09 - Orderer"
                pPrpInfo.DataType = CType(45, LyDTP)
                pPrpInfo.Description = ""
                pPrpInfo.DefaultInd = LyGLB.PRPDTI.NON_DEFAULT
                pPrpInfo.DefaultValue = New Byte() {}
                pPrpInfo.DomainShortCode = "ORD"
                pPrpInfo.Flagset1 = 0
                DirectCast(pPrpInfo, WellaVan.GLBTypeBase).IsChecked = False
                pPrpInfo.IsMandatory = LyGLB.PRPDTM.NON_MANDATORY
                pPrpInfo.IsObsolete = False
                pPrpInfo.Sequence = 9
                pPrpInfo.Value = ""
                .AddPPropertyInfo(pPrpInfo.KeyUid, pPrpInfo)

                ' Comment
                pPrpInfo = New LyADM.TPRPPropertyInfoType
                pPrpInfo.KeyUid = "{06D99A18-C52D-4E77-BF9F-9F29D4B2D5D7}"
                pPrpInfo.Key = $"ORD|{AlroRex.PRPGR.PLANMANAGERORDER}|{AlroRex.PRPPR.PLANMANAGERORDER.Comment}"
                pPrpInfo.GroupId = AlroRex.PRPGR.PLANMANAGERORDER
                pPrpInfo.Id = AlroRex.PRPPR.PLANMANAGERORDER.Comment
                pPrpInfo.Name = "10 - Comment"
                ' Comment is the only entry in the constructor typed PRPDTP.TEXT, and its Sequence
                ' 10 closes PLANMANAGERORDER at ten entries.
                pPrpInfo.DataType = LyGLB.PRPDTP.TEXT
                pPrpInfo.Description = ""
                pPrpInfo.DefaultInd = LyGLB.PRPDTI.NON_DEFAULT
                pPrpInfo.DefaultValue = New Byte() {}
                pPrpInfo.DomainShortCode = "ORD"
                pPrpInfo.Flagset1 = 0
                DirectCast(pPrpInfo, WellaVan.GLBTypeBase).IsChecked = False
                pPrpInfo.IsMandatory = LyGLB.PRPDTM.NON_MANDATORY
                pPrpInfo.IsObsolete = False
                pPrpInfo.Sequence = 10
                pPrpInfo.Value = ""
                .AddPPropertyInfo(pPrpInfo.KeyUid, pPrpInfo)

                ' Order Detail
                '
                '*******************************************************************************************************
                '               OrderDetail
                '*******************************************************************************************************

                ' OrderNrPlanManager
                pPrpInfo = New LyADM.TPRPPropertyInfoType
                ' PLANMANAGERORDERDETAIL begins here with four entries, numbered 1 to 4.
                pPrpInfo.KeyUid = "{5F30788E-968E-44E3-9CD5-A316C1577700}"
                pPrpInfo.Key = $"ORD|{AlroRex.PRPGR.PLANMANAGERORDERDETAIL}|{AlroRex.PRPPR.PLANMANAGERORDERDETAIL.OrderNrPlanManager}"
                pPrpInfo.GroupId = AlroRex.PRPGR.PLANMANAGERORDERDETAIL
                pPrpInfo.Id = AlroRex.PRPPR.PLANMANAGERORDERDETAIL.OrderNrPlanManager
                pPrpInfo.Name = "01 - OrderNr PlanManager"
                ' Order number and position are the only two entries in the constructor typed
                ' PRPDTP.DEC2.
                pPrpInfo.DataType = LyGLB.PRPDTP.DEC2
                pPrpInfo.Description = ""
                pPrpInfo.DefaultInd = LyGLB.PRPDTI.NON_DEFAULT
                pPrpInfo.DefaultValue = New Byte() {}
                pPrpInfo.DomainShortCode = "ORD"
                pPrpInfo.Flagset1 = 0
                DirectCast(pPrpInfo, WellaVan.GLBTypeBase).IsChecked = False
                pPrpInfo.IsMandatory = LyGLB.PRPDTM.NON_MANDATORY
                pPrpInfo.IsObsolete = False
                pPrpInfo.Sequence = 1
                pPrpInfo.Value = ""
                .AddPPropertyInfo(pPrpInfo.KeyUid, pPrpInfo)

                ' PositionPlanManager
                pPrpInfo = New LyADM.TPRPPropertyInfoType
                pPrpInfo.KeyUid = "{383BFD7D-EFB9-4B7D-8B27-7C1137D6A655}"
                pPrpInfo.Key = $"ORD|{AlroRex.PRPGR.PLANMANAGERORDERDETAIL}|{AlroRex.PRPPR.PLANMANAGERORDERDETAIL.PositionPlanManager}"
                pPrpInfo.GroupId = AlroRex.PRPGR.PLANMANAGERORDERDETAIL
                pPrpInfo.Id = AlroRex.PRPPR.PLANMANAGERORDERDETAIL.PositionPlanManager
                pPrpInfo.Name = "02 - Position PlanManager"
                pPrpInfo.DataType = LyGLB.PRPDTP.DEC2
                pPrpInfo.Description = ""
                pPrpInfo.DefaultInd = LyGLB.PRPDTI.NON_DEFAULT
                pPrpInfo.DefaultValue = New Byte() {}
                pPrpInfo.DomainShortCode = "ORD"
                pPrpInfo.Flagset1 = 0
                DirectCast(pPrpInfo, WellaVan.GLBTypeBase).IsChecked = False
                pPrpInfo.IsMandatory = LyGLB.PRPDTM.NON_MANDATORY
                pPrpInfo.IsObsolete = False
                pPrpInfo.Sequence = 2
                pPrpInfo.Value = ""
                .AddPPropertyInfo(pPrpInfo.KeyUid, pPrpInfo)

                ' OriginalArticleName
                pPrpInfo = New LyADM.TPRPPropertyInfoType
                pPrpInfo.KeyUid = "{F2D5C677-6455-4FF9-A0F7-D63925B62ACC}"
                pPrpInfo.Key = $"ORD|{AlroRex.PRPGR.PLANMANAGERORDERDETAIL}|{AlroRex.PRPPR.PLANMANAGERORDERDETAIL.OriginalArticleName}"
                pPrpInfo.GroupId = AlroRex.PRPGR.PLANMANAGERORDERDETAIL
                pPrpInfo.Id = AlroRex.PRPPR.PLANMANAGERORDERDETAIL.OriginalArticleName
                pPrpInfo.Name = "03 - Original Article Name"
                ' Original Article Name is set from 43 both here and in WIUSEORDERDETAIL. It is
                ' one of the few repeated properties whose DataType matches across groups.
                pPrpInfo.DataType = CType(43, LyDTP)
                pPrpInfo.Description = ""
                pPrpInfo.DefaultInd = LyGLB.PRPDTI.NON_DEFAULT
                pPrpInfo.DefaultValue = New Byte() {}
                pPrpInfo.DomainShortCode = "ORD"
                pPrpInfo.Flagset1 = 0
                DirectCast(pPrpInfo, WellaVan.GLBTypeBase).IsChecked = False
                pPrpInfo.IsMandatory = LyGLB.PRPDTM.NON_MANDATORY
                pPrpInfo.IsObsolete = False
                pPrpInfo.Sequence = 3
                pPrpInfo.Value = ""
                .AddPPropertyInfo(pPrpInfo.KeyUid, pPrpInfo)

                ' OriginalSalesPrice
                pPrpInfo = New LyADM.TPRPPropertyInfoType
                pPrpInfo.KeyUid = "{A8C52739-5FBF-4500-A014-637B16A6308E}"
                pPrpInfo.Key = $"ORD|{AlroRex.PRPGR.PLANMANAGERORDERDETAIL}|{AlroRex.PRPPR.PLANMANAGERORDERDETAIL.OriginalSalesPrice}"
                pPrpInfo.GroupId = AlroRex.PRPGR.PLANMANAGERORDERDETAIL
                pPrpInfo.Id = AlroRex.PRPPR.PLANMANAGERORDERDETAIL.OriginalSalesPrice
                pPrpInfo.Name = "04 - Original Sales Price"
                ' Original Sales Price is the only entry typed PRPDTP.QTUOM_2 and closes
                ' PLANMANAGERORDERDETAIL at Sequence 4.
                pPrpInfo.DataType = LyGLB.PRPDTP.QTUOM_2
                pPrpInfo.Description = ""
                pPrpInfo.DefaultInd = LyGLB.PRPDTI.NON_DEFAULT
                pPrpInfo.DefaultValue = New Byte() {}
                pPrpInfo.DomainShortCode = "ORD"
                pPrpInfo.Flagset1 = 0
                DirectCast(pPrpInfo, WellaVan.GLBTypeBase).IsChecked = False
                pPrpInfo.IsMandatory = LyGLB.PRPDTM.NON_MANDATORY
                pPrpInfo.IsObsolete = False
                pPrpInfo.Sequence = 4
                pPrpInfo.Value = ""
                .AddPPropertyInfo(pPrpInfo.KeyUid, pPrpInfo)

                ' Order Header
                '
                '*******************************************************************************************************
                '               OrderHeader
                '*******************************************************************************************************

                ' MessageTypeID
                pPrpInfo = New LyADM.TPRPPropertyInfoType
                ' Start of group FENVODORORDER, even though the banner above does not name it.
                ' Sequence and the name prefixes run from 1 to 8, one step per entry.
                pPrpInfo.KeyUid = "{C93AF93D-E7E9-404C-9352-F77BC878F7B7}"
                ' This Key uses the FENVODORORDER group and property members. Because the group is
                ' part of Key, these entries stay separate from the other order header groups.
                pPrpInfo.Key = $"ORD|{AlroRex.PRPGR.FENVODORORDER}|{AlroRex.PRPPR.FENVODORORDER.MessageTypeID}"
                pPrpInfo.GroupId = AlroRex.PRPGR.FENVODORORDER
                pPrpInfo.Id = AlroRex.PRPPR.FENVODORORDER.MessageTypeID
                ' Names in FENVODORORDER copy the member spelling after the prefix, such as
                ' MessageTypeID, instead of splitting it into words as the earlier groups do.
                pPrpInfo.Name = "01 - MessageTypeID"
                ' All eight FENVODORORDER entries are set from 43, including OrderedDate. The
                ' Order Date entries of the other header groups use PRPDTP.DATE instead.
                pPrpInfo.DataType = CType(43, LyDTP)
                pPrpInfo.Description = ""
                pPrpInfo.DefaultInd = LyGLB.PRPDTI.NON_DEFAULT
                pPrpInfo.DefaultValue = New Byte() {}
                pPrpInfo.DomainShortCode = "ORD"
                pPrpInfo.Flagset1 = 0
                DirectCast(pPrpInfo, WellaVan.GLBTypeBase).IsChecked = False
                pPrpInfo.IsMandatory = LyGLB.PRPDTM.NON_MANDATORY
                pPrpInfo.IsObsolete = False
                pPrpInfo.Sequence = 1
                pPrpInfo.Value = ""
                .AddPPropertyInfo(pPrpInfo.KeyUid, pPrpInfo)

                ' BusinessUnitID
                pPrpInfo = New LyADM.TPRPPropertyInfoType
                pPrpInfo.KeyUid = "{8A813EEF-4EC2-4E13-B99E-9A89FCA2861A}"
                ' If both are enum members, this Key reads ORD|FENVODORORDER|BusinessUnitID. Id
                ' and GroupId must name the same two members.
                pPrpInfo.Key = $"ORD|{AlroRex.PRPGR.FENVODORORDER}|{AlroRex.PRPPR.FENVODORORDER.BusinessUnitID}"
                pPrpInfo.GroupId = AlroRex.PRPGR.FENVODORORDER
                pPrpInfo.Id = AlroRex.PRPPR.FENVODORORDER.BusinessUnitID
                pPrpInfo.Name = "02 - BusinessUnitID"
                pPrpInfo.DataType = CType(43, LyDTP)
                pPrpInfo.Description = ""
                pPrpInfo.DefaultInd = LyGLB.PRPDTI.NON_DEFAULT
                pPrpInfo.DefaultValue = New Byte() {}
                pPrpInfo.DomainShortCode = "ORD"
                pPrpInfo.Flagset1 = 0
                DirectCast(pPrpInfo, WellaVan.GLBTypeBase).IsChecked = False
                pPrpInfo.IsMandatory = LyGLB.PRPDTM.NON_MANDATORY
                pPrpInfo.IsObsolete = False
                pPrpInfo.Sequence = 2
                pPrpInfo.Value = ""
                .AddPPropertyInfo(pPrpInfo.KeyUid, pPrpInfo)

                ' SupplierID
                pPrpInfo = New LyADM.TPRPPropertyInfoType
                pPrpInfo.KeyUid = "{05A92173-4828-4406-AA2D-4E22677500BE}"
                pPrpInfo.Key = $"ORD|{AlroRex.PRPGR.FENVODORORDER}|{AlroRex.PRPPR.FENVODORORDER.SupplierID}"
                pPrpInfo.GroupId = AlroRex.PRPGR.FENVODORORDER
                pPrpInfo.Id = AlroRex.PRPPR.FENVODORORDER.SupplierID
                pPrpInfo.Name = "03 - SupplierID"
                pPrpInfo.DataType = CType(43, LyDTP)
                pPrpInfo.Description = ""
                pPrpInfo.DefaultInd = LyGLB.PRPDTI.NON_DEFAULT
                pPrpInfo.DefaultValue = New Byte() {}
                pPrpInfo.DomainShortCode = "ORD"
                pPrpInfo.Flagset1 = 0
                DirectCast(pPrpInfo, WellaVan.GLBTypeBase).IsChecked = False
                pPrpInfo.IsMandatory = LyGLB.PRPDTM.NON_MANDATORY
                pPrpInfo.IsObsolete = False
                pPrpInfo.Sequence = 3
                pPrpInfo.Value = ""
                .AddPPropertyInfo(pPrpInfo.KeyUid, pPrpInfo)

                ' SupplierSiteID
                pPrpInfo = New LyADM.TPRPPropertyInfoType
                pPrpInfo.KeyUid = "{E72E5DFC-1651-495D-A505-C4093E7D4849}"
                pPrpInfo.Key = $"ORD|{AlroRex.PRPGR.FENVODORORDER}|{AlroRex.PRPPR.FENVODORORDER.SupplierSiteID}"
                pPrpInfo.GroupId = AlroRex.PRPGR.FENVODORORDER
                pPrpInfo.Id = AlroRex.PRPPR.FENVODORORDER.SupplierSiteID
                pPrpInfo.Name = "04 - SupplierSiteID"
                pPrpInfo.DataType = CType(43, LyDTP)
                pPrpInfo.Description = ""
                pPrpInfo.DefaultInd = LyGLB.PRPDTI.NON_DEFAULT
                pPrpInfo.DefaultValue = New Byte() {}
                pPrpInfo.DomainShortCode = "ORD"
                pPrpInfo.Flagset1 = 0
                DirectCast(pPrpInfo, WellaVan.GLBTypeBase).IsChecked = False
                pPrpInfo.IsMandatory = LyGLB.PRPDTM.NON_MANDATORY
                pPrpInfo.IsObsolete = False
                pPrpInfo.Sequence = 4
                pPrpInfo.Value = ""
                .AddPPropertyInfo(pPrpInfo.KeyUid, pPrpInfo)

                ' OrderedDate
                pPrpInfo = New LyADM.TPRPPropertyInfoType
                pPrpInfo.KeyUid = "{7EC7EE2B-2371-49A7-8681-00EF192E252E}"
                pPrpInfo.Key = $"ORD|{AlroRex.PRPGR.FENVODORORDER}|{AlroRex.PRPPR.FENVODORORDER.OrderedDate}"
                pPrpInfo.GroupId = AlroRex.PRPGR.FENVODORORDER
                pPrpInfo.Id = AlroRex.PRPPR.FENVODORORDER.OrderedDate
                pPrpInfo.Name = "05 - OrderedDate"
                ' OrderedDate keeps 43 like the rest of its group. Changing it to PRPDTP.DATE
                ' would change how this one property is typed while its Key stays the same.
                pPrpInfo.DataType = CType(43, LyDTP)
                pPrpInfo.Description = ""
                pPrpInfo.DefaultInd = LyGLB.PRPDTI.NON_DEFAULT
                pPrpInfo.DefaultValue = New Byte() {}
                pPrpInfo.DomainShortCode = "ORD"
                pPrpInfo.Flagset1 = 0
                DirectCast(pPrpInfo, WellaVan.GLBTypeBase).IsChecked = False
                pPrpInfo.IsMandatory = LyGLB.PRPDTM.NON_MANDATORY
                pPrpInfo.IsObsolete = False
                pPrpInfo.Sequence = 5
                pPrpInfo.Value = ""
                .AddPPropertyInfo(pPrpInfo.KeyUid, pPrpInfo)

                ' PONumber
                pPrpInfo = New LyADM.TPRPPropertyInfoType
                pPrpInfo.KeyUid = "{104A8DE8-BE38-4E2D-854A-D45449B4C3DD}"
                pPrpInfo.Key = $"ORD|{AlroRex.PRPGR.FENVODORORDER}|{AlroRex.PRPPR.FENVODORORDER.PONumber}"
                pPrpInfo.GroupId = AlroRex.PRPGR.FENVODORORDER
                pPrpInfo.Id = AlroRex.PRPPR.FENVODORORDER.PONumber
                pPrpInfo.Name = "06 - PONumber"
                pPrpInfo.DataType = CType(43, LyDTP)
                pPrpInfo.Description = ""
                pPrpInfo.DefaultInd = LyGLB.PRPDTI.NON_DEFAULT
                pPrpInfo.DefaultValue = New Byte() {}
                pPrpInfo.DomainShortCode = "ORD"
                pPrpInfo.Flagset1 = 0
                DirectCast(pPrpInfo, WellaVan.GLBTypeBase).IsChecked = False
                pPrpInfo.IsMandatory = LyGLB.PRPDTM.NON_MANDATORY
                pPrpInfo.IsObsolete = False
                pPrpInfo.Sequence = 6
                pPrpInfo.Value = ""
                .AddPPropertyInfo(pPrpInfo.KeyUid, pPrpInfo)

                ' POHeaderTextMessage
                pPrpInfo = New LyADM.TPRPPropertyInfoType
                pPrpInfo.KeyUid = "{C8C6BC68-6C53-442A-B24A-5BCA8D1370CC}"
                pPrpInfo.Key = $"ORD|{AlroRex.PRPGR.FENVODORORDER}|{AlroRex.PRPPR.FENVODORORDER.POHeaderTextMessage}"
                pPrpInfo.GroupId = AlroRex.PRPGR.FENVODORORDER
                pPrpInfo.Id = AlroRex.PRPPR.FENVODORORDER.POHeaderTextMessage
                pPrpInfo.Name = "07 - POHeaderTextMessage"
                pPrpInfo.DataType = CType(43, LyDTP)
                pPrpInfo.Description = ""
                pPrpInfo.DefaultInd = LyGLB.PRPDTI.NON_DEFAULT
                pPrpInfo.DefaultValue = New Byte() {}
                pPrpInfo.DomainShortCode = "ORD"
                pPrpInfo.Flagset1 = 0
                DirectCast(pPrpInfo, WellaVan.GLBTypeBase).IsChecked = False
                pPrpInfo.IsMandatory = LyGLB.PRPDTM.NON_MANDATORY
                pPrpInfo.IsObsolete = False
                pPrpInfo.Sequence = 7
                pPrpInfo.Value = ""
                .AddPPropertyInfo(pPrpInfo.KeyUid, pPrpInfo)

                ' OrderType
                pPrpInfo = New LyADM.TPRPPropertyInfoType
                pPrpInfo.KeyUid = "{454DC3A4-6BF7-4E9D-BC1C-D92A36A70CC8}"
                pPrpInfo.Key = $"ORD|{AlroRex.PRPGR.FENVODORORDER}|{AlroRex.PRPPR.FENVODORORDER.OrderType}"
                pPrpInfo.GroupId = AlroRex.PRPGR.FENVODORORDER
                pPrpInfo.Id = AlroRex.PRPPR.FENVODORORDER.OrderType
                pPrpInfo.Name = "08 - OrderType"
                pPrpInfo.DataType = CType(43, LyDTP)
                pPrpInfo.Description = ""
                pPrpInfo.DefaultInd = LyGLB.PRPDTI.NON_DEFAULT
                pPrpInfo.DefaultValue = New Byte() {}
                pPrpInfo.DomainShortCode = "ORD"
                pPrpInfo.Flagset1 = 0
                DirectCast(pPrpInfo, WellaVan.GLBTypeBase).IsChecked = False
                pPrpInfo.IsMandatory = LyGLB.PRPDTM.NON_MANDATORY
                pPrpInfo.IsObsolete = False
                ' OrderType at Sequence 8 closes FENVODORORDER. A new header property here would
                ' take Sequence 9 and the prefix 09.
                pPrpInfo.Sequence = 8
                pPrpInfo.Value = ""
                .AddPPropertyInfo(pPrpInfo.KeyUid, pPrpInfo)

                ' Order Detail
                '
                '*******************************************************************************************************
                '               OrderDetail
                '*******************************************************************************************************

                ' POLineNumber
                pPrpInfo = New LyADM.TPRPPropertyInfoType
                ' Start of group FENVODORORDERDETAIL, the last group. Sequence and the name
                ' prefixes run from 1 to 6, one step per entry.
                pPrpInfo.KeyUid = "{95FCDAF9-1FEF-4C1A-98E1-853DEE88FCAD}"
                ' The detail Key uses the FENVODORORDERDETAIL group and property members. With
                ' enum names it reads ORD|FENVODORORDERDETAIL|POLineNumber.
                pPrpInfo.Key = $"ORD|{AlroRex.PRPGR.FENVODORORDERDETAIL}|{AlroRex.PRPPR.FENVODORORDERDETAIL.POLineNumber}"
                pPrpInfo.GroupId = AlroRex.PRPGR.FENVODORORDERDETAIL
                pPrpInfo.Id = AlroRex.PRPPR.FENVODORORDERDETAIL.POLineNumber
                pPrpInfo.Name = "01 - POLineNumber"
                ' Data types in this group vary by entry. POLineNumber, ProductCode and
                ' POLineTextMessage use 45, ContractId and PriceUnit use 43, and RequiredByDate
                ' uses PRPDTP.DATE.
                pPrpInfo.DataType = CType(45, LyDTP)
                pPrpInfo.Description = ""
                pPrpInfo.DefaultInd = LyGLB.PRPDTI.NON_DEFAULT
                pPrpInfo.DefaultValue = New Byte() {}
                pPrpInfo.DomainShortCode = "ORD"
                pPrpInfo.Flagset1 = 0
                DirectCast(pPrpInfo, WellaVan.GLBTypeBase).IsChecked = False
                pPrpInfo.IsMandatory = LyGLB.PRPDTM.NON_MANDATORY
                pPrpInfo.IsObsolete = False
                pPrpInfo.Sequence = 1
                pPrpInfo.Value = ""
                .AddPPropertyInfo(pPrpInfo.KeyUid, pPrpInfo)

                ' ProductCode
                pPrpInfo = New LyADM.TPRPPropertyInfoType
                pPrpInfo.KeyUid = "{CF37B71B-40AD-4C0D-A799-94A2DC8EAAA3}"
                pPrpInfo.Key = $"ORD|{AlroRex.PRPGR.FENVODORORDERDETAIL}|{AlroRex.PRPPR.FENVODORORDERDETAIL.ProductCode}"
                pPrpInfo.GroupId = AlroRex.PRPGR.FENVODORORDERDETAIL
                pPrpInfo.Id = AlroRex.PRPPR.FENVODORORDERDETAIL.ProductCode
                pPrpInfo.Name = "02 - ProductCode"
                pPrpInfo.DataType = CType(45, LyDTP)
                pPrpInfo.Description = ""
                pPrpInfo.DefaultInd = LyGLB.PRPDTI.NON_DEFAULT
                pPrpInfo.DefaultValue = New Byte() {}
                pPrpInfo.DomainShortCode = "ORD"
                pPrpInfo.Flagset1 = 0
                DirectCast(pPrpInfo, WellaVan.GLBTypeBase).IsChecked = False
                pPrpInfo.IsMandatory = LyGLB.PRPDTM.NON_MANDATORY
                pPrpInfo.IsObsolete = False
                pPrpInfo.Sequence = 2
                pPrpInfo.Value = ""
                .AddPPropertyInfo(pPrpInfo.KeyUid, pPrpInfo)

                ' ContractId
                pPrpInfo = New LyADM.TPRPPropertyInfoType
                pPrpInfo.KeyUid = "{1ED0EF9D-9017-4CFF-AE4C-5FF7D035D6F1}"
                pPrpInfo.Key = $"ORD|{AlroRex.PRPGR.FENVODORORDERDETAIL}|{AlroRex.PRPPR.FENVODORORDERDETAIL.ContractId}"
                pPrpInfo.GroupId = AlroRex.PRPGR.FENVODORORDERDETAIL
                pPrpInfo.Id = AlroRex.PRPPR.FENVODORORDERDETAIL.ContractId
                pPrpInfo.Name = "03 - ContractId"
                pPrpInfo.DataType = CType(43, LyDTP)
                pPrpInfo.Description = ""
                pPrpInfo.DefaultInd = LyGLB.PRPDTI.NON_DEFAULT
                pPrpInfo.DefaultValue = New Byte() {}
                pPrpInfo.DomainShortCode = "ORD"
                pPrpInfo.Flagset1 = 0
                DirectCast(pPrpInfo, WellaVan.GLBTypeBase).IsChecked = False
                pPrpInfo.IsMandatory = LyGLB.PRPDTM.NON_MANDATORY
                pPrpInfo.IsObsolete = False
                pPrpInfo.Sequence = 3
                pPrpInfo.Value = ""
                .AddPPropertyInfo(pPrpInfo.KeyUid, pPrpInfo)

                ' RequiredByDate
                pPrpInfo = New LyADM.TPRPPropertyInfoType
                pPrpInfo.KeyUid = "{E937B182-DEED-4BC4-80BC-AAB2B316105A}"
                pPrpInfo.Key = $"ORD|{AlroRex.PRPGR.FENVODORORDERDETAIL}|{AlroRex.PRPPR.FENVODORORDERDETAIL.RequiredByDate}"
                pPrpInfo.GroupId = AlroRex.PRPGR.FENVODORORDERDETAIL
                pPrpInfo.Id = AlroRex.PRPPR.FENVODORORDERDETAIL.RequiredByDate
                pPrpInfo.Name = "04 - RequiredByDate"
                ' RequiredByDate is the only entry in either FENVODOR group typed PRPDTP.DATE.
                pPrpInfo.DataType = LyGLB.PRPDTP.DATE
                pPrpInfo.Description = ""
                pPrpInfo.DefaultInd = LyGLB.PRPDTI.NON_DEFAULT
                pPrpInfo.DefaultValue = New Byte() {}
                pPrpInfo.DomainShortCode = "ORD"
                pPrpInfo.Flagset1 = 0
                DirectCast(pPrpInfo, WellaVan.GLBTypeBase).IsChecked = False
                pPrpInfo.IsMandatory = LyGLB.PRPDTM.NON_MANDATORY
                pPrpInfo.IsObsolete = False
                pPrpInfo.Sequence = 4
                pPrpInfo.Value = ""
                .AddPPropertyInfo(pPrpInfo.KeyUid, pPrpInfo)

                ' POLineTextMessage
                pPrpInfo = New LyADM.TPRPPropertyInfoType
                pPrpInfo.KeyUid = "{46DFAAC1-552C-4876-BFAB-B1BAF97B0B7A}"
                pPrpInfo.Key = $"ORD|{AlroRex.PRPGR.FENVODORORDERDETAIL}|{AlroRex.PRPPR.FENVODORORDERDETAIL.POLineTextMessage}"
                pPrpInfo.GroupId = AlroRex.PRPGR.FENVODORORDERDETAIL
                pPrpInfo.Id = AlroRex.PRPPR.FENVODORORDERDETAIL.POLineTextMessage
                pPrpInfo.Name = "05 - POLineTextMessage"
                pPrpInfo.DataType = CType(45, LyDTP)
                pPrpInfo.Description = ""
                pPrpInfo.DefaultInd = LyGLB.PRPDTI.NON_DEFAULT
                pPrpInfo.DefaultValue = New Byte() {}
                pPrpInfo.DomainShortCode = "ORD"
                pPrpInfo.Flagset1 = 0
                DirectCast(pPrpInfo, WellaVan.GLBTypeBase).IsChecked = False
                pPrpInfo.IsMandatory = LyGLB.PRPDTM.NON_MANDATORY
                pPrpInfo.IsObsolete = False
                pPrpInfo.Sequence = 5
                pPrpInfo.Value = ""
                .AddPPropertyInfo(pPrpInfo.KeyUid, pPrpInfo)

                ' PriceUnit
                pPrpInfo = New LyADM.TPRPPropertyInfoType
                pPrpInfo.KeyUid = "{DDB8D9E5-A0B5-4029-A18E-15F49B4E1442}"
                pPrpInfo.Key = $"ORD|{AlroRex.PRPGR.FENVODORORDERDETAIL}|{AlroRex.PRPPR.FENVODORORDERDETAIL.PriceUnit}"
                pPrpInfo.GroupId = AlroRex.PRPGR.FENVODORORDERDETAIL
                pPrpInfo.Id = AlroRex.PRPPR.FENVODORORDERDETAIL.PriceUnit
                ' Price Unit keeps a space in its Name, unlike the other FENVODOR names, which
                ' copy the member spelling. Any code that matches on Name sees this difference.
                pPrpInfo.Name = "06 - Price Unit"
                pPrpInfo.DataType = CType(43, LyDTP)
                pPrpInfo.Description = ""
                pPrpInfo.DefaultInd = LyGLB.PRPDTI.NON_DEFAULT
                pPrpInfo.DefaultValue = New Byte() {}
                pPrpInfo.DomainShortCode = "ORD"
                pPrpInfo.Flagset1 = 0
                DirectCast(pPrpInfo, WellaVan.GLBTypeBase).IsChecked = False
                pPrpInfo.IsMandatory = LyGLB.PRPDTM.NON_MANDATORY
                pPrpInfo.IsObsolete = False
                pPrpInfo.Sequence = 6
                pPrpInfo.Value = ""
                ' This is the 41st and last AddPPropertyInfo call. Sequence 6 closes
                ' FENVODORORDERDETAIL. An entry appended after it must stay inside the With block
                ' and take Sequence 7 with prefix 07 if it joins this group.
                .AddPPropertyInfo(pPrpInfo.KeyUid, pPrpInfo)

            End With

        End Sub

    End Class

End Namespace
