' Enumerations used by the parameter types: flags and open modes for the BPARPARAM SLA call, where
' a parameter comes from, how it is displayed and what state it is in. TPARParameterInfoType and
' TPARParameterOptionType store their display type as TPARDisplayDataTypeEnum. Many display
' members are aliases that share a base member's value, so they compare equal to it.
Namespace ENUMS

#Region "BPARPARAM SLA call"

    ''' <summary>
    ''' Marked Flags so members combine with Or; 2 ^ 0 evaluates to 1, the lowest bit, so a further
    ''' table needs the next power of two to keep And tests unambiguous.
    ''' </summary>
    <Flags()>
    Public Enum BPARParameterInfoSLA_TABLES As Long
        None = 0
        BPARPARAM = 2 ^ 0
    End Enum

    ''' <summary>
    ''' With only None defined, every valid value of this type is 0.
    ''' </summary>
    <Flags()>
    Public Enum BPARParameterInfoSLA_SLAS As Integer
        None = 0
    End Enum

    ''' <summary>
    ''' Not a Flags type: the members are distinct single values, negatives plus Normal at 0, so a
    ''' mode is picked rather than combined.
    ''' </summary>
    Public Enum BPARParameterInfoSLA_ModesOpen As Integer
        Multi_Engine_File_Sharing = -64
        Single_Engine_File_Sharing = -32
        Exclusive = -4
        ''' <summary>
        ''' The table is opened to just check it's existence. Nothing is read/written from/into it.
        ''' </summary>
        Verify = -3
        ''' <summary>
        ''' No write operations may be issued on the afore mentioned table.
        ''' </summary>
        Read_Only = -2
        Accelerated = -1
        Normal = 0
    End Enum

#End Region

#Region "Standard  ENUMS"

    ''' <summary>
    ''' Numbering starts at 1, so a Short left at its default of 0 matches neither member.
    ''' </summary>
    Public Enum TPARParameterSourceEnum As Short
        Predefined = 1
        Custom = 2
    End Enum

    ''' <summary>
    ''' Undefined is 0, the value of an unset field and the value Clear in TPARParameterInfoType and
    ''' TPARParameterOptionType assigns.
    ''' </summary>
    Public Enum TPARDisplayDataTypeEnum As Short
        <ma_Description("Undefined")> Undefined = 0
        <ma_Description("_Boolean")> [Boolean] = 1
        <ma_Description("_Short")> [Short] = 2
        <ma_Description("_Integer")> [Integer] = 3
        <ma_Description("_Long")> [Long] = 4
        <ma_Description("_Decimal")> [Decimal] = 5
        <ma_Description("_Date")> [Date] = 6
        <ma_Description("DateTime")> DateTime = 7
        <ma_Description("_String")> [String] = 8
        <ma_Description("MultiLineString")> MultiLineString = 9
        <ma_Description("Password")> Password = 10
        <ma_Description("Uri")> Uri = 11
        <ma_Description("Path")> Path = 12
        <ma_Description("File")> File = 13
        <ma_Description("List")> LIST = 14
        ''' <summary>
        ''' From here each member reuses the value of a base member above and carries the same
        ''' description. For example, TextBox and ShortDescription both equal [String] = 8, so
        ''' Enum.ToString on 8 may give any of the names sharing it.
        ''' </summary>
        <ma_Description("_Boolean")> dtBoolean = [Boolean]
        <ma_Description("_Boolean")> BooleanCheckBox = [Boolean]
        <ma_Description("_Integer")> IntegerSpinBox = [Integer]
        <ma_Description("_Long")> dtLong = [Long]
        <ma_Description("_Decimal")> NUMERIC = [Decimal]
        <ma_Description("_Decimal")> Number = [Decimal]
        <ma_Description("_String")> TextBox = [String]
        <ma_Description("_String")> ShortDescription = [String]
        <ma_Description("Password")> dtPassword = Password
        <ma_Description("Uri")> dtUrl = Uri
        <ma_Description("Path")> dtpath = Path
        <ma_Description("Path")> PATH_FOLDER = Path
        <ma_Description("File")> dtFile = File
        <ma_Description("File")> FileSelection = File
        <ma_Description("List")> dtShortList = LIST
        <ma_Description("List")> StringComboBox = LIST
    End Enum

    ''' <summary>
    ''' Undefined = 0 is a new Short's default, so a state never set reads as Undefined.
    ''' </summary>
    Public Enum TPARStateEnum As Short
        <ma_Description("Undefined")> Undefined = 0
        <ma_Description("Active")> ACT = 1
        <ma_Description("Blocked")> BLK = 2
        <ma_Description("Deleted")> DEL = 3
    End Enum

#End Region

End Namespace
