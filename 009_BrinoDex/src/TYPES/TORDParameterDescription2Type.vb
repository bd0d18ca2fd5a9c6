#Region "Imports"

Imports BriteVex.ENUMS
Imports MibeVan.COMMON
Imports BrinoDex.ENUMS
' BriteVex and LyPAR_TYPES declare an EnumHelper too; this part's own is meant.
Imports EnumHelper = BrinoDex.ENUMS.EnumHelper
Imports BrinoDex.ENUMS.PAR.ORD
Imports LyPAR_TYPES.ENUMS
Imports LyPAR_TYPES.TYPES.ADMINISTRATION
Imports LyPAR_TYPES.TYPES.PARAMETER

#End Region

Namespace TYPES
''' <summary>
''' Parameter description set for the order module. The constructor registers every parameter with
''' its name, data type, display type, default, group and sequence, plus an option list for choice
''' parameters. The class adds no members of its own.
''' </summary>
Public Class TORDParameterDescription2Type
  Inherits TPARParameterDescriptionType

#Region "Structures"

#End Region

#Region "Constructor"

  ''' <summary>
  ''' Adds all parameters region by region. Every block follows the same pattern: new info, fill
  ''' every field, optionally add options, then register. Blocks that read defaultValue must set it
  ''' first.
  ''' </summary>
  Public Sub New()
    ' VB requires the base constructor call to be the first statement; every AddPParameterInfo
    ' call below runs on the constructed base.
    MyBase.New()

#Region "ORD000P - Order BL (General)"

    ' One variable is reused for every parameter. Each block starts with a New instance, so no
    ' field set for the previous parameter carries into the next.
    Dim paramInfo As TPARParameterInfoType

    ' Region ORD000P starts from this new instance. Because a fresh TPARParameterInfoType is
    ' assigned before any field is set, the field writes that follow can't reach an object handed
    ' to an earlier AddPParameterInfo call, whatever the base class keeps of it.
    paramInfo = New TPARParameterInfoType()
    ' Every block builds a new Guid from DomainInfo.DomainUid. If that value can't be turned into
    ' a Guid, the constructor throws at this first block, before anything is registered.
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    ' Parameter ids are group id plus sequence; this one is group 1000, sequence 0. Groups step by
    ' 1000 per region, so 2005 sits in group 2000 at sequence 5, and the rule continues up to
    ' 13000. A new entry needs its id, group and sequence changed together.
    paramInfo.flxParameterId = 1000
    ' The name is taken from EnumHelper.GetEnumDescription for the matching PARPA member rather
    ' than written here, so the text lives with that enum.
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.GENERAL.ArchivePath)
    ' Unlike flxName, the description is written here as a literal. Editing it leaves the enum
    ' description untouched, so the two texts are kept apart and may differ.
    paramInfo.flxDescription = "Path to the archive data folder"
    ' Data type and display type travel as a pair in this class. String goes with Path, TextBox or
    ' Password, Integer with IntegerSpinBox, Boolean with BooleanCheckBox, and the single Short
    ' entry with StringComboBox.
    paramInfo.flxDataType = GLBConvert.ConversionType.String
    ' Path only selects how the value is edited. The stored value is still the String set above,
    ' and the empty default below means no folder is preset.
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.Path
    ' This entry has no choice list or hint text. That matches the empty option collection created
    ' further down.
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    ' The default is an empty string of the same type as the String data type, so the parameter
    ' starts without any path.
    paramInfo.flxDefaultValueObject = String.Empty
    ' Group 1000 holds only this entry. The key passed to AddPParameterInfo includes both this
    ' group id and the parameter id, so the two must follow the id = group + sequence rule
    ' together.
    paramInfo.flxGroupId = 1000
    ' Sequence 0 is the first and only position in group 1000. With id 1000 and group 1000, the
    ' rule holds as 1000 = 1000 + 0.
    paramInfo.flxSequence = 0
    ' State 1 and Flagset1 0 are the same in every block of this class.
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    ' Every parameter gets its own option collection. It stays empty for free-value parameters
    ' such as paths, texts, numbers and check boxes.
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    ' Registered under domain, group and parameter id, all read back from paramInfo. The key
    ' therefore can't drift from the fields set above.
    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

#End Region

