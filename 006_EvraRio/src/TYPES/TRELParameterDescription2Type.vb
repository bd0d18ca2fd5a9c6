' Builds a fixed catalogue of parameter definitions under PAR.REL each time an instance is
' constructed. After the base constructor runs, each parameter gets its own new
' TPARParameterInfoType, which is filled field by field and then passed to
' MyBase.AddPParameterInfo keyed by domain uid, group id and parameter id. The entries fall into
' the General, Map, Printer, Documents, LICENSE and LICENSEEMAIL groups, and flxSequence counts
' from 0 within each group. Only the Map address-line entry builds options, from the members of
' TRELPARMapAddressLineEnum, and writes a generated value list into flxExtraInformation; every
' other entry gets an empty option collection.
Imports EvraRio.ENUMS
Imports LyPAR_TYPES
Imports LyPAR_TYPES.TYPES
Imports LyPAR_TYPES.TYPES.ADMINISTRATION
Imports MibeVan.COMMON


Namespace TYPES
''' <summary>
''' Declares no members of its own; its whole contribution is the set of definitions that the
''' constructor registers through the inherited AddPParameterInfo.
''' </summary>
Public Class TRELParameterDescription2Type
    Inherits LyPAR_TYPES.TYPES.PARAMETER.TPARParameterDescriptionType

