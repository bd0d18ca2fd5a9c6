Imports NorvaTo.ENUMS
Imports NorvaTo.TYPES

Namespace TYPES
    ''' <summary>
    ''' Holds the fixed set of "ART" property descriptions. Every instance registers the same
    ''' entries in the base collection, keyed by KeyUid.
    ''' </summary>
    Public Class TARTPropertyDescriptionType
        Inherits [PROPERTY].TPRPPropertyDescriptionType


        ''' <summary>
        ''' Builds the whole catalogue in one pass. Each block fills one TPRPPropertyInfoType and
        ''' hands it to AddPPropertyInfo before the next block starts.
        ''' </summary>
        Public Sub New()
            ' The base part must exist before any entry is added through AddPPropertyInfo. In VB
            ' an explicit MyBase.New call has to be the first statement.
            MyBase.New()
            ' A new instance is created for every entry, so no two registered entries are the same
            ' object.
            Dim wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            ' The With block evaluates wPropertyInfo once and sends every dotted assignment up to
            ' End With to that one object. Each later block repeats the pattern with its own new
            ' instance, so the fields written here stay on this first entry and are not carried
            ' over to later ones.
            With wPropertyInfo
                ' The entry is registered under this literal. Changing it registers the same
                ' property under a different key.
                .KeyUid = "{537A5050-231D-46A0-B60C-9047FED2AD23}"
                ' String.Format writes an enum by its member name, not its number. This key reads
                ' "ART|STOCK_INFORMATION|QuantityInStock". Renaming either enum member changes the
                ' key text.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.STOCK_INFORMATION, ENUMS.PRP.ART.PRPPR.STOCK_INFORMATION.QuantityInStock)
                ' Stock figures share GroupId 10000, and their Ids count up from that number.
                .GroupId = 10000
                ' Id is set separately from GroupId, even though both are 10000 here. Across the
                ' eight stock entries, each Id from 10000 to 10007 is used exactly once, but the
                ' entries are not registered in Id order.
                .Id = 10000
                ' Name comes from the same enum member as the last part of Key. One rename changes
                ' both together, and they stay consistent with each other.
                .Name = ENUMS.PRP.ART.PRPPR.STOCK_INFORMATION.QuantityInStock.ToString
                ' Stock figures are whole numbers here, including the stock value entries below.
                .DataType = TPRPPropertyDataTypeEnum.Integer
                ' An empty Description is usual for the early groups. From the container group at
                ' 30100 onward, many entries read their text from My.Resources instead, and only
                ' those entries carry description text.
                .Description = ""
                ' The c suffix makes this a Char literal, not a one-character String. DefaultInd
                ' takes three values in this constructor: "F" for entries without a default, "T"
                ' on QuantityPerPackage, and "1" on MinimumOrderQuantity and Multiply.
                .DefaultInd = "F"c
                ' Entries with DefaultInd "F" pair it with an empty array here. Only
                ' QuantityPerPackage, MinimumOrderQuantity and Multiply set DefaultValueObject
                ' instead.
                .DefaultValue = {}
                ' DomainShortCode and the "ART|" prefix of Key are two separate literals. They
                ' agree in every block here, but editing one does not change the other, so both
                ' must be changed together to keep an entry's domain and key in step.
                .DomainShortCode = "ART"
                ' Flagset1 is 0 in every block of this constructor, so no entry is registered with
                ' any flag bit set.
                .Flagset1 = 0
                ' IsChecked starts False on every entry registered here. Nothing in this
                ' constructor sets it to True.
                .IsChecked = False
                ' IsMandatory is given as an empty String here and in most blocks. The
                ' pick-to-light indicator and scanner entries assign the Char "F" instead, so this
                ' field receives one of two different forms depending on the entry.
                .IsMandatory = ""
                ' Every block that assigns IsObsolete assigns False, so this constructor registers
                ' no entry as obsolete.
                .IsObsolete = False
                ' Sequence runs from 1 to 8 over the stock entries in the order they are
                ' registered, independent of their Ids.
                .Sequence = 1
                ' Value starts as an empty String on nearly every entry. QuantityPerPackage starts
                ' at the number 1 and MinimumOrderQuantity at 0, so the same field receives both
                ' text and numbers across the catalogue.
                .Value = ""
            End With
            ' The entry's own KeyUid is passed as the key, so the registered key and the value's
            ' KeyUid always match.
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            ' A fresh object is created before the next block. Without this New, the following
            ' With block would write over the fields of the object just passed to
            ' AddPPropertyInfo, because the variable would still point at that object.
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                ' Each KeyUid literal in this constructor is a different GUID string. If a block
                ' is copied and keeps its old KeyUid, an already used key is passed to
                ' AddPPropertyInfo a second time.
                .KeyUid = "{30FECF1A-C4F4-4AE8-A283-497E20770927}"
                ' With STOCK_INFORMATION as the group part and QuantityReserved as the property
                ' part, this produces "ART|STOCK_INFORMATION|QuantityReserved".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.STOCK_INFORMATION, ENUMS.PRP.ART.PRPPR.STOCK_INFORMATION.QuantityReserved)
                .GroupId = 10000
                ' 10001 is GroupId 10000 plus 1. The first four stock entries count up by one in
                ' registration order: 10000, 10001, 10002, 10003.
                .Id = 10001
                .Name = ENUMS.PRP.ART.PRPPR.STOCK_INFORMATION.QuantityReserved.ToString
                ' Reserved quantity uses the Integer data type, like every other entry of group
                ' 10000.
                .DataType = TPRPPropertyDataTypeEnum.Integer
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                ' QuantityReserved takes Sequence 2, directly after QuantityInStock's 1.
                .Sequence = 2
                .Value = ""
            End With
            ' Registration follows End With, so KeyUid and every other field are already filled in
            ' when AddPPropertyInfo receives the entry.
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{21924BB2-FE80-4397-AB0F-569AB4F72B12}"
                ' Key evaluates to "ART|STOCK_INFORMATION|MinStock".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.STOCK_INFORMATION, ENUMS.PRP.ART.PRPPR.STOCK_INFORMATION.MinStock)
                .GroupId = 10000
                ' 10002 is the third Id of the unbroken run 10000 to 10003 that the first four
                ' stock entries use.
                .Id = 10002
                .Name = ENUMS.PRP.ART.PRPPR.STOCK_INFORMATION.MinStock.ToString
                .DataType = TPRPPropertyDataTypeEnum.Integer
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                ' MinStock is the third stock entry, so it takes Sequence 3.
                .Sequence = 3
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{62026602-71D6-499A-B677-A1FCAE634265}"
                ' Key evaluates to "ART|STOCK_INFORMATION|MaxStock". MinStock and MaxStock share
                ' the group part and differ only in the property part.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.STOCK_INFORMATION, ENUMS.PRP.ART.PRPPR.STOCK_INFORMATION.MaxStock)
                .GroupId = 10000
                ' 10003 ends the unbroken run of Ids. The next block jumps ahead to 10007.
                .Id = 10003
                .Name = ENUMS.PRP.ART.PRPPR.STOCK_INFORMATION.MaxStock.ToString
                .DataType = TPRPPropertyDataTypeEnum.Integer
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 4
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            ' Id and Sequence are set independently. This entry has Id 10007 but Sequence 5, and
            ' Ids 10004 to 10006 go to the three entries that follow with Sequences 6 to 8.
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{0A13AF36-E1F0-42D1-9ED8-74203DD2D552}"
                ' Key evaluates to "ART|STOCK_INFORMATION|InOrder".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.STOCK_INFORMATION, ENUMS.PRP.ART.PRPPR.STOCK_INFORMATION.InOrder)
                .GroupId = 10000
                .Id = 10007
                .Name = ENUMS.PRP.ART.PRPPR.STOCK_INFORMATION.InOrder.ToString
                ' InOrder uses Integer like the other stock counts in this group.
                .DataType = TPRPPropertyDataTypeEnum.Integer
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 5
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            ' Id steps back to 10004 here while Sequence goes on from 5 to 6. Neither number is
            ' derived from the position of the block in this constructor.
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{AFD83001-FB04-43F7-A543-F2A0024853EE}"
                ' Key evaluates to "ART|STOCK_INFORMATION|ForecastStock".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.STOCK_INFORMATION, ENUMS.PRP.ART.PRPPR.STOCK_INFORMATION.ForecastStock)
                .GroupId = 10000
                .Id = 10004
                .Name = ENUMS.PRP.ART.PRPPR.STOCK_INFORMATION.ForecastStock.ToString
                ' The forecast uses the same Integer type as the stock figures registered before
                ' it.
                .DataType = TPRPPropertyDataTypeEnum.Integer
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 6
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{222107BD-04BA-439F-A0C6-44E5EA8CEEC1}"
                ' Key evaluates to "ART|STOCK_INFORMATION|AverageStockValue".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.STOCK_INFORMATION, ENUMS.PRP.ART.PRPPR.STOCK_INFORMATION.AverageStockValue)
                .GroupId = 10000
                ' 10005 sits between ForecastStock's 10004 and TotalStockValue's 10006, filling
                ' the range that InOrder skipped when it took 10007.
                .Id = 10005
                .Name = ENUMS.PRP.ART.PRPPR.STOCK_INFORMATION.AverageStockValue.ToString
                .DataType = TPRPPropertyDataTypeEnum.Integer
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 7
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{1655717C-3D13-4CD7-8771-3CA0D5905CAB}"
                ' Key evaluates to "ART|STOCK_INFORMATION|TotalStockValue". This is the last entry
                ' of the stock group.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.STOCK_INFORMATION, ENUMS.PRP.ART.PRPPR.STOCK_INFORMATION.TotalStockValue)
                .GroupId = 10000
                ' With 10006 used here, every Id from 10000 to 10007 appears once in group 10000.
                ' They are registered in the order 10000, 10001, 10002, 10003, 10007, 10004,
                ' 10005, 10006.
                .Id = 10006
                .Name = ENUMS.PRP.ART.PRPPR.STOCK_INFORMATION.TotalStockValue.ToString
                .DataType = TPRPPropertyDataTypeEnum.Integer
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 8
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            ' General article data starts a new group at 20000. Sequence restarts at 1 because it
            ' counts within a group.
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{A707D4C8-1181-493B-A268-6EC2C43D49AB}"
                ' Key evaluates to "ART|ARTICLE_GENERAL|Image". This is the first key whose group
                ' part is ARTICLE_GENERAL.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.ARTICLE_GENERAL, ENUMS.PRP.ART.PRPPR.ARTICLE_GENERAL.Image)
                .GroupId = 20000
                ' Id 20000 equals the GroupId, as the first entry does in most groups of this
                ' constructor. CTW, DIBO, DIBO_I, EFTCO and GRONINGER_I are the groups whose first
                ' Id differs from the GroupId.
                .Id = 20000
                .Name = ENUMS.PRP.ART.PRPPR.ARTICLE_GENERAL.Image.ToString
                ' The Image data type is also assigned to PurchaseAccount, SalesAccount, the four
                ' ARTICLE entries, the two cleaning program entries, EftcoCodeCleaningProgram and
                ' most EFTCO entries, not only to this picture entry.
                .DataType = TPRPPropertyDataTypeEnum.Image
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 1
                .Value = ""

            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{DDAA52CE-D6C2-4540-AAFB-541173CDF067}"
                ' Key evaluates to "ART|ARTICLE_GENERAL|Height".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.ARTICLE_GENERAL, ENUMS.PRP.ART.PRPPR.ARTICLE_GENERAL.Height)
                .GroupId = 20000
                ' Ids in this group skip from 20000 to 20005. Height, Length and Width take 20005
                ' to 20007 and Weight takes 20011.
                .Id = 20005
                .Name = ENUMS.PRP.ART.PRPPR.ARTICLE_GENERAL.Height.ToString
                ' Height, Length and Width all use Integer, the same type the stock figures use.
                .DataType = TPRPPropertyDataTypeEnum.Integer
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 2
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{6E033C03-C21F-48D8-8A4C-DFB1CDE7B0EA}"
                ' Key evaluates to "ART|ARTICLE_GENERAL|Length".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.ARTICLE_GENERAL, ENUMS.PRP.ART.PRPPR.ARTICLE_GENERAL.Length)
                .GroupId = 20000
                ' 20006 follows Height's 20005 directly.
                .Id = 20006
                .Name = ENUMS.PRP.ART.PRPPR.ARTICLE_GENERAL.Length.ToString
                .DataType = TPRPPropertyDataTypeEnum.Integer
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                ' Sequence goes up by one per block in this group regardless of the Id gaps.
                ' Length is Sequence 3, while its Id is 20006.
                .Sequence = 3
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{7D558756-74D9-4656-BD68-14D6378FCF77}"
                ' Key evaluates to "ART|ARTICLE_GENERAL|Width".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.ARTICLE_GENERAL, ENUMS.PRP.ART.PRPPR.ARTICLE_GENERAL.Width)
                .GroupId = 20000
                ' Width ends the run 20005 to 20007. Weight then jumps to 20011.
                .Id = 20007
                .Name = ENUMS.PRP.ART.PRPPR.ARTICLE_GENERAL.Width.ToString
                .DataType = TPRPPropertyDataTypeEnum.Integer
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 4
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{462DFB40-622E-45CA-86B3-20F3779959EE}"
                ' Key evaluates to "ART|ARTICLE_GENERAL|Weight".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.ARTICLE_GENERAL, ENUMS.PRP.ART.PRPPR.ARTICLE_GENERAL.Weight)
                .GroupId = 20000
                .Id = 20011
                .Name = ENUMS.PRP.ART.PRPPR.ARTICLE_GENERAL.Weight.ToString
                ' Weight is Integer, not Decimal like the throughput figures of group 10100.
                .DataType = TPRPPropertyDataTypeEnum.Integer
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                ' Weight continues Sequence at 5, even though its Id skipped from 20007 to 20011.
                .Sequence = 5
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{775F0E48-C8CE-45BC-A45E-75F42256870C}"
                ' Key evaluates to "ART|ARTICLE_GENERAL|HSCode".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.ARTICLE_GENERAL, ENUMS.PRP.ART.PRPPR.ARTICLE_GENERAL.HSCode)
                .GroupId = 20000
                ' From Weight on, the Ids run 20011 to 20016 without a gap, through Multiply.
                .Id = 20012
                .Name = ENUMS.PRP.ART.PRPPR.ARTICLE_GENERAL.HSCode.ToString
                ' The HS code is held as a list of wide strings, not a number.
                .DataType = TPRPPropertyDataTypeEnum.WideStringList
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 6
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{36A12D74-305D-486B-A499-5CBB31073911}"
                ' Key evaluates to "ART|ARTICLE_GENERAL|CountryOfOrigin".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.ARTICLE_GENERAL, ENUMS.PRP.ART.PRPPR.ARTICLE_GENERAL.CountryOfOrigin)
                .GroupId = 20000
                .Id = 20013
                .Name = ENUMS.PRP.ART.PRPPR.ARTICLE_GENERAL.CountryOfOrigin.ToString
                ' Country of origin uses the same WideStringList type as HSCode, the entry just
                ' before it.
                .DataType = TPRPPropertyDataTypeEnum.WideStringList
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 7
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{F784895A-8E34-43E9-938E-A86601621FD2}"
                ' Key evaluates to "ART|ARTICLE_GENERAL|QuantityPerPackage".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.ARTICLE_GENERAL, ENUMS.PRP.ART.PRPPR.ARTICLE_GENERAL.QuantityPerPackage)
                .GroupId = 20000
                ' 20014 is the first ARTICLE_GENERAL entry that is registered with a default.
                .Id = 20014
                .Name = ENUMS.PRP.ART.PRPPR.ARTICLE_GENERAL.QuantityPerPackage.ToString
                ' The Integer type matches the numeric default 1 assigned below.
                .DataType = TPRPPropertyDataTypeEnum.Integer
                .Description = ""

                ' This is one of the few entries with a real default. DefaultInd is "T", the
                ' default goes into DefaultValueObject instead of DefaultValue, and Value starts
                ' at the same 1.
                .DefaultInd = "T"c
                ' DefaultValueObject receives the number 1 here. The next two entries assign 1 and
                ' True to the same property, so it receives values of different types across
                ' entries.
                .DefaultValueObject = 1
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 8
                .Value = 1
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{8EB7A2F9-DB44-4A74-8C8C-30A781610BD7}"
                ' Key evaluates to "ART|ARTICLE_GENERAL|MinimumOrderQuantity".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.ARTICLE_GENERAL, ENUMS.PRP.ART.PRPPR.ARTICLE_GENERAL.MinimumOrderQuantity)
                .GroupId = 20000
                ' 20015 follows QuantityPerPackage's 20014 directly.
                .Id = 20015
                .Name = ENUMS.PRP.ART.PRPPR.ARTICLE_GENERAL.MinimumOrderQuantity.ToString
                .DataType = TPRPPropertyDataTypeEnum.Integer
                .Description = ""

                ' The default of 1 is set through DefaultValueObject, and DefaultValue is left
                ' untouched here. DefaultInd carries "1" rather than the "F" used by entries
                ' without a default.
                .DefaultInd = "1"c
                ' The default object is 1, the same value QuantityPerPackage uses.
                .DefaultValueObject = 1
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 9
                ' Value starts at 0 here while DefaultValueObject is 1, so the starting value and
                ' the default of this entry differ at registration. QuantityPerPackage starts both
                ' at 1.
                .Value = 0
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)


            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{5E6F1190-0DDA-4462-8474-EC2F0305BF33}"
                ' Key evaluates to "ART|ARTICLE_GENERAL|Multiply".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.ARTICLE_GENERAL, ENUMS.PRP.ART.PRPPR.ARTICLE_GENERAL.Multiply)
                .GroupId = 20000
                ' 20016 ends the run that began at Weight. The next Id used in this group is
                ' 20020.
                .Id = 20016
                .Name = ENUMS.PRP.ART.PRPPR.ARTICLE_GENERAL.Multiply.ToString
                ' Multiply is the first Boolean entry in the constructor, and its default True is
                ' held in DefaultValueObject.
                .DataType = TPRPPropertyDataTypeEnum.Boolean
                .Description = ""

                ' A Boolean default is stored as the object True through DefaultValueObject. The
                ' same DefaultInd "1" is used as for MinimumOrderQuantity.
                .DefaultInd = "1"c
                ' True here is a Boolean literal, while the two entries before assign the number 1
                ' to the same property.
                .DefaultValueObject = True
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 10
                ' Value is an empty String, even though the entry is Boolean with a default of
                ' True. Only the default carries a Boolean value at registration.
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{10E581DA-445E-4489-A21B-613C41DD965F}"
                ' Key evaluates to "ART|ARTICLE_GENERAL|PurchaseAccount".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.ARTICLE_GENERAL, ENUMS.PRP.ART.PRPPR.ARTICLE_GENERAL.PurchaseAccount)
                .GroupId = 20000
                ' No entry in this constructor uses Ids 20017 to 20019. The two account entries
                ' take 20020 and 20021.
                .Id = 20020
                .Name = ENUMS.PRP.ART.PRPPR.ARTICLE_GENERAL.PurchaseAccount.ToString
                ' The account entries share the Image data type with the Image entry at the top of
                ' this group.
                .DataType = TPRPPropertyDataTypeEnum.Image
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 11
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{5FCBFE6C-6B53-45BA-815E-6D89C7EB614E}"
                ' Key evaluates to "ART|ARTICLE_GENERAL|SalesAccount".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.ARTICLE_GENERAL, ENUMS.PRP.ART.PRPPR.ARTICLE_GENERAL.SalesAccount)
                .GroupId = 20000
                .Id = 20021
                .Name = ENUMS.PRP.ART.PRPPR.ARTICLE_GENERAL.SalesAccount.ToString
                .DataType = TPRPPropertyDataTypeEnum.Image
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                ' Sequence 12 is the last in ARTICLE_GENERAL. Its twelve entries are numbered 1 to
                ' 12 in registration order.
                .Sequence = 12
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            ' These throughput and order figures form group 10100 and use Decimal rather than
            ' Integer.
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                ' This KeyUid and the three after it are written in lower-case hex, while the rest
                ' are upper case. The key is passed exactly as written, so a lookup by this text
                ' must match its case unless AddPPropertyInfo compares keys without regard to
                ' case.
                .KeyUid = "{89b7332b-0f15-4cb0-b416-f9f559501f72}"
                ' The group part of this key comes from PRPGR.SUPPLIERCHAIN_INFO, but the property
                ' part comes from the PRPPR.STATISTICS enum. The key reads
                ' "ART|SUPPLIERCHAIN_INFO|AverageThroughput". A rename in either enum changes it.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.SUPPLIERCHAIN_INFO, ENUMS.PRP.ART.PRPPR.STATISTICS.AverageThroughput)
                .GroupId = 10100
                ' 10100 is both the GroupId and the first Id of the throughput entries, which then
                ' count up to 10103.
                .Id = 10100
                .Name = ENUMS.PRP.ART.PRPPR.STATISTICS.AverageThroughput.ToString
                .DataType = TPRPPropertyDataTypeEnum.Decimal
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                ' Sequence in this group starts at 10, not 1. AverageThroughput to LastThroughput
                ' take 10 to 13, and Period, NumberOfOrders and Quantity all take 10.
                .Sequence = 10
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{798ecab3-0ebc-4404-a3c6-31cd91ac0059}"
                ' Key evaluates to "ART|SUPPLIERCHAIN_INFO|MinThroughput". As with all seven
                ' entries of this group, the property part comes from the STATISTICS enum.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.SUPPLIERCHAIN_INFO, ENUMS.PRP.ART.PRPPR.STATISTICS.MinThroughput)
                .GroupId = 10100
                ' 10101 follows AverageThroughput's 10100.
                .Id = 10101
                .Name = ENUMS.PRP.ART.PRPPR.STATISTICS.MinThroughput.ToString
                .DataType = TPRPPropertyDataTypeEnum.Decimal
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 11
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{ff551abe-3120-4c63-ba97-5f9bd51d133d}"
                ' Key evaluates to "ART|SUPPLIERCHAIN_INFO|MaxThroughput".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.SUPPLIERCHAIN_INFO, ENUMS.PRP.ART.PRPPR.STATISTICS.MaxThroughput)
                .GroupId = 10100
                ' 10102 follows MinThroughput's 10101.
                .Id = 10102
                .Name = ENUMS.PRP.ART.PRPPR.STATISTICS.MaxThroughput.ToString
                .DataType = TPRPPropertyDataTypeEnum.Decimal
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 12
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{fe4c4b7d-14ca-4e0d-80f2-738b7ef9e736}"
                ' Key evaluates to "ART|SUPPLIERCHAIN_INFO|LastThroughput".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.SUPPLIERCHAIN_INFO, ENUMS.PRP.ART.PRPPR.STATISTICS.LastThroughput)
                .GroupId = 10100
                ' 10103 is the last of the four throughput Ids. Period continues at 10110.
                .Id = 10103
                .Name = ENUMS.PRP.ART.PRPPR.STATISTICS.LastThroughput.ToString
                .DataType = TPRPPropertyDataTypeEnum.Decimal
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                ' LastThroughput takes Sequence 13, which ends the run 10 to 13 of the throughput
                ' entries.
                .Sequence = 13
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            ' Ids jump from 10103 to 10110 here. No entry in this constructor uses 10104 to 10109.
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{0F8CD029-A6E0-4939-BD61-FC1919694C06}"
                ' Key evaluates to "ART|SUPPLIERCHAIN_INFO|Period".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.SUPPLIERCHAIN_INFO, ENUMS.PRP.ART.PRPPR.STATISTICS.Period)
                .GroupId = 10100
                .Id = 10110
                .Name = ENUMS.PRP.ART.PRPPR.STATISTICS.Period.ToString
                ' Period is Decimal like the rest of group 10100.
                .DataType = TPRPPropertyDataTypeEnum.Decimal
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                ' Period goes back to Sequence 10, the value AverageThroughput already uses.
                .Sequence = 10
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{6CDC6FBC-80C4-4A0E-8F25-2F414726DDD1}"
                ' Key evaluates to "ART|SUPPLIERCHAIN_INFO|NumberOfOrders".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.SUPPLIERCHAIN_INFO, ENUMS.PRP.ART.PRPPR.STATISTICS.NumberOfOrders)
                .GroupId = 10100
                .Id = 10111
                .Name = ENUMS.PRP.ART.PRPPR.STATISTICS.NumberOfOrders.ToString
                ' The order count is Decimal as well, since every entry of this group uses that
                ' type.
                .DataType = TPRPPropertyDataTypeEnum.Decimal
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                ' NumberOfOrders also has Sequence 10. The three entries from Period on share it
                ' and are told apart only by Ids 10110 to 10112.
                .Sequence = 10
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{7196FC5D-FEA4-4EEE-8789-0052DD6C0FE6}"
                ' Key evaluates to "ART|SUPPLIERCHAIN_INFO|Quantity".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.SUPPLIERCHAIN_INFO, ENUMS.PRP.ART.PRPPR.STATISTICS.Quantity)
                .GroupId = 10100
                ' 10112 is the highest Id in group 10100.
                .Id = 10112
                .Name = ENUMS.PRP.ART.PRPPR.STATISTICS.Quantity.ToString
                .DataType = TPRPPropertyDataTypeEnum.Decimal
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 10
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{69B78275-AC22-436D-9A08-5EBFF0736AC7}"
                ' Key evaluates to "ART|CTW_CLEANING_PROGRAM_INFORMATION|PlcCleaningProgramId".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.CTW_CLEANING_PROGRAM_INFORMATION, ENUMS.PRP.ART.PRPPR.CTW_CLEANING_PROGRAM_INFORMATION.PlcCleaningProgramId)
                ' GroupId does not fix the first Id of a group. This group is 30005 but its only
                ' entry has Id 30016. The DIBO group (30006) starts at 30025, and the EFTCO group
                ' (30007) starts at 30020.
                .GroupId = 30005
                .Id = 30016
                .Name = ENUMS.PRP.ART.PRPPR.CTW_CLEANING_PROGRAM_INFORMATION.PlcCleaningProgramId.ToString
                .Description = ""
                ' This entry is typed Image, like the DIBO program entry that follows.
                .DataType = TPRPPropertyDataTypeEnum.Image
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                ' Sequence 1, because this is the only entry in group 30005.
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            ' The cleaning steps definition is one entry in its own group, 30006.
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{79097F68-D2CA-45B6-BBB4-FD5540CF3A18}"
                ' Key evaluates to
                ' "ART|DIBO_CLEANING_PROGRAM_INFORMATION|XmlCleaningStepsDefinitionFile".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_CLEANING_PROGRAM_INFORMATION, ENUMS.PRP.ART.PRPPR.DIBO_CLEANING_PROGRAM_INFORMATION.XmlCleaningStepsDefinitionFile)
                .GroupId = 30006
                ' 30025 is above the CTW entry's 30016 and above the 30020 and 30021 of the EFTCO
                ' code entries registered later.
                .Id = 30025
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_CLEANING_PROGRAM_INFORMATION.XmlCleaningStepsDefinitionFile.ToString
                .Description = ""
                .DataType = TPRPPropertyDataTypeEnum.Image
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            ' Container data is group 30100. Both entries take their description from resources
            ' rather than an empty string.
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{D07BF17F-E044-4AA8-9A28-089BAE1CD3A8}"
                ' Key evaluates to "ART|CONTAINER|Content".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.CONTAINER, ENUMS.PRP.ART.PRPPR.CONTAINER.Content)
                .GroupId = 30100
                ' 30100 equals the GroupId. ContainerType follows at 30101.
                .Id = 30100
                .Name = ENUMS.PRP.ART.PRPPR.CONTAINER.Content.ToString
                ' Content is stored as a list of wide strings, the same type ContainerType uses.
                .DataType = TPRPPropertyDataTypeEnum.WideStringList
                ' My.Resources returns the text for the UI culture in effect when this constructor
                ' runs. The description is fixed in that language for this instance.
                .Description = My.Resources.Resources.Content
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{0733E8BB-60E2-4CDB-8791-D829FEFB3BB8}"
                ' Key evaluates to "ART|CONTAINER|ContainerType".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.CONTAINER, ENUMS.PRP.ART.PRPPR.CONTAINER.ContainerType)
                .GroupId = 30100
                .Id = 30101
                .Name = ENUMS.PRP.ART.PRPPR.CONTAINER.ContainerType.ToString
                .DataType = TPRPPropertyDataTypeEnum.WideStringList
                ' Like Content, the container type reads its description from resources, so
                ' neither container entry has a hard-coded text.
                .Description = My.Resources.Resources.Container_type
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                ' ContainerType is Sequence 2, the second and last entry of group 30100.
                .Sequence = 2
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            ' Article classification data is group 30110. Ids 30110 to 30113 are not in Sequence
            ' order: Cepro is 30113/3 and CoproDescription is 30112/4.
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{D58AC46C-F5BD-404C-837C-F9C8D04C57CD}"
                ' Key evaluates to "ART|ARTICLE|EuralCode".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.ARTICLE, ENUMS.PRP.ART.PRPPR.ARTICLE.EuralCode)
                .GroupId = 30110
                ' 30110 equals the GroupId of the ARTICLE entries.
                .Id = 30110
                .Name = ENUMS.PRP.ART.PRPPR.ARTICLE.EuralCode.ToString
                ' All four ARTICLE entries use the Image data type.
                .DataType = TPRPPropertyDataTypeEnum.Image
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{5748CB46-B9AC-4800-BCF6-B9F59D396BD1}"
                ' Key evaluates to "ART|ARTICLE|Ce".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.ARTICLE, ENUMS.PRP.ART.PRPPR.ARTICLE.Ce)
                .GroupId = 30110
                ' 30111 follows EuralCode's 30110.
                .Id = 30111
                .Name = ENUMS.PRP.ART.PRPPR.ARTICLE.Ce.ToString
                .DataType = TPRPPropertyDataTypeEnum.Image
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 2
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{15B19789-9B93-4E0B-B1C0-9CE3CD75612D}"
                ' Key evaluates to "ART|ARTICLE|Cepro".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.ARTICLE, ENUMS.PRP.ART.PRPPR.ARTICLE.Cepro)
                .GroupId = 30110
                .Id = 30113
                .Name = ENUMS.PRP.ART.PRPPR.ARTICLE.Cepro.ToString
                .DataType = TPRPPropertyDataTypeEnum.Image
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 3
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{CF6579E6-0588-4588-913F-5D601294C7AF}"
                ' Key evaluates to "ART|ARTICLE|CoproDescription".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.ARTICLE, ENUMS.PRP.ART.PRPPR.ARTICLE.CoproDescription)
                .GroupId = 30110
                ' 30112 is registered after 30113, and with it each Id from 30110 to 30113 is used
                ' once.
                .Id = 30112
                .Name = ENUMS.PRP.ART.PRPPR.ARTICLE.CoproDescription.ToString
                .DataType = TPRPPropertyDataTypeEnum.Image
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 4
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            ' Each DIBO_I step entry gets Id 31000 plus its step number and the same number as
            ' Sequence. For example, S01CooldownPipes is 31001/1 and S23Step06WaterTemperature is
            ' 31023/23. All values are stored as wideString.
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{F8DB2D0D-EE1B-49CB-ABB9-E78610DD85BC}"
                ' Key evaluates to "ART|DIBO_I|S01CooldownPipes".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S01CooldownPipes)
                .GroupId = 31000
                ' 31001 is one above GroupId 31000, so the first DIBO_I Id does not equal its
                ' group number.
                .Id = 31001
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S01CooldownPipes.ToString
                ' wideString is a different enum member from WideStringList. Every DIBO_I entry
                ' uses this single-string form.
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{90BF62D0-2056-43DC-B776-6120F8D21E56}"
                ' Key evaluates to "ART|DIBO_I|S02Steam".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S02Steam)
                .GroupId = 31000
                ' S02 maps to Id 31002 and Sequence 2, the second of the two entries before the
                ' numbered steps.
                .Id = 31002
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S02Steam.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 2
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{1F758B49-00C1-4644-92E9-8C0ED1A05327}"
                ' From here the step fields come in fours: WaterTemperature, Product, Time and
                ' WaitTime. Step k's water temperature is at S number 4k−1, so step 1 starts at
                ' S03 with Id 31003, step 2 at S07 with Id 31007, and step 10 at S39 with Id
                ' 31039.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S03Step01WaterTemperature)
                .GroupId = 31000
                .Id = 31003
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S03Step01WaterTemperature.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 3
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{E202F43C-1A0A-4177-977E-56C63452A66D}"
                ' Product is the second of the four fields of a step, so step 1's product is S04,
                ' Id 31004.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S04Step01Product)
                .GroupId = 31000
                .Id = 31004
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S04Step01Product.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 4
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{0541C02C-80E7-4E09-8E6B-02A0586D55CB}"
                ' Time is the third field of step 1, at Id 31005.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S05Step01Time)
                .GroupId = 31000
                .Id = 31005
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S05Step01Time.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 5
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{809CE260-2307-4A7C-8F81-282A466B4EC4}"
                ' WaitTime closes the four fields of step 1, which cover Ids 31003 to 31006.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S06Step01WaitTime)
                .GroupId = 31000
                .Id = 31006
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S06Step01WaitTime.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 6
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{9AC0EC9F-8991-43E4-ACE9-9FE25E48CA90}"
                ' Step 2 begins here at 4×2−1 = 7, giving Id 31007 and Sequence 7.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S07Step02WaterTemperature)
                .GroupId = 31000
                .Id = 31007
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S07Step02WaterTemperature.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 7
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{58257271-FFC4-493D-82F6-F539C3109E93}"
                ' Step 2's product is at S08, Id 31008.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S08Step02Product)
                .GroupId = 31000
                .Id = 31008
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S08Step02Product.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 8
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{5005A6D3-2416-40A8-AC70-828CA3920BB4}"
                ' The Id follows the leading S number, not the step number inside the member name,
                ' so this entry is 31009 with Sequence 9.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S09Step01Time)
                .GroupId = 31000
                .Id = 31009
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S09Step01Time.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 9
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{E8E708CF-4E95-4B11-AE20-EA0773F8751F}"
                ' S10 ends the second set of four, Ids 31007 to 31010.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S10Step02WaitTime)
                .GroupId = 31000
                .Id = 31010
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S10Step02WaitTime.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 10
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{CBBC5C35-F7E9-4634-988F-6066F7B3B41A}"
                ' Step 3 starts at 4×3−1 = 11, giving Id 31011.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S11Step03WaterTemperature)
                .GroupId = 31000
                .Id = 31011
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S11Step03WaterTemperature.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 11
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{1CAF8C25-EA9A-42D7-B5F9-F8095BB09EC1}"
                ' Step 3's product is at S12, Id 31012.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S12Step03Product)
                .GroupId = 31000
                .Id = 31012
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S12Step03Product.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 12
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{160F9E4A-6862-4AB8-A000-CB76C07EB618}"
                ' Step 3's time is at S13, Id 31013.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S13Step03Time)
                .GroupId = 31000
                .Id = 31013
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S13Step03Time.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 13
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{640A6D1E-2F1D-492E-8369-FF393CA58DC6}"
                ' Step 3's fields end here at 31014.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S14Step03WaitTime)
                .GroupId = 31000
                .Id = 31014
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S14Step03WaitTime.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 14
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{6E559FC1-276E-430D-90A4-0971F5DF38E4}"
                ' Step 4 starts at 4×4−1 = 15, giving Id 31015.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S15Step04WaterTemperature)
                .GroupId = 31000
                .Id = 31015
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S15Step04WaterTemperature.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 15
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{3C75AC69-2983-48FC-BFD4-33DC8CA92BF9}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S16Step04Product)
                .GroupId = 31000
                .Id = 31016
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S16Step04Product.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 16
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{52461615-AB1F-4059-97EF-35B18A6493ED}"
                ' Step 4's time is at S17, Id 31017.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S17Step04Time)
                .GroupId = 31000
                .Id = 31017
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S17Step04Time.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 17
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{C576DC50-183B-42BA-9DCD-73969D5016FD}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S18Step04WaitTime)
                .GroupId = 31000
                .Id = 31018
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S18Step04WaitTime.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 18
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{96F28E68-2C06-4707-8580-309B4E05F538}"
                ' Step 5 starts at 4×5−1 = 19, giving Id 31019 and Sequence 19.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S19Step05WaterTemperature)
                .GroupId = 31000
                .Id = 31019
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S19Step05WaterTemperature.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 19
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{A4CB88C8-C0E8-40DE-8B2C-6B8E5EC0B2ED}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S20Step05Product)
                .GroupId = 31000
                .Id = 31020
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S20Step05Product.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 20
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{BCD11A18-C6CD-48F1-9BD9-F6213633C391}"
                ' Step 5's time is at S21, Id 31021.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S21Step05Time)
                .GroupId = 31000
                .Id = 31021
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S21Step05Time.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 21
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{46F60511-1A6A-406C-A5AB-3CE9F38B20A2}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S22Step05WaitTime)
                .GroupId = 31000
                .Id = 31022
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S22Step05WaitTime.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 22
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{2C58BC95-54E9-4721-8999-C2DF705AFA64}"
                ' Step 6's four fields take Ids 31023 to 31026.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S23Step06WaterTemperature)
                .GroupId = 31000
                .Id = 31023
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S23Step06WaterTemperature.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 23
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{C870A128-7BBF-450B-9AAA-30D227539CDC}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S24Step06Product)
                .GroupId = 31000
                .Id = 31024
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S24Step06Product.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 24
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{DBD98629-A17A-46FA-BD30-3706989DA322}"
                ' Step 6's time is at S25, Id 31025.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S25Step06Time)
                .GroupId = 31000
                .Id = 31025
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S25Step06Time.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 25
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{18694CD3-B522-45D3-A7C8-97C9B06B8B73}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S26Step06WaitTime)
                .GroupId = 31000
                .Id = 31026
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S26Step06WaitTime.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 26
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{4309B1A9-CC1C-4837-8895-437F4422E43A}"
                ' Step 7 starts at 4×7−1 = 27, giving Id 31027.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S27Step07WaterTemperature)
                .GroupId = 31000
                .Id = 31027
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S27Step07WaterTemperature.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 27
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{076E3B0F-B6A3-4396-9394-093B0AE32985}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S28Step07Product)
                .GroupId = 31000
                .Id = 31028
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S28Step07Product.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 28
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{E7AA25A5-4D81-4831-B4B0-0AA41236ED25}"
                ' Step 7's time is at S29, Id 31029.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S29Step07Time)
                .GroupId = 31000
                .Id = 31029
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S29Step07Time.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 29
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{3E96C4E6-6614-4650-9763-A9369C2736CE}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S30Step07WaitTime)
                .GroupId = 31000
                .Id = 31030
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S30Step07WaitTime.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 30
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{1F0125ED-F6A2-45CC-BA1E-542FCC0D5646}"
                ' Step 8 starts at 4×8−1 = 31, giving Id 31031.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S31Step08WaterTemperature)
                .GroupId = 31000
                .Id = 31031
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S31Step08WaterTemperature.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 31
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{9135BF36-B554-457D-A745-679EB8C90ED2}"
                ' Id 31032 and Sequence 32 come from the S number. The Step part of the member
                ' name plays no role in either value.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S32Step09Product)
                .GroupId = 31000
                .Id = 31032
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S32Step09Product.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 32
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{E73C7CB0-662E-4091-946D-4F2550B32953}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S33Step08Time)
                .GroupId = 31000
                .Id = 31033
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S33Step08Time.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 33
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{5FD9E943-DE1F-4861-B5C4-A138B57647BD}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S34Step08WaitTime)
                .GroupId = 31000
                .Id = 31034
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S34Step08WaitTime.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 34
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{2CBC3D7E-3309-4DCE-9751-C0C1C2DC45A3}"
                ' Step 9 starts at 4×9−1 = 35, giving Id 31035.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S35Step09WaterTemperature)
                .GroupId = 31000
                .Id = 31035
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S35Step09WaterTemperature.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 35
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{56E92A6B-172B-4EFA-B491-37EE07B08800}"
                ' Step 9's product is at S36, Id 31036.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S36Step09Product)
                .GroupId = 31000
                .Id = 31036
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S36Step09Product.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 36
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{16BAA794-F351-490A-8740-AEED52B98D99}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S37Step09Time)
                .GroupId = 31000
                .Id = 31037
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S37Step09Time.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 37
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{B881D452-72F9-4A63-916C-C1644846D305}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S38Step09WaitTime)
                .GroupId = 31000
                .Id = 31038
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S38Step09WaitTime.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 38
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{13CCA887-722E-4771-9DE2-0721B2F708F5}"
                ' Step 10, the last numbered step, starts at 4×10−1 = 39, giving Id 31039.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S39Step10WaterTemperature)
                .GroupId = 31000
                .Id = 31039
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S39Step10WaterTemperature.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 39
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{F4CFCBB9-E4B2-47C6-9D2B-160B0DAEAEEE}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S40Step10Product)
                .GroupId = 31000
                .Id = 31040
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S40Step10Product.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 40
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{070241CA-1270-49C2-A5FF-08B8E8C4871E}"
                ' Step 10's time is at S41, Id 31041.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S41Step10Time)
                .GroupId = 31000
                .Id = 31041
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S41Step10Time.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 41
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{14BFF585-DF47-4C90-B343-5F850FAD311A}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S42Step10WaitTime)
                .GroupId = 31000
                ' 31042 with Sequence 42 is the last entry where the Id equals 31000 plus the S
                ' number in its name.
                .Id = 31042
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S42Step10WaitTime.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 42
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            ' From here the number in the member name no longer matches the Id offset.
            ' S90EndProgram gets Id 31043 and Sequence 43, S91Valve 31044/44 and S92ValveTime
            ' 31045/45. Only S01 to S42 follow the rule Id = 31000 + step number.
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{113E6DE3-C676-4A50-B822-78203F9FE457}"
                ' Key evaluates to "ART|DIBO_I|S90EndProgram".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S90EndProgram)
                .GroupId = 31000
                .Id = 31043
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S90EndProgram.ToString
                ' The end marker and the two valve entries use wideString, like all the numbered
                ' DIBO_I steps.
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 43
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{3D3724D3-778B-40BA-8648-44756696C306}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S91Valve)
                .GroupId = 31000
                .Id = 31044
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S91Valve.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 44
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{D763317B-F097-446E-AAD4-064A6F70639D}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.DIBO_I, ENUMS.PRP.ART.PRPPR.DIBO_I.S92ValveTime)
                .GroupId = 31000
                .Id = 31045
                .Name = ENUMS.PRP.ART.PRPPR.DIBO_I.S92ValveTime.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                ' Sequence 45 is the last in DIBO_I. For all 45 entries of this group, Sequence
                ' equals Id minus 31000.
                .Sequence = 45
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            ' This EFTCO entry sits in group 20100 with Id 20100, apart from the EFTCO group 30007
            ' registered below.
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{0AAC5A94-B4E6-44E0-BE88-A9FFC0EA6823}"
                ' Key evaluates to "ART|EFTCO_INFO|EftcoCodeCleaningProgram".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.EFTCO_INFO, ENUMS.PRP.ART.PRPPR.EFTCO_INFO.EftcoCodeCleaningProgram)
                .GroupId = 20100
                .Id = 20100
                .Name = ENUMS.PRP.ART.PRPPR.EFTCO_INFO.EftcoCodeCleaningProgram.ToString
                ' This EFTCO_INFO entry is typed Image, as the EFTCO guideline and language
                ' entries below are.
                .DataType = TPRPPropertyDataTypeEnum.Image
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)


            ' The code and guideline of this group take Ids 30020 and 30021, apart from the
            ' per-language block that starts at 30200.
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{8C9F1335-E500-464F-93E6-8F50D1FAB48C}"
                ' Key evaluates to "ART|EFTCO|EFTCOCode".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.EFTCO, ENUMS.PRP.ART.PRPPR.EFTCO.EFTCOCode)
                .GroupId = 30007
                .Id = 30020
                .Name = ENUMS.PRP.ART.PRPPR.EFTCO.EFTCOCode.ToString
                ' EFTCOCode is the only entry of group 30007 typed WideStringList. The guideline
                ' and all language entries are Image.
                .DataType = TPRPPropertyDataTypeEnum.WideStringList
                ' Description texts in the EFTCO group are resolved from resources when this
                ' constructor runs.
                .Description = My.Resources.Resources.The_EFTCO_code
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{B9C84823-1BAD-4B36-A4C1-B0362DA2A6FE}"
                ' Key evaluates to "ART|EFTCO|EFTCOGuideline".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.EFTCO, ENUMS.PRP.ART.PRPPR.EFTCO.EFTCOGuideline)
                .GroupId = 30007
                ' 30021 follows the code's 30020. The language entries then jump to 30200.
                .Id = 30021
                .Name = ENUMS.PRP.ART.PRPPR.EFTCO.EFTCOGuideline.ToString
                .DataType = TPRPPropertyDataTypeEnum.Image
                .Description = My.Resources.Resources.The_EFTCO_guidlines_for_using_
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                ' From this entry on, most blocks do not assign IsObsolete. They keep whatever
                ' value a new TPRPPropertyInfoType starts with.
                .Sequence = 2
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)


            ' The language descriptions use Ids from 30200 upward, but their Sequence order
            ' differs from Id order. English is 30200/3, Nederlands 30203/4, Français 30201/5 and
            ' Deutsch 30202/6.
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{737D305C-F0B0-4175-865B-3697D6BB61B1}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.EFTCO, ENUMS.PRP.ART.PRPPR.EFTCO.EFTCOEnglish)
                .GroupId = 30007
                ' English takes the lowest language Id, 30200. Across the 24 language entries,
                ' each Id from 30200 to 30223 is used once.
                .Id = 30200
                .Name = ENUMS.PRP.ART.PRPPR.EFTCO.EFTCOEnglish.ToString
                .DataType = TPRPPropertyDataTypeEnum.Image
                ' Each language entry reads its own description from resources, so the 24 texts
                ' are maintained outside this constructor.
                .Description = My.Resources.Resources.The_English_description_of_the
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 3
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{FB9D5C59-28BD-4CF2-A45F-BE9D87BF3F3C}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.EFTCO, ENUMS.PRP.ART.PRPPR.EFTCO.EFTCONederlands)
                .GroupId = 30007
                ' Nederlands is 30203, three above English, although it is registered directly
                ' after it.
                .Id = 30203
                .Name = ENUMS.PRP.ART.PRPPR.EFTCO.EFTCONederlands.ToString
                .DataType = TPRPPropertyDataTypeEnum.Image
                .Description = My.Resources.Resources.The_Dutch_description_of_the_E
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 4
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{109163C5-3C37-4A50-841B-1AD92389AE3E}"
                ' The enum member name contains "ç", and ToString returns it unchanged. Key and
                ' Name therefore hold "EFTCOFrançais" with that character. The source file must
                ' keep an encoding that preserves it, or the identifier becomes a different
                ' member.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.EFTCO, ENUMS.PRP.ART.PRPPR.EFTCO.EFTCOFrançais)
                .GroupId = 30007
                ' Français takes 30201, although it is the third language registered.
                .Id = 30201
                .Name = ENUMS.PRP.ART.PRPPR.EFTCO.EFTCOFrançais.ToString
                .DataType = TPRPPropertyDataTypeEnum.Image
                .Description = My.Resources.Resources.The_French_description_of_the_
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 5
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{85F58000-2005-41A1-827C-0601FEB09D9D}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.EFTCO, ENUMS.PRP.ART.PRPPR.EFTCO.EFTCODeutsch)
                .GroupId = 30007
                ' Deutsch is 30202 with Sequence 6. This ends the four languages that the earlier
                ' note lists together.
                .Id = 30202
                .Name = ENUMS.PRP.ART.PRPPR.EFTCO.EFTCODeutsch.ToString
                .DataType = TPRPPropertyDataTypeEnum.Image
                .Description = My.Resources.Resources.The_German_description_of_the_
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 6
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{93538023-3AF6-4A2A-9EB5-C700D0959025}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.EFTCO, ENUMS.PRP.ART.PRPPR.EFTCO.EFTCOBulgarian)
                .GroupId = 30007
                ' Bulgarian takes 30217 while its Sequence is 7, so its Id sits near the top of
                ' the language range.
                .Id = 30217
                .Name = ENUMS.PRP.ART.PRPPR.EFTCO.EFTCOBulgarian.ToString
                .DataType = TPRPPropertyDataTypeEnum.Image
                .Description = My.Resources.Resources.The_Bulgarian_description_of_t
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                ' Bulgarian and Czech are the two language entries that still assign IsObsolete,
                ' both to False.
                .IsObsolete = False
                .Sequence = 7
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{1592E4C9-7C8A-417A-81E1-1697C57522A7}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.EFTCO, ENUMS.PRP.ART.PRPPR.EFTCO.EFTCOCzech)
                .GroupId = 30007
                ' Czech is Id 30212 with Sequence 8.
                .Id = 30212
                .Name = ENUMS.PRP.ART.PRPPR.EFTCO.EFTCOCzech.ToString
                .DataType = TPRPPropertyDataTypeEnum.Image
                .Description = My.Resources.Resources.The_Czech_description_of_the_E
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .IsObsolete = False
                .Sequence = 8
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{57D75B2D-86A6-4CAE-AC80-D2910C690A8F}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.EFTCO, ENUMS.PRP.ART.PRPPR.EFTCO.EFTCODansk)
                .GroupId = 30007
                ' Dansk is Id 30209 with Sequence 9.
                .Id = 30209
                .Name = ENUMS.PRP.ART.PRPPR.EFTCO.EFTCODansk.ToString
                .DataType = TPRPPropertyDataTypeEnum.Image
                .Description = My.Resources.Resources.The_Danish_description_of_the_
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 9
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{8EBFCA84-C70D-417B-AA9A-719644B4E161}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.EFTCO, ENUMS.PRP.ART.PRPPR.EFTCO.EFTCOEspanol)
                .GroupId = 30007
                ' Espanol is Id 30205 with Sequence 10.
                .Id = 30205
                .Name = ENUMS.PRP.ART.PRPPR.EFTCO.EFTCOEspanol.ToString
                .DataType = TPRPPropertyDataTypeEnum.Image
                .Description = My.Resources.Resources.The_Spanish_description_of_the
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 10
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{E79C4209-2302-4CCD-B84F-BEF53704472C}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.EFTCO, ENUMS.PRP.ART.PRPPR.EFTCO.EFTCOHungarian)
                .GroupId = 30007
                ' Hungarian is Id 30214 with Sequence 11.
                .Id = 30214
                .Name = ENUMS.PRP.ART.PRPPR.EFTCO.EFTCOHungarian.ToString
                .DataType = TPRPPropertyDataTypeEnum.Image
                .Description = My.Resources.Resources.The_Hungarian_description_of_t
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 11
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{1DEC81BF-5857-4AE4-BE69-F344FE99A207}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.EFTCO, ENUMS.PRP.ART.PRPPR.EFTCO.EFTCOItaliano)
                .GroupId = 30007
                ' Italiano is Id 30204 with Sequence 12.
                .Id = 30204
                .Name = ENUMS.PRP.ART.PRPPR.EFTCO.EFTCOItaliano.ToString
                .DataType = TPRPPropertyDataTypeEnum.Image
                .Description = My.Resources.Resources.The_Italian_description_of_the
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 12
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{4A83C224-ED10-4237-A3E2-F675DE8D5ED2}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.EFTCO, ENUMS.PRP.ART.PRPPR.EFTCO.EFTCONorsk)
                .GroupId = 30007
                ' Norsk is Id 30210 with Sequence 13.
                .Id = 30210
                .Name = ENUMS.PRP.ART.PRPPR.EFTCO.EFTCONorsk.ToString
                .DataType = TPRPPropertyDataTypeEnum.Image
                .Description = My.Resources.Resources.The_Norwegian_description_of_t
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 13
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{1234A9FB-1DC0-4D90-8096-24272A9BE143}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.EFTCO, ENUMS.PRP.ART.PRPPR.EFTCO.EFTCOPolish)
                .GroupId = 30007
                ' Polish is Id 30211 with Sequence 14.
                .Id = 30211
                .Name = ENUMS.PRP.ART.PRPPR.EFTCO.EFTCOPolish.ToString
                .DataType = TPRPPropertyDataTypeEnum.Image
                .Description = My.Resources.Resources.The_Polish_description_of_the_
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 14
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{05129C82-EBD0-446C-9BA1-B06F3E40497F}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.EFTCO, ENUMS.PRP.ART.PRPPR.EFTCO.EFTCOPortugues)
                .GroupId = 30007
                ' Portugues is Id 30206 with Sequence 15.
                .Id = 30206
                .Name = ENUMS.PRP.ART.PRPPR.EFTCO.EFTCOPortugues.ToString
                .DataType = TPRPPropertyDataTypeEnum.Image
                .Description = My.Resources.Resources.The_Portuguese_description_of_
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 15
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{F171C35A-E251-42D9-8F9E-4A964483461F}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.EFTCO, ENUMS.PRP.ART.PRPPR.EFTCO.EFTCORomaneste)
                .GroupId = 30007
                ' Romaneste is Id 30215 with Sequence 16.
                .Id = 30215
                .Name = ENUMS.PRP.ART.PRPPR.EFTCO.EFTCORomaneste.ToString
                .DataType = TPRPPropertyDataTypeEnum.Image
                .Description = My.Resources.Resources.The_Romanian_description_of_th
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 16
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{D8686A0B-7CA2-4046-AE64-2A6E0185DD3D}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.EFTCO, ENUMS.PRP.ART.PRPPR.EFTCO.EFTCOSlovak)
                .GroupId = 30007
                ' Slovak is Id 30213 with Sequence 17.
                .Id = 30213
                .Name = ENUMS.PRP.ART.PRPPR.EFTCO.EFTCOSlovak.ToString
                .DataType = TPRPPropertyDataTypeEnum.Image
                .Description = My.Resources.Resources.The_Slovakian_description_of_t
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 17
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{033A076F-9ABF-47B0-AC42-82B07913AD1A}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.EFTCO, ENUMS.PRP.ART.PRPPR.EFTCO.EFTCOSuomi)
                .GroupId = 30007
                ' Suomi is Id 30208 with Sequence 18.
                .Id = 30208
                .Name = ENUMS.PRP.ART.PRPPR.EFTCO.EFTCOSuomi.ToString
                .DataType = TPRPPropertyDataTypeEnum.Image
                .Description = My.Resources.Resources.The_Suomi_description_of_the_E
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 18
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{FE85978A-F5A3-479A-A854-97612244BB8C}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.EFTCO, ENUMS.PRP.ART.PRPPR.EFTCO.EFTCOSvenska)
                .GroupId = 30007
                ' Svenska is Id 30207 with Sequence 19.
                .Id = 30207
                .Name = ENUMS.PRP.ART.PRPPR.EFTCO.EFTCOSvenska.ToString
                .DataType = TPRPPropertyDataTypeEnum.Image
                .Description = My.Resources.Resources.The_Swedish_description_of_the
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 19
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{4BDB85DC-36B3-494E-B70B-094233A07E8D}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.EFTCO, ENUMS.PRP.ART.PRPPR.EFTCO.EFTCOTurkce)
                .GroupId = 30007
                ' Turkce is Id 30216 with Sequence 20.
                .Id = 30216
                .Name = ENUMS.PRP.ART.PRPPR.EFTCO.EFTCOTurkce.ToString
                .DataType = TPRPPropertyDataTypeEnum.Image
                .Description = My.Resources.Resources.The_Turkish_description_of_the
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 20
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{6E377376-F740-4E71-BABF-57E2AC62B3A4}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.EFTCO, ENUMS.PRP.ART.PRPPR.EFTCO.EFTCORussian)
                .GroupId = 30007
                ' From Russian on, Sequence equals Id minus 30200 plus 3, as it does for English.
                ' Russian is 30218/21, and Serbian ends at 30223/26. The entries between English
                ' and Russian do not follow this.
                .Id = 30218
                .Name = ENUMS.PRP.ART.PRPPR.EFTCO.EFTCORussian.ToString
                .DataType = TPRPPropertyDataTypeEnum.Image
                .Description = My.Resources.Resources.The_Russian_description_of_the
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 21
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{DA779FB5-C813-4A56-BD62-C6A534C24FBE}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.EFTCO, ENUMS.PRP.ART.PRPPR.EFTCO.EFTCOSlovensko)
                .GroupId = 30007
                ' Slovensko is 30219/22, which fits the Id minus 30200 plus 3 relation.
                .Id = 30219
                .Name = ENUMS.PRP.ART.PRPPR.EFTCO.EFTCOSlovensko.ToString
                .DataType = TPRPPropertyDataTypeEnum.Image
                .Description = My.Resources.Resources.The_Slovene_description_of_the
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 22
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{E7557529-2761-4714-9D7F-01D27080411C}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.EFTCO, ENUMS.PRP.ART.PRPPR.EFTCO.EFTCOUkrainian)
                .GroupId = 30007
                ' Ukrainian is 30220/23.
                .Id = 30220
                .Name = ENUMS.PRP.ART.PRPPR.EFTCO.EFTCOUkrainian.ToString
                .DataType = TPRPPropertyDataTypeEnum.Image
                .Description = My.Resources.Resources.The_Ukrainian_description_of_t
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 23
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{A3DF9434-6FB2-4C92-88B5-3066CBA07F06}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.EFTCO, ENUMS.PRP.ART.PRPPR.EFTCO.EFTCOHrvatski)
                .GroupId = 30007
                ' Hrvatski is 30221/24.
                .Id = 30221
                .Name = ENUMS.PRP.ART.PRPPR.EFTCO.EFTCOHrvatski.ToString
                .DataType = TPRPPropertyDataTypeEnum.Image
                .Description = My.Resources.Resources.The_Croatian_description_of_th
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 24
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{DF4582F7-BFD5-4DCC-AB25-ADCC4637FB98}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.EFTCO, ENUMS.PRP.ART.PRPPR.EFTCO.EFTCOIsraeli)
                .GroupId = 30007
                ' This member is named EFTCOIsraeli and takes 30222/25.
                .Id = 30222
                .Name = ENUMS.PRP.ART.PRPPR.EFTCO.EFTCOIsraeli.ToString
                .DataType = TPRPPropertyDataTypeEnum.Image
                .Description = My.Resources.Resources.The_Hebrew_description_of_the_
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 25
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{E2287985-923A-4886-A291-DD9EF494831D}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.EFTCO, ENUMS.PRP.ART.PRPPR.EFTCO.EFTCOSerbian)
                .GroupId = 30007
                ' Serbian closes the language block at Id 30223, Sequence 26.
                .Id = 30223
                .Name = ENUMS.PRP.ART.PRPPR.EFTCO.EFTCOSerbian.ToString
                .DataType = TPRPPropertyDataTypeEnum.Image
                .Description = My.Resources.Resources.The_Serbian_description_of_the
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 26
                .Value = ""
            End With
            ' This is the last EFTCO registration. The groups that follow are added in the order
            ' written, not in GroupId order; for example, 60000 comes before 30700.
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            'END OF GENERALS

            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            ' The Groninger cleaning program number is held as Int64, the only entry of group
            ' 30500, with Id 30600.
            With wPropertyInfo
                .KeyUid = "{1E51C546-03D9-4C32-B5B5-749A78A650D4}"
                ' Key evaluates to "ART|GRONINGER_I|CleaningProgramNr".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.GRONINGER_I, ENUMS.PRP.ART.PRPPR.GRONINGER_I.CleaningProgramNr)
                .GroupId = 30500
                ' The Id is 30600, not the GroupId 30500. The two numbers are set independently.
                .Id = 30600
                .Name = ENUMS.PRP.ART.PRPPR.GRONINGER_I.CleaningProgramNr.ToString
                ' The cleaning program number is Int64, the first entry in this constructor with
                ' that type.
                .DataType = TPRPPropertyDataTypeEnum.Int64
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{50A3A469-96BE-47F8-B75A-B3A4057AE29D}"
                ' Pricing starts group 60000. The invoice price group is an EnumeratedString
                ' rather than free text.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.PRICING_INFO, ENUMS.PRP.ART.PRPPR.PRICING_INFO.InvoicePriceGroup)
                .GroupId = 60000
                .Id = 60000
                ' Name is "InvoicePriceGroup", matching the last part of the key
                ' "ART|PRICING_INFO|InvoicePriceGroup".
                .Name = ENUMS.PRP.ART.PRPPR.PRICING_INFO.InvoicePriceGroup.ToString
                ' This is the only EnumeratedString entry. The tank cleaning remark box below uses
                ' the list form, EnumeratedStringList.
                .DataType = TPRPPropertyDataTypeEnum.EnumeratedString
                .Description = My.Resources.Resources.Invoice_price_group
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)



            'Tank cleaning information
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{911E6A61-43E7-455F-B5F7-A704CB2BC514}"
                ' Tank cleaning entries share GroupId 30700, and their Ids run from 30700 to
                ' 30703.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.TANKCLEANING_INFORMATION, ENUMS.PRP.ART.PRPPR.TANKCLEANING_INFORMATION.CleaningTypeRemarkBox11)
                .GroupId = 30700
                .Id = 30700
                ' Name matches the key "ART|TANKCLEANING_INFORMATION|CleaningTypeRemarkBox11".
                .Name = ENUMS.PRP.ART.PRPPR.TANKCLEANING_INFORMATION.CleaningTypeRemarkBox11.ToString
                ' This property holds several enumerated strings, not a single value.
                .DataType = TPRPPropertyDataTypeEnum.EnumeratedStringList
                .Description = My.Resources.Resources.Cleaning_type_remark_box_11
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                ' Sequence stays at 1 for all four entries of group 30700. Only their Ids, 30700
                ' to 30703, differ.
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{ED4F4561-1FB7-447C-9BB2-E35FD54E3580}"
                ' A Boolean entry without a default, unlike Multiply above.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.TANKCLEANING_INFORMATION, ENUMS.PRP.ART.PRPPR.TANKCLEANING_INFORMATION.ExcludeWhenAlternativeActive)
                .GroupId = 30700
                .Id = 30701
                ' Name matches the key
                ' "ART|TANKCLEANING_INFORMATION|ExcludeWhenAlternativeActive".
                .Name = ENUMS.PRP.ART.PRPPR.TANKCLEANING_INFORMATION.ExcludeWhenAlternativeActive.ToString
                .DataType = TPRPPropertyDataTypeEnum.Boolean
                .Description = My.Resources.Resources.Nullify_this_article_on_invoic
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{592D2A43-157D-4154-99EE-1B2EA59FE5E8}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.TANKCLEANING_INFORMATION, ENUMS.PRP.ART.PRPPR.TANKCLEANING_INFORMATION.AmountIncludeInCleaningProgram)
                .GroupId = 30700
                .Id = 30702
                .Name = ENUMS.PRP.ART.PRPPR.TANKCLEANING_INFORMATION.AmountIncludeInCleaningProgram.ToString
                ' The amount included in the cleaning program is Integer, while the invoicing
                ' quantity further down uses Int64.
                .DataType = TPRPPropertyDataTypeEnum.Integer
                .Description = My.Resources.Resources.Amount_include_in_cleaning_pro
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{65580D36-93C4-45E3-812A-2E974960B0E6}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.TANKCLEANING_INFORMATION, ENUMS.PRP.ART.PRPPR.TANKCLEANING_INFORMATION.EclicCleaningType)
                .GroupId = 30700
                .Id = 30703
                .Name = ENUMS.PRP.ART.PRPPR.TANKCLEANING_INFORMATION.EclicCleaningType.ToString
                ' The cleaning type is stored as an Integer code rather than as text.
                .DataType = TPRPPropertyDataTypeEnum.Integer
                .Description = My.Resources.Resources.Eclic_cleaning_type
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{639DFF41-4057-4746-AA80-5239D4727B37}"
                ' The procedure id is group 30800 and is stored as a list of wide strings.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.MUNDO_INFORMATION, ENUMS.PRP.ART.PRPPR.MUNDO_INFORMATION.MundoId)
                .GroupId = 30800
                .Id = 30800
                ' Name matches the key "ART|MUNDO_INFORMATION|MundoId".
                .Name = ENUMS.PRP.ART.PRPPR.MUNDO_INFORMATION.MundoId.ToString
                .DataType = TPRPPropertyDataTypeEnum.WideStringList
                .Description = My.Resources.Resources.Mundo_internal_procedure_id
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            'Warehouse properties
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{42557F8D-1584-4C53-A777-31A9F4A6E693}"
                ' Warehouse entries are group 70000, with Ids 70000 to 70009. All pallet sizes and
                ' counts are Int64.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.WMS_INFO, ENUMS.PRP.ART.PRPPR.WMS_INFO.MaxUniqueIdOnPallet)
                .GroupId = 70000
                .Id = 70000
                ' Name matches the key "ART|WMS_INFO|MaxUniqueIdOnPallet".
                .Name = ENUMS.PRP.ART.PRPPR.WMS_INFO.MaxUniqueIdOnPallet.ToString
                .DataType = TPRPPropertyDataTypeEnum.Int64
                .Description = My.Resources.Resources.Maximum_number_of_articles_on_
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{E0EA757E-62C0-4D45-A93F-3FA145A899D9}"
                ' Key evaluates to "ART|WMS_INFO|TypePallet".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.WMS_INFO, ENUMS.PRP.ART.PRPPR.WMS_INFO.TypePallet)
                .GroupId = 70000
                .Id = 70001
                .Name = ENUMS.PRP.ART.PRPPR.WMS_INFO.TypePallet.ToString
                ' Pallet type is the only text entry in the warehouse group.
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = My.Resources.Resources.Type_of_the_pallet
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 2
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)


            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{C5ADA6FC-2F0B-4CB7-BE42-719F964F1B75}"
                ' Key evaluates to "ART|WMS_INFO|WidthPallet".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.WMS_INFO, ENUMS.PRP.ART.PRPPR.WMS_INFO.WidthPallet)
                .GroupId = 70000
                .Id = 70002
                .Name = ENUMS.PRP.ART.PRPPR.WMS_INFO.WidthPallet.ToString
                .DataType = TPRPPropertyDataTypeEnum.Int64
                .Description = My.Resources.Resources.Width_of_the_pallet
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 3
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{D7B4EB3E-2519-46EF-A2C7-74DE8C3DA1E5}"
                ' Key evaluates to "ART|WMS_INFO|DepthPallet". The pallet width, depth and
                ' effective sizes all use Int64.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.WMS_INFO, ENUMS.PRP.ART.PRPPR.WMS_INFO.DepthPallet)
                .GroupId = 70000
                .Id = 70003
                .Name = ENUMS.PRP.ART.PRPPR.WMS_INFO.DepthPallet.ToString
                .DataType = TPRPPropertyDataTypeEnum.Int64
                .Description = My.Resources.Resources.Depth_of_the_pallet
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 4
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{5926492D-7A72-49E2-ABAD-C61736128BB7}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.WMS_INFO, ENUMS.PRP.ART.PRPPR.WMS_INFO.EffectiveWidth)
                .GroupId = 70000
                .Id = 70004
                .Name = ENUMS.PRP.ART.PRPPR.WMS_INFO.EffectiveWidth.ToString
                .DataType = TPRPPropertyDataTypeEnum.Int64
                .Description = My.Resources.Resources.Effective_width
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 5
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{60591FBB-1F49-4D76-85B9-0210877120BB}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.WMS_INFO, ENUMS.PRP.ART.PRPPR.WMS_INFO.EffectiveDepth)
                .GroupId = 70000
                .Id = 70005
                .Name = ENUMS.PRP.ART.PRPPR.WMS_INFO.EffectiveDepth.ToString
                .DataType = TPRPPropertyDataTypeEnum.Int64
                .Description = My.Resources.Resources.Effective_depth
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 6
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{564931B4-1595-4EC7-A305-7DCA429D0648}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.WMS_INFO, ENUMS.PRP.ART.PRPPR.WMS_INFO.EffectiveHeight)
                .GroupId = 70000
                .Id = 70006
                .Name = ENUMS.PRP.ART.PRPPR.WMS_INFO.EffectiveHeight.ToString
                .DataType = TPRPPropertyDataTypeEnum.Int64
                .Description = My.Resources.Resources.Effective_height
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 7
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{3EAE973F-E9A4-45DB-A9FE-C13E2995EDC4}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.WMS_INFO, ENUMS.PRP.ART.PRPPR.WMS_INFO.SearchCode)
                .GroupId = 70000
                .Id = 70007
                .Name = ENUMS.PRP.ART.PRPPR.WMS_INFO.SearchCode.ToString
                ' The search code is Int64, so it holds a number, not text.
                .DataType = TPRPPropertyDataTypeEnum.Int64
                .Description = My.Resources.Resources.Search_code
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 8
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{4622F739-94EF-479A-9085-358D59282A07}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.WMS_INFO, ENUMS.PRP.ART.PRPPR.WMS_INFO.ArticlesOnUniqueId)
                .GroupId = 70000
                .Id = 70008
                .Name = ENUMS.PRP.ART.PRPPR.WMS_INFO.ArticlesOnUniqueId.ToString
                ' ArticlesOnUniqueId is Int64 with Sequence 9.
                .DataType = TPRPPropertyDataTypeEnum.Int64
                .Description = My.Resources.Resources.Articles_On_UniqueId
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 9
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{C64854A2-ECC8-4A86-937D-0AA643523EBB}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.WMS_INFO, ENUMS.PRP.ART.PRPPR.WMS_INFO.MaxStackHeight)
                .GroupId = 70000
                .Id = 70009
                .Name = ENUMS.PRP.ART.PRPPR.WMS_INFO.MaxStackHeight.ToString
                .DataType = TPRPPropertyDataTypeEnum.Int64
                .Description = My.Resources.Resources.Max_stack_height
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                ' Sequence stays at 9 here, the value ArticlesOnUniqueId also uses, while the Id
                ' moves on to 70009.
                .Sequence = 9
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)


            'Tank cleaning invoicing properties
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{BA3EFA3A-F0CA-4460-A2A2-7E4807C7E540}"
                ' Invoicing entries form group 30600 with Ids from 30600.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.TANKCLEANING_INVOICING, ENUMS.PRP.ART.PRPPR.TANKCLEANING_INVOICING.QuantityIncluded)
                .GroupId = 30600
                .Id = 30600
                ' Name matches the key "ART|TANKCLEANING_INVOICING|QuantityIncluded".
                .Name = ENUMS.PRP.ART.PRPPR.TANKCLEANING_INVOICING.QuantityIncluded.ToString
                .DataType = TPRPPropertyDataTypeEnum.Int64
                .Description = My.Resources.Resources.Quantity_included
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{F03C182D-FF26-4616-A198-3BA64FFD5BB6}"
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.TANKCLEANING_INVOICING, ENUMS.PRP.ART.PRPPR.TANKCLEANING_INVOICING.Supplement)
                .GroupId = 30600
                ' 30601 follows QuantityIncluded's 30600 in group 30600.
                .Id = 30601
                .Name = ENUMS.PRP.ART.PRPPR.TANKCLEANING_INVOICING.Supplement.ToString
                ' The supplement is a list of wide strings, so one article can name several
                ' others.
                .DataType = TPRPPropertyDataTypeEnum.WideStringList
                .Description = My.Resources.Resources.List_of_articles_that_will_be_
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 2
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)


            'Cleaning extra task properties
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{5A3B40D3-76CE-4E12-A059-B7532F4F4047}"
                ' The extra task entry is group 30900 and stores the customer as an Int64.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.TANKCLEANING_EXTRATASK, ENUMS.PRP.ART.PRPPR.TANKCLEANING_EXTRATASK.AssignedToCustomer)
                .GroupId = 30900
                .Id = 30900
                ' Name matches the key "ART|TANKCLEANING_EXTRATASK|AssignedToCustomer".
                .Name = ENUMS.PRP.ART.PRPPR.TANKCLEANING_EXTRATASK.AssignedToCustomer.ToString
                .DataType = TPRPPropertyDataTypeEnum.Int64
                .Description = My.Resources.Resources.Assigned_to_customer
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{3F843565-E121-4E97-B863-80B923EDC967}"
                ' Pick-to-light settings are group 80000, Ids 80000 to 80004, all stored as Int64.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.PTL_CONFIG, ENUMS.PRP.ART.PRPPR.PTL_CONFIG.Auxiliaries)
                .GroupId = 80000
                .Id = 80000
                ' Name matches the key "ART|PTL_CONFIG|Auxiliaries".
                .Name = ENUMS.PRP.ART.PRPPR.PTL_CONFIG.Auxiliaries.ToString
                .DataType = TPRPPropertyDataTypeEnum.Int64
                .Description = My.Resources.Resources.Auxiliaries
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{CA1B7496-D9D6-4BD2-ACDB-D5F5EA7C44BC}"
                ' Key evaluates to "ART|PTL_CONFIG|DisplayType". Display type is an Int64 code,
                ' like the other PTL_CONFIG entries.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.PTL_CONFIG, ENUMS.PRP.ART.PRPPR.PTL_CONFIG.DisplayType)
                .GroupId = 80000
                .Id = 80001
                .Name = ENUMS.PRP.ART.PRPPR.PTL_CONFIG.DisplayType.ToString
                .DataType = TPRPPropertyDataTypeEnum.Int64
                .Description = My.Resources.Resources.Display_type
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 2
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{07316D81-2449-4349-AB96-AF98411EFD93}"
                ' Key evaluates to "ART|PTL_CONFIG|DisplaySize".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.PTL_CONFIG, ENUMS.PRP.ART.PRPPR.PTL_CONFIG.DisplaySize)
                .GroupId = 80000
                .Id = 80002
                .Name = ENUMS.PRP.ART.PRPPR.PTL_CONFIG.DisplaySize.ToString
                .DataType = TPRPPropertyDataTypeEnum.Int64
                .Description = My.Resources.Resources.Display_size
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 3
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{027B9094-437E-4358-BBE7-27F7CF99615B}"
                ' Key evaluates to "ART|PTL_CONFIG|ConfirmSensorType".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.PTL_CONFIG, ENUMS.PRP.ART.PRPPR.PTL_CONFIG.ConfirmSensorType)
                .GroupId = 80000
                .Id = 80003
                .Name = ENUMS.PRP.ART.PRPPR.PTL_CONFIG.ConfirmSensorType.ToString
                .DataType = TPRPPropertyDataTypeEnum.Int64
                .Description = My.Resources.Resources.Confirm_sensor_type
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 4
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{C1B5A844-9BA9-43E6-8CD5-059451AE44C1}"
                ' Key evaluates to "ART|PTL_CONFIG|ConfirmLedType". This is the last of the five
                ' PTL_CONFIG entries, at 80004.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.PTL_CONFIG, ENUMS.PRP.ART.PRPPR.PTL_CONFIG.ConfirmLedType)
                .GroupId = 80000
                .Id = 80004
                .Name = ENUMS.PRP.ART.PRPPR.PTL_CONFIG.ConfirmLedType.ToString
                .DataType = TPRPPropertyDataTypeEnum.Int64
                .Description = My.Resources.Resources.Confirm_led_type
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 5
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{DDCEBFFD-2DAC-429B-92D7-E7AA9AB2D6A1}"
                ' The indicator text has its own group, 80200, separate from the main settings at
                ' 80000 and the scanner at 80100.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.PTL_CONFIG_INDICATOR, ENUMS.PRP.ART.PRPPR.PTL_CONFIG_INDICATOR.IndicatorText)
                .GroupId = 80200
                .Id = 80200
                ' Name matches the key "ART|PTL_CONFIG_INDICATOR|IndicatorText".
                .Name = ENUMS.PRP.ART.PRPPR.PTL_CONFIG_INDICATOR.IndicatorText.ToString
                .DataType = TPRPPropertyDataTypeEnum.WideStringList
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                ' The Char form is used here and on the five scanner entries. All other entries
                ' assign an empty String to this field.
                .IsMandatory = "F"c 'FALSE
                ' The indicator and scanner entries assign IsObsolete again, unlike most blocks
                ' from EFTCOGuideline on.
                .IsObsolete = False
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{48CCF1B0-6438-40C3-827E-3373EA226505}"
                ' Scanner serial settings are group 80100. Port name, baud rate, data bits, parity
                ' and stop bits are each stored as a wide string list, not as numbers.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.PTL_CONFIG_SCANNER, ENUMS.PRP.ART.PRPPR.PTL_CONFIG_SCANNER.Portname)
                .GroupId = 80100
                .Id = 80100
                ' Name matches the key "ART|PTL_CONFIG_SCANNER|Portname".
                .Name = ENUMS.PRP.ART.PRPPR.PTL_CONFIG_SCANNER.Portname.ToString
                .DataType = TPRPPropertyDataTypeEnum.WideStringList
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = "F"c 'FALSE
                .IsObsolete = False
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{6D18D883-D7B5-4F37-95AF-5D8E320FEEEB}"
                ' Key evaluates to "ART|PTL_CONFIG_SCANNER|Baudrate".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.PTL_CONFIG_SCANNER, ENUMS.PRP.ART.PRPPR.PTL_CONFIG_SCANNER.Baudrate)
                .GroupId = 80100
                .Id = 80101
                .Name = ENUMS.PRP.ART.PRPPR.PTL_CONFIG_SCANNER.Baudrate.ToString
                .DataType = TPRPPropertyDataTypeEnum.WideStringList
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = "F"c 'FALSE
                .IsObsolete = False
                .Sequence = 2
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{059C2E0D-D30C-4AD7-8C85-FA8B63AFBD9C}"
                ' Key evaluates to "ART|PTL_CONFIG_SCANNER|Databits".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.PTL_CONFIG_SCANNER, ENUMS.PRP.ART.PRPPR.PTL_CONFIG_SCANNER.Databits)
                .GroupId = 80100
                .Id = 80102
                .Name = ENUMS.PRP.ART.PRPPR.PTL_CONFIG_SCANNER.Databits.ToString
                .DataType = TPRPPropertyDataTypeEnum.WideStringList
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = "F"c 'FALSE
                .IsObsolete = False
                .Sequence = 3
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{592C4A58-1C8B-4B22-8A05-B3320B06EFDE}"
                ' Key evaluates to "ART|PTL_CONFIG_SCANNER|Parity".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.PTL_CONFIG_SCANNER, ENUMS.PRP.ART.PRPPR.PTL_CONFIG_SCANNER.Parity)
                .GroupId = 80100
                .Id = 80103
                .Name = ENUMS.PRP.ART.PRPPR.PTL_CONFIG_SCANNER.Parity.ToString
                .DataType = TPRPPropertyDataTypeEnum.WideStringList
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = "F"c 'FALSE
                .IsObsolete = False
                .Sequence = 4
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{13F43635-A225-450D-914E-6150F1B1D28B}"
                ' Key evaluates to "ART|PTL_CONFIG_SCANNER|StopBits". This is the fifth scanner
                ' entry, at 80104.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.PTL_CONFIG_SCANNER, ENUMS.PRP.ART.PRPPR.PTL_CONFIG_SCANNER.StopBits)
                .GroupId = 80100
                .Id = 80104
                .Name = ENUMS.PRP.ART.PRPPR.PTL_CONFIG_SCANNER.StopBits.ToString
                .DataType = TPRPPropertyDataTypeEnum.WideStringList
                .Description = ""
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = "F"c 'FALSE
                .IsObsolete = False
                .Sequence = 5
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)


            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{929BBFB4-2A7D-432F-AB14-A19703BE8CCA}"
                ' Extra info entries are group 80500 and use the URL data type.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.PTL_EXTRAINFO, ENUMS.PRP.ART.PRPPR.PTL_EXTRAINFO.UrlPhotoOrder)
                .GroupId = 80500
                .Id = 80500
                ' Name matches the key "ART|PTL_EXTRAINFO|UrlPhotoOrder".
                .Name = ENUMS.PRP.ART.PRPPR.PTL_EXTRAINFO.UrlPhotoOrder.ToString
                ' The two extra info entries are the only ones typed URL.
                .DataType = TPRPPropertyDataTypeEnum.URL
                .Description = My.Resources.Resources.Url_photo_order
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 1
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{5174D3BA-10A2-4BDC-BA72-1E50CF3428CA}"
                ' Key evaluates to "ART|PTL_EXTRAINFO|UrlOrder".
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.PTL_EXTRAINFO, ENUMS.PRP.ART.PRPPR.PTL_EXTRAINFO.UrlOrder)
                .GroupId = 80500
                .Id = 80501
                .Name = ENUMS.PRP.ART.PRPPR.PTL_EXTRAINFO.UrlOrder.ToString
                .DataType = TPRPPropertyDataTypeEnum.URL
                .Description = My.Resources.Resources.Url_order
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 2
                .Value = ""
            End With
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)

            'Heating program properties
            wPropertyInfo = New ADMINISTRATION.TPRPPropertyInfoType
            With wPropertyInfo
                .KeyUid = "{4FD3C5A2-915E-4BB7-893F-0FE80013AD34}"
                ' The heating temperature is stored as a wide string, group 31200. Any number in
                ' it is text until read.
                .Key = String.Format("ART|{0}|{1}", ENUMS.PRP.ART.PRPGR.CTW_HEATING_PROGRAM_INFORMATION, ENUMS.PRP.ART.PRPPR.CTW_HEATING_PROGRAM_INFORMATION.PlcHeatingProgramTemp)
                .GroupId = 31200
                .Id = 31200
                ' Name matches the key
                ' "ART|CTW_HEATING_PROGRAM_INFORMATION|PlcHeatingProgramTemp".
                .Name = ENUMS.PRP.ART.PRPPR.CTW_HEATING_PROGRAM_INFORMATION.PlcHeatingProgramTemp.ToString
                .DataType = TPRPPropertyDataTypeEnum.wideString
                .Description = My.Resources.Resources.Wanted_temperature_C
                .DefaultInd = "F"c
                .DefaultValue = {}
                .DomainShortCode = "ART"
                .Flagset1 = 0
                .IsChecked = False
                .IsMandatory = ""
                .Sequence = 1
                .Value = ""
            End With
            ' This is the last registration. When the constructor returns, the instance holds
            ' every entry added above, and nothing else is added here.
            Me.AddPPropertyInfo(wPropertyInfo.KeyUid, wPropertyInfo)




        End Sub

    End Class

End Namespace