#Region "ORD001P - Order BL (Orders)"

    ' Working variables shared by all enum-backed blocks below; each block reassigns them before
    ' use.
    Dim name As String
    ' Holds the array that Enum.GetValues returns for each enum-backed block. It is reassigned
    ' before every two-pass loop, so no block reads members left by an earlier enum.
    Dim values As Array
    ' Counts the members written by the first pass of a list. It is only ever compared with 0, and
    ' it must be set back to 0 before every list.
    Dim i As Int32

    ' Region ORD001P opens group 2000. The first five entries are plain values. The enum-backed
    ' entries 2005 and 2006 come only after the option variables are declared.
    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    paramInfo.flxParameterId = 2000
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.ORDERS.DaysBackForCheck)
    paramInfo.flxDescription = "Define the number of days in the past to check for similar orders"
    ' Integer data edited in a spin box. No option list is added, so this description sets no
    ' range, and any whole number fits.
    paramInfo.flxDataType = GLBConvert.ConversionType.Integer
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.IntegerSpinBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    ' Default of 7 days back, stored as Integer.
    paramInfo.flxDefaultValueObject = 7
    ' Group 2000 holds seven entries, ids 2000 to 2006, each with a sequence equal to its id minus
    ' 2000.
    paramInfo.flxGroupId = 2000
    ' Sequence 0 places this first in group 2000. 2000 + 0 gives the id set above.
    paramInfo.flxSequence = 0
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    ' Id 2001 = group 2000 + sequence 1, the first of three Boolean checks that share the same
    ' layout.
    paramInfo.flxParameterId = 2001
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.ORDERS.CheckDeliveryDate)
    paramInfo.flxDescription = "Check delivery date before activation"
    ' Boolean data is paired with a check box here. Boolean entries in this class get no options,
    ' and their extra information stays empty except for the hand-written True/False text of 3005.
    paramInfo.flxDataType = GLBConvert.ConversionType.Boolean
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.BooleanCheckBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    ' False is boxed as Boolean, matching the Boolean data type, so the check box starts cleared.
    paramInfo.flxDefaultValueObject = False
    paramInfo.flxGroupId = 2000
    paramInfo.flxSequence = 1
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    ' Id 2002 at sequence 2. The name comes from PARPA.ORDERS.CheckDuplicateTags, while the text
    ' below is the literal description.
    paramInfo.flxParameterId = 2002
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.ORDERS.CheckDuplicateTags)
    paramInfo.flxDescription = "Check duplicate tags in order for same customer"
    paramInfo.flxDataType = GLBConvert.ConversionType.Boolean
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.BooleanCheckBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = False
    paramInfo.flxGroupId = 2000
    paramInfo.flxSequence = 2
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    ' Id 2003 at sequence 3, the last of the three Boolean checks in group 2000.
    paramInfo.flxParameterId = 2003
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.ORDERS.CheckSimilarArticles)
    paramInfo.flxDescription = "Check similar articles on other orders for same customer"
    paramInfo.flxDataType = GLBConvert.ConversionType.Boolean
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.BooleanCheckBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = False
    paramInfo.flxGroupId = 2000
    paramInfo.flxSequence = 3
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    ' Id 2004 at sequence 4. It is an Integer percentage and, unlike the Boolean checks before it,
    ' carries explanatory extra information.
    paramInfo.flxParameterId = 2004
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.ORDERS.CheckPercentage)
    paramInfo.flxDescription = "Compare percentage to identify as similar order"
    paramInfo.flxDataType = GLBConvert.ConversionType.Integer
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.IntegerSpinBox
    ' The x in this hint is the parameter's own value. With the default of 75 set below, the text
    ' reads as 75 % of the same articles.
    paramInfo.flxExtraInformation = "If the articles on the order lines are for x % the same for same customer, a warning will be given."
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    ' Default 75, stored as Integer, so the percentage is a whole number.
    paramInfo.flxDefaultValueObject = 75
    paramInfo.flxGroupId = 2000
    ' Sequence 4 matches id 2004 - 2000. Moving this entry means changing the id, the group and
    ' the sequence together.
    paramInfo.flxSequence = 4
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    ' Shared by the option-building blocks. defaultValue starts at 0, the default of the first
    ' such block (order numbering).
    Dim paramOption As TPARParameterOptionType
    ' Loop variable for For Each over an untyped Array. Each member arrives as an Object holding
    ' the boxed enum value: ToString on it gives the member name, and CInt or CShort gives its
    ' number.
    Dim value As Object
    ' Used only by the local/global block, whose data type is Short. It keeps that default apart
    ' from the Integer defaultValue.
    Dim shortDefaultValue As Short
    Dim defaultValue As Integer = 0

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    ' Id 2005 at sequence 5, the first parameter whose allowed values come from an enum rather
    ' than from free input.
    paramInfo.flxParameterId = 2005
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.ORDERS.OrderNumbering)
    paramInfo.flxDescription = "Order numbering"
    ' The parameter is stored as Integer, while each option built below holds the boxed
    ' TORDNumberingEnum member. Both carry the same number, but their runtime types differ.
    paramInfo.flxDataType = GLBConvert.ConversionType.Integer
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.IntegerSpinBox
    ' This empty start survives only if the enum has no members. Otherwise the first pass replaces
    ' it at i = 0 without reading it.
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    ' defaultValue feeds both this stored default and the "(Default)" marker in the loop below.
    ' Changing the variable therefore moves both together. It still holds 0 from its declaration.
    paramInfo.flxDefaultValueObject = defaultValue
    paramInfo.flxGroupId = 2000
    paramInfo.flxSequence = 5
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    ' Created here, before the second loop calls Add on it for each member.
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    ' The choice list is built in two passes over the same array from Enum.GetValues. The first
    ' pass writes the pipe-separated member names, and the second adds one explanatory line per
    ' member. Enum.GetValues orders members by value, not by declaration, so the text and the
    ' options follow the numeric order.
    values = [Enum].GetValues(GetType(TORDNumberingEnum))
    ' Resetting the counter keeps a pipe from leading the list. Worked example: if i still held 3
    ' from an earlier list, members A and B would give "|A|B" instead of "A|B".
    i = 0
    For Each value In values
      ' The counter only keeps a pipe from leading the list. With an enum that has no members,
      ' both loops are skipped, the extra information stays empty and no options are added.
      If i = 0 Then
        ' The first member replaces the text rather than appending to it, so whatever
        ' flxExtraInformation held before is dropped.
        paramInfo.flxExtraInformation = String.Format("{0}", value.ToString())
      Else
        ' Appends to what the previous member wrote. After members A, B and C the text is "A|B|C",
        ' in Enum.GetValues order.
        paramInfo.flxExtraInformation = String.Format("{0}|{1}", paramInfo.flxExtraInformation, value.ToString())
      End If
      ' Only the move from 0 to 1 matters. Every later value takes the same Else branch.
      i += 1
    Next
    ' Worked example: for members A = 0 and B = 1 with a default of 0, the text ends as "A|B",
    ' then CRLF " - A = <description of A> (Default)", then CRLF " - B = <description of B>".
    For Each value In values
      ' CInt turns the boxed member into its number so it can be cast back to the typed enum for
      ' the description lookup and compared with defaultValue below.
      name = EnumHelper.GetEnumDescription(CType(CInt(value), TORDNumberingEnum))
      ' A new option object for each member. Reusing one instance would add the same object
      ' repeatedly, and every entry would show the last member.
      paramOption = New TPARParameterOptionType()
      ' Copies the parameter's data type and display type, here Integer and IntegerSpinBox. Those
      ' fields must therefore be set on paramInfo before the loop, as they are above.
      paramOption.flxDataType = paramInfo.flxDataType
      paramOption.flxDisplayDataType = paramInfo.flxDisplayDataType
      ' The description is the text fetched for this member just above. The same text goes into
      ' the member line of the extra information, so the option and the hint agree.
      paramOption.flxDescription = name
      ' The title is the member name from ToString, the same word the first pass wrote into the
      ' pipe list.
      paramOption.flxTitle = value.ToString()
      ' The option keeps the boxed enum member itself. Its title is the member name, and its
      ' description is the text from EnumHelper.GetEnumDescription.
      paramOption.flxValueObject = value
      ' Options are added in loop order, so the option list and the member lines in the extra
      ' information follow the same order.
      paramInfo.flxTPARParameterOptionCollObs.Add(paramOption)
      ' Each member line starts with CRLF, so the first one sits below the pipe list rather than
      ' on the same line.
      paramInfo.flxExtraInformation = String.Format("{0}{1} - {2} = {3}", paramInfo.flxExtraInformation, vbCrLf, value.ToString(), name)
      ' The marker is appended right after the line just written, so it lands on the member whose
      ' number equals defaultValue. If no member matches, no line is marked, but the stored
      ' default is still defaultValue.
      If CInt(value) = defaultValue Then
        paramInfo.flxExtraInformation = String.Format("{0} (Default)", paramInfo.flxExtraInformation)
      End If
    Next

    ' Registration follows both loops, so the object handed over already carries its full option
    ' list and text.
    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    ' defaultValue is shared by every enum-backed block and is set again before each one. Without
    ' this reset, the block would silently take whatever value the previous block used.
    defaultValue = 0
    ' Id 2006 at sequence 6, the last entry of group 2000.
    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    paramInfo.flxParameterId = 2006
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.ORDERS.UnlimitedOrderCopy)
    paramInfo.flxDescription = "Allow to copy orders unlimited"
    ' Same pairing as 2005: Integer data, spin box display, and options that hold boxed
    ' TORDUnlimitedCopyEnum members.
    paramInfo.flxDataType = GLBConvert.ConversionType.Integer
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.IntegerSpinBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = defaultValue
    paramInfo.flxGroupId = 2000
    paramInfo.flxSequence = 6
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    ' Same two-pass layout as the numbering list above; only the enum type is different, and the
    ' default is again 0.
    values = [Enum].GetValues(GetType(TORDUnlimitedCopyEnum))
    ' Needed again, because the numbering list above left i at the member count of
    ' TORDNumberingEnum.
    i = 0
    For Each value In values
      If i = 0 Then
        paramInfo.flxExtraInformation = String.Format("{0}", value.ToString())
      Else
        paramInfo.flxExtraInformation = String.Format("{0}|{1}", paramInfo.flxExtraInformation, value.ToString())
      End If
      i += 1
    Next
    For Each value In values
      ' The enum in this cast must be the one passed to Enum.GetValues above. Pointing it at
      ' another enum would look up descriptions by number in the wrong type.
      name = EnumHelper.GetEnumDescription(CType(CInt(value), TORDUnlimitedCopyEnum))
      paramOption = New TPARParameterOptionType()
      paramOption.flxDataType = paramInfo.flxDataType
      paramOption.flxDisplayDataType = paramInfo.flxDisplayDataType
      paramOption.flxDescription = name
      paramOption.flxTitle = value.ToString()
      ' The option keeps the boxed TORDUnlimitedCopyEnum member, while the stored default set
      ' above is a boxed Integer 0.
      paramOption.flxValueObject = value
      paramInfo.flxTPARParameterOptionCollObs.Add(paramOption)
      paramInfo.flxExtraInformation = String.Format("{0}{1} - {2} = {3}", paramInfo.flxExtraInformation, vbCrLf, value.ToString(), name)
      ' Compares against defaultValue, reset to 0 before this block, so the member numbered 0 gets
      ' the marker.
      If CInt(value) = defaultValue Then
        paramInfo.flxExtraInformation = String.Format("{0} (Default)", paramInfo.flxExtraInformation)
      End If
    Next

    ' Registered only after both passes, so the choice list is complete when group 2000 is
    ' finished.
    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

