Imports WellaVan
Imports EvdeTec.ENUMS
Imports LyMNM_TYPES.ENUMS


Imports EvdeTec


Imports LyMNM_TYPES.TYPES

Imports EvraRio.CONST
Imports EvraRio.ENUMS
Imports EvraRio.ENUMS.PRP.REL

Imports NorvaTo.ENUMS
Imports NorvaTo.TYPES
Imports NorvaTo.TYPES.PROPERTY
Imports NorvaTo.TYPES.ADMINISTRATION

Namespace TYPES
    ''' <summary>
    ''' REL property description type
    ''' </summary>
    ''' <remarks></remarks>
    Public Class TRELPropertyDescriptionType
        Inherits TPRPPropertyDescriptionType


        ''' <summary>
        ''' The constructor registers every REL property description in one pass. Each block builds
        ''' a TPRPPropertyInfoType, fills it and passes it to AddPPropertyInfo keyed by its KeyUid.
        ''' Entries are added in the order written, which is neither sorted by GroupId nor by Id nor
        ''' by Sequence.
        ''' </summary>
        Public Sub New()


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            Dim oPropertyInfoType = New TPRPPropertyInfoType


            ' With binds every member assignment in this block to the instance just created, so
            ' each dotted line below writes only to oPropertyInfoType.
            With oPropertyInfoType
                ' KeyUid is the key passed to AddPPropertyInfo, so the entry is filed under this
                ' GUID.
                .KeyUid = "{D0439AB9-8B05-4A22-81E1-A5DD54BCBF49}"
                ' Key is REL, the group and the property joined by |, formatted from the group and
                ' property members. The Key changes if either member's formatted text changes. The
                ' same property name under two groups gives two Keys, as with SALES and PURCHASE
                ' CreditLimit.
                .Key = String.Format("REL|{0}|{1}", PRPGR.EMPLOYEE, PRPPR.EMPLOYEE.Badge)
                ' GroupId matches the Id of this group's first entry, 10000 for EMPLOYEE. In most
                ' groups the Ids start at or just above GroupId.
                .GroupId = 10000
                ' Id is this entry's number within REL. EMPLOYEE uses 10000 to 10002 and 10051 to
                ' 10054, so no entry in this class uses 10003 to 10050.
                .Id = 10000
                ' Name is the property member's text, so renaming the member also renames the
                ' property.
                .Name = PRPPR.EMPLOYEE.Badge.ToString

                ' String is the most common DataType in this class. Apart from the two entries
                ' whose Value starts at 0, DataType (and, for a few entries, Description) is the
                ' only field that shows what kind of value an entry holds.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                ' Description stays an empty string on most entries. Only a few further down take
                ' a resource string or a literal syntax text instead.
                .Description = ""

                ' Badge is the only entry in this class with DefaultInd "1". Every other block
                ' sets "F".
                .DefaultInd = "1"
                ' DefaultValue starts as an empty byte array, not Nothing, on every entry in this
                ' class.
                .DefaultValue = New Byte() {}
                ' DefaultValueObject is assigned only in this block. Every later block leaves it
                ' at whatever a freshly constructed TPRPPropertyInfoType starts with.
                .DefaultValueObject = ""

                ' DomainShortCode REL matches the REL prefix written into Key on every entry here.
                .DomainShortCode = "REL"
                ' Flagset1 is 0 on every entry registered here, so this class sets no flag bits on
                ' any property.
                .Flagset1 = 0
                ' IsChecked starts False on every entry in this class.
                .IsChecked = False
                ' Assigning Nothing leaves IsMandatory at its type's default value.
                .IsMandatory = Nothing
                ' IsObsolete is False here and on every entry except BTWCode in BOOKING_INFO.
                .IsObsolete = False
                ' Sequence restarts at 1 in each group and orders entries within the group,
                ' independently of Id.
                .Sequence = 1
                ' Value starts as an empty string even for numeric, Boolean and date types; only
                ' two entries further down start at 0.
                .Value = ""
            End With
            ' The next block assigns a new instance to oPropertyInfoType before filling it.
            ' Because of that, later With blocks never touch the object added here, even if
            ' AddPPropertyInfo keeps the reference.
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{8D597B69-EAD1-4497-9D0C-0E45A20952D3}"
                ' Key is REL, the EMPLOYEE group member and the UserId property member joined by
                ' |. If both members format as their names, it reads REL|EMPLOYEE|UserId.
                .Key = String.Format("REL|{0}|{1}", PRPGR.EMPLOYEE, PRPPR.EMPLOYEE.UserId)
                .GroupId = 10000
                ' Id 10001 and Sequence 2 are each one more than Badge's 10000 and 1. This step of
                ' one holds for the first three EMPLOYEE entries.
                .Id = 10001
                .Name = PRPPR.EMPLOYEE.UserId.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                ' From this block on, every entry uses DefaultInd "F" and none assigns
                ' DefaultValueObject.
                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 2
                ' Value starts as an empty string, the same as in the Badge block.
                .Value = ""
            End With
            ' Each registration passes KeyUid as the key and the filled instance as the value, in
            ' the same way as the Badge block.
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{140D847D-C876-4C19-A2FE-75492A000675}"
                ' Key pairs the EMPLOYEE group with DefaultTruck. Only the property part differs
                ' from the two EMPLOYEE Keys above.
                .Key = String.Format("REL|{0}|{1}", PRPGR.EMPLOYEE, PRPPR.EMPLOYEE.DefaultTruck)
                .GroupId = 10000
                ' Id 10002 ends the first run of EMPLOYEE Ids. The next entry jumps to 10051.
                .Id = 10002
                .Name = PRPPR.EMPLOYEE.DefaultTruck.ToString

                ' DefaultTruck is typed Long, the first numeric DataType in this class, yet its
                ' Value still starts as an empty string rather than a number.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Long
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                ' Sequence 3 keeps counting one by one. EMPLOYEE display order stays 1 to 7 even
                ' though the Ids jump after this entry.
                .Sequence = 3
                .Value = ""
            End With
            ' Each registration creates a new instance first, so this call adds a separate object
            ' from the two added before it.
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{0AB14B54-8D14-49E0-A3B0-405B1E378B3C}"
                ' Key pairs EMPLOYEE with ScannerRightsFile. The Name set below comes from the
                ' same property member, so Key and Name change together if that member's text
                ' changes.
                .Key = String.Format("REL|{0}|{1}", PRPGR.EMPLOYEE, PRPPR.EMPLOYEE.ScannerRightsFile)
                .GroupId = 10000
                ' Id jumps from 10002 to 10051 while Sequence only moves from 3 to 4. Gaps in Id
                ' do not open gaps in Sequence here.
                .Id = 10051
                .Name = PRPPR.EMPLOYEE.ScannerRightsFile.ToString

                ' ScannerRightsFile is a String entry with an empty Description, so nothing in
                ' this block describes what text Value should hold.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}
                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                ' Sequence 4 puts ScannerRightsFile directly after DefaultTruck in EMPLOYEE's
                ' display order.
                .Sequence = 4
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{5C540022-D766-41B3-94F8-DE90FBD56E98}"
                ' Key pairs EMPLOYEE with ConnectedScannerId. The Key for ConnectedDeviceId below
                ' differs only in the property part.
                .Key = String.Format("REL|{0}|{1}", PRPGR.EMPLOYEE, PRPPR.EMPLOYEE.ConnectedScannerId)
                .GroupId = 10000
                ' Ids 10051 to 10054 run in step with Sequence 4 to 7, so in this stretch Sequence
                ' equals Id minus 10047. For example, 10052 minus 10047 gives 5.
                .Id = 10052
                .Name = PRPPR.EMPLOYEE.ConnectedScannerId.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}
                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                ' Sequence 5 follows ScannerRightsFile's 4, in line with the Id step from 10051 to
                ' 10052.
                .Sequence = 5
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{E615EE6F-8E39-4B44-B530-9BA4EB555A68}"
                ' Key pairs EMPLOYEE with ConnectedDeviceId. A separate KeyUid and Id 10053 keep
                ' it apart from ConnectedScannerId.
                .Key = String.Format("REL|{0}|{1}", PRPGR.EMPLOYEE, PRPPR.EMPLOYEE.ConnectedDeviceId)
                .GroupId = 10000
                ' Id 10053 fits the rule Id minus 10047 equals Sequence: 10053 minus 10047 gives
                ' 6.
                .Id = 10053
                .Name = PRPPR.EMPLOYEE.ConnectedDeviceId.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}
                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                ' Sequence 6 places ConnectedDeviceId after ConnectedScannerId and before
                ' SignatureFullPath.
                .Sequence = 6
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{A3B1EBB9-F96B-4727-8385-AB6C313EB086}"
                ' Key pairs EMPLOYEE with SignatureFullPath, the last EMPLOYEE property
                ' registered.
                .Key = String.Format("REL|{0}|{1}", PRPGR.EMPLOYEE, PRPPR.EMPLOYEE.SignatureFullPath)
                .GroupId = 10000
                ' Id 10054 is the highest EMPLOYEE Id. 10054 minus 10047 gives its Sequence, 7.
                .Id = 10054
                .Name = PRPPR.EMPLOYEE.SignatureFullPath.ToString

                ' SignatureFullPath is typed String, so a path is held as plain text with no
                ' separate path type.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}
                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                ' Sequence 7 is the last in EMPLOYEE. A new EMPLOYEE entry would need Sequence 8
                ' to appear after it without renumbering the others.
                .Sequence = 7
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{BFA12D2F-F527-4E5C-A0AC-867016B8D058}"
                ' Key switches to the GEOGRAPHIC group here. The group member now supplies the
                ' middle part, so these Keys read REL|<GEOGRAPHIC text>|<property text>.
                .Key = String.Format("REL|{0}|{1}", PRPGR.GEOGRAPHIC, PRPPR.GEOGRAPHIC.Longitude)
                ' GroupId 10100 opens GEOGRAPHIC, 100 above EMPLOYEE's 10000. As in EMPLOYEE, the
                ' first entry's Id equals the GroupId.
                .GroupId = 10100
                .Id = 10100
                .Name = PRPPR.GEOGRAPHIC.Longitude.ToString

                ' Longitude and Latitude are the only entries in this class typed Double.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Double
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                ' Sequence restarts at 1 because a new GroupId begins. Sequence counts within a
                ' group, not across the class.
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{90135286-38EC-431E-AE4D-7A887A3B4027}"
                ' Key pairs GEOGRAPHIC with Latitude, registered straight after Longitude.
                .Key = String.Format("REL|{0}|{1}", PRPGR.GEOGRAPHIC, PRPPR.GEOGRAPHIC.Latitude)
                .GroupId = 10100
                ' Id 10101 and Sequence 2 keep Latitude right after Longitude in both Id order and
                ' display order.
                .Id = 10101
                .Name = PRPPR.GEOGRAPHIC.Latitude.ToString

                ' Latitude is Double like Longitude, so the two coordinates share one numeric
                ' type.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Double
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 2
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{53B496C0-C9BC-41D1-88CA-13ED118A58AB}"
                ' Key pairs GEOGRAPHIC with PricingRegion, the first String entry in this group.
                .Key = String.Format("REL|{0}|{1}", PRPGR.GEOGRAPHIC, PRPPR.GEOGRAPHIC.PricingRegion)
                .GroupId = 10100
                ' Id 10102 with Sequence 3 keeps the rule Id minus 10099 equals Sequence for the
                ' first five GEOGRAPHIC entries.
                .Id = 10102
                .Name = PRPPR.GEOGRAPHIC.PricingRegion.ToString

                ' After the two Double coordinates, GEOGRAPHIC goes back to String for its region
                ' and code entries.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 3
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{B40382FB-C3D7-4C17-80F3-89D97AFB5F71}"
                ' Key pairs GEOGRAPHIC with ShipmentRegion, the counterpart of PricingRegion
                ' above.
                .Key = String.Format("REL|{0}|{1}", PRPGR.GEOGRAPHIC, PRPPR.GEOGRAPHIC.ShipmentRegion)
                .GroupId = 10100
                ' Id 10103 minus 10099 gives Sequence 4, continuing the one-by-one run from
                ' Longitude.
                .Id = 10103
                .Name = PRPPR.GEOGRAPHIC.ShipmentRegion.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                ' Sequence 4 places ShipmentRegion after PricingRegion and before
                ' DistributionCode.
                .Sequence = 4
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{59089984-65BB-41E3-A58F-DA44D83E3EAE}"
                ' Key pairs GEOGRAPHIC with DistributionCode. TargetDistributionCode, registered
                ' further down, is a separate Key with its own KeyUid.
                .Key = String.Format("REL|{0}|{1}", PRPGR.GEOGRAPHIC, PRPPR.GEOGRAPHIC.DistributionCode)
                .GroupId = 10100
                ' Id 10104 is the last Id of the unbroken run 10100 to 10104. The next GEOGRAPHIC
                ' Id registered is 10110.
                .Id = 10104
                .Name = PRPPR.GEOGRAPHIC.DistributionCode.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                ' Sequence 5 closes the stretch where Sequence equals Id minus 10099: 10104 minus
                ' 10099 gives 5.
                .Sequence = 5
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{108430AA-D939-46CE-9372-F74DCDB0D4B4}"
                ' Key pairs GEOGRAPHIC with DistributedBrands.
                .Key = String.Format("REL|{0}|{1}", PRPGR.GEOGRAPHIC, PRPPR.GEOGRAPHIC.DistributedBrands)
                .GroupId = 10100
                ' DistributedBrands takes Id 10110, so 10106 to 10109 are not used in this group.
                ' TargetDistributionCode, registered after it, takes 10105.
                .Id = 10110
                .Name = PRPPR.GEOGRAPHIC.DistributedBrands.ToString

                ' DistributedBrands is typed String, so any list of brands is kept as one text
                ' value.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                ' Sequence 6 puts DistributedBrands ahead of TargetDistributionCode in display
                ' order, even though its Id 10110 is higher than that entry's 10105.
                .Sequence = 6
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{77FD42AD-0EEE-4C6D-AA4A-201C38BC8AC0}"
                ' Key pairs GEOGRAPHIC with TargetDistributionCode, kept apart from
                ' DistributionCode by the property part.
                .Key = String.Format("REL|{0}|{1}", PRPGR.GEOGRAPHIC, PRPPR.GEOGRAPHIC.TargetDistributionCode)
                .GroupId = 10100
                ' Id 10105 comes right after DistributionCode's 10104, while Sequence 7 places
                ' this entry after DistributedBrands.
                .Id = 10105
                .Name = PRPPR.GEOGRAPHIC.TargetDistributionCode.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                ' Sequence 7 is the highest Sequence given in this GEOGRAPHIC stretch.
                .Sequence = 7
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{108430AA-D939-46CE-9372-F74DCDB0D4B4}"
                .Key = String.Format("REL|{0}|{1}", PRPGR.GEOGRAPHIC, PRPPR.GEOGRAPHIC.DistributedBrands)
                .GroupId = 10100
                .Id = 10110
                .Name = PRPPR.GEOGRAPHIC.DistributedBrands.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 5
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{D5CA7254-6CA2-4E78-BE57-013C015FC791}"
                ' The group member is spelled BOOKING_INFO while the property class is
                ' BOOKINGINFO. Both are used as they stand, and Key takes its middle part from the
                ' group member.
                .Key = String.Format("REL|{0}|{1}", PRPGR.BOOKING_INFO, PRPPR.BOOKINGINFO.BookCustId)
                ' GroupId 10200 holds two entries in this class: BookCustId with Id 10200 and
                ' BTWCode with Id 10201.
                .GroupId = 10200
                .Id = 10200
                .Name = PRPPR.BOOKINGINFO.BookCustId.ToString

                ' BookCustId is typed String even though the name ends in Id, so it is not held as
                ' a number.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                ' Sequence 1 starts BOOKING_INFO's display order; BTWCode follows as 2.
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{D40EA7EA-164B-4815-9511-2096CA304D56}"
                ' Key pairs BOOKING_INFO with BTWCode, the second and last entry of this group.
                .Key = String.Format("REL|{0}|{1}", PRPGR.BOOKING_INFO, PRPPR.BOOKINGINFO.BTWCode)
                .GroupId = 10200
                ' Id 10201 is one above BookCustId and matches its Sequence 2.
                .Id = 10201
                .Name = PRPPR.BOOKINGINFO.BTWCode.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                ' BTWCode is still added, only flagged obsolete, so its KeyUid stays registered
                ' and Id 10201 stays taken within group 10200.
                .IsObsolete = True
                .Sequence = 2
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{C8ED1D9B-49C7-4C57-A4E2-18831BA51262}"
                ' Key pairs the SALES group with Representative, the first SALES entry.
                .Key = String.Format("REL|{0}|{1}", PRPGR.SALES, PRPPR.SALES.Representative)
                ' SALES has its own GroupId 10210, directly after BOOKING_INFO 10200, so Ids from
                ' 10210 onward belong to SALES, not BOOKING_INFO.
                .GroupId = 10210
                ' Id 10210 equals GroupId, as the first entry of each of the earlier groups does.
                .Id = 10210
                .Name = PRPPR.SALES.Representative.ToString

                ' Representative is the only entry in this class typed Employee, unlike the User
                ' type used for the LOG_INFO user entries.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Employee
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                ' Sequence restarts at 1 for SALES. It then runs without gaps to 12 across all
                ' twelve SALES entries.
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{2622BB50-4E3A-400B-8585-6ACB9DD7CB2A}"
                ' Key pairs SALES with CreditLimit. PURCHASE registers its own CreditLimit with a
                ' different KeyUid and Id 10230.
                .Key = String.Format("REL|{0}|{1}", PRPGR.SALES, PRPPR.SALES.CreditLimit)
                .GroupId = 10210
                ' Id 10211 with Sequence 2 keeps SALES on the step Id minus 10209 equals Sequence
                ' up to Id 10217.
                .Id = 10211
                .Name = PRPPR.SALES.CreditLimit.ToString

                ' Decimal33 is used here and on the PURCHASE CreditLimit, so both limits share one
                ' numeric type.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Decimal33
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 2
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{DA368D63-77A5-4E37-80B1-72B42EB6E126}"
                ' Key pairs SALES with OrderWarning.
                .Key = String.Format("REL|{0}|{1}", PRPGR.SALES, PRPPR.SALES.OrderWarning)
                .GroupId = 10210
                .Id = 10212
                .Name = PRPPR.SALES.OrderWarning.ToString

                ' OrderWarning is typed String, so its Value is free text, not a flag.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                ' Sequence 3 follows CreditLimit. 10212 minus 10209 gives 3.
                .Sequence = 3
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{1055C2A1-FFF9-4453-80AD-B21224B59ED6}"
                ' Key pairs SALES with Valuta. The PURCHASE Valuta entry has its own Key and Id
                ' 10232.
                .Key = String.Format("REL|{0}|{1}", PRPGR.SALES, PRPPR.SALES.Valuta)
                .GroupId = 10210
                .Id = 10213
                .Name = PRPPR.SALES.Valuta.ToString

                ' Valuta is String here and in PURCHASE, so both groups store it as text.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 4
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{C2ED0F43-F45F-4277-853E-E4E0B1078674}"
                ' Key pairs SALES with PrePayment.
                .Key = String.Format("REL|{0}|{1}", PRPGR.SALES, PRPPR.SALES.PrePayment)
                .GroupId = 10210
                .Id = 10214
                .Name = PRPPR.SALES.PrePayment.ToString

                ' PrePayment is Boolean, but its Value still starts as an empty string like every
                ' other entry except two.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Boolean
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                ' Sequence 5 matches Id 10214 minus 10209.
                .Sequence = 5
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{F0B4ABAB-F7F7-4812-BE00-A8FAA1AE67D0}"
                ' Key pairs SALES with ElectronicInvoice. TANKCLEANING_INVOICING has an
                ' ElectronicInvoice of its own, with Id 30603 and a different KeyUid.
                .Key = String.Format("REL|{0}|{1}", PRPGR.SALES, PRPPR.SALES.ElectronicInvoice)
                .GroupId = 10210
                .Id = 10215
                .Name = PRPPR.SALES.ElectronicInvoice.ToString

                ' ElectronicInvoice is Boolean here and in TANKCLEANING_INVOICING.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Boolean
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 6
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{6DFDFCCA-1493-4B99-9AC1-B2D306F58974}"
                ' Key pairs SALES with ElectronicInvoiceEMail. The TANKCLEANING_INVOICING member
                ' is spelled ElectronicInvoiceEmail, and each Name follows its own member's
                ' spelling.
                .Key = String.Format("REL|{0}|{1}", PRPGR.SALES, PRPPR.SALES.ElectronicInvoiceEMail)
                .GroupId = 10210
                ' Id 10216 and Sequence 7 follow ElectronicInvoice's 10215 and 6.
                .Id = 10216
                .Name = PRPPR.SALES.ElectronicInvoiceEMail.ToString

                ' The e-mail entries in this class are all typed String, so an address is held as
                ' plain text.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 7
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{701F1826-412B-4CC4-A9E5-3AD04BFF757C}"
                ' Key pairs SALES with ElectronicOrderEMail.
                .Key = String.Format("REL|{0}|{1}", PRPGR.SALES, PRPPR.SALES.ElectronicOrderEMail)
                .GroupId = 10210
                ' Id 10217 is the last of the unbroken run 10210 to 10217, which tracks Sequence 1
                ' to 8.
                .Id = 10217
                .Name = PRPPR.SALES.ElectronicOrderEMail.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                ' Sequence 8: 10217 minus 10209 gives 8, the last SALES entry where that rule
                ' holds.
                .Sequence = 8
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{929E9DE0-F245-49CF-8FC5-59DB3713D1EB}"
                ' Key pairs SALES with StandardDeliveryPeriod.
                .Key = String.Format("REL|{0}|{1}", PRPGR.SALES, PRPPR.SALES.StandardDeliveryPeriod)
                .GroupId = 10210
                ' Id 10219 follows 10217; no entry in this class uses 10218.
                .Id = 10219
                .Name = PRPPR.SALES.StandardDeliveryPeriod.ToString

                ' StandardDeliveryPeriod is typed String, so a period is held as text rather than
                ' as a number or date.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                ' Sequence 9 continues one by one even though the Id skips 10218, so the unused Id
                ' leaves no hole in the display order.
                .Sequence = 9
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{C969ACA4-FDB6-4E41-8674-30289E984BFB}"
                ' Key pairs SALES with InternalOrderEmail.
                .Key = String.Format("REL|{0}|{1}", PRPGR.SALES, PRPPR.SALES.InternalOrderEmail)
                .GroupId = 10210
                ' This entry and the two after it use Ids 10900 to 10902 but keep GroupId 10210.
                ' Group membership comes from GroupId, not from the Id range, and 10900 + 2 still
                ' stays below 10950, where DELIVERY starts.
                .Id = 10900
                .Name = PRPPR.SALES.InternalOrderEmail.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                ' Sequence 10 continues the SALES count without a jump, although the Id has jumped
                ' from 10219 to 10900.
                .Sequence = 10
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{C2CE726E-17B9-4496-8550-ED585B1FF07A}"
                ' Key pairs SALES with KeepCancelExpirePeriod.
                .Key = String.Format("REL|{0}|{1}", PRPGR.SALES, PRPPR.SALES.KeepCancelExpirePeriod)
                .GroupId = 10210
                ' Id 10901 follows InternalOrderEmail's 10900, still under GroupId 10210.
                .Id = 10901
                .Name = PRPPR.SALES.KeepCancelExpirePeriod.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                ' Sequence 11 matches Id 10901 minus 10890, the step that holds for the three
                ' SALES entries numbered from 10900.
                .Sequence = 11
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{BF892946-C521-446F-9B6D-588BD7287A0B}"
                ' Key pairs SALES with IdentificationUID. PURCHASE also registers an
                ' IdentificationUID, with Id 10243, and the group part keeps the two Keys apart.
                .Key = String.Format("REL|{0}|{1}", PRPGR.SALES, PRPPR.SALES.IdentificationUID)
                .GroupId = 10210
                ' Id 10902 is the highest SALES Id and stays below DELIVERY's 10950.
                .Id = 10902
                .Name = PRPPR.SALES.IdentificationUID.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                ' Sequence 12 is the last SALES Sequence, so SALES displays twelve entries in
                ' order 1 to 12.
                .Sequence = 12
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{285E0CCB-9043-4E50-A648-34EE6F40D606}"
                ' Key pairs the DELIVERY group with ElectronicDeliveryNote, the first DELIVERY
                ' entry.
                .Key = String.Format("REL|{0}|{1}", PRPGR.DELIVERY, PRPPR.DELIVERY.ElectronicDeliveryNote)
                ' GroupId 10950 lies above SALES's highest Id, 10902, so DELIVERY Ids from 10950
                ' to 10969 stay clear of SALES.
                .GroupId = 10950
                .Id = 10950
                .Name = PRPPR.DELIVERY.ElectronicDeliveryNote.ToString

                ' ElectronicDeliveryNote is Boolean; the matching e-mail entry below is String.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Boolean
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                ' Sequence restarts at 1 for DELIVERY.
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{CBCC3318-2503-4A05-B9FE-00D469628A88}"
                ' Key pairs DELIVERY with ElectronicDeliveryNoteEmail.
                .Key = String.Format("REL|{0}|{1}", PRPGR.DELIVERY, PRPPR.DELIVERY.ElectronicDeliveryNoteEmail)
                .GroupId = 10950
                ' Id 10951 and Sequence 2 follow ElectronicDeliveryNote by one each.
                .Id = 10951
                .Name = PRPPR.DELIVERY.ElectronicDeliveryNoteEmail.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 2
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{81D2A444-CDE4-4FD0-BB6C-94E8EB3858AE}"
                ' Key pairs DELIVERY with AddDeliveryNoteToParcel.
                .Key = String.Format("REL|{0}|{1}", PRPGR.DELIVERY, PRPPR.DELIVERY.AddDeliveryNoteToParcel)
                .GroupId = 10950
                ' Id 10952 ends the first DELIVERY run, 10950 to 10952. Ids 10953 to 10959 are not
                ' used by any entry in this class.
                .Id = 10952
                .Name = PRPPR.DELIVERY.AddDeliveryNoteToParcel.ToString

                ' AddDeliveryNoteToParcel is Boolean, like ElectronicDeliveryNote.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Boolean
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 3
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{26713515-7F8A-444A-8157-59B74E3A0831}"
                ' Key pairs DELIVERY with CreatePreannouncementDocument.
                .Key = String.Format("REL|{0}|{1}", PRPGR.DELIVERY, PRPPR.DELIVERY.CreatePreannouncementDocument)
                .GroupId = 10950
                ' CreatePreannouncementDocument jumps from 10952 to Id 10960, and the remaining
                ' DELIVERY Ids run from 10961 to 10969.
                .Id = 10960
                .Name = PRPPR.DELIVERY.CreatePreannouncementDocument.ToString

                ' CreatePreannouncementDocument is typed Boolean.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Boolean
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 4
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{DDB213E5-DA20-4394-A210-982B26641299}"
                ' Key pairs DELIVERY with PurchaseCommunicationType. PURCHASE has an entry of the
                ' same property name under its own group.
                .Key = String.Format("REL|{0}|{1}", PRPGR.DELIVERY, PRPPR.DELIVERY.PurchaseCommunicationType)
                .GroupId = 10950
                ' Id 10961 is the first of the DELIVERY Ids that follow
                ' CreatePreannouncementDocument's 10960.
                .Id = 10961
                .Name = PRPPR.DELIVERY.PurchaseCommunicationType.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 4
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************

            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{BD6B6B31-694C-43DF-8709-D5EE060C98ED}"
                ' Key pairs DELIVERY with PurchOrderEmailFrom. The four PurchOrderEmail entries
                ' take Ids 10962 to 10965 here and 10234 to 10237 in PURCHASE.
                .Key = String.Format("REL|{0}|{1}", PRPGR.DELIVERY, PRPPR.DELIVERY.PurchOrderEmailFrom)
                .GroupId = 10950
                .Id = 10962
                .Name = PRPPR.DELIVERY.PurchOrderEmailFrom.ToString

                ' The From, To, cc and bcc entries are all String and have empty Descriptions, so
                ' nothing here limits them to one address.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 5
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{3111F0D3-B253-4ECA-BE21-6D8365E668D6}"
                ' Key pairs DELIVERY with PurchOrderEmailTo.
                .Key = String.Format("REL|{0}|{1}", PRPGR.DELIVERY, PRPPR.DELIVERY.PurchOrderEmailTo)
                .GroupId = 10950
                ' Id 10963 sits between From's 10962 and cc's 10964.
                .Id = 10963
                .Name = PRPPR.DELIVERY.PurchOrderEmailTo.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 6
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{173E5A53-11F1-4B75-A321-AD57FD8C4933}"
                ' Key pairs DELIVERY with PurchOrderEmailcc. The lower-case cc is part of the
                ' member name and therefore part of Key and Name.
                .Key = String.Format("REL|{0}|{1}", PRPGR.DELIVERY, PRPPR.DELIVERY.PurchOrderEmailcc)
                .GroupId = 10950
                ' Id 10964 is one above PurchOrderEmailTo.
                .Id = 10964
                .Name = PRPPR.DELIVERY.PurchOrderEmailcc.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 7
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{797B569B-34CD-443E-8156-CCB3FD3AF7F8}"
                ' Key pairs DELIVERY with PurchOrderEmailbcc.
                .Key = String.Format("REL|{0}|{1}", PRPGR.DELIVERY, PRPPR.DELIVERY.PurchOrderEmailbcc)
                .GroupId = 10950
                ' Id 10965 closes the four DELIVERY PurchOrderEmail entries, 10962 to 10965.
                .Id = 10965
                .Name = PRPPR.DELIVERY.PurchOrderEmailbcc.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 8
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{F110295A-DE84-4D08-AA45-1AA707726E90}"
                ' Key pairs DELIVERY with ExportFormat. PURCHASE has its own ExportFormat with Id
                ' 10238.
                .Key = String.Format("REL|{0}|{1}", PRPGR.DELIVERY, PRPPR.DELIVERY.ExportFormat)
                .GroupId = 10950
                ' Id 10966 is the next free DELIVERY Id after the e-mail entries.
                .Id = 10966
                .Name = PRPPR.DELIVERY.ExportFormat.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 9
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{0F09B819-4184-4B9D-9EFC-CDAC12F77F32}"
                ' Key pairs DELIVERY with FTPPath. FTPPath, FTPUser and FTPPassword appear as a
                ' trio in DELIVERY (10967 to 10969), PURCHASE (10240 to 10242) and INVOICING_INFO
                ' (10553 to 10555).
                .Key = String.Format("REL|{0}|{1}", PRPGR.DELIVERY, PRPPR.DELIVERY.FTPPath)
                .GroupId = 10950
                ' Id 10967 starts the DELIVERY FTP trio.
                .Id = 10967
                .Name = PRPPR.DELIVERY.FTPPath.ToString

                ' FTPPath and FTPUser are typed String in each trio; only the password entry of
                ' each trio uses a different type.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 10
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{301639F6-B6E4-4F98-83B4-A71F793A7254}"
                ' Key pairs DELIVERY with FTPUser.
                .Key = String.Format("REL|{0}|{1}", PRPGR.DELIVERY, PRPPR.DELIVERY.FTPUser)
                .GroupId = 10950
                ' Id 10968 sits between FTPPath and FTPPassword.
                .Id = 10968
                .Name = PRPPR.DELIVERY.FTPUser.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 11
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************

            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{21E439E5-F74A-4117-85E2-E8FA947741ED}"
                ' Key pairs DELIVERY with FTPPassword, the last DELIVERY entry.
                .Key = String.Format("REL|{0}|{1}", PRPGR.DELIVERY, PRPPR.DELIVERY.FTPPassword)
                .GroupId = 10950
                ' Id 10969 is the highest DELIVERY Id.
                .Id = 10969
                .Name = PRPPR.DELIVERY.FTPPassword.ToString

                ' FTPPassword uses the Encrypted54 data type rather than String, in the same way
                ' as the PURCHASE and INVOICING FTPPassword entries.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Encrypted54
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 12
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************

            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{4AB60DF4-4E66-4329-9C8B-9877A1E08552}"
                ' Key pairs the LOG_INFO group with CreationDateTime.
                .Key = String.Format("REL|{0}|{1}", PRPGR.LOG_INFO, PRPPR.LOG_INFO.CreationDateTime)
                ' LOG_INFO (10220) is registered after DELIVERY (10950). Registration order is
                ' therefore not GroupId order, and anything that needs groups in order has to sort
                ' by GroupId.
                .GroupId = 10220
                .Id = 10220
                .Name = PRPPR.LOG_INFO.CreationDateTime.ToString

                ' CreationDateTime and LastChangedDateTime are typed DateTime, yet both start with
                ' an empty-string Value.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.DateTime
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                ' Sequence restarts at 1 for LOG_INFO.
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{FB3622FA-0E8D-4B1C-BD2A-3ACA098AF59C}"
                ' Key pairs LOG_INFO with CreationUser.
                .Key = String.Format("REL|{0}|{1}", PRPGR.LOG_INFO, PRPPR.LOG_INFO.CreationUser)
                .GroupId = 10220
                ' Ids 10220 to 10223 run in step with Sequence 1 to 4, so Sequence equals Id minus
                ' 10219. For example, 10221 gives 2.
                .Id = 10221
                .Name = PRPPR.LOG_INFO.CreationUser.ToString

                ' CreationUser and LastChangedUser are the only entries in this class typed User.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.User
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 2
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{17C7EE9C-A567-47D4-88FA-2D1AE0A03C0D}"
                ' Key pairs LOG_INFO with LastChangedDateTime.
                .Key = String.Format("REL|{0}|{1}", PRPGR.LOG_INFO, PRPPR.LOG_INFO.LastChangedDateTime)
                .GroupId = 10220
                ' Id 10222 minus 10219 gives Sequence 3.
                .Id = 10222
                .Name = PRPPR.LOG_INFO.LastChangedDateTime.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.DateTime
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 3
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{7DC49CD9-6725-4C33-BAEE-E60477D29A0C}"
                ' Key pairs LOG_INFO with LastChangedUser.
                .Key = String.Format("REL|{0}|{1}", PRPGR.LOG_INFO, PRPPR.LOG_INFO.LastChangedUser)
                .GroupId = 10220
                ' Id 10223 is the last LOG_INFO Id and stays below PURCHASE's 10230.
                .Id = 10223
                .Name = PRPPR.LOG_INFO.LastChangedUser.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.User
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                ' Sequence 4 is the last in LOG_INFO.
                .Sequence = 4
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{BEC38FA5-DAA2-4F5D-A385-55DAB9D06F21}"
                .Key = String.Format("REL|{0}|{1}", PRPGR.PURCHASE, PRPPR.PURCHASE.CreditLimit)
                ' PURCHASE reuses property names from SALES and DELIVERY, such as CreditLimit,
                ' Valuta, the PurchOrderEmail entries and the FTP entries. The group part of Key
                ' keeps them apart.
                .GroupId = 10230
                .Id = 10230
                .Name = PRPPR.PURCHASE.CreditLimit.ToString

                ' Decimal33 matches the SALES CreditLimit type, so both CreditLimit entries share
                ' a numeric type even though they are separate entries.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Decimal33
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 1
                ' Sequence restarts at 1 for PURCHASE.
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{55994DBE-ECE7-441B-A8CB-F1564ACE680D}"
                ' Key pairs PURCHASE with PaymentCondition.
                .Key = String.Format("REL|{0}|{1}", PRPGR.PURCHASE, PRPPR.PURCHASE.PaymentCondition)
                .GroupId = 10230
                ' Id 10231 with Sequence 2 keeps PURCHASE on the step Id minus 10229 equals
                ' Sequence up to Id 10237.
                .Id = 10231
                .Name = PRPPR.PURCHASE.PaymentCondition.ToString

                ' PaymentCondition is Decimal33 here, String in INVOICING_INFO and Text in
                ' TANKCLEANING_INVOICING, so each of the three entries must be read by its own
                ' DataType.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Decimal33
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 2
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{D3E0F7EF-7A8F-423C-8000-8068AB72C55D}"
                ' Key pairs PURCHASE with Valuta.
                .Key = String.Format("REL|{0}|{1}", PRPGR.PURCHASE, PRPPR.PURCHASE.Valuta)
                .GroupId = 10230
                ' Id 10232 minus 10229 gives Sequence 3.
                .Id = 10232
                .Name = PRPPR.PURCHASE.Valuta.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 3
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{B9A228BF-76F1-46BF-8253-5D593AF2F0FD}"
                ' Key pairs PURCHASE with PurchaseCommunicationType.
                .Key = String.Format("REL|{0}|{1}", PRPGR.PURCHASE, PRPPR.PURCHASE.PurchaseCommunicationType)
                .GroupId = 10230
                ' Id 10233 with Sequence 4 continues the one-by-one PURCHASE run.
                .Id = 10233
                .Name = PRPPR.PURCHASE.PurchaseCommunicationType.ToString

                ' Text is used for this entry, unlike the String DELIVERY entry of the same name.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Text
                ' The DELIVERY entry of the same name has Id 10961, data type String and an empty
                ' Description. This one uses Text and a resource Description. They are separate
                ' entries because group, KeyUid and Id all differ.
                .Description = My.Resources._1_by_email_2_manual_input_3_FT

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 4
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)


            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{7B37C0D0-3563-4ECB-9B12-5B6FA3826208}"
                ' Key pairs PURCHASE with PurchOrderEmailFrom.
                .Key = String.Format("REL|{0}|{1}", PRPGR.PURCHASE, PRPPR.PURCHASE.PurchOrderEmailFrom)
                .GroupId = 10230
                ' Ids 10234 to 10237 carry the four PurchOrderEmail entries with Sequence 5 to 8.
                ' For example, 10234 minus 10229 gives 5.
                .Id = 10234
                .Name = PRPPR.PURCHASE.PurchOrderEmailFrom.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 5
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{A89AB59D-9C61-43B2-9CE5-7955956508C0}"
                ' Key pairs PURCHASE with PurchOrderEmailTo.
                .Key = String.Format("REL|{0}|{1}", PRPGR.PURCHASE, PRPPR.PURCHASE.PurchOrderEmailTo)
                .GroupId = 10230
                ' Id 10235 minus 10229 gives Sequence 6.
                .Id = 10235
                .Name = PRPPR.PURCHASE.PurchOrderEmailTo.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 6
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{0CD8E2E1-29B3-4632-9770-D37B452B4551}"
                ' Key pairs PURCHASE with PurchOrderEmailcc.
                .Key = String.Format("REL|{0}|{1}", PRPGR.PURCHASE, PRPPR.PURCHASE.PurchOrderEmailcc)
                .GroupId = 10230
                ' Id 10236 minus 10229 gives Sequence 7.
                .Id = 10236
                .Name = PRPPR.PURCHASE.PurchOrderEmailcc.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 7
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{D08AE220-FCDA-47A2-8150-FBBDD1C9B9FD}"
                ' Key pairs PURCHASE with PurchOrderEmailbcc.
                .Key = String.Format("REL|{0}|{1}", PRPGR.PURCHASE, PRPPR.PURCHASE.PurchOrderEmailbcc)
                .GroupId = 10230
                ' Id 10237 ends the run where Sequence equals Id minus 10229. The next PURCHASE
                ' entry registered jumps to 10240.
                .Id = 10237
                .Name = PRPPR.PURCHASE.PurchOrderEmailbcc.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 8
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{1117C54F-2AEC-42B3-94E3-074D4201539C}"
                ' Key pairs PURCHASE with FTPPath.
                .Key = String.Format("REL|{0}|{1}", PRPGR.PURCHASE, PRPPR.PURCHASE.FTPPath)
                .GroupId = 10230
                ' FTPPath jumps to Id 10240 after 10237, while Sequence continues at 9.
                .Id = 10240
                .Name = PRPPR.PURCHASE.FTPPath.ToString

                ' FTPPath is String, as in the DELIVERY and INVOICING_INFO trios.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 9
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{40235E0E-9E10-4B88-B1B4-F62925577F65}"
                ' Key pairs PURCHASE with FTPUser.
                .Key = String.Format("REL|{0}|{1}", PRPGR.PURCHASE, PRPPR.PURCHASE.FTPUser)
                .GroupId = 10230
                ' Id 10241 with Sequence 10 keeps the step of one inside the FTP trio.
                .Id = 10241
                .Name = PRPPR.PURCHASE.FTPUser.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 10
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{45F4FDB6-BF5B-453D-A4D8-10F8961DF95A}"
                ' Key pairs PURCHASE with FTPPassword.
                .Key = String.Format("REL|{0}|{1}", PRPGR.PURCHASE, PRPPR.PURCHASE.FTPPassword)
                .GroupId = 10230
                ' Id 10242 closes the PURCHASE FTP trio, 10240 to 10242.
                .Id = 10242
                .Name = PRPPR.PURCHASE.FTPPassword.ToString

                ' Encrypted54 is shared by all three FTPPassword entries in this class.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Encrypted54
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 11
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************

            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{C2B9F382-4D16-4B8C-AC2B-5FC5F5A73FA6}"
                ' Key pairs PURCHASE with IdentificationUID.
                .Key = String.Format("REL|{0}|{1}", PRPGR.PURCHASE, PRPPR.PURCHASE.IdentificationUID)
                .GroupId = 10230
                ' Id 10243 is the highest PURCHASE Id, though two entries with lower Ids are still
                ' to be registered below.
                .Id = 10243
                .Name = PRPPR.PURCHASE.IdentificationUID.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                ' Sequence 12 follows FTPPassword's 11.
                .Sequence = 12
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{D59454E3-556D-4FC9-BE84-378F08DCD693}"
                ' Key pairs PURCHASE with ExportFormat.
                .Key = String.Format("REL|{0}|{1}", PRPGR.PURCHASE, PRPPR.PURCHASE.ExportFormat)
                .GroupId = 10230
                ' ExportFormat (10238) and IncludePrices (10239) are registered after
                ' IdentificationUID (10243) and get Sequence 13 and 14, so Id order and Sequence
                ' order differ in PURCHASE.
                .Id = 10238
                .Name = PRPPR.PURCHASE.ExportFormat.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                ' Sequence 13 places ExportFormat after IdentificationUID in display order,
                ' although its Id 10238 is lower.
                .Sequence = 13
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{6D1935E1-7634-4447-B6A5-8D5482A77B68}"
                ' Key pairs PURCHASE with IncludePrices.
                .Key = String.Format("REL|{0}|{1}", PRPGR.PURCHASE, PRPPR.PURCHASE.IncludePrices)
                .GroupId = 10230
                ' Id 10239 fills the last free slot before FTPPath's 10240, so PURCHASE Ids run
                ' without gaps from 10230 to 10243.
                .Id = 10239
                .Name = PRPPR.PURCHASE.IncludePrices.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                ' Sequence 14 is the last in PURCHASE. Sorting PURCHASE by Sequence puts 10238 and
                ' 10239 after 10243.
                .Sequence = 14
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{AE9DC4F3-A538-40C7-A912-DA2DC6A630FF}"
                ' Key pairs the EXTERNAL_LINKS group with ExternalId.
                .Key = String.Format("REL|{0}|{1}", PRPGR.EXTERNAL_LINKS, PRPPR.EXTERNAL_LINKS.ExternalId)
                ' GroupId 10300 opens EXTERNAL_LINKS; its entries use Ids 10300 to 10305.
                .GroupId = 10300
                .Id = 10300
                .Name = PRPPR.EXTERNAL_LINKS.ExternalId.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                ' Sequence restarts at 1 for EXTERNAL_LINKS.
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{029D2D16-8A76-45AE-BE43-27F485766013}"
                ' Key pairs EXTERNAL_LINKS with EclicId.
                .Key = String.Format("REL|{0}|{1}", PRPGR.EXTERNAL_LINKS, PRPPR.EXTERNAL_LINKS.EclicId)
                .GroupId = 10300
                ' Id 10301 with Sequence 2 follows ExternalId by one in both orders.
                .Id = 10301
                .Name = PRPPR.EXTERNAL_LINKS.EclicId.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 2
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{D535D9EB-CCA7-43CD-8EA9-2534D987D875}"
                ' Key pairs EXTERNAL_LINKS with EclicMasterVatId.
                .Key = String.Format("REL|{0}|{1}", PRPGR.EXTERNAL_LINKS, PRPPR.EXTERNAL_LINKS.EclicMasterVatId)
                .GroupId = 10300
                ' EclicMasterVatId has Id 10305 but Sequence 3, and is registered before MundoId,
                ' which has Id 10302 and Sequence 4.
                .Id = 10305
                .Name = PRPPR.EXTERNAL_LINKS.EclicMasterVatId.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 3
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{242431E4-1E96-4406-B508-807CDDFA3C99}"
                ' Key pairs EXTERNAL_LINKS with MundoId.
                .Key = String.Format("REL|{0}|{1}", PRPGR.EXTERNAL_LINKS, PRPPR.EXTERNAL_LINKS.MundoId)
                .GroupId = 10300
                ' Id 10302 fills the slot after EclicId's 10301. Sorted by Id, the group reads
                ' 10300 to 10305 with EclicMasterVatId last, while by Sequence it comes third.
                .Id = 10302
                .Name = PRPPR.EXTERNAL_LINKS.MundoId.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 4
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{FFB27161-3ED0-4181-A25E-852402B32FAC}"
                ' Key pairs EXTERNAL_LINKS with SalesLedgerCompanyCode.
                .Key = String.Format("REL|{0}|{1}", PRPGR.EXTERNAL_LINKS, PRPPR.EXTERNAL_LINKS.SalesLedgerCompanyCode)
                .GroupId = 10300
                ' Id 10303 with Sequence 5: here Sequence is Id minus 10298, one more than the
                ' step for ExternalId and EclicId, because EclicMasterVatId was slotted in at
                ' Sequence 3.
                .Id = 10303
                .Name = PRPPR.EXTERNAL_LINKS.SalesLedgerCompanyCode.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 5
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{47E07EB0-2661-488C-B410-D0F3C769374E}"
                ' Key pairs EXTERNAL_LINKS with CompanyGroupCode.
                .Key = String.Format("REL|{0}|{1}", PRPGR.EXTERNAL_LINKS, PRPPR.EXTERNAL_LINKS.CompanyGroupCode)
                .GroupId = 10300
                ' Id 10304 with Sequence 6 is the last EXTERNAL_LINKS entry registered.
                .Id = 10304
                .Name = PRPPR.EXTERNAL_LINKS.CompanyGroupCode.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 6
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{8D169CEA-8BE2-4768-86D5-F8B46E0179C6}"
                ' The group member is APP_SETTINGS while the property class is APPSETTINGS. Both
                ' are used as they stand.
                .Key = String.Format("REL|{0}|{1}", PRPGR.APP_SETTINGS, PRPPR.APPSETTINGS.ConfirmationEmail)
                ' GroupId 10400 holds a single entry in this class, ConfirmationEmail, with the
                ' same Id.
                .GroupId = 10400
                .Id = 10400
                .Name = PRPPR.APPSETTINGS.ConfirmationEmail.ToString

                ' ConfirmationEmail is typed String, like the other e-mail entries here.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{FE8619AB-982E-4EEC-A679-00479019A62E}"
                ' Key pairs the INVOICING_INFO group with VatCode.
                .Key = String.Format("REL|{0}|{1}", PRPGR.INVOICING_INFO, PRPPR.INVOICING_INFO.VatCode)
                ' GroupId 10500 opens INVOICING_INFO. Its Ids run up to 10555 with several gaps,
                ' while its Sequence values count from 1.
                .GroupId = 10500
                .Id = 10500
                .Name = PRPPR.INVOICING_INFO.VatCode.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                ' Sequence restarts at 1 for INVOICING_INFO.
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{EF880705-FE23-410F-8538-6A8302523D9D}"
                ' Key pairs INVOICING_INFO with VatType.
                .Key = String.Format("REL|{0}|{1}", PRPGR.INVOICING_INFO, PRPPR.INVOICING_INFO.VatType)
                .GroupId = 10500
                ' Id 10501 with Sequence 2 follows VatCode by one.
                .Id = 10501
                .Name = PRPPR.INVOICING_INFO.VatType.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 2
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************

            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{EDFFB6A6-A349-4303-8625-CE71C6E43257}"
                ' Key pairs INVOICING_INFO with UseRoundingSystem.
                .Key = String.Format("REL|{0}|{1}", PRPGR.INVOICING_INFO, PRPPR.INVOICING_INFO.UseRoundingSystem)
                .GroupId = 10500
                ' Id 10505 skips 10502 to 10504, which no entry in this class uses, while Sequence
                ' moves only from 2 to 3.
                .Id = 10505
                .Name = PRPPR.INVOICING_INFO.UseRoundingSystem.ToString

                ' UseRoundingSystem is typed String rather than Boolean, so its Value is text.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 3
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{65D6FC83-6901-499C-9C39-E6D50F5C3074}"
                ' Key pairs INVOICING_INFO with RoundingFactor.
                .Key = String.Format("REL|{0}|{1}", PRPGR.INVOICING_INFO, PRPPR.INVOICING_INFO.RoundingFactor)
                .GroupId = 10500
                ' Id 10506 follows UseRoundingSystem's 10505, keeping the two rounding entries
                ' next to each other.
                .Id = 10506
                .Name = PRPPR.INVOICING_INFO.RoundingFactor.ToString

                ' RoundingFactor is String, so a factor is held as text rather than in a numeric
                ' type.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 4
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{08F5D31E-A2F6-4614-B652-5633D7DCCFBF}"
                ' Key pairs INVOICING_INFO with InvoicePerOrder.
                .Key = String.Format("REL|{0}|{1}", PRPGR.INVOICING_INFO, PRPPR.INVOICING_INFO.InvoicePerOrder)
                .GroupId = 10500
                ' Id 10510 starts a new block of ten after 10506. Ids 10507 to 10509 are unused.
                .Id = 10510
                .Name = PRPPR.INVOICING_INFO.InvoicePerOrder.ToString

                ' InvoicePerOrder, InvoicePerColli, InvoiceCollection and MergeInvoice are all
                ' Boolean.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Boolean
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 5
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{AE31AF45-BAEF-40B2-B3FF-3995FE343146}"
                ' Key pairs INVOICING_INFO with InvoicePerColli.
                .Key = String.Format("REL|{0}|{1}", PRPGR.INVOICING_INFO, PRPPR.INVOICING_INFO.InvoicePerColli)
                .GroupId = 10500
                ' Id 10511 with Sequence 6 follows InvoicePerOrder by one in both orders.
                .Id = 10511
                .Name = PRPPR.INVOICING_INFO.InvoicePerColli.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Boolean
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 6
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{6599155A-9B39-46BA-A9AE-5AD0F8145067}"
                ' Key pairs INVOICING_INFO with InvoiceCollection.
                .Key = String.Format("REL|{0}|{1}", PRPGR.INVOICING_INFO, PRPPR.INVOICING_INFO.InvoiceCollection)
                .GroupId = 10500
                ' Id 10514 skips 10512 and 10513, which no entry here uses.
                .Id = 10514
                .Name = PRPPR.INVOICING_INFO.InvoiceCollection.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Boolean
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 7
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{2A8B9610-ED29-420F-B454-1C8AA1119160}"
                ' Key pairs INVOICING_INFO with MergeInvoice.
                .Key = String.Format("REL|{0}|{1}", PRPGR.INVOICING_INFO, PRPPR.INVOICING_INFO.MergeInvoice)
                .GroupId = 10500
                ' Id 10516 leaves 10515 open at this point; InvoicePeriod, registered next, takes
                ' it.
                .Id = 10516
                .Name = PRPPR.INVOICING_INFO.MergeInvoice.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Boolean
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                ' Sequence 8 places MergeInvoice before InvoicePeriod in display order, matching
                ' registration order rather than Id order.
                .Sequence = 8
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{E23616AC-8456-4559-95C1-7D9B170241FA}"
                ' Key pairs INVOICING_INFO with InvoicePeriod.
                .Key = String.Format("REL|{0}|{1}", PRPGR.INVOICING_INFO, PRPPR.INVOICING_INFO.InvoicePeriod)
                .GroupId = 10500
                ' InvoicePeriod (10515) is registered after MergeInvoice (10516). In
                ' INVOICING_INFO the Ids step in blocks (10500, 10505, 10510, 10514, 10520, ...)
                ' rather than one by one.
                .Id = 10515
                .Name = PRPPR.INVOICING_INFO.InvoicePeriod.ToString

                ' InvoicePeriod is String, so the period is held as text.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 9
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{2C6CFE05-E072-42A2-B1FB-0E6CF6F87D42}"
                ' Key pairs INVOICING_INFO with PaymentCondition.
                .Key = String.Format("REL|{0}|{1}", PRPGR.INVOICING_INFO, PRPPR.INVOICING_INFO.PaymentCondition)
                .GroupId = 10500
                ' Id 10520 opens the next block of ten, and Sequence 10 follows InvoicePeriod's 9.
                .Id = 10520
                .Name = PRPPR.INVOICING_INFO.PaymentCondition.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 10
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************

            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{C86F8ABC-E523-4025-BB0A-B24D48BF939D}"
                ' Key pairs INVOICING_INFO with MinRevenuePerDay.
                .Key = String.Format("REL|{0}|{1}", PRPGR.INVOICING_INFO, PRPPR.INVOICING_INFO.MinRevenuePerDay)
                .GroupId = 10500
                ' Id 10530 starts the cost block, which runs 10530 to 10532.
                .Id = 10530
                .Name = PRPPR.INVOICING_INFO.MinRevenuePerDay.ToString

                ' MinRevenuePerDay, TransportCost and FixTransportCost are the INVOICING_INFO
                ' entries typed Decimal33.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Decimal33
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 11
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{5761AB5C-6AF7-4210-9849-29388D54691C}"
                ' Key pairs INVOICING_INFO with TransportCost.
                .Key = String.Format("REL|{0}|{1}", PRPGR.INVOICING_INFO, PRPPR.INVOICING_INFO.TransportCost)
                .GroupId = 10500
                ' Id 10531 with Sequence 12 follows MinRevenuePerDay by one.
                .Id = 10531
                .Name = PRPPR.INVOICING_INFO.TransportCost.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Decimal33
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 12
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{58C7EB43-B282-4BFA-BD58-F300C856542E}"
                ' Key pairs INVOICING_INFO with FixTransportCost.
                .Key = String.Format("REL|{0}|{1}", PRPGR.INVOICING_INFO, PRPPR.INVOICING_INFO.FixTransportCost)
                .GroupId = 10500
                ' Id 10532 ends the cost block; the next INVOICING_INFO Id is 10540.
                .Id = 10532
                .Name = PRPPR.INVOICING_INFO.FixTransportCost.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Decimal33
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 13
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************

            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{6A0270DF-EDC6-4716-A77F-6ABACC18BC72}"
                ' Key pairs INVOICING_INFO with PickUp.
                .Key = String.Format("REL|{0}|{1}", PRPGR.INVOICING_INFO, PRPPR.INVOICING_INFO.PickUp)
                .GroupId = 10500
                ' Id 10540 opens a new block of ten, while Sequence continues at 14.
                .Id = 10540
                .Name = PRPPR.INVOICING_INFO.PickUp.ToString

                ' PickUp is Boolean, as is OrderCollection registered next.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Boolean
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 14
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************

            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{EB369CCE-DE62-4247-8425-42EFEB453112}"
                ' Key pairs INVOICING_INFO with OrderCollection.
                .Key = String.Format("REL|{0}|{1}", PRPGR.INVOICING_INFO, PRPPR.INVOICING_INFO.OrderCollection)
                .GroupId = 10500
                ' Id 10541 with Sequence 15 follows PickUp by one.
                .Id = 10541
                .Name = PRPPR.INVOICING_INFO.OrderCollection.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Boolean
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 15
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{D032539B-036D-4176-9CEC-32A7200EAAB0}"
                ' Key pairs INVOICING_INFO with BackOrderInfoWithInvoice.
                .Key = String.Format("REL|{0}|{1}", PRPGR.INVOICING_INFO, PRPPR.INVOICING_INFO.BackOrderInfoWithInvoice)
                .GroupId = 10500
                ' Id 10550 opens the block of ten that also holds the report number, last invoice
                ' date and the FTP trio.
                .Id = 10550
                .Name = PRPPR.INVOICING_INFO.BackOrderInfoWithInvoice.ToString

                ' BackOrderInfoWithInvoice is Boolean.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Boolean
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 16
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{3C477E82-C7D3-4B34-A40F-1F06EA1D78E7}"
                ' Key pairs INVOICING_INFO with InvoiceReportNumber.
                .Key = String.Format("REL|{0}|{1}", PRPGR.INVOICING_INFO, PRPPR.INVOICING_INFO.InvoiceReportNumber)
                .GroupId = 10500
                ' Id 10551 with Sequence 17 follows BackOrderInfoWithInvoice.
                .Id = 10551
                .Name = PRPPR.INVOICING_INFO.InvoiceReportNumber.ToString

                ' InvoiceReportNumber is one of the four entries in this class typed Integer,
                ' alongside ArticleDescriptionCode, CertificateId and the PARCEL ServerPort.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Integer
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 17
                ' Value starts at 0 here, and also for LastInvoiceDate below. Every other entry
                ' starts with an empty string, so code reading Value cannot assume a string for
                ' every entry.
                .Value = 0
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{ED8FFDD8-8862-4DC9-AF8B-F6FE94BAD5B3}"
                ' Key pairs INVOICING_INFO with LastInvoiceDate.
                .Key = String.Format("REL|{0}|{1}", PRPGR.INVOICING_INFO, PRPPR.INVOICING_INFO.LastInvoiceDate)
                .GroupId = 10500
                ' Id 10552 with Sequence 18 follows InvoiceReportNumber by one.
                .Id = 10552
                .Name = PRPPR.INVOICING_INFO.LastInvoiceDate.ToString

                ' LastInvoiceDate is DateTime, one of four DateTime entries here with
                ' CreationDateTime, LastChangedDateTime and LoginTokenValidUntil.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.DateTime
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 18
                .Value = 0
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{8BBF501C-B90A-4466-B927-CB5FB77FDA22}"
                ' Key pairs INVOICING_INFO with FTPPath.
                .Key = String.Format("REL|{0}|{1}", PRPGR.INVOICING_INFO, PRPPR.INVOICING_INFO.FTPPath)
                .GroupId = 10500
                ' Id 10553 starts the INVOICING_INFO FTP trio, 10553 to 10555.
                .Id = 10553
                .Name = PRPPR.INVOICING_INFO.FTPPath.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 10
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{3B56A756-A11D-49A9-8DBC-5659A521DDCC}"
                ' Key pairs INVOICING_INFO with FTPUser.
                .Key = String.Format("REL|{0}|{1}", PRPGR.INVOICING_INFO, PRPPR.INVOICING_INFO.FTPUser)
                .GroupId = 10500
                ' Id 10554 sits between FTPPath and FTPPassword.
                .Id = 10554
                .Name = PRPPR.INVOICING_INFO.FTPUser.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 11
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{BF283846-7BCD-4EAA-B78C-F91F9B94003B}"
                ' Key pairs INVOICING_INFO with FTPPassword.
                .Key = String.Format("REL|{0}|{1}", PRPGR.INVOICING_INFO, PRPPR.INVOICING_INFO.FTPPassword)
                .GroupId = 10500
                ' Id 10555 is the highest INVOICING_INFO Id.
                .Id = 10555
                .Name = PRPPR.INVOICING_INFO.FTPPassword.ToString

                ' Encrypted54 matches the DELIVERY and PURCHASE FTPPassword entries.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Encrypted54
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 12
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{FF509FEE-9F92-4F33-84E8-1AC9EAE1D44A}"
                ' Key pairs the WIUSE group with OESPriceBasedOnOEM, the first WIUSE entry.
                .Key = String.Format("REL|{0}|{1}", PRPGR.WIUSE, PRPPR.WIUSE.OESPriceBasedOnOEM)
                .GroupId = 10600
                ' In WIUSE, Sequence equals Id minus 10599: 10600 gives 1, 10611 gives 12 and
                ' 10617 gives 18.
                .Id = 10600
                .Name = PRPPR.WIUSE.OESPriceBasedOnOEM.ToString

                ' OESPriceBasedOnOEM is Boolean. Most WIUSE entries are Boolean, with a few String
                ' and Long ones further down.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Boolean
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                ' Sequence restarts at 1 for WIUSE.
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{0CD275C2-B2F1-47C7-8F78-B5A741765972}"
                ' Key pairs WIUSE with EnableInformex.
                .Key = String.Format("REL|{0}|{1}", PRPGR.WIUSE, PRPPR.WIUSE.EnableInformex)
                .GroupId = 10600
                ' Id 10601 minus 10599 gives Sequence 2.
                .Id = 10601
                .Name = PRPPR.WIUSE.EnableInformex.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Boolean
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 2
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{FCFBD9DA-7A8C-418A-98B5-39482BB263EB}"
                ' Key pairs WIUSE with CanOrder. DEVICES also has a CanOrder entry, with Id 15004.
                .Key = String.Format("REL|{0}|{1}", PRPGR.WIUSE, PRPPR.WIUSE.CanOrder)
                .GroupId = 10600
                ' Id 10602 minus 10599 gives Sequence 3.
                .Id = 10602
                .Name = PRPPR.WIUSE.CanOrder.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Boolean
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 3
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{7BB51AFC-4BD2-4CEA-BBAA-BB6081EAE845}"
                ' Key pairs WIUSE with HidePrices. DEVICES has its own HidePrices with Id 15005.
                .Key = String.Format("REL|{0}|{1}", PRPGR.WIUSE, PRPPR.WIUSE.HidePrices)
                .GroupId = 10600
                ' Id 10603 minus 10599 gives Sequence 4.
                .Id = 10603
                .Name = PRPPR.WIUSE.HidePrices.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Boolean
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 4
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{C67E169D-3D8D-455A-9E8C-53AAED593B2E}"
                ' Key pairs WIUSE with IsWACSCustomer.
                .Key = String.Format("REL|{0}|{1}", PRPGR.WIUSE, PRPPR.WIUSE.IsWACSCustomer)
                .GroupId = 10600
                ' Id 10604 minus 10599 gives Sequence 5.
                .Id = 10604
                .Name = PRPPR.WIUSE.IsWACSCustomer.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Boolean
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 5
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{2560C73A-A5B2-443B-9E21-B604AEF287F8}"
                ' Key pairs WIUSE with SingleBrand.
                .Key = String.Format("REL|{0}|{1}", PRPGR.WIUSE, PRPPR.WIUSE.SingleBrand)
                .GroupId = 10600
                ' Id 10605 minus 10599 gives Sequence 6.
                .Id = 10605
                .Name = PRPPR.WIUSE.SingleBrand.ToString

                ' SingleBrand is Boolean, while SingleBrandShortCode registered next is String.
                ' The flag and the code are two separate entries.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Boolean
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 6
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{E86E3966-EA7F-46DF-9FA9-A7E642D27BC4}"
                ' Key pairs WIUSE with SingleBrandShortCode.
                .Key = String.Format("REL|{0}|{1}", PRPGR.WIUSE, PRPPR.WIUSE.SingleBrandShortCode)
                .GroupId = 10600
                ' Id 10606 minus 10599 gives Sequence 7, so the short code sits right after the
                ' SingleBrand flag.
                .Id = 10606
                .Name = PRPPR.WIUSE.SingleBrandShortCode.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 7
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{E5223D34-E2C3-4535-9D54-0DB3DA8C9C75}"
                ' Key pairs WIUSE with OrderAtSpecificSupplier.
                .Key = String.Format("REL|{0}|{1}", PRPGR.WIUSE, PRPPR.WIUSE.OrderAtSpecificSupplier)
                .GroupId = 10600
                ' Id 10607 minus 10599 gives Sequence 8.
                .Id = 10607
                .Name = PRPPR.WIUSE.OrderAtSpecificSupplier.ToString

                ' OrderAtSpecificSupplier is Boolean, and SpecificSupplierId registered next is
                ' Long, so the flag and the supplier number are separate entries.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Boolean
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 8
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{5DD89A36-C108-4CA9-A3A9-241196CCC956}"
                ' Key pairs WIUSE with SpecificSupplierId.
                .Key = String.Format("REL|{0}|{1}", PRPGR.WIUSE, PRPPR.WIUSE.SpecificSupplierId)
                .GroupId = 10600
                ' Id 10608 minus 10599 gives Sequence 9.
                .Id = 10608
                .Name = PRPPR.WIUSE.SpecificSupplierId.ToString

                ' SpecificSupplierId is one of six entries here typed Long.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Long
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 9
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{71870098-B836-4393-9684-9DD329FE41C5}"
                ' Key pairs WIUSE with IsRenleTorCustomer.
                .Key = String.Format("REL|{0}|{1}", PRPGR.WIUSE, PRPPR.WIUSE.IsRenleTorCustomer)
                .GroupId = 10600
                ' Id 10609 minus 10599 gives Sequence 10.
                .Id = 10609
                .Name = PRPPR.WIUSE.IsRenleTorCustomer.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Boolean
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 10
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{92C22961-6290-446B-AB39-6A449A7C27AC}"
                ' Key pairs WIUSE with CategoryId.
                .Key = String.Format("REL|{0}|{1}", PRPGR.WIUSE, PRPPR.WIUSE.CategoryId)
                .GroupId = 10600
                ' Id 10610 minus 10599 gives Sequence 11.
                .Id = 10610
                .Name = PRPPR.WIUSE.CategoryId.ToString

                ' CategoryId is Long, like SpecificSupplierId above.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Long
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 11
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{7EF4EA99-511F-4504-B1CA-7EDF8FF84B17}"
                ' Key pairs WIUSE with CurrentVersion.
                .Key = String.Format("REL|{0}|{1}", PRPGR.WIUSE, PRPPR.WIUSE.CurrentVersion)
                .GroupId = 10600
                .Id = 10611
                .Name = PRPPR.WIUSE.CurrentVersion.ToString

                ' CurrentVersion is String, so a version is kept as text and not split into
                ' numbers.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 12
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{110D410D-8D11-43E1-A1C7-88E71FF3DD99}"
                ' Key pairs WIUSE with MultipleBrandSelection.
                .Key = String.Format("REL|{0}|{1}", PRPGR.WIUSE, PRPPR.WIUSE.MultipleBrandSelection)
                .GroupId = 10600
                ' Id 10612 minus 10599 gives Sequence 13.
                .Id = 10612
                .Name = PRPPR.WIUSE.MultipleBrandSelection.ToString

                ' MultipleBrandSelection is String, so a selection of several brands is held as
                ' one text value.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 13
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{A974E6E4-604B-492E-82D8-D6A810FF87C2}"
                ' Key pairs WIUSE with HidePriceLists, a separate entry from HidePrices with its
                ' own KeyUid and Id.
                .Key = String.Format("REL|{0}|{1}", PRPGR.WIUSE, PRPPR.WIUSE.HidePriceLists)
                .GroupId = 10600
                ' Id 10613 minus 10599 gives Sequence 14.
                .Id = 10613
                .Name = PRPPR.WIUSE.HidePriceLists.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Boolean
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 14
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{B9AA966C-6DAC-46EB-95CE-537F9108458A}"
                ' Key pairs WIUSE with CanDownloadReplacements.
                .Key = String.Format("REL|{0}|{1}", PRPGR.WIUSE, PRPPR.WIUSE.CanDownloadReplacements)
                .GroupId = 10600
                ' Id 10614 minus 10599 gives Sequence 15.
                .Id = 10614
                .Name = PRPPR.WIUSE.CanDownloadReplacements.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Boolean
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 15
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{8A9E6318-E1AA-4447-978E-2845BB6ADDFB}"
                ' Key pairs WIUSE with CanDownloadProperties.
                .Key = String.Format("REL|{0}|{1}", PRPGR.WIUSE, PRPPR.WIUSE.CanDownloadProperties)
                .GroupId = 10600
                ' Id 10615 minus 10599 gives Sequence 16.
                .Id = 10615
                .Name = PRPPR.WIUSE.CanDownloadProperties.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Boolean
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 16
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{D300EE38-0E1B-48ED-9993-9D3F16C3889C}"
                ' Key pairs WIUSE with ShowBrutoForExport.
                .Key = String.Format("REL|{0}|{1}", PRPGR.WIUSE, PRPPR.WIUSE.ShowBrutoForExport)
                .GroupId = 10600
                ' Id 10616 minus 10599 gives Sequence 17.
                .Id = 10616
                .Name = PRPPR.WIUSE.ShowBrutoForExport.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Boolean
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 17
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{6F4F170B-6389-45C5-9023-2ABE61D54935}"
                ' Key pairs WIUSE with WiuseLoginEMail, the last WIUSE entry.
                .Key = String.Format("REL|{0}|{1}", PRPGR.WIUSE, PRPPR.WIUSE.WiuseLoginEMail)
                .GroupId = 10600
                .Id = 10617
                .Name = PRPPR.WIUSE.WiuseLoginEMail.ToString

                ' WiuseLoginEMail is String, like the other e-mail entries in this class.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 18
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{178219B9-3234-46DF-88A2-9190F2DBE7A9}"
                ' Key pairs the INTERCOMPANY group with TargetCategory.
                .Key = String.Format("REL|{0}|{1}", PRPGR.INTERCOMPANY, PRPPR.INTERCOMPANY.TargetCategory)
                .GroupId = 10650
                ' In INTERCOMPANY, Sequence equals Id minus 10649: 10650 gives 1 and 10655 gives
                ' 6.
                .Id = 10650
                .Name = PRPPR.INTERCOMPANY.TargetCategory.ToString

                ' TargetCategory is Long, like the WIUSE CategoryId.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Long
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                ' Sequence restarts at 1 for INTERCOMPANY.
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{6AD4F37E-7EAB-4C02-8B9C-4E8CB545FCA3}"
                ' Key pairs INTERCOMPANY with MyUniqueId.
                .Key = String.Format("REL|{0}|{1}", PRPGR.INTERCOMPANY, PRPPR.INTERCOMPANY.MyUniqueId)
                .GroupId = 10650
                ' Id 10651 minus 10649 gives Sequence 2.
                .Id = 10651
                .Name = PRPPR.INTERCOMPANY.MyUniqueId.ToString

                ' MyUniqueId is String, so the identifier is held as text, not as a number.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 2
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{E0D3F7BE-9114-4136-A418-1FA4D7334E45}"
                ' Key pairs INTERCOMPANY with ICOrderLocationType, the first of four
                ' ICOrderLocation entries.
                .Key = String.Format("REL|{0}|{1}", PRPGR.INTERCOMPANY, PRPPR.INTERCOMPANY.ICOrderLocationType)
                .GroupId = 10650
                ' Id 10652 minus 10649 gives Sequence 3.
                .Id = 10652
                .Name = PRPPR.INTERCOMPANY.ICOrderLocationType.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 3
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{72FD825B-632A-4857-9DE1-443BDFF2490E}"
                ' Key pairs INTERCOMPANY with ICOrderLocationPath.
                .Key = String.Format("REL|{0}|{1}", PRPGR.INTERCOMPANY, PRPPR.INTERCOMPANY.ICOrderLocationPath)
                .GroupId = 10650
                ' Id 10653 minus 10649 gives Sequence 4.
                .Id = 10653
                .Name = PRPPR.INTERCOMPANY.ICOrderLocationPath.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 4
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{A1E72158-C5FF-445E-B85B-2CAA364BF75C}"
                ' Key pairs INTERCOMPANY with ICOrderLocationUser.
                .Key = String.Format("REL|{0}|{1}", PRPGR.INTERCOMPANY, PRPPR.INTERCOMPANY.ICOrderLocationUser)
                .GroupId = 10650
                ' Id 10654 minus 10649 gives Sequence 5.
                .Id = 10654
                .Name = PRPPR.INTERCOMPANY.ICOrderLocationUser.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 5
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{3D527600-5641-4381-9DD2-006162FAA27A}"
                ' Key pairs INTERCOMPANY with ICOrderLocationPassword, the last INTERCOMPANY
                ' entry.
                .Key = String.Format("REL|{0}|{1}", PRPGR.INTERCOMPANY, PRPPR.INTERCOMPANY.ICOrderLocationPassword)
                .GroupId = 10650
                ' Id 10655 is the highest INTERCOMPANY Id, well below SECURITY_INFO's 10700.
                .Id = 10655
                .Name = PRPPR.INTERCOMPANY.ICOrderLocationPassword.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 6
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{FC7AC94F-8C00-4AD6-911D-2C75926B022D}"
                ' Key pairs the SECURITY_INFO group with LoginAccount.
                .Key = String.Format("REL|{0}|{1}", PRPGR.SECURITY_INFO, PRPPR.SECURITY_INFO.LoginAccount)
                .GroupId = 10700
                ' In SECURITY_INFO, Sequence equals Id minus 10699: 10700 gives 1 and 10708 gives
                ' 9.
                .Id = 10700
                .Name = PRPPR.SECURITY_INFO.LoginAccount.ToString

                ' LoginAccount is String.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                ' Sequence restarts at 1 for SECURITY_INFO.
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{3B809BF2-BDBD-432D-A71D-E34B00859296}"
                ' Key pairs SECURITY_INFO with LoginPassword.
                .Key = String.Format("REL|{0}|{1}", PRPGR.SECURITY_INFO, PRPPR.SECURITY_INFO.LoginPassword)
                .GroupId = 10700
                ' Id 10701 minus 10699 gives Sequence 2.
                .Id = 10701
                .Name = PRPPR.SECURITY_INFO.LoginPassword.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 2
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{BD29F9E3-2F2B-4C24-8B35-B34724791ACA}"
                ' Key pairs SECURITY_INFO with LoginPasswordSalt.
                .Key = String.Format("REL|{0}|{1}", PRPGR.SECURITY_INFO, PRPPR.SECURITY_INFO.LoginPasswordSalt)
                .GroupId = 10700
                ' Id 10702 minus 10699 gives Sequence 3.
                .Id = 10702
                .Name = PRPPR.SECURITY_INFO.LoginPasswordSalt.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 3
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{815604F8-1017-4669-BA5F-D067A867D8B7}"
                ' Key pairs SECURITY_INFO with LoginPasswordIterration. The member name is used
                ' exactly as spelled, so Key and Name carry that spelling.
                .Key = String.Format("REL|{0}|{1}", PRPGR.SECURITY_INFO, PRPPR.SECURITY_INFO.LoginPasswordIterration)
                .GroupId = 10700
                ' Id 10703 minus 10699 gives Sequence 4.
                .Id = 10703
                .Name = PRPPR.SECURITY_INFO.LoginPasswordIterration.ToString

                ' LoginPasswordIterration is Long, the only numeric entry among the login entries.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Long
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 4
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{0A282429-217E-4D79-80B1-8B53D154B59B}"
                ' Key pairs SECURITY_INFO with LoginToken.
                .Key = String.Format("REL|{0}|{1}", PRPGR.SECURITY_INFO, PRPPR.SECURITY_INFO.LoginToken)
                .GroupId = 10700
                ' Id 10704 minus 10699 gives Sequence 5.
                .Id = 10704
                .Name = PRPPR.SECURITY_INFO.LoginToken.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 5
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{48308FF1-F790-4681-9F17-190BB0C63BC4}"
                ' Key pairs SECURITY_INFO with LoginTokenValidUntil.
                .Key = String.Format("REL|{0}|{1}", PRPGR.SECURITY_INFO, PRPPR.SECURITY_INFO.LoginTokenValidUntil)
                .GroupId = 10700
                ' Id 10705 minus 10699 gives Sequence 6, right after LoginToken.
                .Id = 10705
                .Name = PRPPR.SECURITY_INFO.LoginTokenValidUntil.ToString

                ' LoginTokenValidUntil is DateTime, the only DateTime entry outside LOG_INFO and
                ' INVOICING_INFO.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.DateTime
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 6
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{BBDC6246-0D89-4F11-87FC-ABFD3575C42F}"
                ' Key pairs SECURITY_INFO with ServerHost. PARCEL also has a ServerHost, with Id
                ' 11006, kept apart by the group part of Key.
                .Key = String.Format("REL|{0}|{1}", PRPGR.SECURITY_INFO, PRPPR.SECURITY_INFO.ServerHost)
                .GroupId = 10700
                ' Id 10706 minus 10699 gives Sequence 7.
                .Id = 10706
                .Name = PRPPR.SECURITY_INFO.ServerHost.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 7
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************



            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{09F986E4-305B-4882-A081-4529A3D2EDF0}"
                ' Key pairs SECURITY_INFO with PortNumber.
                .Key = String.Format("REL|{0}|{1}", PRPGR.SECURITY_INFO, PRPPR.SECURITY_INFO.PortNumber)
                .GroupId = 10700
                ' Id 10707 minus 10699 gives Sequence 8.
                .Id = 10707
                .Name = PRPPR.SECURITY_INFO.PortNumber.ToString

                ' PortNumber is Long here, while the PARCEL ServerPort entry is Integer, so the
                ' two port entries do not share a type.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Long
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 8
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{112CE981-6D44-48AA-B3DF-E59FB4A43D92}"
                ' Key pairs SECURITY_INFO with HostPath, the last SECURITY_INFO entry.
                .Key = String.Format("REL|{0}|{1}", PRPGR.SECURITY_INFO, PRPPR.SECURITY_INFO.HostPath)
                .GroupId = 10700
                ' Id 10708 is the highest SECURITY_INFO Id.
                .Id = 10708
                .Name = PRPPR.SECURITY_INFO.HostPath.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 9
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{51F6FF27-47AD-42FF-A008-3152C70AE5E5}"
                ' Key pairs the DEVICES group with BaudRate.
                .Key = String.Format("REL|{0}|{1}", PRPGR.DEVICES, PRPPR.DEVICES.BaudRate)
                ' GroupId 15000 opens DEVICES, well above the 10000 to 13000 groups. PartNumber,
                ' registered later in this group, is the entry whose Id equals this GroupId.
                .GroupId = 15000
                ' This group is registered and sequenced in property-name order, not Id order.
                ' BaudRate has Id 15011 but Sequence 1, and PartNumber has Id 15000 but Sequence
                ' 10, so sorting by Sequence and sorting by Id give different lists.
                .Id = 15011
                .Name = PRPPR.DEVICES.BaudRate.ToString

                ' Every DEVICES entry is typed String, including the serial-port settings such as
                ' BaudRate, Databits, Parity and StopBit.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{87B1238E-B89E-4DCD-A615-B2ABF8B4E902}"
                ' Key pairs DEVICES with CanOrder.
                .Key = String.Format("REL|{0}|{1}", PRPGR.DEVICES, PRPPR.DEVICES.CanOrder)
                .GroupId = 15000
                ' Id 15004 with Sequence 2. In DEVICES the Ids follow no order across
                ' registrations, so each entry's Id must be read from its own block.
                .Id = 15004
                .Name = PRPPR.DEVICES.CanOrder.ToString

                ' CanOrder and HidePrices are typed String in DEVICES but Boolean in WIUSE. Code
                ' reading either one must go by that entry's own DataType.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 2
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{D730B9FD-10B9-4750-84AC-DADA2CFB5DFC}"
                ' Key pairs DEVICES with CommunicationProtocol.
                .Key = String.Format("REL|{0}|{1}", PRPGR.DEVICES, PRPPR.DEVICES.CommunicationProtocol)
                .GroupId = 15000
                ' Id 15003 with Sequence 3, placed before CommunicationType because of name order,
                ' not Id order.
                .Id = 15003
                .Name = PRPPR.DEVICES.CommunicationProtocol.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 3
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{B0967F65-4848-4DE8-839E-1DEC8E7CEB3B}"
                ' Key pairs DEVICES with CommunicationType.
                .Key = String.Format("REL|{0}|{1}", PRPGR.DEVICES, PRPPR.DEVICES.CommunicationType)
                .GroupId = 15000
                ' Id 15002 is lower than CommunicationProtocol's 15003, yet Sequence 4 puts it
                ' after that entry.
                .Id = 15002
                .Name = PRPPR.DEVICES.CommunicationType.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 4
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{6834AAEC-C940-4A85-8E93-E34267F117B0}"
                ' Key pairs DEVICES with ComPort.
                .Key = String.Format("REL|{0}|{1}", PRPGR.DEVICES, PRPPR.DEVICES.ComPort)
                .GroupId = 15000
                ' Id 15010 with Sequence 5. ComPort sorts after CommunicationType because the
                ' names are compared letter by letter: m comes before P when case is ignored.
                .Id = 15010
                .Name = PRPPR.DEVICES.ComPort.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 5
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{FA851A19-47B0-4E77-86FB-313C669EF979}"
                ' Key pairs DEVICES with Databits.
                .Key = String.Format("REL|{0}|{1}", PRPGR.DEVICES, PRPPR.DEVICES.Databits)
                .GroupId = 15000
                ' Id 15012 with Sequence 6. The serial-port entries take Ids 15010 to 15014.
                .Id = 15012
                .Name = PRPPR.DEVICES.Databits.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 6
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{C2D66547-8AB6-477B-906E-35E648157471}"
                ' Key pairs DEVICES with Gateway.
                .Key = String.Format("REL|{0}|{1}", PRPGR.DEVICES, PRPPR.DEVICES.Gateway)
                .GroupId = 15000
                ' Id 15006 with Sequence 7.
                .Id = 15006
                .Name = PRPPR.DEVICES.Gateway.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 7
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{C4BF784C-65E6-4FC3-A6D0-2A346AB7D6A6}"
                ' Key pairs DEVICES with HidePrices.
                .Key = String.Format("REL|{0}|{1}", PRPGR.DEVICES, PRPPR.DEVICES.HidePrices)
                .GroupId = 15000
                ' Id 15005 with Sequence 8.
                .Id = 15005
                .Name = PRPPR.DEVICES.HidePrices.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 8
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{4A5A3B6F-ADC6-4B11-8F3D-053C234554DB}"
                ' Key pairs DEVICES with Parity.
                .Key = String.Format("REL|{0}|{1}", PRPGR.DEVICES, PRPPR.DEVICES.Parity)
                .GroupId = 15000
                ' Id 15013 with Sequence 9. Parity comes before PartNumber in name order because i
                ' comes before t.
                .Id = 15013
                .Name = PRPPR.DEVICES.Parity.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 9
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{3EEED994-8E80-4B97-B72A-944E8E00321A}"
                ' Key pairs DEVICES with PartNumber.
                .Key = String.Format("REL|{0}|{1}", PRPGR.DEVICES, PRPPR.DEVICES.PartNumber)
                .GroupId = 15000
                ' Id 15000 equals GroupId, yet Sequence 10 places PartNumber near the end of the
                ' group's display order.
                .Id = 15000
                .Name = PRPPR.DEVICES.PartNumber.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 10
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{A1FED42B-4A1C-4B80-A8BA-CDE423A0163A}"
                ' Key pairs DEVICES with SerialNr.
                .Key = String.Format("REL|{0}|{1}", PRPGR.DEVICES, PRPPR.DEVICES.SerialNr)
                .GroupId = 15000
                ' Id 15001 with Sequence 11.
                .Id = 15001
                .Name = PRPPR.DEVICES.SerialNr.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 11
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{18ECE3DC-E031-4C30-A35D-2D086F4A44C1}"
                ' Key pairs DEVICES with StopBit.
                .Key = String.Format("REL|{0}|{1}", PRPGR.DEVICES, PRPPR.DEVICES.StopBit)
                .GroupId = 15000
                ' Id 15014 closes the serial-port run 15010 to 15014. No entry in this class uses
                ' 15007 to 15009 or 15015 to 15019.
                .Id = 15014
                .Name = PRPPR.DEVICES.StopBit.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 12
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{6989C7C3-499C-4079-9CA3-9D43F2E568D7}"
                ' Key pairs DEVICES with WindowsPrinterName, the last DEVICES entry.
                .Key = String.Format("REL|{0}|{1}", PRPGR.DEVICES, PRPPR.DEVICES.WindowsPrinterName)
                .GroupId = 15000
                ' Id 15020 is the highest DEVICES Id, and Sequence 13 is the last.
                .Id = 15020
                .Name = PRPPR.DEVICES.WindowsPrinterName.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 13
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{DA0F78DC-532F-417D-ABC9-4B2C7AC6B1A3}"
                ' The property part comes from PRPPR.ExternalDevices, written in mixed case, while
                ' the group part is PRPGR.EXTERNAL_DEVICES. Both are used as they stand.
                .Key = String.Format("REL|{0}|{1}", PRPGR.EXTERNAL_DEVICES, PRPPR.ExternalDevices.TargetThriftEndpoint)
                ' EXTERNAL_DEVICES has a single entry, with Id 10 above its GroupId 16000.
                .GroupId = 16000
                .Id = 16010
                .Name = PRPPR.ExternalDevices.TargetThriftEndpoint.ToString

                ' TargetThriftEndpoint is String, so the endpoint is held as one text value.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{67F27FF9-A046-430C-8F12-0BD30837685B}"
                ' Key pairs the ORDERINPUT_INFORMATION group with ArticleDescriptionCode, the only
                ' entry in GroupId 17000.
                .Key = String.Format("REL|{0}|{1}", PRPGR.ORDERINPUT_INFORMATION, PRPPR.ORDERINPUT_INFORMATION.ArticleDescriptionCode)
                .GroupId = 17000
                ' Id 17010 lies 10 above its GroupId, the same offset as the single
                ' EXTERNAL_DEVICES entry.
                .Id = 17010
                .Name = PRPPR.ORDERINPUT_INFORMATION.ArticleDescriptionCode.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Integer
                ' Description is a resource string rather than a literal, so its text can vary
                ' with the UI culture.
                .Description = My.Resources._1_or_2_or_3_Article_Descriptio

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{9C3D4D1E-AF0E-4712-A34A-CB7F79ACF7AD}"
                ' Key pairs the CERTIFICATEN group with CertificateId, the only entry in GroupId
                ' 18000.
                .Key = String.Format("REL|{0}|{1}", PRPGR.CERTIFICATEN, PRPPR.CERTIFICATEN.CertificateId)
                .GroupId = 18000
                ' Id 18000 equals the GroupId.
                .Id = 18000
                .Name = PRPPR.CERTIFICATEN.CertificateId.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Integer
                ' Description is a resource string rather than a literal, so its text can vary
                ' with the UI culture.
                .Description = My.Resources.Certificate_Id

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{E0C4EE42-3DEE-4FCB-B2DE-44B3E739955D}"
                ' Key pairs the SUPPLIER group with SupplierShortCode, the only entry in GroupId
                ' 20010.
                .Key = String.Format("REL|{0}|{1}", PRPGR.SUPPLIER, PRPPR.SUPPLIER.SupplierShortCode)
                .GroupId = 20010
                ' Id 20010 equals the GroupId, and Sequence 1 is the group's only position.
                .Id = 20010
                .Name = PRPPR.SUPPLIER.SupplierShortCode.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{F2FDF56D-E2B3-48F8-B573-4508E130A1F5}"
                ' Key pairs the TRUCK group with CustomId. TRAILER registers a CustomId of its
                ' own, with Id 30019.
                .Key = String.Format("REL|{0}|{1}", PRPGR.TRUCK, PRPPR.TRUCK.CustomId)
                .GroupId = 30008
                ' Both truck Ids lie above GroupId 30008, and they are sequenced in reverse:
                ' CustomId 30017 is Sequence 1 and LicensePlate 30016 is Sequence 2.
                .Id = 30017
                .Name = PRPPR.TRUCK.CustomId.ToString

                ' Both TRUCK entries are String.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{C5C9CD5A-BAC7-4E3F-85E7-ECC8DCF7016B}"
                ' Key pairs TRUCK with LicensePlate. VEHICLE and TRAILER each register a
                ' LicensePlate under their own group.
                .Key = String.Format("REL|{0}|{1}", PRPGR.TRUCK, PRPPR.TRUCK.LicensePlate)
                .GroupId = 30008
                ' Id 30016 is lower than CustomId's 30017 but has Sequence 2.
                .Id = 30016
                .Name = PRPPR.TRUCK.LicensePlate.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 2
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{467AC8EE-1FD9-447B-8FA8-D35001CA9BD6}"
                ' Key pairs the VEHICLE group with LicensePlate.
                .Key = String.Format("REL|{0}|{1}", PRPGR.VEHICLE, PRPPR.VEHICLE.LicensePlate)
                .GroupId = 30100
                ' In VEHICLE, Sequence equals Id minus 30099: 30100 gives 1 and 30103 gives 4.
                .Id = 30100
                .Name = PRPPR.VEHICLE.LicensePlate.ToString

                ' Every VEHICLE entry is typed String, including CO2.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{01C6EA6A-E2E2-4C55-AF38-5451ABA00E41}"
                ' Key pairs VEHICLE with VIN.
                .Key = String.Format("REL|{0}|{1}", PRPGR.VEHICLE, PRPPR.VEHICLE.VIN)
                .GroupId = 30100
                ' Id 30101 minus 30099 gives Sequence 2.
                .Id = 30101
                .Name = PRPPR.VEHICLE.VIN.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 2
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{677BD275-D50E-4CC6-B7DF-A416B23903A6}"
                ' Key pairs VEHICLE with CO2.
                .Key = String.Format("REL|{0}|{1}", PRPGR.VEHICLE, PRPPR.VEHICLE.CO2)
                .GroupId = 30100
                ' Id 30102 minus 30099 gives Sequence 3.
                .Id = 30102
                .Name = PRPPR.VEHICLE.CO2.ToString

                ' CO2 is String, so any figure it holds is text rather than a number.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 3
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{4E65A8E1-2C88-4995-A0EC-F768D1855E0D}"
                ' Key pairs VEHICLE with Classification, the last VEHICLE entry.
                .Key = String.Format("REL|{0}|{1}", PRPGR.VEHICLE, PRPPR.VEHICLE.Classification)
                .GroupId = 30100
                ' Id 30103 is the highest VEHICLE Id.
                .Id = 30103
                .Name = PRPPR.VEHICLE.Classification.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 4
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{8B0FA79A-B39C-456E-A5B1-5A5510E4C9EF}"
                ' Key pairs the TRAILER group with CustomId.
                .Key = String.Format("REL|{0}|{1}", PRPGR.TRAILER, PRPPR.TRAILER.CustomId)
                .GroupId = 30009
                ' TRAILER follows the same pattern as TRUCK: CustomId 30019 first and LicensePlate
                ' 30018 second, under GroupId 30009. The VEHICLE group 30100 is registered between
                ' the two.
                .Id = 30019
                .Name = PRPPR.TRAILER.CustomId.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{8E47AFE7-8811-4694-B19E-0B08CB66ED2A}"
                ' Key pairs TRAILER with LicensePlate.
                .Key = String.Format("REL|{0}|{1}", PRPGR.TRAILER, PRPPR.TRAILER.LicensePlate)
                .GroupId = 30009
                ' Id 30018 is lower than TRAILER's CustomId Id 30019, mirroring TRUCK's 30016 and
                ' 30017.
                .Id = 30018
                .Name = PRPPR.TRAILER.LicensePlate.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 2
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{DAE5688D-556F-490D-8639-0D0154EF3606}"
                ' Key pairs the TANKCLEANING_INVOICING group with ElectronicInvoice.
                .Key = String.Format("REL|{0}|{1}", PRPGR.TANKCLEANING_INVOICING, PRPPR.TANKCLEANING_INVOICING.ElectronicInvoice)
                ' GroupId 30600 opens TANKCLEANING_INVOICING. Its first seven entries are
                ' registered in alphabetical order of their names, and FreeQuantity and
                ' WeighQuantity come after them with Ids 30607 and 30608.
                .GroupId = 30600
                ' Id 30603 with Sequence 1. Sequence here follows name order, not Id.
                .Id = 30603
                .Name = PRPPR.TANKCLEANING_INVOICING.ElectronicInvoice.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Boolean
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{42D0B636-FA37-47A5-B824-4B96CF9FD4EE}"
                ' Key pairs TANKCLEANING_INVOICING with ElectronicInvoiceEmail.
                .Key = String.Format("REL|{0}|{1}", PRPGR.TANKCLEANING_INVOICING, PRPPR.TANKCLEANING_INVOICING.ElectronicInvoiceEmail)
                .GroupId = 30600
                ' Id 30604 with Sequence 2 follows ElectronicInvoice by one.
                .Id = 30604
                .Name = PRPPR.TANKCLEANING_INVOICING.ElectronicInvoiceEmail.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 2
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{64F2BD33-2A61-4CBB-8D15-5A5711F34784}"
                ' Key pairs TANKCLEANING_INVOICING with InGroup.
                .Key = String.Format("REL|{0}|{1}", PRPGR.TANKCLEANING_INVOICING, PRPPR.TANKCLEANING_INVOICING.InGroup)
                .GroupId = 30600
                ' Id 30601 with Sequence 3.
                .Id = 30601
                .Name = PRPPR.TANKCLEANING_INVOICING.InGroup.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 3
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{B0558F3D-B653-4B11-970A-B14729004B00}"
                ' Key pairs TANKCLEANING_INVOICING with PaymentCondition.
                .Key = String.Format("REL|{0}|{1}", PRPGR.TANKCLEANING_INVOICING, PRPPR.TANKCLEANING_INVOICING.PaymentCondition)
                .GroupId = 30600
                ' Id 30605 with Sequence 4.
                .Id = 30605
                .Name = PRPPR.TANKCLEANING_INVOICING.PaymentCondition.ToString

                ' PaymentCondition and PaymentDays are the two Text entries in this group.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Text
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 4
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{9AC1D0DA-DD02-43EB-87FC-5F9086FAE545}"
                ' Key pairs TANKCLEANING_INVOICING with PaymentDays.
                .Key = String.Format("REL|{0}|{1}", PRPGR.TANKCLEANING_INVOICING, PRPPR.TANKCLEANING_INVOICING.PaymentDays)
                .GroupId = 30600
                ' Id 30606 with Sequence 5 follows PaymentCondition by one.
                .Id = 30606
                .Name = PRPPR.TANKCLEANING_INVOICING.PaymentDays.ToString

                ' PaymentDays is Text, not a numeric type, so a day count is held as text.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Text
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 5
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{DA1C36FD-3E05-4AC7-98C9-FE3E0B361D59}"
                ' Key pairs TANKCLEANING_INVOICING with PercentageDiscount.
                .Key = String.Format("REL|{0}|{1}", PRPGR.TANKCLEANING_INVOICING, PRPPR.TANKCLEANING_INVOICING.PercentageDiscount)
                .GroupId = 30600
                ' Id 30602 with Sequence 6.
                .Id = 30602
                .Name = PRPPR.TANKCLEANING_INVOICING.PercentageDiscount.ToString

                ' PercentageDiscount is String, so a percentage is held as text rather than
                ' Decimal33.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 6
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{DBC3675D-0113-4B47-8ACE-EA80262FA216}"
                ' Key pairs TANKCLEANING_INVOICING with QuantityDiscount.
                .Key = String.Format("REL|{0}|{1}", PRPGR.TANKCLEANING_INVOICING, PRPPR.TANKCLEANING_INVOICING.QuantityDiscount)
                .GroupId = 30600
                ' QuantityDiscount has the group's lowest Id, 30600, but Sequence 7, so in this
                ' group Sequence does not follow Id.
                .Id = 30600
                .Name = PRPPR.TANKCLEANING_INVOICING.QuantityDiscount.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 7
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{1502DD7A-CDB0-4C33-99AA-7E943CF819C0}"
                ' Key pairs TANKCLEANING_INVOICING with FreeQuantity.
                .Key = String.Format("REL|{0}|{1}", PRPGR.TANKCLEANING_INVOICING, PRPPR.TANKCLEANING_INVOICING.FreeQuantity)
                .GroupId = 30600
                ' Id 30607 with Sequence 8. From here Id and Sequence step together again.
                .Id = 30607
                .Name = PRPPR.TANKCLEANING_INVOICING.FreeQuantity.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                ' Description gives the text layout expected in Value: an article id, then its
                ' free quantity, with fields split by | and entries split by #. Two articles, 1001
                ' with 2 free and 1002 with 1 free, written in this pattern read 1001|2|#|1002|1#.
                .Description = "Syntax: [ARTICLE_ID 1]|[FREE QUANTITY 1]|#|[ARTICLE_ID 2]|[FREE QUANTITY 2]#..."

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 8
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{636E67B8-63D1-4586-A983-8AB96C1EABE2}"
                ' Key pairs TANKCLEANING_INVOICING with WeighQuantity, the last entry of this
                ' group.
                .Key = String.Format("REL|{0}|{1}", PRPGR.TANKCLEANING_INVOICING, PRPPR.TANKCLEANING_INVOICING.WeighQuantity)
                .GroupId = 30600
                ' Id 30608 with Sequence 9 is the highest in both orders.
                .Id = 30608
                .Name = PRPPR.TANKCLEANING_INVOICING.WeighQuantity.ToString

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                ' Each rule in this layout has five fields: rest-load article id, minimum
                ' quantity, maximum quantity, article id to add, and quantity. One rule in this
                ' pattern reads 500|0|100|501|1|#|.
                .Description = "Syntax: [ARTICLE_ID RESTLOAD 1]|[MIN QUANTITY 1]|[MAX QUANTITY 1]|[ARTICLE_ID TO ADD 1]|[QUANTITY 1]|#|[ARTICLE_ID RESTLOAD 2]|[MIN QUANTITY 2]||[MAX QUANTITY 2]|[ARTICLE_ID TO ADD 2]|[QUANTITY 2]|#|..."

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 9
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{FA9C7C5E-B33F-4A22-B798-0F99798E8FE1}"
                ' Key pairs the REPORTING group with the Reporting property member. Key still
                ' comes from the members even though Name below comes from a resource.
                .Key = String.Format("REL|{0}|{1}", PRPGR.REPORTING, PRPPR.REPORTING.Reporting)
                ' REPORTING (10800) is registered after the 30000-range groups, another place
                ' where registration order does not follow GroupId.
                .GroupId = 10800
                .Id = 10800
                ' Name comes from a resource string here, unlike the groups above where it is the
                ' property member's text. My.Resources resolves strings for the current UI
                ' culture, so Name can differ between installations while Key and KeyUid stay the
                ' same.
                .Name = My.Resources._00_Reporting

                ' The first REPORTING entry is Boolean, while Report_1 to Report_5 are String.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Boolean
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{EB96F8ED-03BB-48C1-BD9F-FFAA99703967}"
                ' Key pairs REPORTING with Report_1.
                .Key = String.Format("REL|{0}|{1}", PRPGR.REPORTING, PRPPR.REPORTING.Report_1)
                .GroupId = 10800
                ' Ids 10801 to 10805 run with Sequence 2 to 6, so Sequence equals Id minus 10799.
                ' For example, 10803 gives 4.
                .Id = 10801
                ' The numeric prefix in each resource member name used for Name in the REPORTING,
                ' PARCEL, UBL, EIFSTOCK and RETOUR_INFORMATION groups is one less than that
                ' entry's Sequence; here 01 goes with Sequence 2. Changing a Sequence does not
                ' change the resource name.
                .Name = My.Resources._01_Report_1

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 2
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{339EA101-79C9-4109-8672-BD1C1C4469B2}"
                ' Key pairs REPORTING with Report_2.
                .Key = String.Format("REL|{0}|{1}", PRPGR.REPORTING, PRPPR.REPORTING.Report_2)
                .GroupId = 10800
                ' Id 10802 minus 10799 gives Sequence 3.
                .Id = 10802
                .Name = My.Resources._02_Report_2

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 3
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{F8723336-C35C-47C9-BE1C-4316904DD48A}"
                ' Key pairs REPORTING with Report_3.
                .Key = String.Format("REL|{0}|{1}", PRPGR.REPORTING, PRPPR.REPORTING.Report_3)
                .GroupId = 10800
                ' Id 10803 minus 10799 gives Sequence 4.
                .Id = 10803
                .Name = My.Resources._03_Report_3

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 4
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{5EFC42C3-1F1B-419A-8037-D250D82C44C4}"
                ' Key pairs REPORTING with Report_4.
                .Key = String.Format("REL|{0}|{1}", PRPGR.REPORTING, PRPPR.REPORTING.Report_4)
                .GroupId = 10800
                ' Id 10804 minus 10799 gives Sequence 5.
                .Id = 10804
                .Name = My.Resources._04_Report_4

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 5
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{EB1C1ADA-ED74-47C3-960E-868AE2EA7036}"
                ' Key pairs REPORTING with Report_5, the last REPORTING entry.
                .Key = String.Format("REL|{0}|{1}", PRPGR.REPORTING, PRPPR.REPORTING.Report_5)
                .GroupId = 10800
                ' Id 10805 is the highest REPORTING Id.
                .Id = 10805
                .Name = My.Resources._05_Report_5

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 6
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{D6E8A4E8-F0AA-4183-83C6-35F82F87E7C2}"
                ' Key pairs the PARCEL group with LabelType.
                .Key = String.Format("REL|{0}|{1}", PRPGR.PARCEL, PRPPR.PARCEL.LabelType)
                ' GroupId 11000 opens PARCEL. Its Ids run 11000 to 11011 with no gaps, although
                ' two of them are registered out of Id order.
                .GroupId = 11000
                .Id = 11000
                ' Name comes from a resource, as in REPORTING, so it can differ by UI culture
                ' while Key stays fixed.
                .Name = My.Resources._00_Label_type

                ' LabelType is Text, the only PARCEL entry of that type.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Text
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{8577E11B-F4CB-426F-9991-80F31AF7D50C}"
                ' Key pairs PARCEL with Account.
                .Key = String.Format("REL|{0}|{1}", PRPGR.PARCEL, PRPPR.PARCEL.Account)
                .GroupId = 11000
                ' Id 11001 with Sequence 2 follows LabelType by one.
                .Id = 11001
                .Name = My.Resources._01_Account

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 2
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{968C217E-32A8-4830-8544-F60273834A08}"
                ' Key pairs PARCEL with Password.
                .Key = String.Format("REL|{0}|{1}", PRPGR.PARCEL, PRPPR.PARCEL.Password)
                .GroupId = 11000
                ' Id 11002 with Sequence 3.
                .Id = 11002
                .Name = My.Resources._02_Password

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 3
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{DFC5670A-D732-4670-9069-8782EF4FB913}"
                ' Key pairs PARCEL with UserId. EMPLOYEE also has a UserId, with Id 10001, under
                ' its own group.
                .Key = String.Format("REL|{0}|{1}", PRPGR.PARCEL, PRPPR.PARCEL.UserId)
                .GroupId = 11000
                ' Id 11004 with Sequence 4 skips 11003, which ServerPort takes further down.
                .Id = 11004
                .Name = My.Resources._03_UserId

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 4
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{6C6A9D20-826D-4407-8957-952E7D53A463}"
                ' Key pairs PARCEL with ServerHost.
                .Key = String.Format("REL|{0}|{1}", PRPGR.PARCEL, PRPPR.PARCEL.ServerHost)
                .GroupId = 11000
                ' Id 11006 with Sequence 5 skips 11005, which ServerPath takes further down.
                .Id = 11006
                .Name = My.Resources._04_Server_host

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 5
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{95A6BD6D-7C12-49FD-81DA-18307BEA191D}"
                ' Key pairs PARCEL with ServerPort.
                .Key = String.Format("REL|{0}|{1}", PRPGR.PARCEL, PRPPR.PARCEL.ServerPort)
                .GroupId = 11000
                ' ServerPort has Id 11003 but Sequence 6, while UserId above has Id 11004 and
                ' Sequence 4. Id order and display order differ in this group.
                .Id = 11003
                .Name = My.Resources._05_Server_port

                ' ServerPort is Integer, the only numeric PARCEL entry.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.Integer
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 6
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{0488B8DB-D475-481C-81D0-36980626C287}"
                ' Key pairs PARCEL with ServerPath.
                .Key = String.Format("REL|{0}|{1}", PRPGR.PARCEL, PRPPR.PARCEL.ServerPath)
                .GroupId = 11000
                ' Id 11005 with Sequence 7. From here on PARCEL Ids are registered in rising order
                ' again.
                .Id = 11005
                .Name = My.Resources._06_Server_path

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 7
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{ABA303FB-4DA4-4A29-AA88-E3CAD57E5AB0}"
                ' Key pairs PARCEL with APIKey.
                .Key = String.Format("REL|{0}|{1}", PRPGR.PARCEL, PRPPR.PARCEL.APIKey)
                .GroupId = 11000
                ' Id 11007 with Sequence 8: from this entry onward Sequence equals Id minus 10999,
                ' up to 11011.
                .Id = 11007
                .Name = My.Resources._07_API_Key

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 8
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{DDCD4A31-E58B-471D-A3C4-C5077975EEAE}"
                ' Key pairs PARCEL with ClientCode.
                .Key = String.Format("REL|{0}|{1}", PRPGR.PARCEL, PRPPR.PARCEL.ClientCode)
                .GroupId = 11000
                ' Id 11008 minus 10999 gives Sequence 9.
                .Id = 11008
                .Name = My.Resources._08_Client_code

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 9
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{2A54E7AB-CAB9-49C6-8F3D-B6CB57F8DFE0}"
                ' Key pairs PARCEL with AgencyCode.
                .Key = String.Format("REL|{0}|{1}", PRPGR.PARCEL, PRPPR.PARCEL.AgencyCode)
                .GroupId = 11000
                ' Id 11009 minus 10999 gives Sequence 10.
                .Id = 11009
                .Name = My.Resources._09_Agency_code

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 10
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{31588163-82EF-4DB6-8695-D487660A2653}"
                ' Key pairs PARCEL with TourCode.
                .Key = String.Format("REL|{0}|{1}", PRPGR.PARCEL, PRPPR.PARCEL.TourCode)
                .GroupId = 11000
                ' Id 11010 minus 10999 gives Sequence 11.
                .Id = 11010
                .Name = My.Resources._10_Tour_code

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 11
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{5D58B7A5-7781-4814-B729-823E32F759C6}"
                ' Key pairs PARCEL with DocumentPath, the last PARCEL entry.
                .Key = String.Format("REL|{0}|{1}", PRPGR.PARCEL, PRPPR.PARCEL.DocumentPath)
                .GroupId = 11000
                ' Id 11011 is the highest PARCEL Id.
                .Id = 11011
                .Name = My.Resources._11_Document_path

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 12
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************


            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{3A5FCBD2-A667-4E5E-93AB-642CA746C658}"
                ' Key pairs the UBL group with IdentificationSchemeId.
                .Key = String.Format("REL|{0}|{1}", PRPGR.UBL, PRPPR.UBL.IdentificationSchemeId)
                .GroupId = 11100
                ' In UBL, Sequence equals Id minus 11099: 11100 gives 1 and 11103 gives 4.
                .Id = 11100
                .Name = My.Resources._00_Identification_scheme_id

                ' Every UBL entry is String, both the scheme ids and the values.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{86617FFF-FA16-411D-9D0E-9CC62C8DCBA0}"
                ' Key pairs UBL with IdentificationValue, which sits after IdentificationSchemeId
                ' in both Id and Sequence order.
                .Key = String.Format("REL|{0}|{1}", PRPGR.UBL, PRPPR.UBL.IdentificationValue)
                .GroupId = 11100
                ' Id 11101 minus 11099 gives Sequence 2.
                .Id = 11101
                .Name = My.Resources._01_Identification_value

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 2
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{A10D9B30-ED6A-4AE6-B850-B6104F989C96}"
                ' Key pairs UBL with EndpointSchemeId.
                .Key = String.Format("REL|{0}|{1}", PRPGR.UBL, PRPPR.UBL.EndpointSchemeId)
                .GroupId = 11100
                ' Id 11102 minus 11099 gives Sequence 3.
                .Id = 11102
                .Name = My.Resources._02_Endpoint_scheme_id

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 3
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{46A37E10-5F79-4442-91D7-09A27BC6E3B6}"
                ' Key pairs UBL with EndpointValue, the last UBL entry.
                .Key = String.Format("REL|{0}|{1}", PRPGR.UBL, PRPPR.UBL.EndpointValue)
                .GroupId = 11100
                ' Id 11103 is the highest UBL Id.
                .Id = 11103
                .Name = My.Resources._03_Endpoint_value

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 4
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{7525ABA0-868F-4DE3-A5C8-CCAFB00AAE94}"
                ' Key pairs the EIFSTOCK group with DllName.
                .Key = String.Format("REL|{0}|{1}", PRPGR.EIFSTOCK, PRPPR.EIFSTOCK.DllName)
                ' GroupId 12000 opens EIFSTOCK. Its Ids use 12000 to 12005 and 12010 to 12014.
                .GroupId = 12000
                .Id = 12000
                .Name = My.Resources._00_dll_name

                ' Every EIFSTOCK entry is String.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{6117B9C4-B509-4B5E-BB95-C46DE40544D8}"
                ' Key pairs EIFSTOCK with UserName.
                .Key = String.Format("REL|{0}|{1}", PRPGR.EIFSTOCK, PRPPR.EIFSTOCK.UserName)
                .GroupId = 12000
                ' Id 12001 minus 11999 gives Sequence 2.
                .Id = 12001
                .Name = My.Resources._01_user_name

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 2
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{2C7BCAFC-22F4-4381-A692-2EE00BEED5CA}"
                ' Key pairs EIFSTOCK with PassWord. The member name is used as spelled, including
                ' the capital W.
                .Key = String.Format("REL|{0}|{1}", PRPGR.EIFSTOCK, PRPPR.EIFSTOCK.PassWord)
                .GroupId = 12000
                .Id = 12002
                ' PARCEL also uses a resource named _02_Password for its Name, so two entries can
                ' show the same Name while their Keys differ.
                .Name = My.Resources._02_Password

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 3
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{6FB76CA7-BB65-481A-BD10-02CC77850741}"
                ' Key pairs EIFSTOCK with EndpointStock.
                .Key = String.Format("REL|{0}|{1}", PRPGR.EIFSTOCK, PRPPR.EIFSTOCK.EndpointStock)
                .GroupId = 12000
                ' Id 12003 minus 11999 gives Sequence 4.
                .Id = 12003
                .Name = My.Resources._03_endpoint_stock

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 4
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{7D5ED741-FEED-47DD-929F-240ABF50A29D}"
                ' Key pairs EIFSTOCK with EndpointAuth.
                .Key = String.Format("REL|{0}|{1}", PRPGR.EIFSTOCK, PRPPR.EIFSTOCK.EndpointAuth)
                .GroupId = 12000
                ' Id 12004 minus 11999 gives Sequence 5.
                .Id = 12004
                .Name = My.Resources._04_endpoint_auth

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 5
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{F7E3DD5A-3370-403C-9EA7-0406171ECF89}"
                ' Key pairs EIFSTOCK with SupportedBrands.
                .Key = String.Format("REL|{0}|{1}", PRPGR.EIFSTOCK, PRPPR.EIFSTOCK.SupportedBrands)
                .GroupId = 12000
                ' Id 12005 ends the first EIFSTOCK run. No entry in this class uses 12006 to
                ' 12009.
                .Id = 12005
                .Name = My.Resources._05_supported_brands

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 6
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{2FF1B1CE-9801-4598-9414-8033D90EEEBE}"
                ' Key pairs EIFSTOCK with ExtraParameter1, the first of five extra-parameter
                ' entries.
                .Key = String.Format("REL|{0}|{1}", PRPGR.EIFSTOCK, PRPPR.EIFSTOCK.ExtraParameter1)
                .GroupId = 12000
                ' Sequence equals Id minus 11999 throughout this group: 12000 gives 1, 12005 gives
                ' 6 and 12010 gives 11. That is why the Sequence jumps from 6 to 11 here.
                .Id = 12010
                .Name = My.Resources._10_Extra_parameter_1

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 11
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                ' Key pairs EIFSTOCK with ExtraParameter2.
                .KeyUid = "{070C7DAB-3228-4B6E-8747-8FBFC9CD527D}"
                .Key = String.Format("REL|{0}|{1}", PRPGR.EIFSTOCK, PRPPR.EIFSTOCK.ExtraParameter2)
                .GroupId = 12000
                ' Id 12011 minus 11999 gives Sequence 12.
                .Id = 12011
                .Name = My.Resources._11_Extra_parameter_2

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 12
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{3092B1DB-88FB-48AF-91AD-0690BD1B4EF9}"
                ' Key pairs EIFSTOCK with ExtraParameter3.
                .Key = String.Format("REL|{0}|{1}", PRPGR.EIFSTOCK, PRPPR.EIFSTOCK.ExtraParameter3)
                .GroupId = 12000
                ' Id 12012 minus 11999 gives Sequence 13.
                .Id = 12012
                .Name = My.Resources._12_Extra_parameter_3

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 13
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{85C054BD-ECEE-4942-B858-EBE1EAD0A197}"
                ' Key pairs EIFSTOCK with ExtraParameter4.
                .Key = String.Format("REL|{0}|{1}", PRPGR.EIFSTOCK, PRPPR.EIFSTOCK.ExtraParameter4)
                .GroupId = 12000
                ' Id 12013 minus 11999 gives Sequence 14.
                .Id = 12013
                .Name = My.Resources._13_Extra_parameter_4

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 14
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{5ED8315D-D561-4BA1-BD2C-BE8FE9DE5390}"
                ' Key pairs EIFSTOCK with ExtraParameter5, the last EIFSTOCK entry.
                .Key = String.Format("REL|{0}|{1}", PRPGR.EIFSTOCK, PRPPR.EIFSTOCK.ExtraParameter5)
                .GroupId = 12000
                ' Id 12014 is the highest EIFSTOCK Id, and Sequence 15 the last.
                .Id = 12014
                .Name = My.Resources._14_Extra_parameter_5

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 15
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{8BE69BC4-5628-4C56-935E-71135F556121}"
                ' Key pairs the RETOUR_INFORMATION group with ClaimPeriod.
                .Key = String.Format("REL|{0}|{1}", PRPGR.RETOUR_INFORMATION, PRPPR.RETOUR_INFORMATION.ClaimPeriod)
                ' GroupId 13000 opens RETOUR_INFORMATION, the last group registered in this
                ' constructor. Its three entries use Ids 13000 to 13002.
                .GroupId = 13000
                .Id = 13000
                .Name = My.Resources._00_Claim_period

                ' ClaimPeriod is String, so the period is held as text.
                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)

            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{4E0BA206-A893-4153-B331-0FED30616D5D}"
                ' Key pairs RETOUR_INFORMATION with RetourEmailTo.
                .Key = String.Format("REL|{0}|{1}", PRPGR.RETOUR_INFORMATION, PRPPR.RETOUR_INFORMATION.RetourEmailTo)
                .GroupId = 13000
                ' RetourEmailTo has Id 13002 and Sequence 2, while TransportConditions below has
                ' Id 13001 and Sequence 3.
                .Id = 13002
                .Name = My.Resources._01_Retour_email_to

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 2
                .Value = ""
            End With
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)
            '*********************************************************************
            '*********************************************************************
            'PropertyInfoType.new
            '*********************************************************************
            oPropertyInfoType = New TPRPPropertyInfoType


            With oPropertyInfoType
                .KeyUid = "{1037807E-C22C-46EF-8EC3-30DFE8CCEC72}"
                ' Key pairs RETOUR_INFORMATION with TransportConditions.
                .Key = String.Format("REL|{0}|{1}", PRPGR.RETOUR_INFORMATION, PRPPR.RETOUR_INFORMATION.TransportConditions)
                .GroupId = 13000
                ' Id 13001 is registered last, so sorting this group by Id puts
                ' TransportConditions between ClaimPeriod and RetourEmailTo.
                .Id = 13001
                .Name = My.Resources._02_Transport_conditions

                .DataType = NorvaTo.ENUMS.TPRPPropertyDataTypeEnum.String
                .Description = ""

                .DefaultInd = "F"
                .DefaultValue = New Byte() {}

                .DomainShortCode = "REL"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = Nothing
                .IsObsolete = False
                .Sequence = 3
                .Value = ""
            End With
            ' This is the last AddPPropertyInfo call. The constructor has no further steps after
            ' it, so every REL entry is registered by the time New returns.
            Me.AddPPropertyInfo(oPropertyInfoType.KeyUid, oPropertyInfoType)


        End Sub


    End Class

End Namespace