#Region "Constructor"
    Public Sub New()
        ' In VB, MyBase.New has to be the first statement, so the base object is fully constructed
        ' before any AddPParameterInfo call below.
        MyBase.New()

        ' pvTPARParameterInfo is given a new instance for every parameter, so the object passed to
        ' one AddPParameterInfo call is never modified by the setup of the next one.
        Dim pvTPARParameterInfo As TPARParameterInfoType
        Dim pvTPARParameterOption As TPARParameterOptionType
        ' Holds the default address-line number. It is stored as the default value and also
        ' compared against each enum member to mark the default in the help text, so changing it
        ' here keeps both in step.
        Dim pvMapAddressLine As Short
        Dim pvTitle As String
        ' Holds the result of System.Enum.GetValues, which returns the enum's members ordered by
        ' their binary values. Both option loops walk them in that order.
        Dim pvVals As Array

        pvTPARParameterInfo = New ADMINISTRATION.TPARParameterInfoType
        ' Each entry converts DomainInfo.DomainUid with New Guid. That same value is later passed
        ' back as the first key to AddPParameterInfo, so the record and its key always agree.
        pvTPARParameterInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
        pvTPARParameterInfo.flxParameterId = PAR.REL.PARPA.GENERAL.HideSearch
        ' The display name is derived from the same enum member that serves as the id, so the id
        ' and the name cannot drift apart within this code.
        pvTPARParameterInfo.flxName = EnumHelper.GetEnumDescription(PAR.REL.PARPA.GENERAL.HideSearch)
        pvTPARParameterInfo.flxDescription = "Hide the search window when opening relation screen."
        ' Each entry pairs a GLBConvert conversion type for the stored value with an LyPAR display
        ' kind; this one is a boolean with a boxed False default.
        pvTPARParameterInfo.flxDataType = GLBConvert.ConversionType.ctBooleanType
        pvTPARParameterInfo.flxDisplayDataType = LyPAR_TYPES.ENUMS.TPARDisplayDataTypeEnum.dtBoolean
        pvTPARParameterInfo.flxExtraInformation = String.Empty
        pvTPARParameterInfo.flxHasVariable = False
        pvTPARParameterInfo.flxVariableDescription = String.Empty
        pvTPARParameterInfo.flxDefaultValueObject = False
        pvTPARParameterInfo.flxGroupId = PAR.REL.PARPARGR.General
        ' flxSequence restarts at 0 in each group: General runs 0 to 2, Map 0 to 2, Printer 0 to
        ' 5, and Documents, LICENSE and LICENSEEMAIL each start again at 0. Adding an entry to a
        ' group means continuing that group's count.
        pvTPARParameterInfo.flxSequence = 0
        pvTPARParameterInfo.flxState = WellaVan.ENUMS.TGLBItemStateEnum.Active
        pvTPARParameterInfo.flxFlagset1 = 0
        ' Entries without choices still get a new, empty option collection rather than Nothing, so
        ' every registered definition has a collection that can be enumerated.
        pvTPARParameterInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
        ' The three keys are read back from the record that was just filled, so domain, group and
        ' id must be set before this call; the record itself is the fourth argument.
        Call MyBase.AddPParameterInfo(pvTPARParameterInfo.flxDomainUid, pvTPARParameterInfo.flxGroupId, pvTPARParameterInfo.flxParameterId, pvTPARParameterInfo)

        pvTPARParameterInfo = New ADMINISTRATION.TPARParameterInfoType
        pvTPARParameterInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
        pvTPARParameterInfo.flxParameterId = PAR.REL.PARPA.GENERAL.ReportPath
        pvTPARParameterInfo.flxName = EnumHelper.GetEnumDescription(PAR.REL.PARPA.GENERAL.ReportPath)
        pvTPARParameterInfo.flxDescription = "Path to the reports templates (Crystal Reports)."
        pvTPARParameterInfo.flxDataType = GLBConvert.ConversionType.ctString
        pvTPARParameterInfo.flxDisplayDataType = LyPAR_TYPES.ENUMS.TPARDisplayDataTypeEnum.dtpath
        pvTPARParameterInfo.flxExtraInformation = String.Empty
        pvTPARParameterInfo.flxHasVariable = False
        pvTPARParameterInfo.flxVariableDescription = String.Empty
        pvTPARParameterInfo.flxDefaultValueObject = String.Empty
        pvTPARParameterInfo.flxGroupId = PAR.REL.PARPARGR.General
        pvTPARParameterInfo.flxSequence = 1
        pvTPARParameterInfo.flxState = WellaVan.ENUMS.TGLBItemStateEnum.Active
        pvTPARParameterInfo.flxFlagset1 = 0
        pvTPARParameterInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
        Call MyBase.AddPParameterInfo(pvTPARParameterInfo.flxDomainUid, pvTPARParameterInfo.flxGroupId, pvTPARParameterInfo.flxParameterId, pvTPARParameterInfo)

        pvTPARParameterInfo = New ADMINISTRATION.TPARParameterInfoType
        pvTPARParameterInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
        pvTPARParameterInfo.flxParameterId = PAR.REL.PARPA.GENERAL.VIESEndpoint
        pvTPARParameterInfo.flxName = EnumHelper.GetEnumDescription(PAR.REL.PARPA.GENERAL.VIESEndpoint)
        pvTPARParameterInfo.flxDescription = "Endpoint for the european VIES webservices."
        pvTPARParameterInfo.flxDataType = GLBConvert.ConversionType.ctString
        pvTPARParameterInfo.flxDisplayDataType = LyPAR_TYPES.ENUMS.TPARDisplayDataTypeEnum.dtUrl
        pvTPARParameterInfo.flxExtraInformation = String.Empty
        pvTPARParameterInfo.flxHasVariable = False
        pvTPARParameterInfo.flxVariableDescription = String.Empty
        ' The VIES endpoint is the only General entry whose default is a non-empty string; its
        ' display kind is dtUrl.
        pvTPARParameterInfo.flxDefaultValueObject = "http://ec.europa.eu/taxation_customs/vies/services/checkVatService"
        pvTPARParameterInfo.flxGroupId = PAR.REL.PARPARGR.General
        pvTPARParameterInfo.flxSequence = 2
        pvTPARParameterInfo.flxState = WellaVan.ENUMS.TGLBItemStateEnum.Active
        pvTPARParameterInfo.flxFlagset1 = 0
        pvTPARParameterInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
        Call MyBase.AddPParameterInfo(pvTPARParameterInfo.flxDomainUid, pvTPARParameterInfo.flxGroupId, pvTPARParameterInfo.flxParameterId, pvTPARParameterInfo)

        '################
        'Map
        '################
        pvTPARParameterInfo = New ADMINISTRATION.TPARParameterInfoType
        pvTPARParameterInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
        ' The Map group repeats the same pattern with its own group id, and its sequence starts
        ' again at 0.
        pvTPARParameterInfo.flxParameterId = PAR.REL.PARPA.MAP.Disable
        pvTPARParameterInfo.flxName = EnumHelper.GetEnumDescription(PAR.REL.PARPA.MAP.Disable)
        pvTPARParameterInfo.flxDescription = "The map will be disabled when checked."
        pvTPARParameterInfo.flxDataType = GLBConvert.ConversionType.ctBooleanType
        pvTPARParameterInfo.flxDisplayDataType = LyPAR_TYPES.ENUMS.TPARDisplayDataTypeEnum.dtBoolean
        pvTPARParameterInfo.flxExtraInformation = String.Empty
        pvTPARParameterInfo.flxHasVariable = False
        pvTPARParameterInfo.flxVariableDescription = String.Empty
        pvTPARParameterInfo.flxDefaultValueObject = False
        pvTPARParameterInfo.flxGroupId = PAR.REL.PARPARGR.Map
        pvTPARParameterInfo.flxSequence = 0
        pvTPARParameterInfo.flxState = WellaVan.ENUMS.TGLBItemStateEnum.Active
        pvTPARParameterInfo.flxFlagset1 = 0
        pvTPARParameterInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
        Call MyBase.AddPParameterInfo(pvTPARParameterInfo.flxDomainUid, pvTPARParameterInfo.flxGroupId, pvTPARParameterInfo.flxParameterId, pvTPARParameterInfo)

        ' Assigned before the record is built because the value is used twice below: once as the
        ' default value and once as the marker for the "(Default)" suffix.
        pvMapAddressLine = 1
        pvTPARParameterInfo = New ADMINISTRATION.TPARParameterInfoType
        pvTPARParameterInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
        pvTPARParameterInfo.flxParameterId = PAR.REL.PARPA.MAP.AddressLine
        pvTPARParameterInfo.flxName = EnumHelper.GetEnumDescription(PAR.REL.PARPA.MAP.AddressLine)
        pvTPARParameterInfo.flxDescription = "Address line to be used for location on map."
        pvTPARParameterInfo.flxDataType = GLBConvert.ConversionType.ctShort
        ' ctShort combined with dtShortList makes this a short-valued pick list. The options built
        ' below copy these two kinds, so both must be assigned before the option loop runs.
        pvTPARParameterInfo.flxDisplayDataType = LyPAR_TYPES.ENUMS.TPARDisplayDataTypeEnum.dtShortList
        pvTPARParameterInfo.flxExtraInformation = String.Empty
        pvTPARParameterInfo.flxHasVariable = False
        pvTPARParameterInfo.flxVariableDescription = String.Empty
        ' pvMapAddressLine is declared Short, so the boxed default is a Short, which matches
        ' ctShort and the CShort comparison used to flag the default option.
        pvTPARParameterInfo.flxDefaultValueObject = pvMapAddressLine
        'Options
        pvTPARParameterInfo.flxGroupId = PAR.REL.PARPARGR.Map
        pvTPARParameterInfo.flxSequence = 1
        pvTPARParameterInfo.flxState = WellaVan.ENUMS.TGLBItemStateEnum.Active
        pvTPARParameterInfo.flxFlagset1 = 0
        ' The collection must exist before the option loop, because each option is added straight
        ' into it.
        pvTPARParameterInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
        pvVals = System.Enum.GetValues(GetType(TRELPARMapAddressLineEnum))
        ' pvIsFirst keeps the separator off the front of the list: the first member starts the
        ' string, and each later member is appended after a "|".
        Dim pvIsFirst As Boolean = True
        For Each pvVal As Object In pvVals
            If pvIsFirst Then
                pvIsFirst = False
                ' This overwrites the String.Empty assigned above. The earlier assignment only
                ' survives when the enum has no members, and in that case no options are built
                ' either.
                pvTPARParameterInfo.flxExtraInformation = String.Format("{0}", pvVal.ToString)
            Else
                ' Hypothetical example: for an enum with members A and B, flxExtraInformation
                ' becomes "A" after the first pass and "A|B" after the second. ToString on a boxed
                ' enum member returns the member's name.
                pvTPARParameterInfo.flxExtraInformation = String.Format("{0}|{1}", pvTPARParameterInfo.flxExtraInformation, pvVal.ToString)
            End If
        Next
        ' A second pass over the same array builds one option per member and appends a readable
        ' line for each member after the pipe list from the first pass.
        For Each pvVal As Object In pvVals
            ' CShort turns the boxed member into its numeric value, which is then cast back to the
            ' enum for the description lookup. A member whose value does not fit in a Short makes
            ' CShort throw an OverflowException.
            pvTitle = EnumHelper.GetEnumDescription(CType(CShort(pvVal), TRELPARMapAddressLineEnum))
            pvTPARParameterOption = New ADMINISTRATION.TPARParameterOptionType
            ' Each option copies the parameter's data kind and display kind, so the options are
            ' also ctShort and dtShortList.
            pvTPARParameterOption.flxDataType = pvTPARParameterInfo.flxDataType
            pvTPARParameterOption.flxDisplayDataType = pvTPARParameterInfo.flxDisplayDataType
            pvTPARParameterOption.flxDescription = pvTitle
            ' One member feeds three fields: the title is the member's name, the value is the
            ' boxed member itself, and the description is the text from EnumHelper.
            pvTPARParameterOption.flxTitle = pvVal.ToString
            pvTPARParameterOption.flxValueObject = pvVal
            pvTPARParameterInfo.flxTPARParameterOptionCollObs.Add(pvTPARParameterOption)
            ' Continuing the example with A = 1 described as "First" and B = 2 described as
            ' "Second": the text grows to "A|B", then a new line " - A = First (Default)", then a
            ' new line " - B = Second". Only A is marked because only its value equals
            ' pvMapAddressLine.
            pvTPARParameterInfo.flxExtraInformation = String.Format("{0}{1} - {2} = {3}", pvTPARParameterInfo.flxExtraInformation, vbNewLine, pvVal.ToString, pvTitle)
            ' The comparison is numeric, so whichever member has the value 1 gets the suffix. If
            ' no member has that value, no line is marked, but the stored default is still 1.
            If CShort(pvVal) = pvMapAddressLine Then
                pvTPARParameterInfo.flxExtraInformation = String.Format("{0} (Default)", pvTPARParameterInfo.flxExtraInformation)
            End If
        Next
        ' Registered only after both loops have finished, so the record passed in already holds
        ' its full option list and help text.
        Call MyBase.AddPParameterInfo(pvTPARParameterInfo.flxDomainUid, pvTPARParameterInfo.flxGroupId, pvTPARParameterInfo.flxParameterId, pvTPARParameterInfo)

        pvTPARParameterInfo = New ADMINISTRATION.TPARParameterInfoType
        pvTPARParameterInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
        pvTPARParameterInfo.flxParameterId = PAR.REL.PARPA.MAP.Key
        pvTPARParameterInfo.flxName = EnumHelper.GetEnumDescription(PAR.REL.PARPA.MAP.Key)
        pvTPARParameterInfo.flxDescription = "Key for accessing the open street view map"
        pvTPARParameterInfo.flxDataType = GLBConvert.ConversionType.ctString
        pvTPARParameterInfo.flxDisplayDataType = LyPAR_TYPES.ENUMS.TPARDisplayDataTypeEnum.dtPassword
        pvTPARParameterInfo.flxExtraInformation = String.Empty
        pvTPARParameterInfo.flxHasVariable = False
        pvTPARParameterInfo.flxVariableDescription = String.Empty
        pvTPARParameterInfo.flxDefaultValueObject = False
        pvTPARParameterInfo.flxGroupId = PAR.REL.PARPARGR.Map
        pvTPARParameterInfo.flxSequence = 2
        pvTPARParameterInfo.flxState = WellaVan.ENUMS.TGLBItemStateEnum.Active
        pvTPARParameterInfo.flxFlagset1 = 0
        pvTPARParameterInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
        Call MyBase.AddPParameterInfo(pvTPARParameterInfo.flxDomainUid, pvTPARParameterInfo.flxGroupId, pvTPARParameterInfo.flxParameterId, pvTPARParameterInfo)

        '################
        'Printer
        '################
        pvTPARParameterInfo = New ADMINISTRATION.TPARParameterInfoType
        ' The Printer group holds six entries numbered 0 to 5: mode, name, IP address, port, batch
        ' template and batch image. All of them except Port use ctString.
        pvTPARParameterInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
        pvTPARParameterInfo.flxParameterId = PAR.REL.PARPA.PRINTER.Mode
        pvTPARParameterInfo.flxName = EnumHelper.GetEnumDescription(PAR.REL.PARPA.PRINTER.Mode)
        pvTPARParameterInfo.flxDescription = "The mode of the printer USB/TCP"
        pvTPARParameterInfo.flxDataType = GLBConvert.ConversionType.ctString
        pvTPARParameterInfo.flxDisplayDataType = LyPAR_TYPES.ENUMS.TPARDisplayDataTypeEnum.dtPassword
        pvTPARParameterInfo.flxExtraInformation = String.Empty
        pvTPARParameterInfo.flxHasVariable = False
        pvTPARParameterInfo.flxVariableDescription = String.Empty
        pvTPARParameterInfo.flxDefaultValueObject = String.Empty
        pvTPARParameterInfo.flxGroupId = PAR.REL.PARPARGR.Printer
        pvTPARParameterInfo.flxSequence = 0
        pvTPARParameterInfo.flxState = WellaVan.ENUMS.TGLBItemStateEnum.Active
        pvTPARParameterInfo.flxFlagset1 = 0
        pvTPARParameterInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
        Call MyBase.AddPParameterInfo(pvTPARParameterInfo.flxDomainUid, pvTPARParameterInfo.flxGroupId, pvTPARParameterInfo.flxParameterId, pvTPARParameterInfo)

        pvTPARParameterInfo = New ADMINISTRATION.TPARParameterInfoType
        pvTPARParameterInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
        pvTPARParameterInfo.flxParameterId = PAR.REL.PARPA.PRINTER.Name
        pvTPARParameterInfo.flxName = EnumHelper.GetEnumDescription(PAR.REL.PARPA.PRINTER.Name)
        pvTPARParameterInfo.flxDescription = "The name of the printer if you connect with USB"
        pvTPARParameterInfo.flxDataType = GLBConvert.ConversionType.ctString
        pvTPARParameterInfo.flxDisplayDataType = LyPAR_TYPES.ENUMS.TPARDisplayDataTypeEnum.dtPassword
        pvTPARParameterInfo.flxExtraInformation = String.Empty
        pvTPARParameterInfo.flxHasVariable = False
        pvTPARParameterInfo.flxVariableDescription = String.Empty
        pvTPARParameterInfo.flxDefaultValueObject = String.Empty
        pvTPARParameterInfo.flxGroupId = PAR.REL.PARPARGR.Printer
        pvTPARParameterInfo.flxSequence = 1
        pvTPARParameterInfo.flxState = WellaVan.ENUMS.TGLBItemStateEnum.Active
        pvTPARParameterInfo.flxFlagset1 = 0
        pvTPARParameterInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
        Call MyBase.AddPParameterInfo(pvTPARParameterInfo.flxDomainUid, pvTPARParameterInfo.flxGroupId, pvTPARParameterInfo.flxParameterId, pvTPARParameterInfo)

        pvTPARParameterInfo = New ADMINISTRATION.TPARParameterInfoType
        pvTPARParameterInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
        pvTPARParameterInfo.flxParameterId = PAR.REL.PARPA.PRINTER.IPAddress
        pvTPARParameterInfo.flxName = EnumHelper.GetEnumDescription(PAR.REL.PARPA.PRINTER.IPAddress)
        pvTPARParameterInfo.flxDescription = "The IP address of the printer"
        pvTPARParameterInfo.flxDataType = GLBConvert.ConversionType.ctString
        pvTPARParameterInfo.flxDisplayDataType = LyPAR_TYPES.ENUMS.TPARDisplayDataTypeEnum.dtPassword
        pvTPARParameterInfo.flxExtraInformation = String.Empty
        pvTPARParameterInfo.flxHasVariable = False
        pvTPARParameterInfo.flxVariableDescription = String.Empty
        pvTPARParameterInfo.flxDefaultValueObject = String.Empty
        pvTPARParameterInfo.flxGroupId = PAR.REL.PARPARGR.Printer
        pvTPARParameterInfo.flxSequence = 2
        pvTPARParameterInfo.flxState = WellaVan.ENUMS.TGLBItemStateEnum.Active
        pvTPARParameterInfo.flxFlagset1 = 0
        pvTPARParameterInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
        Call MyBase.AddPParameterInfo(pvTPARParameterInfo.flxDomainUid, pvTPARParameterInfo.flxGroupId, pvTPARParameterInfo.flxParameterId, pvTPARParameterInfo)

        pvTPARParameterInfo = New ADMINISTRATION.TPARParameterInfoType
        pvTPARParameterInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
        pvTPARParameterInfo.flxParameterId = PAR.REL.PARPA.PRINTER.Port
        pvTPARParameterInfo.flxName = EnumHelper.GetEnumDescription(PAR.REL.PARPA.PRINTER.Port)
        pvTPARParameterInfo.flxDescription = "The IP port of the printer"
        ' Port is the only numeric Printer entry, using ctLong with the dtLong display kind and a
        ' default of 0.
        pvTPARParameterInfo.flxDataType = GLBConvert.ConversionType.ctLong
        pvTPARParameterInfo.flxDisplayDataType = LyPAR_TYPES.ENUMS.TPARDisplayDataTypeEnum.dtLong
        pvTPARParameterInfo.flxExtraInformation = String.Empty
        pvTPARParameterInfo.flxHasVariable = False
        pvTPARParameterInfo.flxVariableDescription = String.Empty
        pvTPARParameterInfo.flxDefaultValueObject = 0
        pvTPARParameterInfo.flxGroupId = PAR.REL.PARPARGR.Printer
        pvTPARParameterInfo.flxSequence = 3
        pvTPARParameterInfo.flxState = WellaVan.ENUMS.TGLBItemStateEnum.Active
        pvTPARParameterInfo.flxFlagset1 = 0
        pvTPARParameterInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
        Call MyBase.AddPParameterInfo(pvTPARParameterInfo.flxDomainUid, pvTPARParameterInfo.flxGroupId, pvTPARParameterInfo.flxParameterId, pvTPARParameterInfo)

        pvTPARParameterInfo = New ADMINISTRATION.TPARParameterInfoType
        pvTPARParameterInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
        ' The batch template and the batch image are both picked as files with dtFile, and both
        ' default to String.Empty.
        pvTPARParameterInfo.flxParameterId = PAR.REL.PARPA.PRINTER.BatchTemplate
        pvTPARParameterInfo.flxName = EnumHelper.GetEnumDescription(PAR.REL.PARPA.PRINTER.BatchTemplate)
        pvTPARParameterInfo.flxDescription = "The location of the template for the employee batch"
        pvTPARParameterInfo.flxDataType = GLBConvert.ConversionType.ctString
        pvTPARParameterInfo.flxDisplayDataType = LyPAR_TYPES.ENUMS.TPARDisplayDataTypeEnum.dtFile
        pvTPARParameterInfo.flxExtraInformation = String.Empty
        pvTPARParameterInfo.flxHasVariable = False
        pvTPARParameterInfo.flxVariableDescription = String.Empty
        pvTPARParameterInfo.flxDefaultValueObject = String.Empty
        pvTPARParameterInfo.flxGroupId = PAR.REL.PARPARGR.Printer
        pvTPARParameterInfo.flxSequence = 4
        pvTPARParameterInfo.flxState = WellaVan.ENUMS.TGLBItemStateEnum.Active
        pvTPARParameterInfo.flxFlagset1 = 0
        pvTPARParameterInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
        Call MyBase.AddPParameterInfo(pvTPARParameterInfo.flxDomainUid, pvTPARParameterInfo.flxGroupId, pvTPARParameterInfo.flxParameterId, pvTPARParameterInfo)

        pvTPARParameterInfo = New ADMINISTRATION.TPARParameterInfoType
        pvTPARParameterInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
        pvTPARParameterInfo.flxParameterId = PAR.REL.PARPA.PRINTER.BatchImage
        pvTPARParameterInfo.flxName = EnumHelper.GetEnumDescription(PAR.REL.PARPA.PRINTER.BatchImage)
        pvTPARParameterInfo.flxDescription = "The location of the logo for the employee batch"
        pvTPARParameterInfo.flxDataType = GLBConvert.ConversionType.ctString
        pvTPARParameterInfo.flxDisplayDataType = LyPAR_TYPES.ENUMS.TPARDisplayDataTypeEnum.dtFile
        pvTPARParameterInfo.flxExtraInformation = String.Empty
        pvTPARParameterInfo.flxHasVariable = False
        pvTPARParameterInfo.flxVariableDescription = String.Empty
        pvTPARParameterInfo.flxDefaultValueObject = String.Empty
        pvTPARParameterInfo.flxGroupId = PAR.REL.PARPARGR.Printer
        pvTPARParameterInfo.flxSequence = 5
        pvTPARParameterInfo.flxState = WellaVan.ENUMS.TGLBItemStateEnum.Active
        pvTPARParameterInfo.flxFlagset1 = 0
        pvTPARParameterInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
        Call MyBase.AddPParameterInfo(pvTPARParameterInfo.flxDomainUid, pvTPARParameterInfo.flxGroupId, pvTPARParameterInfo.flxParameterId, pvTPARParameterInfo)

        pvTPARParameterInfo = New ADMINISTRATION.TPARParameterInfoType
        pvTPARParameterInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
        pvTPARParameterInfo.flxParameterId = PAR.REL.PARPA.DOCUMENTS.CommunicationPath
        pvTPARParameterInfo.flxName = EnumHelper.GetEnumDescription(PAR.REL.PARPA.DOCUMENTS.CommunicationPath)
        pvTPARParameterInfo.flxDescription = "Path to the communication documents like invoices, quotations, order confirmations..."
        pvTPARParameterInfo.flxDataType = GLBConvert.ConversionType.ctString
        pvTPARParameterInfo.flxDisplayDataType = LyPAR_TYPES.ENUMS.TPARDisplayDataTypeEnum.dtpath
        pvTPARParameterInfo.flxExtraInformation = String.Empty
        pvTPARParameterInfo.flxHasVariable = False
        pvTPARParameterInfo.flxVariableDescription = String.Empty
        pvTPARParameterInfo.flxDefaultValueObject = String.Empty
        pvTPARParameterInfo.flxGroupId = PAR.REL.PARPARGR.Documents
        ' Only parameter in the Documents group, so sequence 0.
        pvTPARParameterInfo.flxSequence = 0
        pvTPARParameterInfo.flxState = WellaVan.ENUMS.TGLBItemStateEnum.Active
        pvTPARParameterInfo.flxFlagset1 = 0
        pvTPARParameterInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
        Call MyBase.AddPParameterInfo(pvTPARParameterInfo.flxDomainUid, pvTPARParameterInfo.flxGroupId, pvTPARParameterInfo.flxParameterId, pvTPARParameterInfo)

        ' LICENSE and LICENSEEMAIL are separate groups. The license path therefore sits at
        ' sequence 0 on its own, while subject and body count 0 and 1 within their own group.
        pvTPARParameterInfo = New ADMINISTRATION.TPARParameterInfoType
        pvTPARParameterInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
        pvTPARParameterInfo.flxParameterId = PAR.REL.PARPA.LICENSE.Path
        pvTPARParameterInfo.flxName = EnumHelper.GetEnumDescription(PAR.REL.PARPA.LICENSE.Path)
        pvTPARParameterInfo.flxDescription = "Path to the license templates."
        pvTPARParameterInfo.flxDataType = GLBConvert.ConversionType.ctString
        pvTPARParameterInfo.flxDisplayDataType = LyPAR_TYPES.ENUMS.TPARDisplayDataTypeEnum.dtpath
        pvTPARParameterInfo.flxExtraInformation = String.Empty
        pvTPARParameterInfo.flxHasVariable = False
        pvTPARParameterInfo.flxVariableDescription = String.Empty
        pvTPARParameterInfo.flxDefaultValueObject = String.Empty
        pvTPARParameterInfo.flxGroupId = PAR.REL.PARPARGR.LICENSE
        pvTPARParameterInfo.flxSequence = 0
        pvTPARParameterInfo.flxState = WellaVan.ENUMS.TGLBItemStateEnum.Active
        pvTPARParameterInfo.flxFlagset1 = 0
        pvTPARParameterInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
        Call MyBase.AddPParameterInfo(pvTPARParameterInfo.flxDomainUid, pvTPARParameterInfo.flxGroupId, pvTPARParameterInfo.flxParameterId, pvTPARParameterInfo)

        pvTPARParameterInfo = New ADMINISTRATION.TPARParameterInfoType
        pvTPARParameterInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
        pvTPARParameterInfo.flxParameterId = PAR.REL.PARPA.LICENSEEMAIL.Subject
        pvTPARParameterInfo.flxName = EnumHelper.GetEnumDescription(PAR.REL.PARPA.LICENSEEMAIL.Subject)
        pvTPARParameterInfo.flxDescription = "Email subject for mailing the license."
        pvTPARParameterInfo.flxDataType = GLBConvert.ConversionType.ctString
        pvTPARParameterInfo.flxDisplayDataType = LyPAR_TYPES.ENUMS.TPARDisplayDataTypeEnum.dtPassword
        pvTPARParameterInfo.flxExtraInformation = String.Empty
        pvTPARParameterInfo.flxHasVariable = False
        pvTPARParameterInfo.flxVariableDescription = String.Empty
        pvTPARParameterInfo.flxDefaultValueObject = String.Empty
        pvTPARParameterInfo.flxGroupId = PAR.REL.PARPARGR.LICENSEEMAIL
        pvTPARParameterInfo.flxSequence = 0
        pvTPARParameterInfo.flxState = WellaVan.ENUMS.TGLBItemStateEnum.Active
        pvTPARParameterInfo.flxFlagset1 = 0
        pvTPARParameterInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
        Call MyBase.AddPParameterInfo(pvTPARParameterInfo.flxDomainUid, pvTPARParameterInfo.flxGroupId, pvTPARParameterInfo.flxParameterId, pvTPARParameterInfo)

        pvTPARParameterInfo = New ADMINISTRATION.TPARParameterInfoType
        pvTPARParameterInfo.flxDomainUid = New Guid(DomainInfo.DomainUid)
        pvTPARParameterInfo.flxParameterId = PAR.REL.PARPA.LICENSEEMAIL.Body
        pvTPARParameterInfo.flxName = EnumHelper.GetEnumDescription(PAR.REL.PARPA.LICENSEEMAIL.Body)
        pvTPARParameterInfo.flxDescription = "Email body for mailing license."
        pvTPARParameterInfo.flxDataType = GLBConvert.ConversionType.ctString
        pvTPARParameterInfo.flxDisplayDataType = LyPAR_TYPES.ENUMS.TPARDisplayDataTypeEnum.dtPassword
        pvTPARParameterInfo.flxExtraInformation = String.Empty
        pvTPARParameterInfo.flxHasVariable = False
        pvTPARParameterInfo.flxVariableDescription = String.Empty
        pvTPARParameterInfo.flxDefaultValueObject = String.Empty
        pvTPARParameterInfo.flxGroupId = PAR.REL.PARPARGR.LICENSEEMAIL
        pvTPARParameterInfo.flxSequence = 1
        pvTPARParameterInfo.flxState = WellaVan.ENUMS.TGLBItemStateEnum.Active
        pvTPARParameterInfo.flxFlagset1 = 0
        pvTPARParameterInfo.flxTPARParameterOptionCollObs = New TPARParameterOptionCollObsType
        ' This is the last registration. Adding a parameter means copying one block and changing
        ' the id, texts, kinds, default, group and sequence, while keeping the new-instance and
        ' empty-option-collection steps.
        Call MyBase.AddPParameterInfo(pvTPARParameterInfo.flxDomainUid, pvTPARParameterInfo.flxGroupId, pvTPARParameterInfo.flxParameterId, pvTPARParameterInfo)

    End Sub
#End Region

End Class
End Namespace