#End Region

#Region "ORD002P - Order BL (Order Lines)"

    ' Region ORD002P opens group 3000, ids 3000 to 3005. It mixes free text, two enum lists, a
    ' hand-written format list and two Booleans.
    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    paramInfo.flxParameterId = 3000
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.ORDERLINES.DefaultCurrency)
    paramInfo.flxDescription = "Currency for sales and purchase prices when not defined"
    ' String data in a plain text box. Nothing here limits the length or the form of the code
    ' entered.
    paramInfo.flxDataType = GLBConvert.ConversionType.String
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.TextBox
    ' The extra information only lists example currency codes; the default is empty, and no option
    ' list restricts the value.
    paramInfo.flxExtraInformation = "EUR GBP USD..."
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    ' No currency code is preset, and the example codes in the extra information don't act as
    ' defaults.
    paramInfo.flxDefaultValueObject = String.Empty
    paramInfo.flxGroupId = 3000
    paramInfo.flxSequence = 0
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    ' Set to 1 before this block, because the stored default and the "(Default)" marker both read
    ' it. Member 1 of the description code list is the one marked.
    defaultValue = 1
    ' Id 3001 at sequence 1, the first enum-backed entry whose default is not 0.
    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    paramInfo.flxParameterId = 3001
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.ORDERLINES.DefaultDescriptionCode)
    paramInfo.flxDescription = "Defines description Id for order lines when customer property isn't filled in"
    paramInfo.flxDataType = GLBConvert.ConversionType.Integer
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.IntegerSpinBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    ' A boxed Integer 1 from defaultValue. The loop below marks the TORDDescriptionCodeEnum member
    ' numbered 1, and marks none if no member has that number.
    paramInfo.flxDefaultValueObject = defaultValue
    paramInfo.flxGroupId = 3000
    paramInfo.flxSequence = 1
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    ' Same two-pass layout, here over the description codes, with member 1 marked as default.
    values = [Enum].GetValues(GetType(TORDDescriptionCodeEnum))
    ' Reset after the unlimited copy list left i at its member count.
    i = 0
    For Each value In values
      If i = 0 Then
        paramInfo.flxExtraInformation = String.Format("{0}", value.ToString())
      Else
        paramInfo.flxExtraInformation = String.Format("{0}|{1}", paramInfo.flxExtraInformation, value.ToString())
      End If
      i += 1
    Next
    For Each value In values
      ' Same cast as in the other lists, with TORDDescriptionCodeEnum matching the enum given to
      ' Enum.GetValues above.
      name = EnumHelper.GetEnumDescription(CType(CInt(value), TORDDescriptionCodeEnum))
      paramOption = New TPARParameterOptionType()
      paramOption.flxDataType = paramInfo.flxDataType
      paramOption.flxDisplayDataType = paramInfo.flxDisplayDataType
      paramOption.flxDescription = name
      paramOption.flxTitle = value.ToString()
      paramOption.flxValueObject = value
      paramInfo.flxTPARParameterOptionCollObs.Add(paramOption)
      paramInfo.flxExtraInformation = String.Format("{0}{1} - {2} = {3}", paramInfo.flxExtraInformation, vbCrLf, value.ToString(), name)
      ' With defaultValue = 1, a list of members numbered 0, 1 and 2 gets " (Default)" only after
      ' the second member line.
      If CInt(value) = defaultValue Then
        paramInfo.flxExtraInformation = String.Format("{0} (Default)", paramInfo.flxExtraInformation)
      End If
    Next

    ' Registration ends the 3001 block. defaultValue stays at 1 until the intercompany region sets
    ' it again.
    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    ' The local/global choice is stored as a Short. Its default therefore lives in a Short
    ' variable, so the boxed default matches ConversionType.Short. The loop below compares with
    ' CShort for the same reason.
    shortDefaultValue = 2

    ' Id 3002 at sequence 2. Its options come from an enum outside this module's own order enums.
    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    paramInfo.flxParameterId = 3002
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.ORDERLINES.LocalGlobal)
    paramInfo.flxDescription = "Defines description Id for order lines when customer property isn't filled in"
    paramInfo.flxDataType = GLBConvert.ConversionType.Short
    ' Shown as a combo box, while every other enum-backed parameter in this class uses a spin box.
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.StringComboBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    ' Boxed as Short because shortDefaultValue is Short. Assigning the Integer defaultValue here
    ' would box an Integer instead, which no longer matches ConversionType.Short.
    paramInfo.flxDefaultValueObject = shortDefaultValue
    paramInfo.flxGroupId = 3000
    paramInfo.flxSequence = 2
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    ' The local/global list comes from the article enum TARTArticLocalGlobalEnum, not from an
    ' order enum.
    values = [Enum].GetValues(GetType(TARTArticLocalGlobalEnum))
    ' Reset after the description code list; the local/global list again starts without a leading
    ' pipe.
    i = 0
    For Each value In values
      If i = 0 Then
        paramInfo.flxExtraInformation = String.Format("{0}", value.ToString())
      Else
        paramInfo.flxExtraInformation = String.Format("{0}|{1}", paramInfo.flxExtraInformation, value.ToString())
      End If
      i += 1
    Next
    For Each value In values
      ' CShort throws OverflowException for a member whose value lies outside the Short range.
      name = EnumHelper.GetEnumDescription(CType(CShort(value), TARTArticLocalGlobalEnum))
      paramOption = New TPARParameterOptionType()
      paramOption.flxDataType = paramInfo.flxDataType
      paramOption.flxDisplayDataType = paramInfo.flxDisplayDataType
      paramOption.flxDescription = name
      paramOption.flxTitle = value.ToString()
      ' As in the other lists, the option value is the boxed enum member, here a
      ' TARTArticLocalGlobalEnum, while the stored default is a boxed Short.
      paramOption.flxValueObject = value
      paramInfo.flxTPARParameterOptionCollObs.Add(paramOption)
      paramInfo.flxExtraInformation = String.Format("{0}{1} - {2} = {3}", paramInfo.flxExtraInformation, vbCrLf, value.ToString(), name)
      ' Compared as Short against shortDefaultValue, not against the Integer defaultValue that the
      ' other enum blocks use.
      If CShort(value) = shortDefaultValue Then
        paramInfo.flxExtraInformation = String.Format("{0} (Default)", paramInfo.flxExtraInformation)
      End If
    Next

    ' Registers the only Short entry of this class, with its option list complete.
    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    ' Id 3003 at sequence 3: a String parameter whose choices are written out by hand instead of
    ' read from an enum.
    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    paramInfo.flxParameterId = 3003
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.ORDERLINES.QuantityDecimals)
    paramInfo.flxDescription = "Defines the number of decimals"
    ' String data in a text box, even though an option list is attached. The option values below
    ' are strings, which matches this data type.
    paramInfo.flxDataType = GLBConvert.ConversionType.String
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.TextBox
    ' No enum stands behind this parameter, so the choice list and the per-option lines are
    ' written by hand. They must match the three options added below and the "0.00" default, which
    ' is the one marked.
    paramInfo.flxExtraInformation = $"0|0.0|0.00{vbCrLf} - 0 = No decimals{vbCrLf} - 0.0 = One decimal{vbCrLf} - 0.00 = Two decimals (Default)"
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    ' The default must be one of the three option values below for the marked line in the extra
    ' information to be true.
    paramInfo.flxDefaultValueObject = "0.00"
    paramInfo.flxGroupId = 3000
    paramInfo.flxSequence = 3
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    ' Titles and values are the same format strings listed in the extra information, in the same
    ' order: no, one and two decimals.
    paramOption = New TPARParameterOptionType()
    ' Each option copies String and TextBox from the parameter, so those fields must already be
    ' set on paramInfo, as they are above.
    paramOption.flxDataType = paramInfo.flxDataType
    paramOption.flxDisplayDataType = paramInfo.flxDisplayDataType
    paramOption.flxDescription = "No decimals"
    paramOption.flxTitle = "0"
    ' Value and title are the same text. The default "0.00" must equal one of these values
    ' exactly, as a string.
    paramOption.flxValueObject = "0"
    paramInfo.flxTPARParameterOptionCollObs.Add(paramOption)

    ' Second option, between no decimals and two decimals, in the same order as the pipe list
    ' "0|0.0|0.00".
    paramOption = New TPARParameterOptionType()
    paramOption.flxDataType = paramInfo.flxDataType
    paramOption.flxDisplayDataType = paramInfo.flxDisplayDataType
    paramOption.flxDescription = "One decimal"
    paramOption.flxTitle = "0.0"
    paramOption.flxValueObject = "0.0"
    paramInfo.flxTPARParameterOptionCollObs.Add(paramOption)

    ' Last option and the one the extra information marks as default. Renaming its value also
    ' requires changing the default and the text.
    paramOption = New TPARParameterOptionType()
    paramOption.flxDataType = paramInfo.flxDataType
    paramOption.flxDisplayDataType = paramInfo.flxDisplayDataType
    paramOption.flxDescription = "Two decimals"
    paramOption.flxTitle = "0.00"
    paramOption.flxValueObject = "0.00"
    paramInfo.flxTPARParameterOptionCollObs.Add(paramOption)

    ' Registered with three options, matching the three member lines written into the extra
    ' information.
    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    ' Id 3004 at sequence 4, a plain Boolean with no extra information.
    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    paramInfo.flxParameterId = 3004
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.ORDERLINES.SelectLatestReplacement)
    paramInfo.flxDescription = "At order entry, define if latest replacement must be selected automatically"
    paramInfo.flxDataType = GLBConvert.ConversionType.Boolean
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.BooleanCheckBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = False
    paramInfo.flxGroupId = 3000
    paramInfo.flxSequence = 4
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    ' Id 3005 at sequence 5, the last entry of group 3000.
    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    paramInfo.flxParameterId = 3005
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.ORDERLINES.CanSelectMultipleArticles)
    paramInfo.flxDescription = "Select multiple articles"
    paramInfo.flxDataType = GLBConvert.ConversionType.Boolean
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.BooleanCheckBox
    ' Hand-written in the same layout the enum loops produce: a pipe list, then one line per
    ' value. No options are added, since the check box offers only True and False.
    paramInfo.flxExtraInformation = $"True|False{vbCrLf} - True = User can select multiple articles. For each article a new order line will be added{vbCrLf} - False = User can select only one article at a time"
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    ' The hand-written text above carries no " (Default)" marker, so only this value states the
    ' default.
    paramInfo.flxDefaultValueObject = False
    paramInfo.flxGroupId = 3000
    paramInfo.flxSequence = 5
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

