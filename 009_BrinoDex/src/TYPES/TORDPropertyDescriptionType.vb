Imports NorvaTo.TYPES.ADMINISTRATION
Imports BrinoDex.Enums

Namespace TYPES

    ''' <summary>
    ''' Catalogue of the extra ORD fields. Every entry is added in the constructor and the class has
    ''' no other members, so adding, renaming or regrouping a field means editing one of the blocks
    ''' below. Each block sets every property explicitly instead of relying on the defaults of a new
    ''' instance.
    ''' </summary>
    Public Class TORDPropertyDescriptionType
        Inherits NorvaTo.TYPES.PROPERTY.TPRPPropertyDescriptionType

        ''' <summary>
        ''' Builds the whole catalogue in one pass over 37 blocks. Each block creates a
        ''' TPRPPropertyInfoType, fills every property and hands it to AddPPropertyInfo. The blocks
        ''' are grouped by GroupId in the written order 50000, 50001, 50100, 51000, 51100 and 52000.
        ''' The Sequence literals are written by hand to follow that same order, so moving a block
        ''' does not move its position; its Sequence has to be edited as well.
        ''' </summary>
        Public Sub New()
            ' The base constructor runs before any AddPPropertyInfo call, because Visual Basic
            ' requires MyBase.New to be the first statement in a constructor.
            MyBase.New()
            ' One variable is reused for every field, so each block must begin with its own New
            ' TPRPPropertyInfoType. Setting properties on pi before that New would change the
            ' object already passed to AddPPropertyInfo for the previous field.
            Dim pi As TPRPPropertyInfoType

            ' First of the fifteen order-header blocks in group 50000, which carry Sequence 1 to
            ' 15. Every block sets the identity fields first (KeyUid, Key, GroupId, Id), then the
            ' label and type, then the flags, Sequence and Value, and registers last. Because
            ' registration comes last, AddPPropertyInfo reads a KeyUid that has already been
            ' assigned.
            pi = New TPRPPropertyInfoType()
            ' KeyUid is the key each entry is registered under in AddPPropertyInfo, and every
            ' block in this constructor uses a different one. A new field needs a newly generated
            ' GUID, not a copy of a neighbour's.
            pi.KeyUid = "{9543281D-9579-4948-A355-3937128208EE}"
            ' The Key joins domain code, group and property with "|", for example "ORD|" + the
            ' ORDER group + "|" + Project. The leading "ORD" matches DomainShortCode, so moving a
            ' block to another domain means changing both.
            pi.Key = String.Format("ORD|{0}|{1}", PRP.ORD.PRPGR.ORDER, PRP.ORD.PRPPR.ORDER.Project)
            ' GroupId is a plain number, while the Key carries the group as a PRP.ORD.PRPGR
            ' constant, and nothing in the code links the two. In every block 50000 goes with
            ' ORDER, 50001 with CYCLICORDER, 50100 with ORDERDETAIL, 51000 with RENTWMSORDER,
            ' 51100 with REPAIRORDER and 52000 with CMR_DELIVERYNOTE. The property constant always
            ' comes from the matching PRP.ORD.PRPPR sub-namespace, so a block moved to another
            ' group needs all three values changed together.
            pi.GroupId = 50000
            ' Id is not unique on its own. The values 50070, 50071 and 50072 are used here in
            ' group 50000 and again in group 50001 below. Look a field up by KeyUid, or by GroupId
            ' together with Id.
            pi.Id = 50000
            ' The number in front of the name is part of the label; Sequence carries the order. In
            ' this group the two drift apart from "20 - Remark for Driver" (Sequence 14) onward.
            pi.Name = "01 - Project"
            ' DataType comes from NorvaTo's TPRPPropertyDataTypeEnum. Nine entries in the
            ' catalogue use STRING50, more than any other type. The declared type and the starting
            ' Value are set independently of each other.
            pi.DataType = Global.NorvaTo.Enums.TPRPPropertyDataTypeEnum.STRING50
            ' Description is empty on every entry except the surcharge flag further down, which is
            ' the one field that carries explanatory text.
            pi.Description = ""
            ' DefaultInd is a one-letter string, not a Boolean. Only "F" and "T" appear in this
            ' constructor, so a new entry should use one of those two literals to match the
            ' existing ones.
            pi.DefaultInd = "F"
            ' No field in this catalogue carries a default payload. DefaultValue is an empty array
            ' even where DefaultInd is "T".
            pi.DefaultValue = New Byte() {}
            ' The same value appears in all 37 blocks, so this class registers no field for any
            ' other domain.
            pi.DomainShortCode = "ORD"
            ' Flagset1 stays 0 for every entry in this catalogue.
            pi.Flagset1 = 0
            ' IsChecked is False on every entry, so no field in the catalogue starts out checked.
            pi.IsChecked = False
            ' Nothing assigns the default value of IsMandatory's own type, and it is the same for
            ' every entry here.
            pi.IsMandatory = Nothing
            ' IsObsolete is False on every entry, so none of these fields is registered as
            ' obsolete.
            pi.IsObsolete = False
            ' Sequence restarts at 1 in every group and follows the order the blocks are written,
            ' not the Id. Inserting a field in the middle of a group means renumbering the entries
            ' after it in that group.
            pi.Sequence = 1
            ' Value is the field's starting value. It is an empty string here even though the type
            ' is STRING50, and the same empty literal is used below for TIMESTAMP, DATE, DECIMAL,
            ' INTEGER, BOOLEAN and the list types. In most blocks, therefore, the starting Value
            ' does not reflect the declared DataType.
            pi.Value = ""
            ' The key argument is read from pi.KeyUid at the moment of the call. This means KeyUid
            ' must be assigned earlier in the block, and the key and the entry's own KeyUid always
            ' agree for entries added this way.
            MyBase.AddPPropertyInfo(pi.KeyUid, pi)

            ' Blocks 2 to 5 of this group come in pairs of a time value and a user: first the
            ' creation date/time and user, then the last update date/time and user, typed
            ' TIMESTAMP and USER.
            pi = New TPRPPropertyInfoType()
            pi.KeyUid = "{6DC06EF8-3A80-4BA6-BA5A-F580185D0522}"
            pi.Key = String.Format("ORD|{0}|{1}", PRP.ORD.PRPGR.ORDER, PRP.ORD.PRPPR.ORDER.CreationDateTime)
            pi.GroupId = 50000
            ' For the first six entries of this group, Id equals 50000 plus Sequence minus 1; here
            ' Sequence 2 gives 50001. The pattern ends at Sequence 7, where the Id becomes 50050,
            ' so it cannot be used to derive Ids for later entries.
            pi.Id = 50001
            pi.Name = "02 - CreationDateTime"
            ' TIMESTAMP is used only for the two audit times, CreationDateTime and
            ' LastUpdatedDateTime. Other time-related fields below use DATE, DATETIME or TIME.
            pi.DataType = Global.NorvaTo.Enums.TPRPPropertyDataTypeEnum.TIMESTAMP
            pi.Description = ""
            pi.DefaultInd = "F"
            pi.DefaultValue = New Byte() {}
            pi.DomainShortCode = "ORD"
            pi.Flagset1 = 0
            pi.IsChecked = False
            pi.IsMandatory = Nothing
            pi.IsObsolete = False
            pi.Sequence = 2
            pi.Value = ""
            MyBase.AddPPropertyInfo(pi.KeyUid, pi)

            pi = New TPRPPropertyInfoType()
            pi.KeyUid = "{B9BC7209-E053-443B-A8B9-232B5DA37E7C}"
            pi.Key = String.Format("ORD|{0}|{1}", PRP.ORD.PRPGR.ORDER, PRP.ORD.PRPPR.ORDER.CreationUser)
            pi.GroupId = 50000
            pi.Id = 50002
            pi.Name = "03 - CreationUser"
            ' USER is the type of four entries: CreationUser and LastUpdatedUser here, and the two
            ' customer purchase-order fields POCustomer and POLineCustomer in group 50100.
            pi.DataType = Global.NorvaTo.Enums.TPRPPropertyDataTypeEnum.USER
            pi.Description = ""
            pi.DefaultInd = "F"
            pi.DefaultValue = New Byte() {}
            pi.DomainShortCode = "ORD"
            pi.Flagset1 = 0
            pi.IsChecked = False
            pi.IsMandatory = Nothing
            pi.IsObsolete = False
            pi.Sequence = 3
            pi.Value = ""
            MyBase.AddPPropertyInfo(pi.KeyUid, pi)

            ' LastUpdatedDateTime and LastUpdatedUser mirror the creation pair above. They take
            ' Ids 50003 and 50004 with Sequence 4 and 5, which keeps the Id-to-Sequence pattern of
            ' the first six entries.
            pi = New TPRPPropertyInfoType()
            pi.KeyUid = "{B72486CB-1771-49A1-A5FE-982A6E5E5431}"
            pi.Key = String.Format("ORD|{0}|{1}", PRP.ORD.PRPGR.ORDER, PRP.ORD.PRPPR.ORDER.LastUpdatedDateTime)
            pi.GroupId = 50000
            pi.Id = 50003
            pi.Name = "04 - LastUpdatedDateTime"
            pi.DataType = Global.NorvaTo.Enums.TPRPPropertyDataTypeEnum.TIMESTAMP
            pi.Description = ""
            pi.DefaultInd = "F"
            pi.DefaultValue = New Byte() {}
            pi.DomainShortCode = "ORD"
            pi.Flagset1 = 0
            pi.IsChecked = False
            pi.IsMandatory = Nothing
            pi.IsObsolete = False
            pi.Sequence = 4
            pi.Value = ""
            MyBase.AddPPropertyInfo(pi.KeyUid, pi)

            pi = New TPRPPropertyInfoType()
            pi.KeyUid = "{00E1A2A7-68DE-4629-B3D8-ED107F1EF69E}"
            pi.Key = String.Format("ORD|{0}|{1}", PRP.ORD.PRPGR.ORDER, PRP.ORD.PRPPR.ORDER.LastUpdatedUser)
            pi.GroupId = 50000
            pi.Id = 50004
            pi.Name = "05 - LastUpdatedUser"
            pi.DataType = Global.NorvaTo.Enums.TPRPPropertyDataTypeEnum.USER
            pi.Description = ""
            pi.DefaultInd = "F"
            pi.DefaultValue = New Byte() {}
            pi.DomainShortCode = "ORD"
            pi.Flagset1 = 0
            pi.IsChecked = False
            pi.IsMandatory = Nothing
            pi.IsObsolete = False
            pi.Sequence = 5
            pi.Value = ""
            MyBase.AddPPropertyInfo(pi.KeyUid, pi)

            pi = New TPRPPropertyInfoType()
            pi.KeyUid = "{982F26F4-B4A2-4152-8CD3-38ED8210BEE2}"
            ' The constant name PreferredDeliveryDate also appears under the ORDERDETAIL group as
            ' Id 50100. The two Keys differ only in their group part, so the order-level and
            ' line-level delivery dates are separate entries, each with its own KeyUid, and both
            ' are typed DATE.
            pi.Key = String.Format("ORD|{0}|{1}", PRP.ORD.PRPGR.ORDER, PRP.ORD.PRPPR.ORDER.PreferredDeliveryDate)
            pi.GroupId = 50000
            pi.Id = 50005
            pi.Name = "06 - PreferredDeliveryDate"
            pi.DataType = Global.NorvaTo.Enums.TPRPPropertyDataTypeEnum.DATE
            pi.Description = ""
            pi.DefaultInd = "F"
            pi.DefaultValue = New Byte() {}
            pi.DomainShortCode = "ORD"
            pi.Flagset1 = 0
            pi.IsChecked = False
            pi.IsMandatory = Nothing
            pi.IsObsolete = False
            pi.Sequence = 6
            pi.Value = ""
            MyBase.AddPPropertyInfo(pi.KeyUid, pi)

            ' Sequence 7 to 10 hold the pricing and transport fields: the special price code,
            ' order discount, transport cost and the reorder flag. They sit between the audit
            ' fields and the surcharge fields.
            pi = New TPRPPropertyInfoType()
            pi.KeyUid = "{FB5A2B79-8072-4FB6-9F5D-6A0DD8969934}"
            ' The Key uses the constant SpecialPriceGroup, while the label below reads "Special
            ' Price Code". When tracing this field, search for the constant rather than the label
            ' text.
            pi.Key = String.Format("ORD|{0}|{1}", PRP.ORD.PRPGR.ORDER, PRP.ORD.PRPPR.ORDER.SpecialPriceGroup)
            pi.GroupId = 50000
            ' Ids in group 50000 jump from 50005 to 50050, 50051, 50055, 50060, 50070 and 50300.
            ' The numbers in between are not used anywhere in this constructor.
            pi.Id = 50050
            pi.Name = "07 - Special Price Code"
            pi.DataType = Global.NorvaTo.Enums.TPRPPropertyDataTypeEnum.LIST_OF_CODES
            pi.Description = ""
            pi.DefaultInd = "F"
            pi.DefaultValue = New Byte() {}
            pi.DomainShortCode = "ORD"
            pi.Flagset1 = 0
            pi.IsChecked = False
            pi.IsMandatory = Nothing
            pi.IsObsolete = False
            pi.Sequence = 7
            pi.Value = ""
            MyBase.AddPPropertyInfo(pi.KeyUid, pi)

            pi = New TPRPPropertyInfoType()
            pi.KeyUid = "{4155E6DE-572A-4974-B9F6-127FC34AAD24}"
            pi.Key = String.Format("ORD|{0}|{1}", PRP.ORD.PRPGR.ORDER, PRP.ORD.PRPPR.ORDER.OrderDiscount)
            pi.GroupId = 50000
            pi.Id = 50051
            pi.Name = "08 - Order Discount"
            ' DECIMAL is used by four entries: order discount here, transport cost, surcharge
            ' percentage, and the maximal purchase order quantity on order lines.
            pi.DataType = Global.NorvaTo.Enums.TPRPPropertyDataTypeEnum.DECIMAL
            pi.Description = ""
            pi.DefaultInd = "F"
            pi.DefaultValue = New Byte() {}
            pi.DomainShortCode = "ORD"
            pi.Flagset1 = 0
            pi.IsChecked = False
            pi.IsMandatory = Nothing
            pi.IsObsolete = False
            pi.Sequence = 8
            pi.Value = ""
            MyBase.AddPPropertyInfo(pi.KeyUid, pi)

            pi = New TPRPPropertyInfoType()
            pi.KeyUid = "{5D3501A0-08AB-4024-80D0-49057810104D}"
            pi.Key = String.Format("ORD|{0}|{1}", PRP.ORD.PRPGR.ORDER, PRP.ORD.PRPPR.ORDER.TransportCost)
            pi.GroupId = 50000
            pi.Id = 50055
            pi.Name = "09 - Transport Cost"
            pi.DataType = Global.NorvaTo.Enums.TPRPPropertyDataTypeEnum.DECIMAL
            pi.Description = ""
            pi.DefaultInd = "F"
            pi.DefaultValue = New Byte() {}
            pi.DomainShortCode = "ORD"
            pi.Flagset1 = 0
            pi.IsChecked = False
            pi.IsMandatory = Nothing
            pi.IsObsolete = False
            pi.Sequence = 9
            pi.Value = ""
            MyBase.AddPPropertyInfo(pi.KeyUid, pi)

            pi = New TPRPPropertyInfoType()
            pi.KeyUid = "{6832FEF1-FDAB-4EA2-A42B-6A19A1767401}"
            pi.Key = String.Format("ORD|{0}|{1}", PRP.ORD.PRPGR.ORDER, PRP.ORD.PRPPR.ORDER.ReorderNoTransportCost)
            pi.GroupId = 50000
            pi.Id = 50060
            pi.Name = "10 - Reorder (no transport cost)"
            ' Like this one, BOOLEAN entries start with Value as an empty string. The exception is
            ' the periodic invoice cycle flag in group 50001, which starts with False, so a
            ' Boolean field's starting Value is either an empty string or False depending on the
            ' entry.
            pi.DataType = Global.NorvaTo.Enums.TPRPPropertyDataTypeEnum.BOOLEAN
            pi.Description = ""
            pi.DefaultInd = "F"
            pi.DefaultValue = New Byte() {}
            pi.DomainShortCode = "ORD"
            pi.Flagset1 = 0
            pi.IsChecked = False
            pi.IsMandatory = Nothing
            pi.IsObsolete = False
            pi.Sequence = 10
            pi.Value = ""
            MyBase.AddPPropertyInfo(pi.KeyUid, pi)

            pi = New TPRPPropertyInfoType()
            pi.KeyUid = "{08C96995-54C9-47E8-897C-0FE3DF742D9A}"
            pi.Key = String.Format("ORD|{0}|{1}", PRP.ORD.PRPGR.ORDER, PRP.ORD.PRPPR.ORDER.SurchargeActive)
            pi.GroupId = 50000
            pi.Id = 50070
            pi.Name = "11 - Surcharge Active"
            pi.DataType = Global.NorvaTo.Enums.TPRPPropertyDataTypeEnum.BOOLEAN
            ' This is the catalogue's only non-empty Description. The surcharge description and
            ' percentage entries that follow keep an empty Description even though they belong to
            ' the same feature.
            pi.Description = "Surcharge on orders is only used in direct invoices"
            ' The three surcharge fields (Ids 50070 to 50072 in this group) are the only entries
            ' with DefaultInd "T". Keep the flag, description and percentage on the same setting
            ' when changing one of them.
            pi.DefaultInd = "T"
            pi.DefaultValue = New Byte() {}
            pi.DomainShortCode = "ORD"
            pi.Flagset1 = 0
            pi.IsChecked = False
            pi.IsMandatory = Nothing
            pi.IsObsolete = False
            pi.Sequence = 11
            pi.Value = ""
            MyBase.AddPPropertyInfo(pi.KeyUid, pi)

            pi = New TPRPPropertyInfoType()
            pi.KeyUid = "{2D0E40C6-077B-4FCC-ABE3-F9C6D1440E4E}"
            pi.Key = String.Format("ORD|{0}|{1}", PRP.ORD.PRPGR.ORDER, PRP.ORD.PRPPR.ORDER.SurchargeDescription)
            pi.GroupId = 50000
            pi.Id = 50071
            pi.Name = "12 - Surcharge Description"
            ' The surcharge text is STRING50 and the surcharge percentage is DECIMAL. With the
            ' flag above, the three take Sequence 11, 12 and 13, and together they form the only
            ' run of DefaultInd "T" entries.
            pi.DataType = Global.NorvaTo.Enums.TPRPPropertyDataTypeEnum.STRING50
            pi.Description = ""
            pi.DefaultInd = "T"
            pi.DefaultValue = New Byte() {}
            pi.DomainShortCode = "ORD"
            pi.Flagset1 = 0
            pi.IsChecked = False
            pi.IsMandatory = Nothing
            pi.IsObsolete = False
            pi.Sequence = 12
            pi.Value = ""
            MyBase.AddPPropertyInfo(pi.KeyUid, pi)

            pi = New TPRPPropertyInfoType()
            pi.KeyUid = "{6818F38A-48F0-4B78-BB47-7E1B46A78003}"
            pi.Key = String.Format("ORD|{0}|{1}", PRP.ORD.PRPGR.ORDER, PRP.ORD.PRPPR.ORDER.SurchargePercentage)
            pi.GroupId = 50000
            pi.Id = 50072
            pi.Name = "13 - Surcharge Percentage"
            pi.DataType = Global.NorvaTo.Enums.TPRPPropertyDataTypeEnum.DECIMAL
            pi.Description = ""
            pi.DefaultInd = "T"
            pi.DefaultValue = New Byte() {}
            pi.DomainShortCode = "ORD"
            pi.Flagset1 = 0
            pi.IsChecked = False
            pi.IsMandatory = Nothing
            pi.IsObsolete = False
            pi.Sequence = 13
            pi.Value = ""
            MyBase.AddPPropertyInfo(pi.KeyUid, pi)

            pi = New TPRPPropertyInfoType()
            pi.KeyUid = "{2F9FB628-4AE5-41DC-A17F-F37819D7F7DA}"
            ' RemarkDriver belongs to the order header. The Driver field in group 52000 is a
            ' different entry, with its own Key constant under CMR_DELIVERYNOTE and its own
            ' KeyUid.
            pi.Key = String.Format("ORD|{0}|{1}", PRP.ORD.PRPGR.ORDER, PRP.ORD.PRPPR.ORDER.RemarkDriver)
            pi.GroupId = 50000
            pi.Id = 50300
            pi.Name = "20 - Remark for Driver"
            pi.DataType = Global.NorvaTo.Enums.TPRPPropertyDataTypeEnum.STRING50
            pi.Description = ""
            pi.DefaultInd = "F"
            pi.DefaultValue = New Byte() {}
            pi.DomainShortCode = "ORD"
            pi.Flagset1 = 0
            pi.IsChecked = False
            pi.IsMandatory = Nothing
            pi.IsObsolete = False
            pi.Sequence = 14
            pi.Value = ""
            MyBase.AddPPropertyInfo(pi.KeyUid, pi)

            pi = New TPRPPropertyInfoType()
            pi.KeyUid = "{B1F43623-1541-43F4-BA35-8E5B097C3F35}"
            ' IsCallOrder at order level has a line-level counterpart, IsCallOrderLine in group
            ' 50100. Both are BOOLEAN and both labels start with "30". Their Ids, 50020 and 50120,
            ' differ by 100, the same distance as between the group numbers 50000 and 50100.
            pi.Key = String.Format("ORD|{0}|{1}", PRP.ORD.PRPGR.ORDER, PRP.ORD.PRPPR.ORDER.IsCallOrder)
            pi.GroupId = 50000
            ' This field is registered last in its group with Sequence 15, even though its Id
            ' 50020 is lower than the surcharge and remark Ids before it.
            pi.Id = 50020
            pi.Name = "30 - Is call order"
            pi.DataType = Global.NorvaTo.Enums.TPRPPropertyDataTypeEnum.BOOLEAN
            pi.Description = ""
            pi.DefaultInd = "F"
            pi.DefaultValue = New Byte() {}
            pi.DomainShortCode = "ORD"
            pi.Flagset1 = 0
            pi.IsChecked = False
            pi.IsMandatory = Nothing
            pi.IsObsolete = False
            pi.Sequence = 15
            pi.Value = ""
            MyBase.AddPPropertyInfo(pi.KeyUid, pi)

            pi = New TPRPPropertyInfoType()
            pi.KeyUid = "{96335524-EB91-4DD6-8C9B-069EA8ED5084}"
            ' First of the three recurring-order blocks. Its Key uses the CYCLICORDER group
            ' together with a constant from PRP.ORD.PRPPR.CYCLICORDER rather than from the ORDER
            ' sub-namespace.
            pi.Key = String.Format("ORD|{0}|{1}", PRP.ORD.PRPGR.CYCLICORDER, PRP.ORD.PRPPR.CYCLICORDER.ActivePeriodicInvoiceCycle)
            ' Group 50001 holds the recurring-order fields. Its Ids start at 50070, not at the
            ' group number as they do in groups 50000, 50100, 51000, 51100 and 52000.
            pi.GroupId = 50001
            pi.Id = 50070
            ' Labels in this group are numbered 15, 16 and 17 while Sequence runs 1, 2 and 3.
            ' Label numbers and Sequence differ here from the group's first entry onward, unlike
            ' in group 50000.
            pi.Name = "15 - Activate Periodic Invoice Cycle"
            pi.DataType = Global.NorvaTo.Enums.TPRPPropertyDataTypeEnum.BOOLEAN
            pi.Description = ""
            pi.DefaultInd = "F"
            pi.DefaultValue = New Byte() {}
            pi.DomainShortCode = "ORD"
            pi.Flagset1 = 0
            pi.IsChecked = False
            pi.IsMandatory = Nothing
            pi.IsObsolete = False
            pi.Sequence = 1
            ' This is the only entry whose Value starts as the Boolean False rather than an empty
            ' string.
            pi.Value = False
            MyBase.AddPPropertyInfo(pi.KeyUid, pi)

            pi = New TPRPPropertyInfoType()
            pi.KeyUid = "{77E41E6F-7E53-4397-958C-B6535C0F783E}"
            ' The cycle itself is a STRING50 entry whose Value is set with String.Empty. The flag
            ' above starts with False, and the start date below is a DATE entry that starts like
            ' most others.
            pi.Key = String.Format("ORD|{0}|{1}", PRP.ORD.PRPGR.CYCLICORDER, PRP.ORD.PRPPR.CYCLICORDER.PeriodicInvoiceCycle)
            pi.GroupId = 50001
            pi.Id = 50071
            pi.Name = "16 - Periodic Invoice Cycle"
            pi.DataType = Global.NorvaTo.Enums.TPRPPropertyDataTypeEnum.STRING50
            pi.Description = ""
            pi.DefaultInd = "F"
            pi.DefaultValue = New Byte() {}
            pi.DomainShortCode = "ORD"
            pi.Flagset1 = 0
            pi.IsChecked = False
            pi.IsMandatory = Nothing
            pi.IsObsolete = False
            pi.Sequence = 2
            pi.Value = String.Empty
            MyBase.AddPPropertyInfo(pi.KeyUid, pi)

            pi = New TPRPPropertyInfoType()
            pi.KeyUid = "{F2E05A1F-8A39-4635-8D32-71AE27E19231}"
            pi.Key = String.Format("ORD|{0}|{1}", PRP.ORD.PRPGR.CYCLICORDER, PRP.ORD.PRPPR.CYCLICORDER.PeriodicStartDate)
            pi.GroupId = 50001
            pi.Id = 50072
            pi.Name = "17 - Periodic Start Date"
            pi.DataType = Global.NorvaTo.Enums.TPRPPropertyDataTypeEnum.DATE
            pi.Description = ""
            pi.DefaultInd = "F"
            pi.DefaultValue = New Byte() {}
            pi.DomainShortCode = "ORD"
            pi.Flagset1 = 0
            pi.IsChecked = False
            pi.IsMandatory = Nothing
            pi.IsObsolete = False
            pi.Sequence = 3
            pi.Value = ""
            MyBase.AddPPropertyInfo(pi.KeyUid, pi)

            pi = New TPRPPropertyInfoType()
            pi.KeyUid = "{EABDF272-06D1-4EE6-BB07-472AA3D93F09}"
            ' First of the nine order-line blocks. It reuses the constant name
            ' PreferredDeliveryDate, but from PRP.ORD.PRPPR.ORDERDETAIL, which together with the
            ' ORDERDETAIL group keeps its Key apart from the order-header entry.
            pi.Key = String.Format("ORD|{0}|{1}", PRP.ORD.PRPGR.ORDERDETAIL, PRP.ORD.PRPPR.ORDERDETAIL.PreferredDeliveryDate)
            pi.GroupId = 50100
            ' Order-line fields use Ids 50100 to 50212 and Sequence 1 to 9 in written order. As a
            ' result, Ids 50200 and 50201 come before 50120 in the sequence.
            pi.Id = 50100
            pi.Name = "01 - PreferredDeliveryDate"
            pi.DataType = Global.NorvaTo.Enums.TPRPPropertyDataTypeEnum.DATE
            pi.Description = ""
            pi.DefaultInd = "F"
            pi.DefaultValue = New Byte() {}
            pi.DomainShortCode = "ORD"
            pi.Flagset1 = 0
            pi.IsChecked = False
            pi.IsMandatory = Nothing
            pi.IsObsolete = False
            pi.Sequence = 1
            pi.Value = ""
            MyBase.AddPPropertyInfo(pi.KeyUid, pi)

            ' The two customer purchase-order fields, Ids 50110 and 50111, sit between the line
            ' delivery date at 50100 and the quantity field at 50200. Each step in this group's Id
            ' sequence is a different size.
            pi = New TPRPPropertyInfoType()
            pi.KeyUid = "{BBAE8034-E7FB-4E69-B3D3-5130EB764912}"
            pi.Key = String.Format("ORD|{0}|{1}", PRP.ORD.PRPGR.ORDERDETAIL, PRP.ORD.PRPPR.ORDERDETAIL.POCustomer)
            pi.GroupId = 50100
            pi.Id = 50110
            pi.Name = "02 - PO customer"
            pi.DataType = Global.NorvaTo.Enums.TPRPPropertyDataTypeEnum.USER
            pi.Description = ""
            pi.DefaultInd = "F"
            pi.DefaultValue = New Byte() {}
            pi.DomainShortCode = "ORD"
            pi.Flagset1 = 0
            pi.IsChecked = False
            pi.IsMandatory = Nothing
            pi.IsObsolete = False
            pi.Sequence = 2
            pi.Value = ""
            MyBase.AddPPropertyInfo(pi.KeyUid, pi)

            pi = New TPRPPropertyInfoType()
            pi.KeyUid = "{40845D5C-4CAC-430E-B787-6CE852C1489B}"
            pi.Key = String.Format("ORD|{0}|{1}", PRP.ORD.PRPGR.ORDERDETAIL, PRP.ORD.PRPPR.ORDERDETAIL.POLineCustomer)
            pi.GroupId = 50100
            pi.Id = 50111
            pi.Name = "03 - Purchase orderline from customer"
            pi.DataType = Global.NorvaTo.Enums.TPRPPropertyDataTypeEnum.USER
            pi.Description = ""
            pi.DefaultInd = "F"
            pi.DefaultValue = New Byte() {}
            pi.DomainShortCode = "ORD"
            pi.Flagset1 = 0
            pi.IsChecked = False
            pi.IsMandatory = Nothing
            pi.IsObsolete = False
            pi.Sequence = 3
            pi.Value = ""
            MyBase.AddPPropertyInfo(pi.KeyUid, pi)

            pi = New TPRPPropertyInfoType()
            pi.KeyUid = "{690D8F91-B659-4C0F-89A3-89FB5D4A6DE0}"
            ' In Sequence order, the labels in this group run 01, 02, 03, 10, 11, 30, 15, 16, 17.
            ' As a result, "30 - Is Call Orderline" at Sequence 6 comes before "15 - Actual ETA"
            ' at Sequence 7, and label numbers are not sorted in the order Sequence gives.
            pi.Key = String.Format("ORD|{0}|{1}", PRP.ORD.PRPGR.ORDERDETAIL, PRP.ORD.PRPPR.ORDERDETAIL.MaxOnPurchaseOrder)
            pi.GroupId = 50100
            pi.Id = 50200
            pi.Name = "10 - Maximal Purchase Order Quant"
            pi.DataType = Global.NorvaTo.Enums.TPRPPropertyDataTypeEnum.DECIMAL
            pi.Description = ""
            pi.DefaultInd = "F"
            pi.DefaultValue = New Byte() {}
            pi.DomainShortCode = "ORD"
            pi.Flagset1 = 0
            pi.IsChecked = False
            pi.IsMandatory = Nothing
            pi.IsObsolete = False
            pi.Sequence = 4
            pi.Value = ""
            MyBase.AddPPropertyInfo(pi.KeyUid, pi)

            pi = New TPRPPropertyInfoType()
            pi.KeyUid = "{D09B6B29-6054-49B1-974F-04F5D64E01BE}"
            pi.Key = String.Format("ORD|{0}|{1}", PRP.ORD.PRPGR.ORDERDETAIL, PRP.ORD.PRPPR.ORDERDETAIL.PurchaseCycleDays)
            pi.GroupId = 50100
            pi.Id = 50201
            pi.Name = "11 - Purchase Cycle Time"
            ' This is the only INTEGER entry in the catalogue. Like the others, it starts with
            ' Value as an empty string rather than a number.
            pi.DataType = Global.NorvaTo.Enums.TPRPPropertyDataTypeEnum.INTEGER
            pi.Description = ""
            pi.DefaultInd = "F"
            pi.DefaultValue = New Byte() {}
            pi.DomainShortCode = "ORD"
            pi.Flagset1 = 0
            pi.IsChecked = False
            pi.IsMandatory = Nothing
            pi.IsObsolete = False
            pi.Sequence = 5
            pi.Value = ""
            MyBase.AddPPropertyInfo(pi.KeyUid, pi)

            pi = New TPRPPropertyInfoType()
            pi.KeyUid = "{6B25DFAE-AFE3-4F31-B3E0-282B4FEB1A0B}"
            pi.Key = String.Format("ORD|{0}|{1}", PRP.ORD.PRPGR.ORDERDETAIL, PRP.ORD.PRPPR.ORDERDETAIL.IsCallOrderLine)
            pi.GroupId = 50100
            pi.Id = 50120
            pi.Name = "30 - Is Call Orderline"
            pi.DataType = Global.NorvaTo.Enums.TPRPPropertyDataTypeEnum.BOOLEAN
            pi.Description = ""
            pi.DefaultInd = "F"
            pi.DefaultValue = New Byte() {}
            pi.DomainShortCode = "ORD"
            pi.Flagset1 = 0
            pi.IsChecked = False
            pi.IsMandatory = Nothing
            pi.IsObsolete = False
            pi.Sequence = 6
            pi.Value = ""
            MyBase.AddPPropertyInfo(pi.KeyUid, pi)

            pi = New TPRPPropertyInfoType()
            pi.KeyUid = "{F4226DD7-D0CC-48DD-90B2-A51A93EF1B33}"
            ' ActualETA here and PreviousETA below are the only DATETIME entries. The third ETA
            ' field, LastETAUpdate, uses TIME, although all three sit together at Sequence 7 to 9.
            pi.Key = String.Format("ORD|{0}|{1}", PRP.ORD.PRPGR.ORDERDETAIL, PRP.ORD.PRPPR.ORDERDETAIL.ActualETA)
            pi.GroupId = 50100
            pi.Id = 50210
            pi.Name = "15 - Actual ETA"
            pi.DataType = Global.NorvaTo.Enums.TPRPPropertyDataTypeEnum.DATETIME
            pi.Description = ""
            pi.DefaultInd = "F"
            pi.DefaultValue = New Byte() {}
            pi.DomainShortCode = "ORD"
            pi.Flagset1 = 0
            pi.IsChecked = False
            pi.IsMandatory = Nothing
            pi.IsObsolete = False
            pi.Sequence = 7
            pi.Value = ""
            MyBase.AddPPropertyInfo(pi.KeyUid, pi)

            pi = New TPRPPropertyInfoType()
            pi.KeyUid = "{EFF7F28F-6238-4491-8E3A-259C6CF6BBB5}"
            pi.Key = String.Format("ORD|{0}|{1}", PRP.ORD.PRPGR.ORDERDETAIL, PRP.ORD.PRPPR.ORDERDETAIL.PreviousETA)
            pi.GroupId = 50100
            pi.Id = 50211
            pi.Name = "16 - Previous ETA"
            pi.DataType = Global.NorvaTo.Enums.TPRPPropertyDataTypeEnum.DATETIME
            pi.Description = ""
            pi.DefaultInd = "F"
            pi.DefaultValue = New Byte() {}
            pi.DomainShortCode = "ORD"
            pi.Flagset1 = 0
            pi.IsChecked = False
            pi.IsMandatory = Nothing
            pi.IsObsolete = False
            pi.Sequence = 8
            pi.Value = ""
            MyBase.AddPPropertyInfo(pi.KeyUid, pi)

            pi = New TPRPPropertyInfoType()
            pi.KeyUid = "{071D7443-479B-498B-8FAC-73B587531F99}"
            pi.Key = String.Format("ORD|{0}|{1}", PRP.ORD.PRPGR.ORDERDETAIL, PRP.ORD.PRPPR.ORDERDETAIL.LastETAUpdate)
            pi.GroupId = 50100
            pi.Id = 50212
            pi.Name = "17 - Last ETA Update"
            ' TIME appears only here. With Id 50212 and Sequence 9, this block closes group 50100
            ' with both the highest Id and the last position of the order-line fields.
            pi.DataType = Global.NorvaTo.Enums.TPRPPropertyDataTypeEnum.TIME
            pi.Description = ""
            pi.DefaultInd = "F"
            pi.DefaultValue = New Byte() {}
            pi.DomainShortCode = "ORD"
            pi.Flagset1 = 0
            pi.IsChecked = False
            pi.IsMandatory = Nothing
            pi.IsObsolete = False
            pi.Sequence = 9
            pi.Value = ""
            MyBase.AddPPropertyInfo(pi.KeyUid, pi)

            pi = New TPRPPropertyInfoType()
            pi.KeyUid = "{72A2BB26-7735-4CA1-B9C1-AB09DB40DC94}"
            ' First of the three rental/storage blocks in group 51000, with Ids 51000 to 51002 and
            ' Sequence 1 to 3. Its Key pairs the RENTWMSORDER group with a constant from
            ' PRP.ORD.PRPPR.RENTWMSORDER.
            pi.Key = String.Format("ORD|{0}|{1}", PRP.ORD.PRPGR.RENTWMSORDER, PRP.ORD.PRPPR.RENTWMSORDER.ContainerNumber)
            pi.GroupId = 51000
            ' Rental/storage orders and repair orders each get their own container-number field,
            ' with Ids 51000 and 51100 and separate KeyUids. They share a label but are two
            ' distinct entries.
            pi.Id = 51000
            pi.Name = "01 - Container number"
            pi.DataType = Global.NorvaTo.Enums.TPRPPropertyDataTypeEnum.STRING50
            pi.Description = ""
            pi.DefaultInd = "F"
            pi.DefaultValue = New Byte() {}
            pi.DomainShortCode = "ORD"
            pi.Flagset1 = 0
            pi.IsChecked = False
            pi.IsMandatory = Nothing
            pi.IsObsolete = False
            pi.Sequence = 1
            pi.Value = ""
            MyBase.AddPPropertyInfo(pi.KeyUid, pi)

            pi = New TPRPPropertyInfoType()
            pi.KeyUid = "{8FA9857D-A60C-4241-842A-B4D941F02415}"
            pi.Key = String.Format("ORD|{0}|{1}", PRP.ORD.PRPGR.RENTWMSORDER, PRP.ORD.PRPPR.RENTWMSORDER.StartDT)
            pi.GroupId = 51000
            pi.Id = 51001
            ' The start and end of renting/storage are two independent DATE entries, StartDT and
            ' EndDT, with Ids 51001 and 51002. Nothing in this class relates one value to the
            ' other.
            pi.Name = "02 - Start renting/storage"
            pi.DataType = Global.NorvaTo.Enums.TPRPPropertyDataTypeEnum.DATE
            pi.Description = ""
            pi.DefaultInd = "F"
            pi.DefaultValue = New Byte() {}
            pi.DomainShortCode = "ORD"
            pi.Flagset1 = 0
            pi.IsChecked = False
            pi.IsMandatory = Nothing
            pi.IsObsolete = False
            pi.Sequence = 2
            pi.Value = ""
            MyBase.AddPPropertyInfo(pi.KeyUid, pi)

            pi = New TPRPPropertyInfoType()
            pi.KeyUid = "{2A2F3314-11CF-429A-857E-9B937B73959E}"
            pi.Key = String.Format("ORD|{0}|{1}", PRP.ORD.PRPGR.RENTWMSORDER, PRP.ORD.PRPPR.RENTWMSORDER.EndDT)
            pi.GroupId = 51000
            pi.Id = 51002
            pi.Name = "03 - End renting/storage"
            pi.DataType = Global.NorvaTo.Enums.TPRPPropertyDataTypeEnum.DATE
            pi.Description = ""
            pi.DefaultInd = "F"
            pi.DefaultValue = New Byte() {}
            pi.DomainShortCode = "ORD"
            pi.Flagset1 = 0
            pi.IsChecked = False
            pi.IsMandatory = Nothing
            pi.IsObsolete = False
            pi.Sequence = 3
            pi.Value = ""
            MyBase.AddPPropertyInfo(pi.KeyUid, pi)

            pi = New TPRPPropertyInfoType()
            pi.KeyUid = "{FB5E0DD5-6409-45DD-935C-E7EC05759D3A}"
            ' Group 51100 has a single entry, the repair-order container number. Its Id equals its
            ' GroupId, and its Sequence is 1 because Sequence restarts in each group.
            pi.Key = String.Format("ORD|{0}|{1}", PRP.ORD.PRPGR.REPAIRORDER, PRP.ORD.PRPPR.REPAIRORDER.ContainerNumber)
            pi.GroupId = 51100
            pi.Id = 51100
            pi.Name = "01 - Container number"
            pi.DataType = Global.NorvaTo.Enums.TPRPPropertyDataTypeEnum.STRING50
            pi.Description = ""
            pi.DefaultInd = "F"
            pi.DefaultValue = New Byte() {}
            pi.DomainShortCode = "ORD"
            pi.Flagset1 = 0
            pi.IsChecked = False
            pi.IsMandatory = Nothing
            pi.IsObsolete = False
            pi.Sequence = 1
            pi.Value = ""
            MyBase.AddPPropertyInfo(pi.KeyUid, pi)

            pi = New TPRPPropertyInfoType()
            pi.KeyUid = "{36726DAB-1D31-4696-9200-850656A1F2B9}"
            ' First of the six delivery-note blocks, pairing CMR_DELIVERYNOTE with constants from
            ' PRP.ORD.PRPPR.CMR_DELIVERYNOTE. Ids and Sequence move in step: Id minus 52000 plus 1
            ' gives the Sequence, so 52003 gives 4 for the driver.
            pi.Key = String.Format("ORD|{0}|{1}", PRP.ORD.PRPGR.CMR_DELIVERYNOTE, PRP.ORD.PRPPR.CMR_DELIVERYNOTE.PickupDate)
            pi.GroupId = 52000
            ' Delivery-note fields form group 52000, with Ids 52000 to 52005 and Sequence 1 to 6.
            pi.Id = 52000
            pi.Name = "01 - Pickup date"
            pi.DataType = Global.NorvaTo.Enums.TPRPPropertyDataTypeEnum.DATE
            pi.Description = ""
            pi.DefaultInd = "F"
            pi.DefaultValue = New Byte() {}
            pi.DomainShortCode = "ORD"
            pi.Flagset1 = 0
            pi.IsChecked = False
            pi.IsMandatory = Nothing
            pi.IsObsolete = False
            pi.Sequence = 1
            pi.Value = ""
            MyBase.AddPPropertyInfo(pi.KeyUid, pi)

            ' DeliveryDate here is a delivery-note field under CMR_DELIVERYNOTE. It is a separate
            ' Key from both PreferredDeliveryDate entries in the order and order-line groups.
            pi = New TPRPPropertyInfoType()
            pi.KeyUid = "{432E11BE-0FAE-4362-8F8A-BB2C666900CF}"
            pi.Key = String.Format("ORD|{0}|{1}", PRP.ORD.PRPGR.CMR_DELIVERYNOTE, PRP.ORD.PRPPR.CMR_DELIVERYNOTE.DeliveryDate)
            pi.GroupId = 52000
            pi.Id = 52001
            pi.Name = "02 - Delivery date"
            pi.DataType = Global.NorvaTo.Enums.TPRPPropertyDataTypeEnum.DATE
            pi.Description = ""
            pi.DefaultInd = "F"
            pi.DefaultValue = New Byte() {}
            pi.DomainShortCode = "ORD"
            pi.Flagset1 = 0
            pi.IsChecked = False
            pi.IsMandatory = Nothing
            pi.IsObsolete = False
            pi.Sequence = 2
            pi.Value = ""
            MyBase.AddPPropertyInfo(pi.KeyUid, pi)
            MyBase.AddPPropertyInfo(pi.KeyUid, pi)

            pi = New TPRPPropertyInfoType()
            pi.KeyUid = "{F23FD9E5-0691-4BBE-8605-649745F4ACC9}"
            ' The Key constant is spelled LicencePlateTrailer while the label reads "License plate
            ' trailer", so search for both spellings when tracing this field.
            pi.Key = String.Format("ORD|{0}|{1}", PRP.ORD.PRPGR.CMR_DELIVERYNOTE, PRP.ORD.PRPPR.CMR_DELIVERYNOTE.LicencePlateTrailer)
            pi.GroupId = 52000
            pi.Id = 52002
            pi.Name = "03 - License plate trailer"
            pi.DataType = Global.NorvaTo.Enums.TPRPPropertyDataTypeEnum.STRING50
            pi.Description = ""
            pi.DefaultInd = "F"
            pi.DefaultValue = New Byte() {}
            pi.DomainShortCode = "ORD"
            pi.Flagset1 = 0
            pi.IsChecked = False
            pi.IsMandatory = Nothing
            pi.IsObsolete = False
            pi.Sequence = 3
            pi.Value = ""
            MyBase.AddPPropertyInfo(pi.KeyUid, pi)
            MyBase.AddPPropertyInfo(pi.KeyUid, pi)

            pi = New TPRPPropertyInfoType()
            pi.KeyUid = "{587E48F8-0C9C-417D-8CD8-B5E4D3DA63F3}"
            ' Driver, the trailer plate and the delivery-note remark are free-text STRING50
            ' entries. The transporter that follows is the only field of these six typed as a
            ' list.
            pi.Key = String.Format("ORD|{0}|{1}", PRP.ORD.PRPGR.CMR_DELIVERYNOTE, PRP.ORD.PRPPR.CMR_DELIVERYNOTE.Driver)
            pi.GroupId = 52000
            pi.Id = 52003
            pi.Name = "04 - Driver"
            pi.DataType = Global.NorvaTo.Enums.TPRPPropertyDataTypeEnum.STRING50
            pi.Description = ""
            pi.DefaultInd = "F"
            pi.DefaultValue = New Byte() {}
            pi.DomainShortCode = "ORD"
            pi.Flagset1 = 0
            pi.IsChecked = False
            pi.IsMandatory = Nothing
            pi.IsObsolete = False
            pi.Sequence = 4
            pi.Value = ""
            MyBase.AddPPropertyInfo(pi.KeyUid, pi)
            MyBase.AddPPropertyInfo(pi.KeyUid, pi)

            pi = New TPRPPropertyInfoType()
            pi.KeyUid = "{2104A285-AF32-4E8B-9B0F-D6B627CC52C0}"
            pi.Key = String.Format("ORD|{0}|{1}", PRP.ORD.PRPGR.CMR_DELIVERYNOTE, PRP.ORD.PRPPR.CMR_DELIVERYNOTE.RemDeliveryNote)
            pi.GroupId = 52000
            pi.Id = 52004
            pi.Name = "05 - Rem. delivery note"
            pi.DataType = Global.NorvaTo.Enums.TPRPPropertyDataTypeEnum.STRING50
            pi.Description = ""
            pi.DefaultInd = "F"
            pi.DefaultValue = New Byte() {}
            pi.DomainShortCode = "ORD"
            pi.Flagset1 = 0
            pi.IsChecked = False
            pi.IsMandatory = Nothing
            pi.IsObsolete = False
            pi.Sequence = 5
            pi.Value = ""
            MyBase.AddPPropertyInfo(pi.KeyUid, pi)
            MyBase.AddPPropertyInfo(pi.KeyUid, pi)

            ' Last block of the constructor. The transporter closes group 52000 with Id 52005 and
            ' Sequence 6. A delivery-note field added after it would continue the run with
            ' Sequence 7 and, by the same step, Id 52006, and it would need a newly generated
            ' KeyUid.
            pi = New TPRPPropertyInfoType()
            pi.KeyUid = "{93D2CC37-6AF7-4476-8BFD-51B4BE496AFA}"
            pi.Key = String.Format("ORD|{0}|{1}", PRP.ORD.PRPGR.CMR_DELIVERYNOTE, PRP.ORD.PRPPR.CMR_DELIVERYNOTE.Transporter)
            pi.GroupId = 52000
            pi.Id = 52005
            pi.Name = "06 - Transporter"
            ' LIST_OF_TRANSPORTERS here and LIST_OF_CODES on the special price code are the only
            ' list-typed fields in the catalogue.
            pi.DataType = Global.NorvaTo.Enums.TPRPPropertyDataTypeEnum.LIST_OF_TRANSPORTERS
            pi.Description = ""
            pi.DefaultInd = "F"
            pi.DefaultValue = New Byte() {}
            pi.DomainShortCode = "ORD"
            pi.Flagset1 = 0
            pi.IsChecked = False
            pi.IsMandatory = Nothing
            pi.IsObsolete = False
            pi.Sequence = 6
            pi.Value = ""
            ' This is the final registration. The class declares no other members, so everything
            ' the catalogue offers after construction comes through what
            ' TPRPPropertyDescriptionType inherits.
            MyBase.AddPPropertyInfo(pi.KeyUid, pi)

        End Sub

    End Class

End Namespace
