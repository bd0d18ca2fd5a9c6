Imports WellaVan.ENUMS
Imports LyMNM_TYPES.TYPES
Imports LyMNM_TYPES.ENUMS

Namespace TYPES
''' <summary>
''' Describes every configurable setting of the order module. The constructor builds one
''' MNMParameterInfoType per setting and registers it with the base class under its KeyUid.
''' GroupName sorts the settings into general, order lines, orders, order handling, intercompany,
''' email, reporting, documents, CMR, keep/cancel, thrift, pre-announcements and supplier invoices.
''' </summary>
Public Class TORDParameterDescriptionType
    Inherits MNMParameterDescriptionType

    ''' <summary>
    ''' All settings are registered when an instance is created. Nothing in this constructor reads
    ''' stored values, so Value and DefaultValue are only the values set here.
    ''' </summary>
    Public Sub New()

        ' This one variable is reassigned to a new instance at the top of every block.
        Dim _ParInfo As MNMParameterInfoType

        ' Each setting starts from a new instance. Properties a block does not assign, such as
        ' Example or IsEmptyMode, keep the value of a new object rather than one left by the
        ' previous block.
        _ParInfo = New MNMParameterInfoType
        ' ParameterCd is the readable code of the setting and KeyUid is the key it is registered
        ' under. Every block assigns the two separately, so renaming a code leaves its key as it
        ' was, and changing a key leaves the code as it was.
        _ParInfo.ParameterCd = "ORDARCHIVEPATH"
        ' ParameterType and DataType are assigned independently in each block; neither is derived
        ' from the other.
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        ' Every setting takes DomainInfo.DomainUid, so all of them are registered under the same
        ' domain.
        _ParInfo.DomainUid = DomainInfo.DomainUid
        ' Title and Description are display text only. Nothing in this constructor reads them
        ' back, so rewording them changes no other property of the setting.
        _ParInfo.Title = "Archive Path"
        _ParInfo.Description = "Path to the archive data folder"
        _ParInfo.Syntax = String.Empty
        ' GroupName is typed as free text in each block, and settings that belong together repeat
        ' exactly the same string. A new member of a group has to copy that text character for
        ' character, including the hyphen in REPORTING-COMMUNICATION and the spaces around the
        ' slash in KEEP / CANCEL.
        _ParInfo.GroupName = "GENERAL"
        ' KeyUid is also the key passed to AddParameterInfo. Every KeyUid in this constructor is
        ' distinct, so a new setting needs a newly generated GUID and never one copied from a
        ' neighbouring block.
        _ParInfo.KeyUid = "{209A29C6-EC80-4A68-9BCB-F489A0621AA6}"
        ' HasCustomValue is False here, so this block builds no list of valid values and the
        ' archive path is entered freely as text.
        _ParInfo.HasCustomValue = False
        ' Every block in this constructor sets IsReserved and IsHidden to False, so none of the
        ' registered settings is flagged as reserved or hidden. A new setting with either flag set
        ' to True would be the first such case.
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        ' eMNMGeneral paired with eGLBString is the most common combination in this class. It is
        ' used for paths, free texts, locations and user names alike.
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        ' Value and DefaultValue start out equal, as they do in most blocks. The exceptions are
        ' DOCPATH[CATEGORYID], DOCTABLEPATH[CATEGORYID], CMRDRIVERPOSITION, CMRSCREENPOSITION and
        ' PREANPERIOD, where Value is empty and only DefaultValue holds text.
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = String.Empty
        ' Keep AddParameterInfo as the last statement of each block, so that every property it may
        ' read from _ParInfo is already filled in.
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        _ParInfo.ParameterCd = "DEFAULTCURRENCY"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "Default Currency"
        _ParInfo.Description = "Currency for sales and purchase prices when not defined"
        ' The Syntax text lists currency codes only as samples. HasCustomValue is False and no
        ' ValidValuesCollObs entries are added, so nothing in this constructor limits the value to
        ' those codes.
        _ParInfo.Syntax = "EUR GBP USD..."
        ' ORDER LINES covers eight settings, from DEFAULTCURRENCY through OVERRULEMINORDQUANT,
        ' registered one after another. ORDARCHIVEPATH before them belongs to GENERAL, so the
        ' order of blocks does not follow their groups.
        _ParInfo.GroupName = "ORDER LINES"
        _ParInfo.KeyUid = "{9D487249-0F0A-48F9-8560-95368E0AD0B8}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        ' Both values stay empty, so this constructor fills in no currency. Per its Description,
        ' the setting is meant for sales and purchase prices whose currency is not defined.
        _ParInfo.DefaultValue = String.Empty
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        _ParInfo.ParameterCd = "DEFAULTDESCRCODE"
        ' eMNMNumeric together with eGLBInteger marks a whole-number code. No valid-value list is
        ' attached, so nothing here rejects a number outside the 1 to 9 range named in the Syntax
        ' text.
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMNumeric
        _ParInfo.DomainUid = DomainInfo.DomainUid
        ' DEFAULTDESCRCODE and DESCRCODE take the same kind of code and the same default of 1.
        ' Their Descriptions tell them apart: this one applies when the order line description is
        ' empty, and DESCRCODE applies when the customer property is not filled in.
        _ParInfo.Title = "Description Id when description is empty"
        _ParInfo.Description = "Defines description Id for orderlines when description is empty"
        ' The Syntax text allows codes 1 to 9 in three groups of three. The default 1 takes
        ' Description1 from the first group.
        _ParInfo.Syntax = "1 or 2 or 3 = Get information from Description1(2)(3)... 4,5,6 get information from translation tables...7,8,9 Get information from article description1(2)(3) Global."
        _ParInfo.GroupName = "ORDER LINES"
        _ParInfo.KeyUid = "{EA4090CC-503C-4488-BF0D-72AD3AB357DB}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBInteger
        ' CStr(1) turns the integer into the text "1", because Value and DefaultValue hold
        ' strings. Both get the same text, so the setting starts out at its default.
        _ParInfo.Value = CStr(1)
        _ParInfo.DefaultValue = CStr(1)
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        ' This code differs from DEFAULTDESCRCODE only by the missing DEFAULT prefix, yet it is a
        ' separate setting with its own GUID. AddParameterInfo is keyed on KeyUid, not on
        ' ParameterCd, so the similar codes do not share an entry.
        _ParInfo.ParameterCd = "DESCRCODE"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMNumeric
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "Description Id"
        _ParInfo.Description = "Defines description Id for orderlines when customer property isn't filled in"
        ' Same 1 to 9 scheme as DEFAULTDESCRCODE, also defaulting to 1.
        _ParInfo.Syntax = "1 or 2 or 3 = Get information from Get information from article description1(2)(3) local... 4,5,6 get information from translation tables...7,8,9 Get information from article description1(2)(3) Global."
        _ParInfo.GroupName = "ORDER LINES"
        _ParInfo.KeyUid = "{EF9BF73A-8AB3-49F2-803F-426D636AC4AC}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        ' The data type and parameter type match DEFAULTDESCRCODE. A change to the code scheme has
        ' to be made in both blocks to keep the two settings aligned.
        _ParInfo.DataType = GLBDataTypeEnum.eGLBInteger
        _ParInfo.Value = CStr(1)
        _ParInfo.DefaultValue = CStr(1)
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        ' The PAR_ prefix is part of the registered code text. Most other literal codes have no
        ' such prefix, so it has to be kept wherever this code is written.
        _ParInfo.ParameterCd = "PAR_LOCALGLOBALDB"
        ' eMNMList appears only here. The other settings with valid-value lists use eMNMNumeric or
        ' eMNMGeneral as ParameterType.
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMList
        _ParInfo.DomainUid = DomainInfo.DomainUid
        ' Title and Example both name two article sources, local and global. The two list entries
        ' below carry those choices as "1" and "2".
        _ParInfo.Title = "Local-Global article source"
        _ParInfo.Description = "Use Local or Global (Repository) as source for article selection"
        _ParInfo.GroupName = "ORDER LINES"
        _ParInfo.KeyUid = "{13098066-C510-4A96-AE40-C2D4B76D9F95}"
        ' In this class HasCustomValue is True on exactly the settings that carry a
        ' ValidValuesCollObs list, and False on all others.
        _ParInfo.HasCustomValue = True
        ' This block fills Example and never assigns Syntax, so Syntax keeps the value of a new
        ' instance.
        _ParInfo.Example = "1 => Only local articles. 2 => Only global articles (from repos)"
        ' _ParValue is declared here, inside the first setting with a list, and reused by every
        ' later list setting. If this block is moved or removed, the Dim has to move with it,
        ' because Visual Basic does not allow a local to be used before its declaration.
        Dim _ParValue As New MNMParameterInfoValidValueType
        ' The entry values "1" and "2" are the same digits the Example text uses, so the Example,
        ' the list and a stored choice all speak the same numbers.
        _ParValue.Value = "1"
        _ParValue.Description = "Only Local"
        ' ValidValuesCollObs receives entries in the order the Add calls run, so "1" is added
        ' before "2".
        _ParInfo.ValidValuesCollObs.Add(_ParValue)
        ' Every valid-value entry in this class is built in the same three steps: New, then set
        ' Value and Description, then Add. Keep that order when adding an entry.
        _ParValue = New MNMParameterInfoValidValueType
        _ParValue.Value = "2"
        _ParValue.Description = "Only global"
        _ParInfo.ValidValuesCollObs.Add(_ParValue)
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        ' eGLBChar1 appears only in this block. Both listed values are a single character, which
        ' fits that data type.
        _ParInfo.DataType = GLBDataTypeEnum.eGLBChar1
        ' The empty Value and DefaultValue match neither listed entry. By contrast,
        ' SELECTLATESTREPLA below defaults to "0", which is its first entry.
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = String.Empty
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        _ParInfo.ParameterCd = "ORDQUANTDATAFORMAT"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "Decimals Ordered Quantity"
        _ParInfo.Description = "Defines the number of decimals"
        ' The Syntax text repeats the three entry values below, separated by spaces, so it has to
        ' be kept in step with them.
        _ParInfo.Syntax = "0 0.0 0.00"
        _ParInfo.GroupName = "ORDER LINES"
        _ParInfo.KeyUid = "{A922ACF7-2BE4-4975-AD6B-ED2FC959227C}"
        _ParInfo.HasCustomValue = True
        ' At this point _ParValue still refers to the "2" entry built for PAR_LOCALGLOBALDB.
        ' Assigning a New instance first means the "0" entry here starts from a fresh object
        ' rather than that leftover one.
        _ParValue = New MNMParameterInfoValidValueType
        ' The listed values are .NET custom numeric format patterns. For example, "0.00" renders
        ' 3.14159 as "3.14", and "0" renders it as "3".
        _ParValue.Value = "0"
        _ParValue.Description = "No decimals"
        _ParInfo.ValidValuesCollObs.Add(_ParValue)
        _ParValue = New MNMParameterInfoValidValueType
        ' As a worked case, "0.0" renders 3.14159 as "3.1" and 2 as "2.0". Under .NET custom
        ' formatting this pattern always gives exactly one digit after the decimal separator.
        _ParValue.Value = "0.0"
        _ParValue.Description = "One decimal"
        _ParInfo.ValidValuesCollObs.Add(_ParValue)
        _ParValue = New MNMParameterInfoValidValueType
        _ParValue.Value = "0.00"
        _ParValue.Description = "Two decimals"
        _ParInfo.ValidValuesCollObs.Add(_ParValue)
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        ' The data type is eGLBString because the entry values are format patterns such as "0.00",
        ' not numbers. The empty default matches none of the three entries.
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = String.Empty
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        _ParInfo.ParameterCd = "SELECTLATESTREPLA"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMNumeric
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "Latest replacement"
        _ParInfo.Description = "At order entry, define if latest replacement must be selected automatically"
        ' The Syntax text restates both list entries with their numbers, so it must change
        ' together with the entries below.
        _ParInfo.Syntax = "0 = No check for replacements 1 = Take last replacement"
        _ParInfo.GroupName = "ORDER LINES"
        _ParInfo.KeyUid = "{E54C898D-DDBC-40C6-B037-A7690C1EC20C}"
        _ParInfo.HasCustomValue = True
        _ParValue = New MNMParameterInfoValidValueType
        _ParValue.Value = "0"
        _ParValue.Description = "No check for replacements"
        _ParInfo.ValidValuesCollObs.Add(_ParValue)
        _ParValue = New MNMParameterInfoValidValueType
        _ParValue.Value = "1"
        ' The entry descriptions reuse the Syntax wording word for word, which keeps the legend
        ' and the list consistent.
        _ParValue.Description = "Take last replacement"
        _ParInfo.ValidValuesCollObs.Add(_ParValue)
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        ' eGLBInteger fits this list because both entry values, "0" and "1", are whole numbers.
        _ParInfo.DataType = GLBDataTypeEnum.eGLBInteger
        ' CStr(0) gives "0", the Value of the first listed entry, so the default is "No check for
        ' replacements".
        _ParInfo.Value = CStr(0)
        _ParInfo.DefaultValue = CStr(0)
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        _ParInfo.ParameterCd = "SELECTMULTIARTIC"
        ' eMNMBoolean is paired with eGLBBoolean, and HasCustomValue stays False. No boolean
        ' setting in this class carries a valid-value list.
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMBoolean
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "Select multiple articles"
        ' Per its Description, switching this on adds one order line for each selected article, so
        ' selecting three articles gives three new order lines.
        _ParInfo.Description = "If true, user can select multiple articles. For each article new orderline will be added"
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "ORDER LINES"
        _ParInfo.KeyUid = "{A83E0A32-8D91-44C4-8811-25604FF1AB96}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBBoolean
        ' Value and DefaultValue are text. CStr(False) gives "False", while CStr(0) and CStr(1)
        ' give "0" and "1". Boolean settings in this class therefore hold either the word form or
        ' the digit form, depending on the block.
        _ParInfo.Value = CStr(False)
        _ParInfo.DefaultValue = CStr(False)
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        _ParInfo.ParameterCd = "OVERRULEMINORDQUANT"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMBoolean
        _ParInfo.DomainUid = DomainInfo.DomainUid
        ' Title and Description carry the same text here, so either can be shown without losing
        ' information.
        _ParInfo.Title = "Overrule minimum order quantity"
        _ParInfo.Description = "Overrule minimum order quantity"
        _ParInfo.Syntax = ""
        ' OVERRULEMINORDQUANT is the last setting of ORDER LINES. The next block opens the ORDERS
        ' group.
        _ParInfo.GroupName = "ORDER LINES"
        _ParInfo.KeyUid = "{990EEF9D-9D46-4F5E-8840-14B277CD0FB0}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBBoolean
        _ParInfo.Value = CStr(False)
        _ParInfo.DefaultValue = CStr(False)
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        _ParInfo.ParameterCd = "CHECKDELIVDATE"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMBoolean
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "Check delivery date before activation"
        _ParInfo.Description = "An additional check on delivery date will be executed"
        _ParInfo.Syntax = ""
        ' ORDERS holds seven settings, from CHECKDELIVDATE through pORD_UNLIMITORDCOPY. ORDER
        ' HANDLING begins after them.
        _ParInfo.GroupName = "ORDERS"
        _ParInfo.KeyUid = "{0EFD3874-5A54-46D6-A345-3FDA1715015D}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBBoolean
        ' The boolean settings registered before ORDERCANPRINT store the word "False", as this one
        ' does. From ORDERCANPRINT onward, every boolean setting stores a digit instead.
        _ParInfo.Value = CStr(False)
        _ParInfo.DefaultValue = CStr(False)
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        _ParInfo.ParameterCd = "ORDERTAGCHECK"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMBoolean
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "Check duplicate tags in order for same customer"
        ' ORDERTAGCHECK, ORDERLINECHECK, COMPAREPERC and DAYSBACKFORCHECK are registered next to
        ' each other. By their texts they describe one check against double orders: duplicate
        ' tags, similar articles, a match percentage and a look-back period.
        _ParInfo.Description = "Checking tags can prevent double orders"
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "ORDERS"
        _ParInfo.KeyUid = "{83953BE4-0BC8-4A9D-9627-61DD9502802C}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBBoolean
        _ParInfo.Value = CStr(False)
        _ParInfo.DefaultValue = CStr(False)
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        _ParInfo.ParameterCd = "ORDERLINECHECK"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMBoolean
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "Check similar articles on other orders for same customer"
        ' Per its Description, this check compares articles across orders of the same customer. By
        ' their texts, the threshold comes from COMPAREPERC and the period from DAYSBACKFORCHECK.
        _ParInfo.Description = "Checking for similar articles in other orders can prevent double orders"
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "ORDERS"
        _ParInfo.KeyUid = "{FFC8B169-38F0-40CD-8381-9599B54D811D}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBBoolean
        _ParInfo.Value = CStr(False)
        _ParInfo.DefaultValue = CStr(False)
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        ' COMPAREPERC has no list and no range set here, so this constructor does not refuse a
        ' stored value outside 0 to 100.
        _ParInfo.ParameterCd = "COMPAREPERC"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMNumeric
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "Compare percentage to identify as similar order"
        _ParInfo.Description = "Default value is 75%. If the articles on the orderlines are for 70% the same for same customer, a warning will be given."
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "ORDERS"
        _ParInfo.KeyUid = "{9FCAA216-F969-4422-BBFF-F4422DD4416C}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBInteger
        ' DataType is eGLBInteger, so the percentage is a whole number: the stored "75" means 75
        ' percent.
        _ParInfo.Value = CStr(75)
        _ParInfo.DefaultValue = CStr(75)
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        _ParInfo.ParameterCd = "DAYSBACKFORCHECK"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMNumeric
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "Define number of days to check for similar orders"
        ' By the Descriptions of this and the previous setting, the defaults mean that orders of
        ' the same customer from the past 7 days are compared against a 75 percent match.
        _ParInfo.Description = "Define the number of days in the past to check for similar orders"
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "ORDERS"
        _ParInfo.KeyUid = "{C347E644-5EC0-48BC-A4BA-B08333C33289}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBInteger
        ' By default the check looks seven days back.
        _ParInfo.Value = CStr(7)
        ' DefaultValue equals Value, so the look-back period starts at its default of "7".
        _ParInfo.DefaultValue = CStr(7)
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        _ParInfo.ParameterCd = "ORDERNUMBERINGPERCAT"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMNumeric
        _ParInfo.DomainUid = DomainInfo.DomainUid
        ' The two numbering modes are offered as list entries below, and the Syntax line above
        ' them repeats the same two choices.
        _ParInfo.Title = "Order Numbering Per Category"
        _ParInfo.Description = "Seperated order numbering per order category"
        _ParInfo.Syntax = "0 = Continuous order numbering  1 = Order range per order category"
        _ParInfo.GroupName = "ORDERS"
        _ParInfo.KeyUid = "{A61393A8-31CF-4F64-925F-7C669CC73ADA}"
        _ParInfo.HasCustomValue = True
        _ParValue = New MNMParameterInfoValidValueType
        _ParValue.Value = "0"
        _ParValue.Description = "Continuous order numbering"
        _ParInfo.ValidValuesCollObs.Add(_ParValue)
        _ParValue = New MNMParameterInfoValidValueType
        _ParValue.Value = "1"
        ' Per the entry description, choosing "1" gives each order category its own order range.
        ' "0" keeps a single continuous sequence.
        _ParValue.Description = "Order range per order category"
        _ParInfo.ValidValuesCollObs.Add(_ParValue)
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBInteger
        ' "0" matches the first listed entry, so numbering is continuous by default.
        _ParInfo.Value = CStr(0)
        _ParInfo.DefaultValue = CStr(0)
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        ' This code is mixed case, with a lower-case "p" and an underscore, unlike most literal
        ' codes here. Copy it exactly wherever it is written.
        _ParInfo.ParameterCd = "pORD_UNLIMITORDCOPY"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMNumeric
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "Allow to copy orders unlimited"
        _ParInfo.Description = "Multiple copies from order to new order allowed"
        _ParInfo.Syntax = "0 = Not allowed to order copy 1 = Allowed"
        _ParInfo.GroupName = "ORDERS"
        _ParInfo.KeyUid = "{62227491-0414-47A3-82B0-877185898009}"
        _ParInfo.HasCustomValue = True
        _ParValue = New MNMParameterInfoValidValueType
        _ParValue.Value = "0"
        _ParValue.Description = "Not allowed to copy order multiple times"
        _ParInfo.ValidValuesCollObs.Add(_ParValue)
        _ParValue = New MNMParameterInfoValidValueType
        _ParValue.Value = "1"
        _ParValue.Description = "Allowed"
        _ParInfo.ValidValuesCollObs.Add(_ParValue)
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        ' Unlike the other 0/1 lists that use eGLBInteger, this one is typed eGLBString and starts
        ' empty, so its default matches neither listed entry.
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = String.Empty
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        _ParInfo.ParameterCd = "EXPORTORDERTOERP"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMNumeric
        _ParInfo.DomainUid = DomainInfo.DomainUid
        ' EXPORTORDERTOERP opens the ORDER HANDLING group, which holds three settings up to
        ' ASSIGNKEEPCANCELREQ.
        _ParInfo.Title = "Export order to ERP"
        ' Here the 0/1 legend sits in Description and Syntax is empty. Most other list settings
        ' put the legend in Syntax.
        _ParInfo.Description = "0 = No export to external ERP 1 = Export to external ERP required"
        _ParInfo.Syntax = String.Empty
        _ParInfo.GroupName = "ORDER HANDLING"
        _ParInfo.KeyUid = "{F85ACF73-A887-423D-B707-CEC6FB2F789D}"
        _ParInfo.HasCustomValue = True
        _ParValue = New MNMParameterInfoValidValueType
        _ParValue.Value = "0"
        _ParValue.Description = "No export to external ERP"
        _ParInfo.ValidValuesCollObs.Add(_ParValue)
        _ParValue = New MNMParameterInfoValidValueType
        _ParValue.Value = "1"
        _ParValue.Description = "Export to external ERP"
        _ParInfo.ValidValuesCollObs.Add(_ParValue)
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBInteger
        ' "0" matches the first listed entry, so no export to an external ERP is the default.
        _ParInfo.Value = CStr(0)
        _ParInfo.DefaultValue = CStr(0)
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        _ParInfo.ParameterCd = "REACTORDERSENTTOERP"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMNumeric
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "Reactivate ERP orders"
        ' Its Description ties this setting to orders already sent to an external ERP, which is
        ' the export that EXPORTORDERTOERP switches on.
        _ParInfo.Description = "Reactivate the orders in WMS for further handling after sending them to an external ERP."
        _ParInfo.Syntax = "0 = No reactivation of the order 1 = Activation of the order"
        _ParInfo.GroupName = "ORDER HANDLING"
        _ParInfo.KeyUid = "{D84240D5-E13A-4178-B9D6-C016EA5D4B76}"
        _ParInfo.HasCustomValue = True
        _ParValue = New MNMParameterInfoValidValueType
        _ParValue.Value = "0"
        _ParValue.Description = "No Reactivation"
        _ParInfo.ValidValuesCollObs.Add(_ParValue)
        _ParValue = New MNMParameterInfoValidValueType
        _ParValue.Value = "1"
        _ParValue.Description = "Activation"
        _ParInfo.ValidValuesCollObs.Add(_ParValue)
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBInteger
        ' "0" matches the first listed entry, "No Reactivation".
        _ParInfo.Value = CStr(0)
        _ParInfo.DefaultValue = CStr(0)
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        _ParInfo.ParameterCd = "ASSIGNKEEPCANCELREQ"
        ' This is the only eGLBBoolean setting whose ParameterType is not eMNMBoolean. Every
        ' eMNMBoolean setting in the class has eGLBBoolean as its DataType.
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "Assign keep or cancel "
        _ParInfo.Description = "Article can be assigned to order where status is still in keep or cancel request."
        _ParInfo.Syntax = String.Empty
        ' This is the last setting of ORDER HANDLING. ICORDERACTIVATION, which opens INTERCOMPANY,
        ' follows.
        _ParInfo.GroupName = "ORDER HANDLING"
        _ParInfo.KeyUid = "{570177F7-DD36-48C8-A5CA-6E3A6247E6BD}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBBoolean
        _ParInfo.Value = CStr(False)
        _ParInfo.DefaultValue = CStr(False)
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        ' INTERCOMPANY holds eighteen settings: ICORDERACTIVATION, ICUID and sixteen location
        ' settings in four mirrored sets of four.
        _ParInfo.ParameterCd = "ICORDERACTIVATION"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMBoolean
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "Activation creates IC order"
        ' Per the Description, turning this on makes activation create an IC order instead of a
        ' purchase order. With the default "False", purchase orders stay the outcome.
        _ParInfo.Description = "Activation of an order will create an IC order instead of purchase order"
        _ParInfo.Syntax = String.Empty
        _ParInfo.GroupName = "INTERCOMPANY"
        _ParInfo.KeyUid = "{CBE60C97-1938-4FED-B833-85C664687219}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBBoolean
        _ParInfo.Value = CStr(False)
        _ParInfo.DefaultValue = CStr(False)
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        _ParInfo.ParameterCd = "ICUID"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "Identification UID of the client. Generated by the master (Main office)"
        ' Nothing here generates the UID. Value and DefaultValue stay empty, and the Description
        ' places its creation in the main office.
        _ParInfo.Description = "In the main office a REL UID can be generated to identify the customer (sales office)"
        _ParInfo.Syntax = String.Empty
        _ParInfo.GroupName = "INTERCOMPANY"
        _ParInfo.KeyUid = "{9A8B9145-B47B-4B2D-ACF9-7A55E866F7CB}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = String.Empty
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        ' The Syntax text gives "FTP" or "MAP" as the choices. Unlike the list settings, no
        ' ValidValuesCollObs entries are added here.
        _ParInfo.ParameterCd = "ICLOCTARGETTYPE"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "IC Orders target type"
        _ParInfo.Description = "Type of location to publish IC orders (target)"
        _ParInfo.Syntax = "FTP = IC orders are posted on FTP server MAP = IC orders are posted on local drive map"
        _ParInfo.GroupName = "INTERCOMPANY"
        _ParInfo.KeyUid = "{E4A38388-D507-4C18-B9CB-340F7CFDAE74}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        ' The type is stored as free text with an empty default. This constructor chooses no
        ' target type until "FTP" or "MAP" is entered.
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = String.Empty
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        ' Each location setting pairs with the type setting just before it, so ICLOCTARGET goes
        ' with ICLOCTARGETTYPE. Per that type's Syntax, the location is on an FTP server for "FTP"
        ' and on a local drive map for "MAP".
        _ParInfo.ParameterCd = "ICLOCTARGET"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "IC Orders target"
        _ParInfo.Description = "Location to publish IC orders (target)"
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "INTERCOMPANY"
        _ParInfo.KeyUid = "{A59F8FD3-E328-4BBF-8984-970EE962C768}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = String.Empty
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        _ParInfo.ParameterCd = "ICLOCUSERTARGET"
        ' The intercompany settings come in mirrored sets: orders and delivery notes, each for
        ' target and source, each with type, location, user and password. The codes shorten
        ' inconsistently (ICLOCTARGET, ICDELIVLOCTARG, ICLOCSOURCE, ICDELIVLOCSRC), so copy a code
        ' exactly rather than deriving it from its neighbour.
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "IC Orders : user (target)"
        ' The user and password Descriptions mention only an FTP server, which matches the "FTP"
        ' choice of the paired type setting.
        _ParInfo.Description = "Username for FTP server (target)"
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "INTERCOMPANY"
        _ParInfo.KeyUid = "{1997D461-D198-408D-9A2D-E841664B1136}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = String.Empty
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        _ParInfo.ParameterCd = "ICLOCPASSWTARGET"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "IC Orders : password (target)"
        ' The password is typed eGLBString with an empty default, the same as the user name before
        ' it.
        _ParInfo.Description = "Password for FTP server (target)"
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "INTERCOMPANY"
        _ParInfo.KeyUid = "{283A4203-8FA9-45FC-8123-39308EDF05DC}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = String.Empty
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        ' The delivery-note type uses the same "FTP" / "MAP" choices as the order type above.
        _ParInfo.ParameterCd = "ICDELIVLOCTARGTYPE"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "IC delivery notes target type"
        ' The delivery-note target set mirrors the order target set in the same order: type,
        ' location, user, password.
        _ParInfo.Description = "Type of location to publish IC delivery notes (target)"
        _ParInfo.Syntax = "FTP = IC delivery notes are posted on FTP server MAP = IC delivery notes are posted on local drive map"
        _ParInfo.GroupName = "INTERCOMPANY"
        _ParInfo.KeyUid = "{CBD3F9EA-571A-4037-B6AB-EC0A58C4BEA3}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = String.Empty
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        ' The code shortens TARGET to TARG here, while the order target set spells TARGET out in
        ' full.
        _ParInfo.ParameterCd = "ICDELIVLOCTARG"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "IC delivery notes target"
        _ParInfo.Description = "Location to publish IC delivery notes (target)"
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "INTERCOMPANY"
        _ParInfo.KeyUid = "{6101F8B4-DD41-424C-916A-0108C210B74E}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = String.Empty
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        ' This is the user of the delivery-note target set. Its code ends in USERTARG, not
        ' USERTARGET.
        _ParInfo.ParameterCd = "ICDELIVLOCUSERTARG"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "IC delivery notes : user (target)"
        _ParInfo.Description = "Username for FTP server (target)"
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "INTERCOMPANY"
        _ParInfo.KeyUid = "{EDCECEE8-CE9F-4098-9984-9F6454A00962}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = String.Empty
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        ' This is the password of the delivery-note target set. It closes the second mirrored set
        ' of four.
        _ParInfo.ParameterCd = "ICDELIVLOCPASSWTARG"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "IC delivery notes : password (target)"
        _ParInfo.Description = "Password for FTP server (target)"
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "INTERCOMPANY"
        _ParInfo.KeyUid = "{6456291B-FD0A-4BC2-A0F0-0505DCB0AEF9}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = String.Empty
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        ' The source set for orders starts here. Its Syntax is identical to ICLOCTARGETTYPE, so
        ' both order type settings offer the same two choices.
        _ParInfo.ParameterCd = "ICLOCSOURCETYPE"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "IC Orders source type"
        ' The source Descriptions reuse the "publish" wording of the target ones, and only the
        ' "(source)" suffix tells them apart.
        _ParInfo.Description = "Type of location to publish IC orders (source)"
        _ParInfo.Syntax = "FTP = IC orders are posted on FTP server MAP = IC orders are posted on local drive map"
        _ParInfo.GroupName = "INTERCOMPANY"
        _ParInfo.KeyUid = "{86A3EF82-C114-46C8-9A41-88383CE40E1C}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = String.Empty
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        ' ICLOCSOURCE pairs with ICLOCSOURCETYPE just before it, in the same way ICLOCTARGET pairs
        ' with its type.
        _ParInfo.ParameterCd = "ICLOCSOURCE"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "IC Orders source"
        _ParInfo.Description = "Location to publish IC orders (source)"
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "INTERCOMPANY"
        _ParInfo.KeyUid = "{D19AD1D4-C61D-491C-BDAD-EE8FF74A517A}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = String.Empty
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        ' The user and password for the order source follow the same layout as their target
        ' counterparts, each with its own GUID.
        _ParInfo.ParameterCd = "ICLOCUSERSOURCE"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "IC Orders : user (source)"
        _ParInfo.Description = "Username for FTP server (source)"
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "INTERCOMPANY"
        _ParInfo.KeyUid = "{5C6BE2F7-CE22-4118-A78E-13E6785998D2}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = String.Empty
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        ' This block closes the order source set. The delivery-note source set follows.
        _ParInfo.ParameterCd = "ICLOCPASSWSOURCE"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "IC Orders : password (source)"
        _ParInfo.Description = "Password for FTP server (source)"
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "INTERCOMPANY"
        _ParInfo.KeyUid = "{2A07D298-4F41-4B4F-A822-BD0784877A26}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = String.Empty
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        ' The last mirrored set shortens SOURCE to SRC, as the delivery-note target set shortened
        ' TARGET to TARG.
        _ParInfo.ParameterCd = "ICDELIVLOCSRCTYPE"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "IC delivery notes source type"
        _ParInfo.Description = "Type of location to publish IC delivery notes (source)"
        _ParInfo.Syntax = "FTP = IC delivery notes are posted on FTP server MAP = IC delivery notes are posted on local drive map"
        _ParInfo.GroupName = "INTERCOMPANY"
        _ParInfo.KeyUid = "{1B119271-5946-4B73-8DDC-283078E3A6F3}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = String.Empty
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        ' ICDELIVLOCSRC pairs with ICDELIVLOCSRCTYPE just before it. Its meaning, FTP server or
        ' local drive map, follows that type.
        _ParInfo.ParameterCd = "ICDELIVLOCSRC"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "IC delivery notes source"
        _ParInfo.Description = "Location to publish IC delivery notes (source)"
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "INTERCOMPANY"
        _ParInfo.KeyUid = "{E006946C-6EBD-4020-96FD-A83235271371}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = String.Empty
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        ' This is the user for the delivery-note source. The Description again mentions only an
        ' FTP server.
        _ParInfo.ParameterCd = "ICDELIVLOCUSERSRC"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "IC delivery notes : user (source)"
        _ParInfo.Description = "Username for FTP server (source)"
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "INTERCOMPANY"
        _ParInfo.KeyUid = "{C9D04FFD-24CD-4422-9E31-02F767F90C64}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = String.Empty
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        ' This is the last of the sixteen location settings. The EMAIL group follows.
        _ParInfo.ParameterCd = "ICDELIVLOCPASSWSRC"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "IC delivery notes : password (source)"
        _ParInfo.Description = "Password for FTP server (source)"
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "INTERCOMPANY"
        _ParInfo.KeyUid = "{A209499C-7349-4FD1-AFA3-651E4BD97CF6}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = String.Empty
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        ' EMAILSUBJECT and EMAILBODY open EMAIL. The third EMAIL setting, the email password, is
        ' registered near the end of the constructor, so members of a group need not be registered
        ' next to each other.
        _ParInfo.ParameterCd = "EMAILSUBJECT"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "Email subject"
        _ParInfo.Description = "Email subject"
        _ParInfo.Syntax = String.Empty
        _ParInfo.GroupName = "EMAIL"
        _ParInfo.KeyUid = "{3EC214CC-620E-4E3B-88E9-5A785B6AD8C5}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = String.Empty
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        ' The body is a single eGLBString value with an empty default. No variable entry is
        ' attached to it, unlike the two DOCUMENTS paths that carry VariableCollObs entries.
        _ParInfo.ParameterCd = "EMAILBODY"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "Email body"
        _ParInfo.Description = "Email body"
        _ParInfo.Syntax = String.Empty
        _ParInfo.GroupName = "EMAIL"
        _ParInfo.KeyUid = "{99DE1D35-DF91-476B-AA33-B62CD0A016B4}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = String.Empty
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        ' REPORTING-COMMUNICATION holds EXPORTDIR, PDFEXPORTPATH and REPORTSPATH here, plus the
        ' DMB sequence number near the end.
        _ParInfo.ParameterCd = "EXPORTDIR"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "Export location for documents"
        _ParInfo.Description = "Location where different types of purchase orders to suppliers are collected."
        _ParInfo.Syntax = String.Empty
        _ParInfo.GroupName = "REPORTING-COMMUNICATION"
        _ParInfo.KeyUid = "{CC51A8AE-DDD7-4FA6-BE96-5476C18ABDD4}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = String.Empty
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        _ParInfo.ParameterCd = "PDFEXPORTPATH"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "PDF Export Path"
        ' This block does not create the Sent and NotSent subdirectories named in the Description.
        ' It only registers the path text, which is empty by default.
        _ParInfo.Description = "Datapath to store PDF documents for Order Confirmations and production stops. Two subdirectories are added automatically : Sent and NotSent"
        _ParInfo.Syntax = String.Empty
        _ParInfo.GroupName = "REPORTING-COMMUNICATION"
        _ParInfo.KeyUid = "{B5ADC345-8CD0-41F3-B66C-856C483A45F4}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = String.Empty
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        _ParInfo.ParameterCd = "REPORTSPATH"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "Report Path"
        ' The Description expects subfolders per order category, order type and language beneath
        ' this path. The path itself starts empty.
        _ParInfo.Description = "Path to Crystal Repors reports. (Submaps per ordercategory/type order/Language)"
        _ParInfo.Syntax = String.Empty
        _ParInfo.GroupName = "REPORTING-COMMUNICATION"
        _ParInfo.KeyUid = "{73393ACB-435C-4B4C-BBA7-27DDCB583F7D}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = String.Empty
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        ' The code text includes the literal "[CATEGORYID]" token, and the VariableCollObs entry
        ' added below names the same token.
        _ParInfo.ParameterCd = "DOCPATH[CATEGORYID]"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "Path to emails and documents linked to an order"
        _ParInfo.Description = "Path to emails and documents linked to an order"
        _ParInfo.Syntax = "C:\Lynx\Documents\Orders"
        ' Only two blocks assign Example: this one and PAR_LOCALGLOBALDB. Here it is set to an
        ' empty string.
        _ParInfo.Example = ""
        ' DOCUMENTS holds four settings: the two category paths and the two print switches that
        ' follow them.
        _ParInfo.GroupName = "DOCUMENTS"
        _ParInfo.KeyUid = "{984EA9B3-348B-43B5-BD64-5AF44A65C2CE}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        ' Value is left empty and DefaultValue carries the path. Syntax repeats the same path as a
        ' sample.
        _ParInfo.DefaultValue = "C:\Lynx\Documents\Orders"
        ' _ParVariable is declared here and reused by DOCTABLEPATH[CATEGORYID] below, so the same
        ' rule on moving the declaration applies.
        Dim _ParVariable As New MNMParameterInfoVariableType
        ' The variable name repeats the bracketed token of ParameterCd exactly, brackets included.
        ' Rename the two together.
        _ParVariable.VariableName = "[CATEGORYID]"
        ' The variable entry is attached before AddParameterInfo runs, so the registered setting
        ' already carries it.
        _ParInfo.VariableCollObs.Add(_ParVariable)
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        ' This code uses the same "[CATEGORYID]" token and variable entry as DOCPATH but has a
        ' different GUID, so both are registered side by side.
        _ParInfo.ParameterCd = "DOCTABLEPATH[CATEGORYID]"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "Submap Path of the order documents (ORDADOCS)"
        _ParInfo.Description = "Submap Path to emails and documents linked to an order"
        _ParInfo.Syntax = "C:\Lynx\Databases\AlroRex00"
        _ParInfo.GroupName = "DOCUMENTS"
        _ParInfo.KeyUid = "{BDE7332B-39A6-4A14-864B-3B12442B89E4}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        ' Only this setting assigns IsEmptyMode. Every other setting leaves it at the value a new
        ' MNMParameterInfoType starts with.
        _ParInfo.IsEmptyMode = True
        ' As for DOCPATH, Value is empty and the path sits only in DefaultValue and Syntax.
        _ParInfo.DefaultValue = "C:\Lynx\Databases\AlroRex00"
        ' A new instance is created here so the second path setting gets its own variable entry
        ' instead of sharing the one added above.
        _ParVariable = New MNMParameterInfoVariableType
        ' The name has to match the "[CATEGORYID]" part of this block's ParameterCd exactly, as it
        ' does for DOCPATH.
        _ParVariable.VariableName = "[CATEGORYID]"
        _ParInfo.VariableCollObs.Add(_ParVariable)
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        ' ORDERCANPRINT is the only eGLBBoolean setting whose default is the digit "1". Every
        ' other boolean setting starts off, stored either as "False" or as "0".
        _ParInfo.ParameterCd = "ORDERCANPRINT"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMBoolean
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "Order can print"
        _ParInfo.Description = "Can print order"
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "DOCUMENTS"
        _ParInfo.KeyUid = "{A6E8A688-6DCD-49BE-90E6-4DAA47A0D683}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBBoolean
        ' CStr(1) stores the digit "1", not the "True" that CStr(True) would give.
        _ParInfo.Value = CStr(1)
        _ParInfo.DefaultValue = CStr(1)
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        _ParInfo.ParameterCd = "DELIVERYNOTECANPRINT"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMBoolean
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "Delivery note can print"
        _ParInfo.Description = "Can print delivery note"
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "DOCUMENTS"
        _ParInfo.KeyUid = "{D5775FA4-65FD-45F5-AA2A-3FC5FC059550}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBBoolean
        ' "0" is the digit form of off. This setting and every boolean setting after it use digits
        ' rather than the word "False".
        _ParInfo.Value = CStr(0)
        _ParInfo.DefaultValue = CStr(0)
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        ' CMR holds twenty-four settings, from CMRCANPRINT to CMRVERSION, which is the most of any
        ' group in this class.
        _ParInfo.ParameterCd = "CMRCANPRINT"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMBoolean
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "CMR can print"
        _ParInfo.Description = "Can print CMR"
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "CMR"
        _ParInfo.KeyUid = "{9FAF9CEF-EF3B-4548-9CB5-10890D7A0C1C}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBBoolean
        _ParInfo.Value = CStr(0)
        _ParInfo.DefaultValue = CStr(0)
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        _ParInfo.ParameterCd = "CMRSAVEPDF"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMBoolean
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "CMR save PDF"
        ' Like every CMR switch in this class, saving a PDF starts off with "0".
        _ParInfo.Description = "Save PDF of CMR when printing"
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "CMR"
        _ParInfo.KeyUid = "{F3A99C9F-DC94-4749-B185-3B8770DA6415}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBBoolean
        _ParInfo.Value = CStr(0)
        _ParInfo.DefaultValue = CStr(0)
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        ' There are ten numbered info lines, CMRINFOLINE01 to CMRINFOLINE10, each with a two-digit
        ' suffix and an empty default.
        _ParInfo.ParameterCd = "CMRINFOLINE01"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "CMR info line 1"
        _ParInfo.Description = "CMR info line 1"
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "CMR"
        _ParInfo.KeyUid = "{1685861E-CDFB-4038-A157-6D6A64A2CD73}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = ""
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        _ParInfo.ParameterCd = "CMRINFOLINE02"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "CMR info line 2"
        _ParInfo.Description = "CMR info line 2"
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "CMR"
        _ParInfo.KeyUid = "{7003CD29-E8EC-4AB8-AA23-B9CE6F3252B0}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = ""
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        _ParInfo.ParameterCd = "CMRINFOLINE03"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "CMR info line 3"
        _ParInfo.Description = "CMR info line 3"
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "CMR"
        _ParInfo.KeyUid = "{A31CA3C8-0DD5-4F2A-B19C-E0206F33A4A8}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = ""
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        _ParInfo.ParameterCd = "CMRINFOLINE04"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "CMR info line 4"
        _ParInfo.Description = "CMR info line 4"
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "CMR"
        _ParInfo.KeyUid = "{DC6F2881-3B75-49CD-9AB8-B45908F44812}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = ""
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        _ParInfo.ParameterCd = "CMRINFOLINE05"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "CMR info line 5"
        _ParInfo.Description = "CMR info line 5"
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "CMR"
        _ParInfo.KeyUid = "{BC92281D-C714-4B75-8F35-D4A6D0AAE020}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = ""
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        _ParInfo.ParameterCd = "CMRINFOLINE06"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "CMR info line 6"
        _ParInfo.Description = "CMR info line 6"
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "CMR"
        _ParInfo.KeyUid = "{6B51A6E1-393A-4C1C-832C-F2872733B7B2}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = ""
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        _ParInfo.ParameterCd = "CMRINFOLINE07"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "CMR info line 7"
        _ParInfo.Description = "CMR info line 7"
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "CMR"
        _ParInfo.KeyUid = "{C1EE8383-77DC-46C1-B630-879243C20B5D}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = ""
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        _ParInfo.ParameterCd = "CMRINFOLINE08"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "CMR info line 8"
        _ParInfo.Description = "CMR info line 8"
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "CMR"
        _ParInfo.KeyUid = "{E257EC6E-9C7D-4FF3-A61C-60A264C28825}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = ""
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        _ParInfo.ParameterCd = "CMRINFOLINE09"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "CMR info line 9"
        _ParInfo.Description = "CMR info line 9"
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "CMR"
        _ParInfo.KeyUid = "{1A325E59-2ACC-44ED-84E4-9262C5497534}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = ""
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        ' CMRINFOLINE10 closes the numbered run. The blocks after it return to CMR switches and
        ' screen settings.
        _ParInfo.ParameterCd = "CMRINFOLINE10"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "CMR info line 10"
        _ParInfo.Description = "CMR info line 10"
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "CMR"
        _ParInfo.KeyUid = "{AFB72078-5029-432D-ADF1-E4A4FF96D699}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = ""
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        ' Four screen permissions follow one another: driver accept, driver sign, sender sign and
        ' open driver screen. Each is a separate boolean with its own GUID, and each is off by
        ' default.
        _ParInfo.ParameterCd = "CMRCANDRIVERACCEPT"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMBoolean
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "CMR Can driver accept"
        _ParInfo.Description = "CMR can driver accept document on driver screen"
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "CMR"
        _ParInfo.KeyUid = "{F4B4F1A0-189F-4453-896A-EF7BC6A44F9F}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBBoolean
        _ParInfo.Value = CStr(0)
        _ParInfo.DefaultValue = CStr(0)
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        _ParInfo.ParameterCd = "CMRCANDRIVERSIGN"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMBoolean
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "CMR Can driver sign"
        _ParInfo.Description = "CMR can driver sign document on driver screen"
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "CMR"
        _ParInfo.KeyUid = "{8CFB8D5E-6C5E-42C5-9DED-294BB28F8081}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBBoolean
        _ParInfo.Value = CStr(0)
        _ParInfo.DefaultValue = CStr(0)
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        _ParInfo.ParameterCd = "CMRCANSENDERSIGN"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMBoolean
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "CMR Can sender sign"
        _ParInfo.Description = "CMR can sender sign document on screen"
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "CMR"
        _ParInfo.KeyUid = "{6CB2CD99-D5E0-4E96-8ECD-52EB5971D360}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBBoolean
        _ParInfo.Value = CStr(0)
        _ParInfo.DefaultValue = CStr(0)
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        _ParInfo.ParameterCd = "CMRCANOPENDOCDRIVER"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMBoolean
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "CMR Can open document driver"
        _ParInfo.Description = "CMR can open driver screen of document"
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "CMR"
        _ParInfo.KeyUid = "{D8499583-8645-4516-8AD5-E4BDD6575EC5}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBBoolean
        _ParInfo.Value = CStr(0)
        _ParInfo.DefaultValue = CStr(0)
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        _ParInfo.ParameterCd = "CMRENCRYPTEDPATH"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "CMR certificate content path"
        ' Title speaks of certificate content, while the Description speaks of the encrypted CMR.
        ' Both refer to this one path, which is empty by default.
        _ParInfo.Description = "Path to the encrypted CMR"
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "CMR"
        _ParInfo.KeyUid = "{4DEBB012-B2D7-4941-A28E-7CE616BFBF79}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = ""
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        _ParInfo.ParameterCd = "CMRDRIVERPOSITION"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        ' Neither position setting has a list or a Syntax, so the default text is the only sample
        ' of the expected form. Split on "|", it gives the four parts "1", "CenterOwner", "800"
        ' and "1000".
        _ParInfo.Title = "CMR driver screen position"
        _ParInfo.Description = "Position of the driver screen for a CMR"
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "CMR"
        _ParInfo.KeyUid = "{E0AABF7F-3B27-45E6-B15B-417E0BCBC9A3}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        ' The default is four pipe-separated fields. CMRSCREENPOSITION below uses the identical
        ' default text, so both settings share the same field layout.
        _ParInfo.DefaultValue = "1|CenterOwner|800|1000"
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        _ParInfo.ParameterCd = "CMRSCREENPOSITION"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "CMR screen position"
        _ParInfo.Description = "Position of the screen for a CMR"
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "CMR"
        _ParInfo.KeyUid = "{0B1833F7-730D-49E1-95D4-1684B777BBEC}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = "1|CenterOwner|800|1000"
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        _ParInfo.ParameterCd = "CMRTOPOFFSET"
        ' The top and left offsets are separate whole-number settings with separate GUIDs, and
        ' both start at "0".
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMNumeric
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "CMR top offset"
        _ParInfo.Description = "CMR top offset"
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "CMR"
        _ParInfo.KeyUid = "{A1308F94-BE6A-4519-AD5B-D631506BECF3}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBInteger
        _ParInfo.Value = CStr(0)
        _ParInfo.DefaultValue = CStr(0)
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        _ParInfo.ParameterCd = "CMRLEFTOFFSET"
        ' The left offset mirrors CMRTOPOFFSET in type, data type and default, so the two stay
        ' interchangeable in form.
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMNumeric
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "CMR left offset"
        _ParInfo.Description = "CMR left offset"
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "CMR"
        _ParInfo.KeyUid = "{9FCA5F7B-5AD1-4DCC-B181-46D4CF20AE82}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBInteger
        _ParInfo.Value = CStr(0)
        _ParInfo.DefaultValue = CStr(0)
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        _ParInfo.ParameterCd = "CMRBCKIMGFULLPATH"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "CMR background image full path"
        _ParInfo.Description = "CMR full path of background image"
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "CMR"
        _ParInfo.KeyUid = "{7CBD7E0F-B9A8-42B5-B3AF-21A5B5290CAF}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = ""
        _ParInfo.DefaultValue = ""
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        _ParInfo.ParameterCd = "CMRSHOWPREVIOUS"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMBoolean
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "CMR show previous"
        ' Per the Description, this switch allows previous versions to be viewed and printed. It
        ' starts off with "0".
        _ParInfo.Description = "CMR can view and print previous versions"
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "CMR"
        _ParInfo.KeyUid = "{C7386F8B-BD4D-4FC8-957B-708E9F1D520E}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBBoolean
        _ParInfo.Value = CStr(0)
        _ParInfo.DefaultValue = CStr(0)
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        ' CMRVERSION is stored as text, not as a number, and starts empty. It closes the CMR
        ' group.
        _ParInfo.ParameterCd = "CMRVERSION"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "CMR version"
        _ParInfo.Description = "CMR version"
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "CMR"
        _ParInfo.KeyUid = "{F38F69D3-45E5-4E27-A99E-05312789FF8E}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = String.Empty
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)


        _ParInfo = New MNMParameterInfoType
        ' KEEP / CANCEL contains only this setting. By its Description the period applies to keep
        ' or cancel requests, which ASSIGNKEEPCANCELREQ in ORDER HANDLING also concerns.
        _ParInfo.ParameterCd = "AUTO_CANCEL_PERIOD"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "Automatic cancel period"
        _ParInfo.Description = "Set the period to cancel automatically keep or cancel request."
        ' Per the Syntax text, "WD-" followed by a count means working days and "D-" means plain
        ' days, as PREANPERIOD spells out: "WD-2" is two working days and "D-2" is two days.
        _ParInfo.Syntax = "WD-x or D-x"
        _ParInfo.GroupName = "KEEP / CANCEL"
        _ParInfo.KeyUid = "{500BCA96-7254-420B-968B-02C5C1E847AF}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        ' The value is eGLBString because its format mixes a letter prefix with a count. An
        ' integer data type could not hold text such as "WD-2".
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = String.Empty
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)


        _ParInfo = New MNMParameterInfoType
        ' THRIFT holds two settings, this export path and ORD_PAR_DOCSLOCATION. Both have an empty
        ' Description and an empty default.
        _ParInfo.ParameterCd = "PDFTHRIFTEXPORTPATH"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "Thrift Export Path"
        _ParInfo.Description = ""
        _ParInfo.Syntax = String.Empty
        _ParInfo.GroupName = "THRIFT"
        _ParInfo.KeyUid = "{60FD3F58-32A2-4680-B850-BFF20B48CEB3}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = String.Empty
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        ' The ORD_PAR_ prefix is part of the code text and has to be kept exactly as written.
        _ParInfo.ParameterCd = "ORD_PAR_DOCSLOCATION"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "Location of the thrift documents"
        _ParInfo.Description = ""
        _ParInfo.Syntax = String.Empty
        _ParInfo.GroupName = "THRIFT"
        _ParInfo.KeyUid = "{BA5B7F4C-482D-4511-97BF-E7DCF8D13A58}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = String.Empty
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        ' This setting uses the same "D-" / "WD-" format as AUTO_CANCEL_PERIOD. Unlike that
        ' setting, it has a non-empty DefaultValue.
        _ParInfo.ParameterCd = "PREANPERIOD"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "Number of days for ETA"
        _ParInfo.Description = "Number of days for ETA"
        _ParInfo.Syntax = "D-2 : 2 days. WD-2 : 2 working days"
        _ParInfo.GroupName = "PREANNOUNCEMENTS"
        _ParInfo.KeyUid = "{1929702B-7961-4D9D-A6E6-DDE96C103440}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        ' Value stays empty while DefaultValue is "WD-1", which by the Syntax above is one working
        ' day.
        _ParInfo.DefaultValue = "WD-1"
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        ' This is the second and last setting of PREANNOUNCEMENTS. The folder path is empty by
        ' default.
        _ParInfo.ParameterCd = "PREANDATAPATH"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "Data path of pre announcement files"
        _ParInfo.Description = "Map to where the pre announcement files are sent."
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "PREANNOUNCEMENTS"
        _ParInfo.KeyUid = "{7DC223AA-57D3-459E-B727-3DD62C837E4B}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = String.Empty
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)


        _ParInfo = New MNMParameterInfoType
        ' SUPPLIER INVOICES contains only POINVPATH.
        _ParInfo.ParameterCd = "POINVPATH"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "Path of invoice files of the suppliers"
        _ParInfo.Description = "Map of the invoice files."
        _ParInfo.Syntax = ""
        _ParInfo.GroupName = "SUPPLIER INVOICES"
        _ParInfo.KeyUid = "{16BCAF88-EA98-4DA4-9A9B-18389AE9301E}"
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = String.Empty
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        ' In this block and the next two, ParameterCd and KeyUid are named constants instead of
        ' literals. The code text and GUID for these settings are therefore set where the
        ' constants are declared, not here.
        _ParInfo.ParameterCd = CD.TCDParam.pORD_EMAILPASSWORD
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "Email password"
        _ParInfo.Description = "Password of the mail account orders are sent with"
        _ParInfo.Syntax = String.Empty
        _ParInfo.GroupName = "EMAIL"
        ' The key constant reaches AddParameterInfo through _ParInfo.KeyUid, in the same way the
        ' literal GUIDs do in the earlier blocks.
        _ParInfo.KeyUid = TCDORDParameter.PL.MNMOrder.cORD_EMAILPASSWORD
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = String.Empty
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        ' This is a whole-number counter with default "0". By its Description it holds the last
        ' sequence number given to a DMB export, so "0" means none has been given yet.
        _ParInfo.ParameterCd = CD.TCDParam.cEBDMBSeqNr
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMNumeric
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "DMB sequence number"
        _ParInfo.Description = "Last sequence number given to a DMB export"
        _ParInfo.Syntax = String.Empty
        ' This puts the counter in REPORTING-COMMUNICATION, far from the group's other three
        ' members.
        _ParInfo.GroupName = "REPORTING-COMMUNICATION"
        _ParInfo.KeyUid = TCDORDParameter.PL.MNMOrder.cORD_EBDMBSEQNR
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBInteger
        _ParInfo.Value = CStr(0)
        _ParInfo.DefaultValue = CStr(0)
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)

        _ParInfo = New MNMParameterInfoType
        ' USERSETTINGSPATH is the last setting registered. It joins ORDARCHIVEPATH, the first one
        ' registered, in GENERAL.
        _ParInfo.ParameterCd = "USERSETTINGSPATH"
        _ParInfo.ParameterType = TMNMParameterTypeEnum.eMNMGeneral
        _ParInfo.DomainUid = DomainInfo.DomainUid
        _ParInfo.Title = "User settings path"
        _ParInfo.Description = "Location of the users' order screen settings"
        _ParInfo.Syntax = String.Empty
        _ParInfo.GroupName = "GENERAL"
        _ParInfo.KeyUid = TCDORDParameter.PL.MNMOrder.cORD_USERSETTINGSPATH
        _ParInfo.HasCustomValue = False
        _ParInfo.IsReserved = False
        _ParInfo.IsHidden = False
        _ParInfo.DataType = GLBDataTypeEnum.eGLBString
        _ParInfo.Value = String.Empty
        _ParInfo.DefaultValue = String.Empty
        MyBase.AddParameterInfo(_ParInfo.KeyUid, _ParInfo)
    End Sub

End Class
End Namespace