#End Region

#Region "ORD003P - Order BL (Order handling)"

    ' Region ORD003P opens group 4000 with two Boolean entries, both defaulting to False.
    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    paramInfo.flxParameterId = 4000
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.ORDERHANDLING.ExportToERP)
    paramInfo.flxDescription = "Export order to ERP"
    paramInfo.flxDataType = GLBConvert.ConversionType.Boolean
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.BooleanCheckBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = False
    paramInfo.flxGroupId = 4000
    paramInfo.flxSequence = 0
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    ' Id 4001 = group 4000 + sequence 1, the last entry of group 4000.
    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    paramInfo.flxParameterId = 4001
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.ORDERHANDLING.AssignKeepOrCancel)
    paramInfo.flxDescription = "Article can be assigned to order where status is still in keep or cancel request."
    paramInfo.flxDataType = GLBConvert.ConversionType.Boolean
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.BooleanCheckBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = False
    paramInfo.flxGroupId = 4000
    paramInfo.flxSequence = 1
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

#End Region

#Region "ORD011P - Intercompany orders"

    ' Region ORD011P opens group 5000, the second-largest group here, with eighteen entries, ids
    ' 5000 to 5017.
    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    ' Group 5000 holds the intercompany settings. After the two general entries come four sets of
    ' location type, path, user name and password: order target 5002–5005, delivery target
    ' 5006–5009, order source 5010–5013 and delivery source 5014–5017.
    paramInfo.flxParameterId = 5000
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.INTERCOMPANY.CreateOnActivation)
    paramInfo.flxDescription = "Activation of an order will create an IC order instead of a purchase order"
    paramInfo.flxDataType = GLBConvert.ConversionType.Boolean
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.BooleanCheckBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    ' Starts unchecked, like every Boolean in this region.
    paramInfo.flxDefaultValueObject = False
    paramInfo.flxGroupId = 5000
    paramInfo.flxSequence = 0
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    ' Id 5001 at sequence 1, a free text entry with no default.
    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    paramInfo.flxParameterId = 5001
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.INTERCOMPANY.ClientUID)
    paramInfo.flxDescription = "Identification UID of the client. Generated by the master (Main office)"
    paramInfo.flxDataType = GLBConvert.ConversionType.String
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.TextBox
    ' Hint text only. The UID itself is neither generated nor checked anywhere in this class.
    paramInfo.flxExtraInformation = "In the main office a REL UID can be generated to identify the customer (sales office)"
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = String.Empty
    paramInfo.flxGroupId = 5000
    paramInfo.flxSequence = 1
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    ' This reset is required. The last assignment was 1, for the description code block, so
    ' without it the order target type would default to 1 and mark member 1.
    defaultValue = 0 ' default (not defined), like FTP for backwards compatibility
    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    ' Id 5002, the first of the four location type entries in group 5000.
    paramInfo.flxParameterId = 5002
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.INTERCOMPANY.OrderTargetType)
    paramInfo.flxDescription = "Type of location to publish IC orders (target)"
    paramInfo.flxDataType = GLBConvert.ConversionType.Integer
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.IntegerSpinBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    ' A boxed Integer 0 from defaultValue, the same number the loop below compares against to
    ' place the marker.
    paramInfo.flxDefaultValueObject = defaultValue
    paramInfo.flxGroupId = 5000
    paramInfo.flxSequence = 2
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    ' The same TORDICTypeEnum backs all four location type parameters (5002, 5006, 5010 and 5014),
    ' each with default 0. A change to that enum changes all four choice lists.
    values = [Enum].GetValues(GetType(TORDICTypeEnum))
    ' Reset because the local/global list left i at its member count.
    i = 0
    For Each value In values
      If i = 0 Then
        paramInfo.flxExtraInformation = String.Format("{0}", value.ToString())
      Else
        paramInfo.flxExtraInformation = String.Format("{0}|{1}", paramInfo.flxExtraInformation, value.ToString())
      End If
      i += 1
    Next
    For Each value In values
      ' Looks up each description by number in TORDICTypeEnum, the enum given to Enum.GetValues
      ' above.
      name = EnumHelper.GetEnumDescription(CType(CInt(value), TORDICTypeEnum))
      paramOption = New TPARParameterOptionType()
      paramOption.flxDataType = paramInfo.flxDataType
      paramOption.flxDisplayDataType = paramInfo.flxDisplayDataType
      paramOption.flxDescription = name
      paramOption.flxTitle = value.ToString()
      paramOption.flxValueObject = value
      paramInfo.flxTPARParameterOptionCollObs.Add(paramOption)
      paramInfo.flxExtraInformation = String.Format("{0}{1} - {2} = {3}", paramInfo.flxExtraInformation, vbCrLf, value.ToString(), name)
      If CInt(value) = defaultValue Then
        paramInfo.flxExtraInformation = String.Format("{0} (Default)", paramInfo.flxExtraInformation)
      End If
    Next

    ' Registers the order target type with one option per TORDICTypeEnum member.
    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    ' Id 5003, the path of the order target set. Data and display type are String and Path, as for
    ' the archive path in group 1000.
    paramInfo.flxParameterId = 5003
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.INTERCOMPANY.OrderTargetPath)
    paramInfo.flxDescription = "Path to the published IC orders (target)"
    paramInfo.flxDataType = GLBConvert.ConversionType.String
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.Path
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = String.Empty
    paramInfo.flxGroupId = 5000
    paramInfo.flxSequence = 3
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    ' Id 5004, a plain text user name for the order target set.
    paramInfo.flxParameterId = 5004
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.INTERCOMPANY.OrderTargetUser)
    paramInfo.flxDescription = "User name for FTP server (target)"
    paramInfo.flxDataType = GLBConvert.ConversionType.String
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.TextBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = String.Empty
    paramInfo.flxGroupId = 5000
    paramInfo.flxSequence = 4
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    ' Id 5005 closes the order target set, and sequence 5 keeps id = group + sequence.
    paramInfo.flxParameterId = 5005
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.INTERCOMPANY.OrderTargetPassword)
    paramInfo.flxDescription = "Password for FTP server (target)"
    paramInfo.flxDataType = GLBConvert.ConversionType.String
    ' Display type is Password while the data type stays String; the default is empty.
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.Password
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = String.Empty
    paramInfo.flxGroupId = 5000
    paramInfo.flxSequence = 5
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    ' defaultValue already holds 0 here. The reset keeps this block correct even if the blocks
    ' above move or their default changes.
    defaultValue = 0 ' default (not defined), like FTP for backwards compatibility (for delivery notes)
    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    ' Id 5006 opens the delivery target set at sequence 6.
    paramInfo.flxParameterId = 5006
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.INTERCOMPANY.DeliveryTargetType)
    paramInfo.flxDescription = "Type of location to publish IC delivery notes (target)"
    paramInfo.flxDataType = GLBConvert.ConversionType.Integer
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.IntegerSpinBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = defaultValue
    paramInfo.flxGroupId = 5000
    paramInfo.flxSequence = 6
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    ' Same enum and layout as the order target type above; only the id, sequence and description
    ' differ.
    values = [Enum].GetValues(GetType(TORDICTypeEnum))
    ' Reset after the order target list left i at the member count of TORDICTypeEnum.
    i = 0
    For Each value In values
      If i = 0 Then
        paramInfo.flxExtraInformation = String.Format("{0}", value.ToString())
      Else
        paramInfo.flxExtraInformation = String.Format("{0}|{1}", paramInfo.flxExtraInformation, value.ToString())
      End If
      i += 1
    Next
    For Each value In values
      name = EnumHelper.GetEnumDescription(CType(CInt(value), TORDICTypeEnum))
      paramOption = New TPARParameterOptionType()
      paramOption.flxDataType = paramInfo.flxDataType
      paramOption.flxDisplayDataType = paramInfo.flxDisplayDataType
      paramOption.flxDescription = name
      paramOption.flxTitle = value.ToString()
      paramOption.flxValueObject = value
      paramInfo.flxTPARParameterOptionCollObs.Add(paramOption)
      paramInfo.flxExtraInformation = String.Format("{0}{1} - {2} = {3}", paramInfo.flxExtraInformation, vbCrLf, value.ToString(), name)
      ' Again compares with defaultValue 0, so the member numbered 0 gets the marker, as in the
      ' order target list.
      If CInt(value) = defaultValue Then
        paramInfo.flxExtraInformation = String.Format("{0} (Default)", paramInfo.flxExtraInformation)
      End If
    Next

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    ' Id 5007, the delivery target path, String with Path display.
    paramInfo.flxParameterId = 5007
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.INTERCOMPANY.DeliveryTargetPath)
    paramInfo.flxDescription = "Path to the published IC delivery notes (target)"
    paramInfo.flxDataType = GLBConvert.ConversionType.String
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.Path
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = String.Empty
    paramInfo.flxGroupId = 5000
    paramInfo.flxSequence = 7
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    ' Id 5008, the delivery target user name. Its description text is the same as for 5004.
    paramInfo.flxParameterId = 5008
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.INTERCOMPANY.DeliveryTargetUser)
    paramInfo.flxDescription = "User name for FTP server (target)"
    paramInfo.flxDataType = GLBConvert.ConversionType.String
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.TextBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = String.Empty
    paramInfo.flxGroupId = 5000
    paramInfo.flxSequence = 8
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    ' Id 5009 closes the delivery target set with a Password display type.
    paramInfo.flxParameterId = 5009
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.INTERCOMPANY.DeliveryTargetPassword)
    paramInfo.flxDescription = "Password for FTP server (target)"
    paramInfo.flxDataType = GLBConvert.ConversionType.String
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.Password
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = String.Empty
    paramInfo.flxGroupId = 5000
    paramInfo.flxSequence = 9
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    ' Same reset as before each location type block, so this entry doesn't depend on earlier
    ' assignments.
    defaultValue = 0 ' default (not defined), like FTP for backwards compatibility
    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    ' Id 5010 opens the order source set at sequence 10.
    paramInfo.flxParameterId = 5010
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.INTERCOMPANY.OrderSourceType)
    paramInfo.flxDescription = "Type of location to publish IC orders (source)"
    paramInfo.flxDataType = GLBConvert.ConversionType.Integer
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.IntegerSpinBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = defaultValue
    paramInfo.flxGroupId = 5000
    paramInfo.flxSequence = 10
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    ' Same enum and layout as the target type parameters, for the order source.
    values = [Enum].GetValues(GetType(TORDICTypeEnum))
    ' Reset after the delivery target list, which used the same enum and left i at its member
    ' count.
    i = 0
    For Each value In values
      If i = 0 Then
        paramInfo.flxExtraInformation = String.Format("{0}", value.ToString())
      Else
        paramInfo.flxExtraInformation = String.Format("{0}|{1}", paramInfo.flxExtraInformation, value.ToString())
      End If
      i += 1
    Next
    For Each value In values
      name = EnumHelper.GetEnumDescription(CType(CInt(value), TORDICTypeEnum))
      paramOption = New TPARParameterOptionType()
      paramOption.flxDataType = paramInfo.flxDataType
      paramOption.flxDisplayDataType = paramInfo.flxDisplayDataType
      paramOption.flxDescription = name
      paramOption.flxTitle = value.ToString()
      paramOption.flxValueObject = value
      paramInfo.flxTPARParameterOptionCollObs.Add(paramOption)
      paramInfo.flxExtraInformation = String.Format("{0}{1} - {2} = {3}", paramInfo.flxExtraInformation, vbCrLf, value.ToString(), name)
      ' The member numbered 0 gets the marker, matching the stored default of 0.
      If CInt(value) = defaultValue Then
        paramInfo.flxExtraInformation = String.Format("{0} (Default)", paramInfo.flxExtraInformation)
      End If
    Next

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    ' Id 5011, the order source path.
    paramInfo.flxParameterId = 5011
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.INTERCOMPANY.OrderSourcePath)
    paramInfo.flxDescription = "Path to the published IC orders (source)"
    paramInfo.flxDataType = GLBConvert.ConversionType.String
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.Path
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = String.Empty
    paramInfo.flxGroupId = 5000
    paramInfo.flxSequence = 11
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    ' Id 5012, the order source user name, shown in a text box.
    paramInfo.flxParameterId = 5012
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.INTERCOMPANY.OrderSourceUser)
    paramInfo.flxDescription = "User name for FTP server (source)"
    paramInfo.flxDataType = GLBConvert.ConversionType.String
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.TextBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = String.Empty
    paramInfo.flxGroupId = 5000
    paramInfo.flxSequence = 12
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    ' Id 5013 closes the order source set with a Password display.
    paramInfo.flxParameterId = 5013
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.INTERCOMPANY.OrderSourcePassword)
    paramInfo.flxDescription = "Password for FTP server (source)"
    paramInfo.flxDataType = GLBConvert.ConversionType.String
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.Password
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = String.Empty
    paramInfo.flxGroupId = 5000
    paramInfo.flxSequence = 13
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    ' This is the last defaultValue reset. No later block reads defaultValue, so the value left
    ' behind is 0.
    defaultValue = 0 ' default (not defined), like FTP for backwards compatibility (for delivery notes)
    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    ' Id 5014 opens the delivery source set at sequence 14.
    paramInfo.flxParameterId = 5014
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.INTERCOMPANY.DeliverySourceType)
    paramInfo.flxDescription = "Type of location to publish IC delivery notes (source)"
    paramInfo.flxDataType = GLBConvert.ConversionType.Integer
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.IntegerSpinBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = defaultValue
    paramInfo.flxGroupId = 5000
    paramInfo.flxSequence = 14
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    ' Same enum and layout, for the delivery note source; this is the last choice list in the
    ' group.
    values = [Enum].GetValues(GetType(TORDICTypeEnum))
    ' Reset after the order source list left i at the member count of TORDICTypeEnum.
    i = 0
    For Each value In values
      If i = 0 Then
        paramInfo.flxExtraInformation = String.Format("{0}", value.ToString())
      Else
        paramInfo.flxExtraInformation = String.Format("{0}|{1}", paramInfo.flxExtraInformation, value.ToString())
      End If
      i += 1
    Next
    For Each value In values
      name = EnumHelper.GetEnumDescription(CType(CInt(value), TORDICTypeEnum))
      paramOption = New TPARParameterOptionType()
      paramOption.flxDataType = paramInfo.flxDataType
      paramOption.flxDisplayDataType = paramInfo.flxDisplayDataType
      paramOption.flxDescription = name
      paramOption.flxTitle = value.ToString()
      paramOption.flxValueObject = value
      paramInfo.flxTPARParameterOptionCollObs.Add(paramOption)
      paramInfo.flxExtraInformation = String.Format("{0}{1} - {2} = {3}", paramInfo.flxExtraInformation, vbCrLf, value.ToString(), name)
      If CInt(value) = defaultValue Then
        paramInfo.flxExtraInformation = String.Format("{0} (Default)", paramInfo.flxExtraInformation)
      End If
    Next

    ' Registers the fourth and last location type entry in group 5000.
    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    ' Id 5015, the delivery source path, String with Path display.
    paramInfo.flxParameterId = 5015
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.INTERCOMPANY.DeliverySourcePath)
    paramInfo.flxDescription = "Path to the published IC delivery notes (source)"
    paramInfo.flxDataType = GLBConvert.ConversionType.String
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.Path
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = String.Empty
    paramInfo.flxGroupId = 5000
    paramInfo.flxSequence = 15
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    ' Id 5016, the delivery source user name, the same description text as 5012.
    paramInfo.flxParameterId = 5016
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.INTERCOMPANY.DeliverySourceUser)
    paramInfo.flxDescription = "User name for FTP server (source)"
    paramInfo.flxDataType = GLBConvert.ConversionType.String
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.TextBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = String.Empty
    paramInfo.flxGroupId = 5000
    paramInfo.flxSequence = 16
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    ' Id 5017 closes group 5000 with the delivery source password at sequence 17.
    paramInfo.flxParameterId = 5017
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.INTERCOMPANY.DeliverySourcePassword)
    paramInfo.flxDescription = "Password for FTP server (source)"
    paramInfo.flxDataType = GLBConvert.ConversionType.String
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.Password
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = String.Empty
    paramInfo.flxGroupId = 5000
    paramInfo.flxSequence = 17
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    ' Last registration of group 5000; the next region starts group 6000.
    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

