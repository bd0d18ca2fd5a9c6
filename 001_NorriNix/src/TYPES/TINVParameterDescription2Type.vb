Imports NorriNix.ENUMS
Imports LyPAR_TYPES.ENUMS
Imports LyPAR_TYPES.TYPES
Imports LyPAR_TYPES.TYPES.ADMINISTRATION
Imports LyPAR_TYPES.TYPES.PARAMETER

Namespace TYPES
    ''' <summary>
    ''' Parameter description for Invoicing module
    ''' </summary>
    Public Class TINVParameterDescription2Type : Inherits TPARParameterDescriptionType
        ''' <summary>
        ''' Constructor
        ''' </summary>
        Public Sub New()
            ' The base class is set up before any parameter is added through AddPParameterInfo.
            MyBase.New()

            ' One variable serves all 27 parameters. Each block assigns a New instance before
            ' setting any field, so nothing set for the previous parameter carries into the next
            ' one. Any block added later should also start with that New.
            Dim tmpPARParameterInfo As TPARParameterInfoType
            ' Only the copy mode block uses this variable. It gets a new instance on every pass of
            ' the enum loop, so each member has its own option object.
            Dim tmpPARParameterOption As TPARParameterOptionType
            ' Holds the EnumHelper text for the member being processed. Each pass reads it twice:
            ' once for the option description and once for the matching hint line.
            Dim tmpStringEnum As String
            ' Declared as Array, so both loops see each member as a boxed Object. CType is needed
            ' to turn it back into the enum type or into Short.
            Dim tmpValues As Array
            ' One variable feeds both the stored default and the "(Default)" marker in the hint.
            ' Changing it here keeps the two in step. It is a Short to match the W_INT16 data type
            ' of this parameter.
            Dim tmpDefaultOwnCopyMode As Short = 0

            ' Parameter info:
            ' -------------------------------------------------------------------------------------
            ' General
            ' -------------------------------------------------------------------------------------
            tmpPARParameterInfo = New TPARParameterInfoType
            ' Every parameter in this class is registered under this same domain, built again from
            ' DomainInfo.DomainUid for each block.
            tmpPARParameterInfo.flxDomainUid = New System.Guid(DomainInfo.DomainUid)
            ' Every parameter id in this class equals its group id plus its sequence, for example
            ' 3007 = 3000 + 7. Keep that pattern when adding a parameter, since domain, group and
            ' id together are the key passed to AddPParameterInfo.
            tmpPARParameterInfo.flxParameterId = 1000
            ' The name comes from the matching PARPA enum member through EnumHelper, not from a
            ' literal here. It only changes when that enum changes.
            tmpPARParameterInfo.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.INV.PARPA.GENERAL.CopyMode)
            ' The name comes from the enum and the description is this literal. They are separate
            ' fields, so changing one leaves the other as it is.
            tmpPARParameterInfo.flxDescription = "Own document copy mode"
            ' This data type decides the type of the default value and is copied into every option
            ' built below. Changing it here changes all of them at run time.
            tmpPARParameterInfo.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.W_INT16
            ' LIST is used only here in this class. This is also the only parameter whose option
            ' collection gets entries.
            tmpPARParameterInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.LIST
            ' This sentence is a placeholder: the name loop overwrites it on its first pass. It
            ' remains only if TINVOwnCopyModeEnum has no members, and then no options are added
            ' either.
            tmpPARParameterInfo.flxExtraInformation = "How should the document copy for internal use be created."
            ' In this class a True flag always comes with the variable description "Category", and
            ' a False flag always comes with an empty one. Keep the two fields in step.
            tmpPARParameterInfo.flxHasVariable = False
            tmpPARParameterInfo.flxVariableDescription = String.Empty
            ' The default is boxed as Short, in line with the W_INT16 data type set above. A plain
            ' Integer literal here would box a different type.
            tmpPARParameterInfo.flxDefaultValueObject = tmpDefaultOwnCopyMode
            ' Group 1000 holds the general settings with sequences 0 to 2. The sequence sets the
            ' position within the group.
            tmpPARParameterInfo.flxGroupId = 1000
            ' Sequence 0 puts the copy mode first in group 1000, ahead of the email address at 1
            ' and the default currency at 2.
            tmpPARParameterInfo.flxSequence = 0
            ' All 27 parameters in this class are registered with state 1. No other value is used
            ' here.
            tmpPARParameterInfo.flxState = 1
            ' In the same way, flxFlagset1 is 0 for every parameter in this class.
            tmpPARParameterInfo.flxFlagset1 = 0
            ' Even parameters without choices get a new, empty option collection rather than
            ' Nothing. Only the copy mode parameter fills it.
            tmpPARParameterInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
            ' Enum.GetValues returns the members sorted by their numeric value, not in declaration
            ' order. Both loops below walk this same array, so the pipe-separated name list and
            ' the option lines always appear in the same order.
            tmpValues = [Enum].GetValues(GetType(TINVOwnCopyModeEnum))

            ' Loop over names
            Dim tmpStart As Boolean = True
            ' Iterating as Object works because each element is a boxed enum member. Calling
            ' ToString on it gives the member name rather than its number.
            For Each tmpName As Object In tmpValues
                ' The flag keeps a leading "|" off the list. The first name starts the text, and
                ' every later name is appended after a pipe.
                If tmpStart = True Then
                    ' The flag is cleared on the first pass only. The If branch therefore runs
                    ' exactly once when the enum has members, and never when it has none.
                    tmpStart = False
                    ' From here on the hint text is built only from the enum, first as the
                    ' pipe-joined list of member names.
                    tmpPARParameterInfo.flxExtraInformation = String.Format("{0}", tmpName.ToString)
                Else
                    ' Worked example with members A, B and C: pass one sets "A", pass two gives
                    ' "A|B", pass three gives "A|B|C". Because the pipe is written before each
                    ' later name, the list never ends with a trailing pipe.
                    tmpPARParameterInfo.flxExtraInformation = String.Format("{0}|{1}", tmpPARParameterInfo.flxExtraInformation, tmpName.ToString)
                End If
            Next

            ' Loop over enumeration values
            For Each tmpEnum As Object In tmpValues
                ' Get description
                tmpStringEnum = ENUMS.EnumHelper.GetEnumDescription(CType(tmpEnum, TINVOwnCopyModeEnum))

                ' A fresh option for every member keeps each entry's title, description and value
                ' apart from those set on the next pass.
                tmpPARParameterOption = New TPARParameterOptionType
                ' Each option copies the data type and display type of its parent, so every choice
                ' in the list has the same type as the parameter.
                tmpPARParameterOption.flxDataType = tmpPARParameterInfo.flxDataType
                ' The parent is LIST and W_INT16 here, so every option is LIST and W_INT16 too.
                ' The copy is made at run time, so changing the parent types above changes all
                ' options with them.
                tmpPARParameterOption.flxDisplayDataType = tmpPARParameterInfo.flxDisplayDataType
                ' This is the same text the " - Name = Description" hint line uses, so the option
                ' list and the hint stay worded alike.
                tmpPARParameterOption.flxDescription = tmpStringEnum
                ' The title is the enum member name, and the description is the text returned by
                ' EnumHelper for that member.
                tmpPARParameterOption.flxTitle = tmpEnum.ToString
                ' The option value is the boxed enum member itself. The comparison with the
                ' default converts it to Short separately.
                tmpPARParameterOption.flxValueObject = tmpEnum
                ' Options are added in tmpValues order. The collection therefore runs by ascending
                ' enum value, the same order as the names in the pipe list.
                tmpPARParameterInfo.flxTPARParameterOptionCollObs.Add(tmpPARParameterOption)
                ' Each option adds a line " - Name = Description" after the name list. For an enum
                ' with members X = 0 and Y = 1 and a default of 0, the finished text is "X|Y",
                ' then " - X = descX (Default)", then " - Y = descY", with CRLF between them.
                tmpPARParameterInfo.flxExtraInformation = String.Format("{0}{1} - {2} = {3}", tmpPARParameterInfo.flxExtraInformation, vbCrLf, tmpEnum.ToString, tmpStringEnum)

                ' The "(Default)" marker goes only on the option whose value equals
                ' tmpDefaultOwnCopyMode. If no member has that value, no line is marked, but the
                ' stored default is still that number.
                If CType(tmpEnum, Short) = tmpDefaultOwnCopyMode Then
                    ' The marker is appended to the end of the whole text. At this point that text
                    ' ends with the line just written, so the marker lands on that member's line.
                    ' CType to Short needs each member value to fit in the Short range; a larger
                    ' value would make this conversion throw and stop the constructor.
                    tmpPARParameterInfo.flxExtraInformation = String.Format("{0} (Default)", tmpPARParameterInfo.flxExtraInformation)
                End If
            Next

            ' Registration happens only after both loops, so the info handed over already holds
            ' every option and the final hint text.
            MyBase.AddPParameterInfo(tmpPARParameterInfo.flxDomainUid, tmpPARParameterInfo.flxGroupId, tmpPARParameterInfo.flxParameterId, tmpPARParameterInfo)

            ' From here on every block follows one fixed order: new instance, domain, id, enum
            ' name, texts, types, default, group, sequence, state, flags, empty options, then
            ' registration. Only the copy mode block above adds options.
            tmpPARParameterInfo = New TPARParameterInfoType
            ' If DomainUid cannot be turned into a Guid, this constructor throws. The first such
            ' throw would come in the first block, before any AddPParameterInfo call, so nothing
            ' would be registered.
            tmpPARParameterInfo.flxDomainUid = New System.Guid(DomainInfo.DomainUid)
            ' 1001 = 1000 + 1, matching sequence 1 set below. Keeping id and sequence in step lets
            ' the id be read from group and position.
            tmpPARParameterInfo.flxParameterId = 1001
            ' The name follows the description of the CopyEmail member. Editing that enum
            ' description renames this parameter.
            tmpPARParameterInfo.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.INV.PARPA.GENERAL.CopyEmail)
            tmpPARParameterInfo.flxDescription = "Own document copy email address"
            ' The address is held as W_STRING with STRING display. Nothing in this description
            ' checks its format.
            tmpPARParameterInfo.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.W_STRING
            tmpPARParameterInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.STRING
            ' Unlike the copy mode hint, this text is fixed and is not rebuilt from an enum.
            tmpPARParameterInfo.flxExtraInformation = "Email address for the own document copy."
            tmpPARParameterInfo.flxHasVariable = False
            ' No variable is allowed, so the variable description stays empty, as the pairing rule
            ' above requires.
            tmpPARParameterInfo.flxVariableDescription = String.Empty
            ' String parameters default to an empty string rather than Nothing.
            tmpPARParameterInfo.flxDefaultValueObject = String.Empty
            tmpPARParameterInfo.flxGroupId = 1000
            tmpPARParameterInfo.flxSequence = 1
            tmpPARParameterInfo.flxState = 1
            tmpPARParameterInfo.flxFlagset1 = 0
            ' The collection stays empty. A STRING display takes free text here, so no choices are
            ' listed.
            tmpPARParameterInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
            ' The key is domain, group 1000 and id 1001. Across all 27 calls in this class the ids
            ' are distinct, running 1000–1002, 2000–2007, 3000–3011, 4000–4001 and 5000–5001.
            MyBase.AddPParameterInfo(tmpPARParameterInfo.flxDomainUid, tmpPARParameterInfo.flxGroupId, tmpPARParameterInfo.flxParameterId, tmpPARParameterInfo)

            ' This is the third and last parameter of the general group.
            tmpPARParameterInfo = New TPARParameterInfoType
            tmpPARParameterInfo.flxDomainUid = New System.Guid(DomainInfo.DomainUid)
            tmpPARParameterInfo.flxParameterId = 1002
            tmpPARParameterInfo.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.INV.PARPA.GENERAL.DefaultCurrency)
            tmpPARParameterInfo.flxDescription = "Default currency"
            tmpPARParameterInfo.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.W_STRING
            tmpPARParameterInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.STRING
            ' The hint is empty. Ids 1002, 2000, 2006 and 3000 are the only parameters here with
            ' no extra information text.
            tmpPARParameterInfo.flxExtraInformation = String.Empty
            tmpPARParameterInfo.flxHasVariable = False
            tmpPARParameterInfo.flxVariableDescription = String.Empty
            ' The default is empty text, so no currency is preset. The value is typed in as a
            ' string rather than picked from a LIST.
            tmpPARParameterInfo.flxDefaultValueObject = String.Empty
            tmpPARParameterInfo.flxGroupId = 1000
            ' Sequence 2 closes group 1000. A fourth general parameter would take id 1003 and
            ' sequence 3.
            tmpPARParameterInfo.flxSequence = 2
            tmpPARParameterInfo.flxState = 1
            tmpPARParameterInfo.flxFlagset1 = 0
            tmpPARParameterInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
            ' An exception in any block, from EnumHelper or from the Guid constructor, ends the
            ' constructor. The caller then gets no instance, even though earlier blocks have
            ' already been registered.
            MyBase.AddPParameterInfo(tmpPARParameterInfo.flxDomainUid, tmpPARParameterInfo.flxGroupId, tmpPARParameterInfo.flxParameterId, tmpPARParameterInfo)

            ' -------------------------------------------------------------------------------------
            ' Invoicing
            ' -------------------------------------------------------------------------------------
            tmpPARParameterInfo = New TPARParameterInfoType
            ' This is the first block of the invoicing group. It uses the same domain as the
            ' general group, so only the group and id keep the two apart.
            tmpPARParameterInfo.flxDomainUid = New System.Guid(DomainInfo.DomainUid)
            ' Ids in this group run 2000 to 2007, in the same order as sequences 0 to 7.
            tmpPARParameterInfo.flxParameterId = 2000
            ' Names in this group come from the INVOICING branch of PARPA, one member per
            ' parameter.
            tmpPARParameterInfo.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.INV.PARPA.INVOICING.TablePath)
            tmpPARParameterInfo.flxDescription = "Path to the invoice tables"
            ' The stored type is W_STRING, and PATH_FOLDER is set separately as the display type.
            ' The two fields are chosen independently in every block.
            tmpPARParameterInfo.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.W_STRING
            ' PATH_FOLDER is used for folder parameters such as this one, the report path and both
            ' price list paths.
            tmpPARParameterInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.PATH_FOLDER
            ' The hint is empty here, as it is for the default currency.
            tmpPARParameterInfo.flxExtraInformation = String.Empty
            ' Only the table path and the two number formats allow a variable in this class, each
            ' described as "Category".
            tmpPARParameterInfo.flxHasVariable = True
            ' The label is a plain literal in each block. Changing it here changes only this
            ' parameter, because the two number formats set their own copy.
            tmpPARParameterInfo.flxVariableDescription = "Category"
            ' The default is empty, so no folder is preset for the invoice tables.
            tmpPARParameterInfo.flxDefaultValueObject = String.Empty
            ' Group 2000 holds the invoicing settings, ids 2000 to 2007 with sequences 0 to 7.
            tmpPARParameterInfo.flxGroupId = 2000
            tmpPARParameterInfo.flxSequence = 0
            tmpPARParameterInfo.flxState = 1
            tmpPARParameterInfo.flxFlagset1 = 0
            tmpPARParameterInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
            ' All three key values passed here are read back from the info object itself, so the
            ' registered key always matches the fields set above.
            MyBase.AddPParameterInfo(tmpPARParameterInfo.flxDomainUid, tmpPARParameterInfo.flxGroupId, tmpPARParameterInfo.flxParameterId, tmpPARParameterInfo)

            tmpPARParameterInfo = New TPARParameterInfoType
            tmpPARParameterInfo.flxDomainUid = New System.Guid(DomainInfo.DomainUid)
            tmpPARParameterInfo.flxParameterId = 2001
            ' The name is taken from the LockAfterPublish member of the INVOICING branch.
            tmpPARParameterInfo.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.INV.PARPA.INVOICING.LockAfterPublish)
            tmpPARParameterInfo.flxDescription = "Lock invoice after publish"
            ' W_BOOLEAN with BOOLEAN display is the pairing for every True/False switch in this
            ' class: ids 2001, 2002, 2003, 2006, 2007 and 5001.
            tmpPARParameterInfo.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.W_BOOLEAN
            tmpPARParameterInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.BOOLEAN
            ' This is text only. Nothing in this class checks or applies the rule that the hint
            ' describes.
            tmpPARParameterInfo.flxExtraInformation = "Invoice can't be changed anymore when order is printed, emailed or published"
            tmpPARParameterInfo.flxHasVariable = False
            tmpPARParameterInfo.flxVariableDescription = String.Empty
            ' Boolean parameters default to False, boxed as Boolean to match W_BOOLEAN.
            tmpPARParameterInfo.flxDefaultValueObject = False
            tmpPARParameterInfo.flxGroupId = 2000
            tmpPARParameterInfo.flxSequence = 1
            tmpPARParameterInfo.flxState = 1
            tmpPARParameterInfo.flxFlagset1 = 0
            tmpPARParameterInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
            ' The first Boolean switch of the group is registered at sequence 1, right after the
            ' table path.
            MyBase.AddPParameterInfo(tmpPARParameterInfo.flxDomainUid, tmpPARParameterInfo.flxGroupId, tmpPARParameterInfo.flxParameterId, tmpPARParameterInfo)

            tmpPARParameterInfo = New TPARParameterInfoType
            tmpPARParameterInfo.flxDomainUid = New System.Guid(DomainInfo.DomainUid)
            tmpPARParameterInfo.flxParameterId = 2002
            ' The name is taken from the CentralizeLogging member.
            tmpPARParameterInfo.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.INV.PARPA.INVOICING.CentralizeLogging)
            tmpPARParameterInfo.flxDescription = "Centralize Logging"
            tmpPARParameterInfo.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.W_BOOLEAN
            tmpPARParameterInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.BOOLEAN
            ' A True value selects one central table, and False selects one table per sales
            ' office, as the hint states.
            tmpPARParameterInfo.flxExtraInformation = "Logging will be centralized in one table (True) or per sales office (False). "
            tmpPARParameterInfo.flxHasVariable = False
            tmpPARParameterInfo.flxVariableDescription = String.Empty
            ' The default is False, so by the hint the logging is kept per sales office until the
            ' value is changed.
            tmpPARParameterInfo.flxDefaultValueObject = False
            tmpPARParameterInfo.flxGroupId = 2000
            tmpPARParameterInfo.flxSequence = 2
            tmpPARParameterInfo.flxState = 1
            tmpPARParameterInfo.flxFlagset1 = 0
            tmpPARParameterInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
            MyBase.AddPParameterInfo(tmpPARParameterInfo.flxDomainUid, tmpPARParameterInfo.flxGroupId, tmpPARParameterInfo.flxParameterId, tmpPARParameterInfo)

            tmpPARParameterInfo = New TPARParameterInfoType
            tmpPARParameterInfo.flxDomainUid = New System.Guid(DomainInfo.DomainUid)
            tmpPARParameterInfo.flxParameterId = 2003
            ' The name is taken from the ProtectSendMail member.
            tmpPARParameterInfo.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.INV.PARPA.INVOICING.ProtectSendMail)
            tmpPARParameterInfo.flxDescription = "Protect send mail"
            tmpPARParameterInfo.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.W_BOOLEAN
            tmpPARParameterInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.BOOLEAN
            ' This hint is the only description of the rule in this class.
            tmpPARParameterInfo.flxExtraInformation = "Prevent sending mail without publish"
            tmpPARParameterInfo.flxHasVariable = False
            tmpPARParameterInfo.flxVariableDescription = String.Empty
            ' The default is False, so the protection is off unless it is set.
            tmpPARParameterInfo.flxDefaultValueObject = False
            tmpPARParameterInfo.flxGroupId = 2000
            tmpPARParameterInfo.flxSequence = 3
            tmpPARParameterInfo.flxState = 1
            tmpPARParameterInfo.flxFlagset1 = 0
            tmpPARParameterInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
            MyBase.AddPParameterInfo(tmpPARParameterInfo.flxDomainUid, tmpPARParameterInfo.flxGroupId, tmpPARParameterInfo.flxParameterId, tmpPARParameterInfo)

            tmpPARParameterInfo = New TPARParameterInfoType
            tmpPARParameterInfo.flxDomainUid = New System.Guid(DomainInfo.DomainUid)
            tmpPARParameterInfo.flxParameterId = 2004
            tmpPARParameterInfo.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.INV.PARPA.INVOICING.InvoiceNumberFormat)
            tmpPARParameterInfo.flxDescription = "Invoice number format"
            ' Both number formats are kept as plain strings. Nothing here parses or checks the
            ' pattern.
            tmpPARParameterInfo.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.W_STRING
            tmpPARParameterInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.STRING
            ' The pattern text is shown unchanged as the hint.
            tmpPARParameterInfo.flxExtraInformation = "INyy/00000"
            tmpPARParameterInfo.flxHasVariable = True
            tmpPARParameterInfo.flxVariableDescription = "Category"
            ' The default is the same text as the extra information above, so the hint shows the
            ' value used when nothing is set.
            tmpPARParameterInfo.flxDefaultValueObject = "INyy/00000"
            tmpPARParameterInfo.flxGroupId = 2000
            ' Sequences 4 and 5 keep the invoice and credit note formats next to each other within
            ' the group.
            tmpPARParameterInfo.flxSequence = 4
            tmpPARParameterInfo.flxState = 1
            tmpPARParameterInfo.flxFlagset1 = 0
            tmpPARParameterInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
            MyBase.AddPParameterInfo(tmpPARParameterInfo.flxDomainUid, tmpPARParameterInfo.flxGroupId, tmpPARParameterInfo.flxParameterId, tmpPARParameterInfo)

            tmpPARParameterInfo = New TPARParameterInfoType
            tmpPARParameterInfo.flxDomainUid = New System.Guid(DomainInfo.DomainUid)
            tmpPARParameterInfo.flxParameterId = 2005
            ' The name is taken from the CreditNoteNumberFormat member.
            tmpPARParameterInfo.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.INV.PARPA.INVOICING.CreditNoteNumberFormat)
            tmpPARParameterInfo.flxDescription = "Credit Note number format"
            tmpPARParameterInfo.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.W_STRING
            tmpPARParameterInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.STRING
            ' This literal must change together with the default two lines below. Otherwise the
            ' hint would show a value that is no longer the default.
            tmpPARParameterInfo.flxExtraInformation = "INVyy/00000"
            tmpPARParameterInfo.flxHasVariable = True
            tmpPARParameterInfo.flxVariableDescription = "Category"
            ' As with the invoice number format, the default repeats the extra information text.
            tmpPARParameterInfo.flxDefaultValueObject = "INVyy/00000"
            tmpPARParameterInfo.flxGroupId = 2000
            tmpPARParameterInfo.flxSequence = 5
            tmpPARParameterInfo.flxState = 1
            tmpPARParameterInfo.flxFlagset1 = 0
            tmpPARParameterInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
            MyBase.AddPParameterInfo(tmpPARParameterInfo.flxDomainUid, tmpPARParameterInfo.flxGroupId, tmpPARParameterInfo.flxParameterId, tmpPARParameterInfo)

            tmpPARParameterInfo = New TPARParameterInfoType
            tmpPARParameterInfo.flxDomainUid = New System.Guid(DomainInfo.DomainUid)
            tmpPARParameterInfo.flxParameterId = 2006
            tmpPARParameterInfo.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.INV.PARPA.INVOICING.UseOGMStructure)
            ' The hint for this parameter is left empty, so this description is the only text
            ' attached to it.
            tmpPARParameterInfo.flxDescription = "Use OGM structure on invoices for Belgian Customers"
            tmpPARParameterInfo.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.W_BOOLEAN
            tmpPARParameterInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.BOOLEAN
            tmpPARParameterInfo.flxExtraInformation = String.Empty
            tmpPARParameterInfo.flxHasVariable = False
            tmpPARParameterInfo.flxVariableDescription = String.Empty
            ' The default is False, so the structure is off until the value is changed.
            tmpPARParameterInfo.flxDefaultValueObject = False
            tmpPARParameterInfo.flxGroupId = 2000
            tmpPARParameterInfo.flxSequence = 6
            tmpPARParameterInfo.flxState = 1
            tmpPARParameterInfo.flxFlagset1 = 0
            tmpPARParameterInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
            MyBase.AddPParameterInfo(tmpPARParameterInfo.flxDomainUid, tmpPARParameterInfo.flxGroupId, tmpPARParameterInfo.flxParameterId, tmpPARParameterInfo)

            tmpPARParameterInfo = New TPARParameterInfoType
            tmpPARParameterInfo.flxDomainUid = New System.Guid(DomainInfo.DomainUid)
            tmpPARParameterInfo.flxParameterId = 2007
            ' The name is taken from the CalculatePriceWithoutPurchasePrice member.
            tmpPARParameterInfo.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.INV.PARPA.INVOICING.CalculatePriceWithoutPurchasePrice)
            tmpPARParameterInfo.flxDescription = "Calculate price without purchase price"
            tmpPARParameterInfo.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.W_BOOLEAN
            tmpPARParameterInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.BOOLEAN
            ' The hint describes what True does. The default set below is False.
            tmpPARParameterInfo.flxExtraInformation = "Use sales price if purchase price cannot be found"
            tmpPARParameterInfo.flxHasVariable = False
            tmpPARParameterInfo.flxVariableDescription = String.Empty
            tmpPARParameterInfo.flxDefaultValueObject = False
            tmpPARParameterInfo.flxGroupId = 2000
            ' Sequence 7 is the last in group 2000. A new invoicing parameter would take id 2008
            ' and sequence 8.
            tmpPARParameterInfo.flxSequence = 7
            tmpPARParameterInfo.flxState = 1
            tmpPARParameterInfo.flxFlagset1 = 0
            tmpPARParameterInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
            MyBase.AddPParameterInfo(tmpPARParameterInfo.flxDomainUid, tmpPARParameterInfo.flxGroupId, tmpPARParameterInfo.flxParameterId, tmpPARParameterInfo)

            ' -------------------------------------------------------------------------------------
            ' Reports
            ' -------------------------------------------------------------------------------------
            tmpPARParameterInfo = New TPARParameterInfoType
            ' This is the first block of the report group, which is the largest here with twelve
            ' parameters.
            tmpPARParameterInfo.flxDomainUid = New System.Guid(DomainInfo.DomainUid)
            tmpPARParameterInfo.flxParameterId = 3000
            ' The name is taken from REPORT.Path in the REPORT branch of PARPA.
            tmpPARParameterInfo.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.INV.PARPA.REPORT.Path)
            tmpPARParameterInfo.flxDescription = "Path to the reports location"
            tmpPARParameterInfo.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.W_STRING
            ' This is the only PATH_FOLDER entry in the report group. The eleven template names
            ' that follow all use STRING display.
            tmpPARParameterInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.PATH_FOLDER
            tmpPARParameterInfo.flxExtraInformation = String.Empty
            tmpPARParameterInfo.flxHasVariable = False
            tmpPARParameterInfo.flxVariableDescription = String.Empty
            ' The default is empty, so no report folder is preset.
            tmpPARParameterInfo.flxDefaultValueObject = String.Empty
            ' Group 3000 holds the report settings, ids 3000 to 3011 with sequences 0 to 11.
            ' Templates are plain strings, not folder paths.
            tmpPARParameterInfo.flxGroupId = 3000
            tmpPARParameterInfo.flxSequence = 0
            tmpPARParameterInfo.flxState = 1
            tmpPARParameterInfo.flxFlagset1 = 0
            tmpPARParameterInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
            MyBase.AddPParameterInfo(tmpPARParameterInfo.flxDomainUid, tmpPARParameterInfo.flxGroupId, tmpPARParameterInfo.flxParameterId, tmpPARParameterInfo)

            ' Ids 3001 to 3011 are template names, each a STRING with an empty default. The blocks
            ' differ only in id, enum member, texts and sequence.
            tmpPARParameterInfo = New TPARParameterInfoType
            tmpPARParameterInfo.flxDomainUid = New System.Guid(DomainInfo.DomainUid)
            tmpPARParameterInfo.flxParameterId = 3001
            ' The name is taken from the InvoiceTemplate member.
            tmpPARParameterInfo.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.INV.PARPA.REPORT.InvoiceTemplate)
            tmpPARParameterInfo.flxDescription = "Invoice template"
            tmpPARParameterInfo.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.W_STRING
            tmpPARParameterInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.STRING
            ' The hint says the value is a report name, and the STRING display matches that.
            tmpPARParameterInfo.flxExtraInformation = "Name of the report to use for invoices"
            tmpPARParameterInfo.flxHasVariable = False
            tmpPARParameterInfo.flxVariableDescription = String.Empty
            ' The default is empty, so no template is preselected. The same holds for every
            ' template in this group.
            tmpPARParameterInfo.flxDefaultValueObject = String.Empty
            tmpPARParameterInfo.flxGroupId = 3000
            tmpPARParameterInfo.flxSequence = 1
            tmpPARParameterInfo.flxState = 1
            tmpPARParameterInfo.flxFlagset1 = 0
            tmpPARParameterInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
            MyBase.AddPParameterInfo(tmpPARParameterInfo.flxDomainUid, tmpPARParameterInfo.flxGroupId, tmpPARParameterInfo.flxParameterId, tmpPARParameterInfo)

            ' The annex template for invoices comes right after 3001, forming a pair.
            tmpPARParameterInfo = New TPARParameterInfoType
            tmpPARParameterInfo.flxDomainUid = New System.Guid(DomainInfo.DomainUid)
            tmpPARParameterInfo.flxParameterId = 3002
            tmpPARParameterInfo.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.INV.PARPA.REPORT.AnnexTemplate)
            tmpPARParameterInfo.flxDescription = "Invoice annex template"
            tmpPARParameterInfo.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.W_STRING
            tmpPARParameterInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.STRING
            tmpPARParameterInfo.flxExtraInformation = "Name of the report to use for invoice annex pages"
            tmpPARParameterInfo.flxHasVariable = False
            tmpPARParameterInfo.flxVariableDescription = String.Empty
            tmpPARParameterInfo.flxDefaultValueObject = String.Empty
            tmpPARParameterInfo.flxGroupId = 3000
            ' Sequence 2 follows the invoice template directly, so each template sits next to its
            ' annex: 3001/3002, 3003/3004, 3005/3006, 3007/3008 and 3009/3010.
            tmpPARParameterInfo.flxSequence = 2
            tmpPARParameterInfo.flxState = 1
            tmpPARParameterInfo.flxFlagset1 = 0
            tmpPARParameterInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
            MyBase.AddPParameterInfo(tmpPARParameterInfo.flxDomainUid, tmpPARParameterInfo.flxGroupId, tmpPARParameterInfo.flxParameterId, tmpPARParameterInfo)

            ' This starts the electronic invoice pair, 3003 and 3004.
            tmpPARParameterInfo = New TPARParameterInfoType
            tmpPARParameterInfo.flxDomainUid = New System.Guid(DomainInfo.DomainUid)
            tmpPARParameterInfo.flxParameterId = 3003
            tmpPARParameterInfo.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.INV.PARPA.REPORT.ElectronicInvoiceTemplate)
            tmpPARParameterInfo.flxDescription = "Electronic invoice template"
            tmpPARParameterInfo.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.W_STRING
            tmpPARParameterInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.STRING
            tmpPARParameterInfo.flxExtraInformation = "Name of the report to use for electronic invoices"
            tmpPARParameterInfo.flxHasVariable = False
            tmpPARParameterInfo.flxVariableDescription = String.Empty
            tmpPARParameterInfo.flxDefaultValueObject = String.Empty
            tmpPARParameterInfo.flxGroupId = 3000
            tmpPARParameterInfo.flxSequence = 3
            tmpPARParameterInfo.flxState = 1
            tmpPARParameterInfo.flxFlagset1 = 0
            tmpPARParameterInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
            MyBase.AddPParameterInfo(tmpPARParameterInfo.flxDomainUid, tmpPARParameterInfo.flxGroupId, tmpPARParameterInfo.flxParameterId, tmpPARParameterInfo)


            tmpPARParameterInfo = New TPARParameterInfoType
            tmpPARParameterInfo.flxDomainUid = New System.Guid(DomainInfo.DomainUid)
            tmpPARParameterInfo.flxParameterId = 3004
            ' The name is taken from the ElectronicAnnexTemplate member, the partner of 3003.
            tmpPARParameterInfo.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.INV.PARPA.REPORT.ElectronicAnnexTemplate)
            tmpPARParameterInfo.flxDescription = "Electronic invoice annex template"
            tmpPARParameterInfo.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.W_STRING
            tmpPARParameterInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.STRING
            tmpPARParameterInfo.flxExtraInformation = "Name of the report to use for electronic invoice annex pages"
            tmpPARParameterInfo.flxHasVariable = False
            tmpPARParameterInfo.flxVariableDescription = String.Empty
            tmpPARParameterInfo.flxDefaultValueObject = String.Empty
            tmpPARParameterInfo.flxGroupId = 3000
            tmpPARParameterInfo.flxSequence = 4
            tmpPARParameterInfo.flxState = 1
            tmpPARParameterInfo.flxFlagset1 = 0
            tmpPARParameterInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
            MyBase.AddPParameterInfo(tmpPARParameterInfo.flxDomainUid, tmpPARParameterInfo.flxGroupId, tmpPARParameterInfo.flxParameterId, tmpPARParameterInfo)


            ' This starts the proforma pair, 3005 and 3006.
            tmpPARParameterInfo = New TPARParameterInfoType
            tmpPARParameterInfo.flxDomainUid = New System.Guid(DomainInfo.DomainUid)
            tmpPARParameterInfo.flxParameterId = 3005
            ' The name is taken from the ProformaTemplate member.
            tmpPARParameterInfo.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.INV.PARPA.REPORT.ProformaTemplate)
            tmpPARParameterInfo.flxDescription = "Proforma template"
            tmpPARParameterInfo.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.W_STRING
            tmpPARParameterInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.STRING
            tmpPARParameterInfo.flxExtraInformation = "Name of the report to use for proforma pages"
            tmpPARParameterInfo.flxHasVariable = False
            tmpPARParameterInfo.flxVariableDescription = String.Empty
            tmpPARParameterInfo.flxDefaultValueObject = String.Empty
            tmpPARParameterInfo.flxGroupId = 3000
            tmpPARParameterInfo.flxSequence = 5
            tmpPARParameterInfo.flxState = 1
            tmpPARParameterInfo.flxFlagset1 = 0
            tmpPARParameterInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
            MyBase.AddPParameterInfo(tmpPARParameterInfo.flxDomainUid, tmpPARParameterInfo.flxGroupId, tmpPARParameterInfo.flxParameterId, tmpPARParameterInfo)

            ' This is the proforma annex, the partner of 3005.
            tmpPARParameterInfo = New TPARParameterInfoType
            tmpPARParameterInfo.flxDomainUid = New System.Guid(DomainInfo.DomainUid)
            tmpPARParameterInfo.flxParameterId = 3006
            tmpPARParameterInfo.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.INV.PARPA.REPORT.ProformaAnnexTemplate)
            tmpPARParameterInfo.flxDescription = "Proforma annex template"
            tmpPARParameterInfo.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.W_STRING
            tmpPARParameterInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.STRING
            tmpPARParameterInfo.flxExtraInformation = "Name of the report to use for proforma annex pages"
            tmpPARParameterInfo.flxHasVariable = False
            tmpPARParameterInfo.flxVariableDescription = String.Empty
            tmpPARParameterInfo.flxDefaultValueObject = String.Empty
            tmpPARParameterInfo.flxGroupId = 3000
            tmpPARParameterInfo.flxSequence = 6
            tmpPARParameterInfo.flxState = 1
            tmpPARParameterInfo.flxFlagset1 = 0
            tmpPARParameterInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
            MyBase.AddPParameterInfo(tmpPARParameterInfo.flxDomainUid, tmpPARParameterInfo.flxGroupId, tmpPARParameterInfo.flxParameterId, tmpPARParameterInfo)


            ' This starts the credit note pair, 3007 and 3008.
            tmpPARParameterInfo = New TPARParameterInfoType
            tmpPARParameterInfo.flxDomainUid = New System.Guid(DomainInfo.DomainUid)
            tmpPARParameterInfo.flxParameterId = 3007
            tmpPARParameterInfo.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.INV.PARPA.REPORT.CreditNoteTemplate)
            tmpPARParameterInfo.flxDescription = "Credit note template"
            tmpPARParameterInfo.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.W_STRING
            tmpPARParameterInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.STRING
            tmpPARParameterInfo.flxExtraInformation = "Name of the report to use for credit notes"
            tmpPARParameterInfo.flxHasVariable = False
            tmpPARParameterInfo.flxVariableDescription = String.Empty
            tmpPARParameterInfo.flxDefaultValueObject = String.Empty
            tmpPARParameterInfo.flxGroupId = 3000
            tmpPARParameterInfo.flxSequence = 7
            tmpPARParameterInfo.flxState = 1
            tmpPARParameterInfo.flxFlagset1 = 0
            tmpPARParameterInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
            MyBase.AddPParameterInfo(tmpPARParameterInfo.flxDomainUid, tmpPARParameterInfo.flxGroupId, tmpPARParameterInfo.flxParameterId, tmpPARParameterInfo)

            ' This is the credit note annex, the partner of 3007.
            tmpPARParameterInfo = New TPARParameterInfoType
            tmpPARParameterInfo.flxDomainUid = New System.Guid(DomainInfo.DomainUid)
            tmpPARParameterInfo.flxParameterId = 3008
            tmpPARParameterInfo.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.INV.PARPA.REPORT.CreditNoteAnnexTemplate)
            tmpPARParameterInfo.flxDescription = "Credit note annex template"
            tmpPARParameterInfo.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.W_STRING
            tmpPARParameterInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.STRING
            tmpPARParameterInfo.flxExtraInformation = "Name of the report to use for credit note annex pages"
            tmpPARParameterInfo.flxHasVariable = False
            tmpPARParameterInfo.flxVariableDescription = String.Empty
            tmpPARParameterInfo.flxDefaultValueObject = String.Empty
            tmpPARParameterInfo.flxGroupId = 3000
            tmpPARParameterInfo.flxSequence = 8
            tmpPARParameterInfo.flxState = 1
            tmpPARParameterInfo.flxFlagset1 = 0
            tmpPARParameterInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
            MyBase.AddPParameterInfo(tmpPARParameterInfo.flxDomainUid, tmpPARParameterInfo.flxGroupId, tmpPARParameterInfo.flxParameterId, tmpPARParameterInfo)

            ' This starts the electronic credit note pair, 3009 and 3010.
            tmpPARParameterInfo = New TPARParameterInfoType
            tmpPARParameterInfo.flxDomainUid = New System.Guid(DomainInfo.DomainUid)
            tmpPARParameterInfo.flxParameterId = 3009
            tmpPARParameterInfo.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.INV.PARPA.REPORT.ElectronicCreditNoteTemplate)
            tmpPARParameterInfo.flxDescription = "Electronic credit note template"
            tmpPARParameterInfo.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.W_STRING
            tmpPARParameterInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.STRING
            tmpPARParameterInfo.flxExtraInformation = "Name of the report to use for electronic credit notes"
            tmpPARParameterInfo.flxHasVariable = False
            tmpPARParameterInfo.flxVariableDescription = String.Empty
            tmpPARParameterInfo.flxDefaultValueObject = String.Empty
            tmpPARParameterInfo.flxGroupId = 3000
            tmpPARParameterInfo.flxSequence = 9
            tmpPARParameterInfo.flxState = 1
            tmpPARParameterInfo.flxFlagset1 = 0
            tmpPARParameterInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
            MyBase.AddPParameterInfo(tmpPARParameterInfo.flxDomainUid, tmpPARParameterInfo.flxGroupId, tmpPARParameterInfo.flxParameterId, tmpPARParameterInfo)

            ' This is the electronic credit note annex, the partner of 3009.
            tmpPARParameterInfo = New TPARParameterInfoType
            tmpPARParameterInfo.flxDomainUid = New System.Guid(DomainInfo.DomainUid)
            tmpPARParameterInfo.flxParameterId = 3010
            tmpPARParameterInfo.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.INV.PARPA.REPORT.ElectronicCreditNoteAnnexTemplate)
            tmpPARParameterInfo.flxDescription = "Electronic credit note annex template"
            tmpPARParameterInfo.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.W_STRING
            tmpPARParameterInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.STRING
            tmpPARParameterInfo.flxExtraInformation = "Name of the report to use for electronic credit note annex pages"
            tmpPARParameterInfo.flxHasVariable = False
            tmpPARParameterInfo.flxVariableDescription = String.Empty
            tmpPARParameterInfo.flxDefaultValueObject = String.Empty
            tmpPARParameterInfo.flxGroupId = 3000
            tmpPARParameterInfo.flxSequence = 10
            tmpPARParameterInfo.flxState = 1
            tmpPARParameterInfo.flxFlagset1 = 0
            tmpPARParameterInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
            MyBase.AddPParameterInfo(tmpPARParameterInfo.flxDomainUid, tmpPARParameterInfo.flxGroupId, tmpPARParameterInfo.flxParameterId, tmpPARParameterInfo)

            ' 3011 has no annex partner. It is the only template here outside a pair, and it
            ' closes the group at sequence 11.
            tmpPARParameterInfo = New TPARParameterInfoType
            tmpPARParameterInfo.flxDomainUid = New System.Guid(DomainInfo.DomainUid)
            tmpPARParameterInfo.flxParameterId = 3011
            tmpPARParameterInfo.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.INV.PARPA.REPORT.InvoiceOverviewTemplate)
            tmpPARParameterInfo.flxDescription = "Invoice overview template"
            tmpPARParameterInfo.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.W_STRING
            tmpPARParameterInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.STRING
            tmpPARParameterInfo.flxExtraInformation = "Name of the report to use for the overview of invoices"
            tmpPARParameterInfo.flxHasVariable = False
            tmpPARParameterInfo.flxVariableDescription = String.Empty
            tmpPARParameterInfo.flxDefaultValueObject = String.Empty
            tmpPARParameterInfo.flxGroupId = 3000
            ' A new report parameter would take id 3012 and sequence 12.
            tmpPARParameterInfo.flxSequence = 11
            tmpPARParameterInfo.flxState = 1
            tmpPARParameterInfo.flxFlagset1 = 0
            tmpPARParameterInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
            MyBase.AddPParameterInfo(tmpPARParameterInfo.flxDomainUid, tmpPARParameterInfo.flxGroupId, tmpPARParameterInfo.flxParameterId, tmpPARParameterInfo)

            ' -------------------------------------------------------------------------------------
            ' Pricelists
            ' -------------------------------------------------------------------------------------

            tmpPARParameterInfo = New TPARParameterInfoType
            ' This is the first block of the price list group. Both of its parameters are folder
            ' paths with empty defaults.
            tmpPARParameterInfo.flxDomainUid = New System.Guid(DomainInfo.DomainUid)
            tmpPARParameterInfo.flxParameterId = 4000
            ' The name is taken from the ExportPath member of the PRICELISTS branch.
            tmpPARParameterInfo.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.INV.PARPA.PRICELISTS.ExportPath)
            tmpPARParameterInfo.flxDescription = "Path to the exported price lists"
            tmpPARParameterInfo.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.W_STRING
            tmpPARParameterInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.PATH_FOLDER
            ' The hint separates this creation folder from the storage and retrieval folder
            ' registered as 4001.
            tmpPARParameterInfo.flxExtraInformation = "Path where price lists are created"
            tmpPARParameterInfo.flxHasVariable = False
            tmpPARParameterInfo.flxVariableDescription = String.Empty
            ' The default is empty, so no export folder is preset.
            tmpPARParameterInfo.flxDefaultValueObject = String.Empty
            ' Group 4000 holds the price list folders, ids 4000 and 4001.
            tmpPARParameterInfo.flxGroupId = 4000
            tmpPARParameterInfo.flxSequence = 0
            tmpPARParameterInfo.flxState = 1
            tmpPARParameterInfo.flxFlagset1 = 0
            tmpPARParameterInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
            MyBase.AddPParameterInfo(tmpPARParameterInfo.flxDomainUid, tmpPARParameterInfo.flxGroupId, tmpPARParameterInfo.flxParameterId, tmpPARParameterInfo)

            ' The name is taken from the RetrievePath member, the second and last entry of group
            ' 4000.
            tmpPARParameterInfo = New TPARParameterInfoType
            tmpPARParameterInfo.flxDomainUid = New System.Guid(DomainInfo.DomainUid)
            tmpPARParameterInfo.flxParameterId = 4001
            tmpPARParameterInfo.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.INV.PARPA.PRICELISTS.RetrievePath)
            tmpPARParameterInfo.flxDescription = "Path to the final price lists"
            tmpPARParameterInfo.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.W_STRING
            tmpPARParameterInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.PATH_FOLDER
            tmpPARParameterInfo.flxExtraInformation = "Path where price lists are stored and retrieved"
            tmpPARParameterInfo.flxHasVariable = False
            tmpPARParameterInfo.flxVariableDescription = String.Empty
            ' The default is empty, as it is for the export folder.
            tmpPARParameterInfo.flxDefaultValueObject = String.Empty
            tmpPARParameterInfo.flxGroupId = 4000
            tmpPARParameterInfo.flxSequence = 1
            tmpPARParameterInfo.flxState = 1
            tmpPARParameterInfo.flxFlagset1 = 0
            tmpPARParameterInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
            MyBase.AddPParameterInfo(tmpPARParameterInfo.flxDomainUid, tmpPARParameterInfo.flxGroupId, tmpPARParameterInfo.flxParameterId, tmpPARParameterInfo)

            ' ----------------------------------
            ' UBL
            ' ----------------------------------

            tmpPARParameterInfo = New TPARParameterInfoType
            ' This is the first block of the UBL group, ids 5000 and 5001.
            tmpPARParameterInfo.flxDomainUid = New System.Guid(DomainInfo.DomainUid)
            tmpPARParameterInfo.flxParameterId = 5000
            ' The name is taken from the OwnCompanyId member of the UBL branch.
            tmpPARParameterInfo.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.INV.PARPA.UBL.OwnCompanyId)
            tmpPARParameterInfo.flxDescription = "Own company id"
            ' This is the only W_INT32 parameter in this class. The copy mode at 1000 is the only
            ' other numeric one, and it uses W_INT16.
            tmpPARParameterInfo.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.W_INT32
            ' NUMERIC display pairs with the W_INT32 data type set above.
            tmpPARParameterInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.NUMERIC
            ' The hint describes the value as a company id. No range is checked in this
            ' description.
            tmpPARParameterInfo.flxExtraInformation = "Company id to use as own in the UBL"
            tmpPARParameterInfo.flxHasVariable = False
            tmpPARParameterInfo.flxVariableDescription = String.Empty
            ' CInt boxes the default as Integer, matching the W_INT32 data type of this parameter.
            tmpPARParameterInfo.flxDefaultValueObject = CInt(0)
            ' Group 5000 holds the UBL settings, ids 5000 and 5001.
            tmpPARParameterInfo.flxGroupId = 5000
            tmpPARParameterInfo.flxSequence = 0
            tmpPARParameterInfo.flxState = 1
            tmpPARParameterInfo.flxFlagset1 = 0
            tmpPARParameterInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
            MyBase.AddPParameterInfo(tmpPARParameterInfo.flxDomainUid, tmpPARParameterInfo.flxGroupId, tmpPARParameterInfo.flxParameterId, tmpPARParameterInfo)

            ' This is the last parameter built in the constructor, a Boolean switch in the UBL
            ' group.
            tmpPARParameterInfo = New TPARParameterInfoType
            tmpPARParameterInfo.flxDomainUid = New System.Guid(DomainInfo.DomainUid)
            tmpPARParameterInfo.flxParameterId = 5001
            ' The name is taken from the SendWithDetails member.
            tmpPARParameterInfo.flxName = ENUMS.EnumHelper.GetEnumDescription(ENUMS.PAR.INV.PARPA.UBL.SendWithDetails)
            tmpPARParameterInfo.flxDescription = "Send with details"
            tmpPARParameterInfo.flxDataType = MibeVan.COMMON.GLBConvert.ConversionType.W_BOOLEAN
            tmpPARParameterInfo.flxDisplayDataType = TPARDisplayDataTypeEnum.BOOLEAN
            tmpPARParameterInfo.flxExtraInformation = "Send the UBL with the invoice details"
            tmpPARParameterInfo.flxHasVariable = False
            tmpPARParameterInfo.flxVariableDescription = String.Empty
            ' The default is False, so details are left out unless the value is changed.
            tmpPARParameterInfo.flxDefaultValueObject = False
            tmpPARParameterInfo.flxGroupId = 5000
            tmpPARParameterInfo.flxSequence = 1
            tmpPARParameterInfo.flxState = 1
            tmpPARParameterInfo.flxFlagset1 = 0
            tmpPARParameterInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
            ' This is the last of the 27 registrations. Groups are registered in ascending order
            ' (1000, 2000, 3000, 4000, 5000), and the constructor does nothing after this call.
            MyBase.AddPParameterInfo(tmpPARParameterInfo.flxDomainUid, tmpPARParameterInfo.flxGroupId, tmpPARParameterInfo.flxParameterId, tmpPARParameterInfo)
        End Sub
    End Class
End Namespace