#End Region

#Region "ORD012P - Order E-mail"

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    ' Region ORD012P, group 6000: two free text entries for mail subject and body, both with empty
    ' defaults.
    paramInfo.flxParameterId = 6000
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.EMAIL.Subject)
    paramInfo.flxDescription = "Email subject"
    paramInfo.flxDataType = GLBConvert.ConversionType.String
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.TextBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = String.Empty
    paramInfo.flxGroupId = 6000
    paramInfo.flxSequence = 0
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    ' The body is also a single TextBox entry of type String. No separate multi-line display type
    ' is used here.
    paramInfo.flxParameterId = 6001
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.EMAIL.Body)
    paramInfo.flxDescription = "Email body"
    paramInfo.flxDataType = GLBConvert.ConversionType.String
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.TextBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = String.Empty
    paramInfo.flxGroupId = 6000
    paramInfo.flxSequence = 1
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

#End Region

#Region "ORD014P - Reporting and communication"

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    ' Region ORD014P, group 7000: two path entries, the first with hint text.
    paramInfo.flxParameterId = 7000
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.REPORTINGANDCOMMUNICATION.ExportDirectory)
    paramInfo.flxDescription = "Path to the exported purchase orders"
    paramInfo.flxDataType = GLBConvert.ConversionType.String
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.Path
    ' Hint text shown with the parameter. It doesn't change the stored value or its empty default.
    paramInfo.flxExtraInformation = "Location where different types of purchase orders to suppliers are collected."
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = String.Empty
    paramInfo.flxGroupId = 7000
    paramInfo.flxSequence = 0
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    ' Id 7001 at sequence 1, the last entry of group 7000.
    paramInfo.flxParameterId = 7001
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.REPORTINGANDCOMMUNICATION.ReportPath)
    paramInfo.flxDescription = "Path to the reports"
    paramInfo.flxDataType = GLBConvert.ConversionType.String
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.Path
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = String.Empty
    paramInfo.flxGroupId = 7000
    paramInfo.flxSequence = 1
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

#End Region

#Region "ORD015P - Documents"

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    ' Region ORD015P, group 8000: three Boolean print permissions at sequences 0 to 2.
    paramInfo.flxParameterId = 8000
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.DOCUMENTS.CanPrintOrder)
    paramInfo.flxDescription = "Can print order"
    paramInfo.flxDataType = GLBConvert.ConversionType.Boolean
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.BooleanCheckBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    ' The only document flag that defaults to True. Delivery note and CMR printing default to
    ' False.
    paramInfo.flxDefaultValueObject = True
    paramInfo.flxGroupId = 8000
    paramInfo.flxSequence = 0
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    ' Id 8001 at sequence 1, a Boolean that starts cleared.
    paramInfo.flxParameterId = 8001
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.DOCUMENTS.CanPrintDeliveryNote)
    paramInfo.flxDescription = "Can print delivery note"
    paramInfo.flxDataType = GLBConvert.ConversionType.Boolean
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.BooleanCheckBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = False
    paramInfo.flxGroupId = 8000
    paramInfo.flxSequence = 1
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    ' Id 8002 closes group 8000 at sequence 2.
    paramInfo.flxParameterId = 8002
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.DOCUMENTS.CanPrintCMR)
    paramInfo.flxDescription = "Can print CMR"
    paramInfo.flxDataType = GLBConvert.ConversionType.Boolean
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.BooleanCheckBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = False
    paramInfo.flxGroupId = 8000
    paramInfo.flxSequence = 2
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

#End Region

#Region "ORD016P - CMR"

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    ' Region ORD016P, group 9000, the largest group here, with sequences 0 to 22.
    paramInfo.flxParameterId = 9000
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.CMR.SavePDF)
    paramInfo.flxDescription = "Save PDF of CMR when printing"
    paramInfo.flxDataType = GLBConvert.ConversionType.Boolean
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.BooleanCheckBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = False
    paramInfo.flxGroupId = 9000
    paramInfo.flxSequence = 0
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    ' Ids 9001 to 9010 are ten text lines, each with a sequence equal to its line number and
    ' PARPA.CMR.InfoLineN as name. An eleventh line would collide with id 9011.
    paramInfo.flxParameterId = 9001
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.CMR.InfoLine1)
    paramInfo.flxDescription = "CMR info line 1"
    paramInfo.flxDataType = GLBConvert.ConversionType.String
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.TextBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = String.Empty
    paramInfo.flxGroupId = 9000
    paramInfo.flxSequence = 1
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    paramInfo.flxParameterId = 9002
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.CMR.InfoLine2)
    paramInfo.flxDescription = "CMR info line 2"
    paramInfo.flxDataType = GLBConvert.ConversionType.String
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.TextBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = String.Empty
    paramInfo.flxGroupId = 9000
    paramInfo.flxSequence = 2
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    paramInfo.flxParameterId = 9003
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.CMR.InfoLine3)
    paramInfo.flxDescription = "CMR info line 3"
    paramInfo.flxDataType = GLBConvert.ConversionType.String
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.TextBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = String.Empty
    paramInfo.flxGroupId = 9000
    paramInfo.flxSequence = 3
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    paramInfo.flxParameterId = 9004
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.CMR.InfoLine4)
    paramInfo.flxDescription = "CMR info line 4"
    paramInfo.flxDataType = GLBConvert.ConversionType.String
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.TextBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = String.Empty
    paramInfo.flxGroupId = 9000
    paramInfo.flxSequence = 4
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    paramInfo.flxParameterId = 9005
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.CMR.InfoLine5)
    paramInfo.flxDescription = "CMR info line 5"
    paramInfo.flxDataType = GLBConvert.ConversionType.String
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.TextBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = String.Empty
    paramInfo.flxGroupId = 9000
    paramInfo.flxSequence = 5
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    paramInfo.flxParameterId = 9006
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.CMR.InfoLine6)
    paramInfo.flxDescription = "CMR info line 6"
    paramInfo.flxDataType = GLBConvert.ConversionType.String
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.TextBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = String.Empty
    paramInfo.flxGroupId = 9000
    paramInfo.flxSequence = 6
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    paramInfo.flxParameterId = 9007
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.CMR.InfoLine7)
    paramInfo.flxDescription = "CMR info line 7"
    paramInfo.flxDataType = GLBConvert.ConversionType.String
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.TextBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = String.Empty
    paramInfo.flxGroupId = 9000
    paramInfo.flxSequence = 7
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    paramInfo.flxParameterId = 9008
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.CMR.InfoLine8)
    paramInfo.flxDescription = "CMR info line 8"
    paramInfo.flxDataType = GLBConvert.ConversionType.String
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.TextBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = String.Empty
    paramInfo.flxGroupId = 9000
    paramInfo.flxSequence = 8
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    paramInfo.flxParameterId = 9009
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.CMR.InfoLine9)
    paramInfo.flxDescription = "CMR info line 9"
    paramInfo.flxDataType = GLBConvert.ConversionType.String
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.TextBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = String.Empty
    paramInfo.flxGroupId = 9000
    paramInfo.flxSequence = 9
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    ' Id 9010 is the last info line, and sequence 10 ends that run of text entries.
    paramInfo.flxParameterId = 9010
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.CMR.InfoLine10)
    paramInfo.flxDescription = "CMR info line 10"
    paramInfo.flxDataType = GLBConvert.ConversionType.String
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.TextBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = String.Empty
    paramInfo.flxGroupId = 9000
    paramInfo.flxSequence = 10
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    paramInfo.flxParameterId = 9011
    ' Continues the CMR group after the ten info lines, at id 9011 and sequence 11.
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.CMR.CanOpenDriverScreen)
    paramInfo.flxDescription = "CMR can open driver screen of document"
    paramInfo.flxDataType = GLBConvert.ConversionType.Boolean
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.BooleanCheckBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = False
    paramInfo.flxGroupId = 9000
    paramInfo.flxSequence = 11
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    paramInfo.flxParameterId = 9012
    ' Id 9012, driver acceptance, a Boolean like 9011 that defaults to False.
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.CMR.CanDriverAccept)
    paramInfo.flxDescription = "CMR can driver accept document on driver screen"
    paramInfo.flxDataType = GLBConvert.ConversionType.Boolean
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.BooleanCheckBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = False
    paramInfo.flxGroupId = 9000
    paramInfo.flxSequence = 12
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    paramInfo.flxParameterId = 9013
    ' Id 9013 at sequence 13, another Boolean for the driver screen.
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.CMR.CanDriverSign)
    paramInfo.flxDescription = "CMR can driver sign document on driver screen"
    paramInfo.flxDataType = GLBConvert.ConversionType.Boolean
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.BooleanCheckBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = False
    paramInfo.flxGroupId = 9000
    paramInfo.flxSequence = 13
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    paramInfo.flxParameterId = 9014
    ' Id 9014, the sender's signature, a Boolean at sequence 14.
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.CMR.CanSenderSign)
    paramInfo.flxDescription = "CMR can sender sign document on screen"
    paramInfo.flxDataType = GLBConvert.ConversionType.Boolean
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.BooleanCheckBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = False
    paramInfo.flxGroupId = 9000
    paramInfo.flxSequence = 14
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    paramInfo.flxParameterId = 9015
    ' Id 9015, a String path with Path display and no default.
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.CMR.CertificateContentPath)
    paramInfo.flxDescription = "Path to the encrypted CMR"
    paramInfo.flxDataType = GLBConvert.ConversionType.String
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.Path
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = String.Empty
    paramInfo.flxGroupId = 9000
    paramInfo.flxSequence = 15
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    paramInfo.flxParameterId = 9016
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.CMR.ScreenPosition)
    paramInfo.flxDescription = "Position of the screen for a CMR"
    paramInfo.flxDataType = GLBConvert.ConversionType.String
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.TextBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    ' The only non-empty text default in group 9000: four parts joined by pipes. Nothing in this
    ' class parses or checks those parts.
    paramInfo.flxDefaultValueObject = "1|CenterOwner|800|1000"
    paramInfo.flxGroupId = 9000
    paramInfo.flxSequence = 16
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    paramInfo.flxParameterId = 9017
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.CMR.ScreenPositionDriver)
    paramInfo.flxDescription = "Position of the driver screen for a CMR"
    paramInfo.flxDataType = GLBConvert.ConversionType.String
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.TextBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    ' Unlike 9016, the driver screen position has an empty default, so the two screen entries
    ' don't share a starting value.
    paramInfo.flxDefaultValueObject = String.Empty
    paramInfo.flxGroupId = 9000
    paramInfo.flxSequence = 17
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    paramInfo.flxParameterId = 9018
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.CMR.OffsetTop)
    paramInfo.flxDescription = "CMR top offset"
    ' Both offsets are Integer values in a spin box, default 0 and without an option list, so this
    ' description excludes neither negative nor large values.
    paramInfo.flxDataType = GLBConvert.ConversionType.Integer
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.IntegerSpinBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = 0
    paramInfo.flxGroupId = 9000
    paramInfo.flxSequence = 18
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    paramInfo.flxParameterId = 9019
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.CMR.OffsetLeft)
    paramInfo.flxDescription = "CMR left offset"
    paramInfo.flxDataType = GLBConvert.ConversionType.Integer
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.IntegerSpinBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = 0
    paramInfo.flxGroupId = 9000
    paramInfo.flxSequence = 19
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    paramInfo.flxParameterId = 9020
    ' Id 9020 holds a full path to an image file, still typed as String with Path display.
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.CMR.Background)
    paramInfo.flxDescription = "CMR full path of background image"
    paramInfo.flxDataType = GLBConvert.ConversionType.String
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.Path
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = String.Empty
    paramInfo.flxGroupId = 9000
    paramInfo.flxSequence = 20
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    paramInfo.flxParameterId = 9021
    ' Id 9021 at sequence 21, a Boolean that starts cleared.
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.CMR.ShowPrevious)
    paramInfo.flxDescription = "CMR can view and print previous versions"
    paramInfo.flxDataType = GLBConvert.ConversionType.Boolean
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.BooleanCheckBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = False
    paramInfo.flxGroupId = 9000
    paramInfo.flxSequence = 21
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    paramInfo.flxParameterId = 9022
    ' Id 9022 closes group 9000. The version is held as free text, not as a number.
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.CMR.Version)
    paramInfo.flxDescription = "CMR version"
    paramInfo.flxDataType = GLBConvert.ConversionType.String
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.TextBox
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = String.Empty
    paramInfo.flxGroupId = 9000
    paramInfo.flxSequence = 22
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

#End Region

#Region "ORD019P - Keep or cancel"

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    ' Group ids keep stepping by 1000 past 9000; this one is group 10000 at sequence 0.
    paramInfo.flxParameterId = 10000
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.KEEPORCANCEL.AutomaticCancelPeriod)
    paramInfo.flxDescription = "Set the period to cancel automatically keep or cancel request."
    paramInfo.flxDataType = GLBConvert.ConversionType.String
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.TextBox
    ' Free text in the form "WD-x" or "D-x", as listed in the extra information. No default period
    ' is given, and no option list restricts the value.
    paramInfo.flxExtraInformation = $"WD-x|D-x{vbCrLf} -WD-x: x working days{vbCrLf} -D-x: x days"
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = String.Empty
    ' Group 10000 holds this single entry, so id 10000 is group 10000 plus sequence 0.
    paramInfo.flxGroupId = 10000
    paramInfo.flxSequence = 0
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

#End Region

#Region "ORD021P - Thrift"

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    ' Region ORD021P, group 11000, holds a single path entry.
    paramInfo.flxParameterId = 11000
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.THRIFT.DocumentPath)
    paramInfo.flxDescription = "Path to the thrift documents"
    paramInfo.flxDataType = GLBConvert.ConversionType.String
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.Path
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = String.Empty
    paramInfo.flxGroupId = 11000
    paramInfo.flxSequence = 0
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

#End Region

#Region "ORD022P - Preliminary announcement"

    ' Stored as text rather than a number, so the "WD-" or "D-" prefix can choose working days or
    ' calendar days.
    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    paramInfo.flxParameterId = 12000
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.PREANNOUNCEMENTS.Period)
    paramInfo.flxDescription = "Number of days for ETA"
    paramInfo.flxDataType = GLBConvert.ConversionType.String
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.TextBox
    ' Same WD-x and D-x layout as the keep or cancel period, with the default x named inside the
    ' text.
    paramInfo.flxExtraInformation = $"WD-x|D-x{vbCrLf} -WD-x: x working days (default x= 1){vbCrLf} -D-x: x days"
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    ' "WD-1" is one working day, the same x = 1 that the extra information names as the default.
    paramInfo.flxDefaultValueObject = "WD-1"
    paramInfo.flxGroupId = 12000
    paramInfo.flxSequence = 0
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    ' Id 12001, the path for the preliminary announcement files, the second and last entry of
    ' group 12000.
    paramInfo.flxParameterId = 12001
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.PREANNOUNCEMENTS.Path)
    paramInfo.flxDescription = "Path to the preliminary announcement files"
    paramInfo.flxDataType = GLBConvert.ConversionType.String
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.Path
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = String.Empty
    paramInfo.flxGroupId = 12000
    paramInfo.flxSequence = 1
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

#End Region

#Region "ORD024P - Invoices"

    paramInfo = New TPARParameterInfoType()
    paramInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
    ' The last group, 13000, holds a single path entry at sequence 0.
    paramInfo.flxParameterId = 13000
    paramInfo.flxName = EnumHelper.GetEnumDescription(PARPA.INVOICES.Path)
    paramInfo.flxDescription = "Path to the invoice files of the suppliers"
    paramInfo.flxDataType = GLBConvert.ConversionType.String
    paramInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.Path
    paramInfo.flxExtraInformation = String.Empty
    paramInfo.flxHasVariable = False
    paramInfo.flxVariableDescription = String.Empty
    paramInfo.flxDefaultValueObject = String.Empty
    paramInfo.flxGroupId = 13000
    paramInfo.flxSequence = 0
    paramInfo.flxState = 1
    paramInfo.flxFlagset1 = 0
    paramInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType()

    ' Last registration in the constructor. After it, every region of this class has been
    ' registered.
    MyBase.AddPParameterInfo(paramInfo.flxDomainUid, paramInfo.flxGroupId, paramInfo.flxParameterId, paramInfo)

#End Region

  End Sub

#End Region

#Region "Methods"

#End Region

End Class
End Namespace
