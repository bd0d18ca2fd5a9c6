Option Explicit On
Option Strict On

Imports Telerik.Windows.Controls.Data.VirtualGrid

Namespace ENUMS

#Region "TPRPPropertyValueOptionStateEnum"
    ''' <summary>
    ''' Undefined is 0, the default of any Short, so a field of this type that was never assigned
    ''' reads as Undefined rather than Selectable. The underlying type is Short, so conversions go
    ''' to and from a 16-bit code.
    ''' </summary>
    Public Enum TPRPPropertyValueOptionStateEnum As Short
        ''' <summary>
        ''' Undefined
        ''' </summary>
        <ma_Description("Undefined")>
        Undefined = 0
        ''' <summary>
        ''' Selectable
        ''' </summary>
        <ma_Description("Selectable")>
        Selectable = 1
    End Enum
#End Region

#Region "TPRPPropertyDataTypeEnum"
    ''' <summary>
    ''' Values are set explicitly, not by position, so a new member can go anywhere without shifting
    ''' the others. Changing a number changes which member an existing Long converts to. The
    ''' numbering has gaps, so not every number in range names a member. Members whose names are VB
    ''' keywords ([Boolean], [Decimal], [Integer], [Long], [Short], [String], [Enum]) carry a
    ''' description with a leading underscore, for example "_Boolean" for 1. The other members
    ''' repeat their own name in the description. The underlying type is Long, so with Option Strict
    ''' On an Integer or Short code needs an explicit conversion before it can be assigned here.
    ''' </summary>
    Public Enum TPRPPropertyDataTypeEnum As Long

        ''' <summary>
        ''' Unkown
        ''' </summary>
        <ma_Description("Undefined")>
        Undefined = 0

        ''' <summary>
        ''' Boolean
        ''' </summary>
        <ma_Description("_Boolean")>
        [Boolean] = 1

        ''' <summary>
        ''' ByteArray
        ''' </summary>
        <ma_Description("ByteArray")>
        ByteArray = 2

        ''' <summary>
        ''' VOList
        ''' </summary>
        <ma_Description("VOList")>
        VOList = 3

        ''' <summary>
        ''' R_VOList
        ''' </summary>
        <ma_Description("R_VOList")>
        R_VOList = 4

        ''' <summary>
        ''' Coordinate
        ''' </summary>
        <ma_Description("Coordinate")>
        Coordinate = 5

        ''' <summary>
        ''' DataPath
        ''' </summary>
        <ma_Description("DataPath")>
        DataPath = 6

        ''' <summary>
        ''' DateCust
        ''' </summary>
        <ma_Description("DateCust")>
        DateCust = 7

        ''' <summary>
        ''' DateTime
        ''' </summary>
        <ma_Description("DateTime")>
        DateTime = 8

        ''' <summary>
        ''' Decimal
        ''' </summary>
        <ma_Description("_Decimal")>
        [Decimal] = 9

        ''' <summary>
        ''' Integer
        ''' </summary>
        <ma_Description("_Integer")>
        [Integer] = 10

        ''' <summary>
        ''' LNString
        ''' </summary>
        <ma_Description("LNString")>
        LNString = 11

        ''' <summary>
        ''' Long
        ''' </summary>
        <ma_Description("_Long")>
        [Long] = 12

        ''' <summary>
        ''' LString
        ''' </summary>
        <ma_Description("LString")>
        LString = 13

        ''' <summary>
        ''' MLNString
        ''' </summary>
        <ma_Description("MLNString")>
        MLNString = 14

        ''' <summary>
        ''' MLString
        ''' </summary>
        <ma_Description("MLString")>
        MLString = 15

        ''' <summary>
        ''' MNString
        ''' </summary>
        <ma_Description("MNString")>
        MNString = 16

        ''' <summary>
        ''' MString
        ''' </summary>
        <ma_Description("MString")>
        MString = 17

        ''' <summary>
        ''' NString
        ''' </summary>
        <ma_Description("NString")>
        NString = 18


        ''' <summary>
        ''' Pointer
        ''' </summary>
        <ma_Description("Pointer")>
        Pointer = 19

        ''' <summary>
        ''' PointerART
        ''' </summary>
        <ma_Description("PointerART")>
        PointerART = 20

        ''' <summary>
        ''' PointerREL
        ''' </summary>
        <ma_Description("PointerREL")>
        PointerREL = 21

        ''' <summary>
        ''' PointerUSR
        ''' </summary>
        <ma_Description("PointerUSR")>
        PointerUSR = 22

        ''' <summary>
        ''' PredefinedIcon
        ''' </summary>
        <ma_Description("PredefinedIcon")>
        PredefinedIcon = 23

        ''' <summary>
        ''' R_Boolean
        ''' </summary>
        <ma_Description("R_Boolean")>
        R_Boolean = 24

        ''' <summary>
        ''' R_ByteArray
        ''' </summary>
        <ma_Description("R_ByteArray")>
        R_ByteArray = 25

        ''' <summary>
        ''' R_Coordinate
        ''' </summary>
        <ma_Description("R_Coordinate")>
        R_Coordinate = 26

        ''' <summary>
        ''' R_DataPath
        ''' </summary>
        <ma_Description("R_DataPath")>
        R_DataPath = 27

        ''' <summary>
        ''' R_DateCust
        ''' </summary>
        <ma_Description("R_DateCust")>
        R_DateCust = 28



        ''' <summary>
        ''' R_DateTime
        ''' </summary>
        <ma_Description("R_DateTime")>
        R_DateTime = 29

        ''' <summary>
        ''' R_Decimal
        ''' </summary>
        <ma_Description("R_Decimal")>
        R_Decimal = 30

        ''' <summary>
        ''' R_Integer
        ''' </summary>
        <ma_Description("R_Integer")>
        R_Integer = 31

        ''' <summary>
        ''' R_LNString
        ''' </summary>
        <ma_Description("R_LNString")>
        R_LNString = 32

        ''' <summary>
        ''' R_Long
        ''' </summary>
        <ma_Description("R_Long")>
        R_Long = 33

        ''' <summary>
        ''' R_LString
        ''' </summary>
        <ma_Description("R_LString")>
        R_LString = 34

        ''' <summary>
        ''' R_MLNString
        ''' </summary>
        <ma_Description("R_MLNString")>
        R_MLNString = 35

        ''' <summary>
        ''' R_MLString
        ''' </summary>
        <ma_Description("R_MLString")>
        R_MLString = 36

        ''' <summary>
        ''' R_MNString
        ''' </summary>
        <ma_Description("R_MNString")>
        R_MNString = 37

        ''' <summary>
        ''' R_MString
        ''' </summary>
        <ma_Description("R_MString")>
        R_MString = 38

        ''' <summary>
        ''' R_NString
        ''' </summary>
        <ma_Description("R_NString")>
        R_NString = 39

        ''' <summary>
        ''' R_Pointer
        ''' </summary>
        <ma_Description("R_Pointer")>
        R_Pointer = 40

        ''' <summary>
        ''' R_PointerUSR
        ''' </summary>
        <ma_Description("R_PointerUSR")>
        R_PointerUSR = 41

        ''' <summary>
        ''' R_Short
        ''' </summary>
        <ma_Description("R_Short")>
        R_Short = 42

        ''' <summary>
        ''' R_String
        ''' </summary>
        <ma_Description("R_String")>
        R_String = 43

        ''' <summary>
        ''' Short
        ''' </summary>
        <ma_Description("_Short")>
        [Short] = 44

        ''' <summary>
        ''' String
        ''' </summary>
        <ma_Description("_String")>
        [String] = 45

        ''' <summary>
        ''' Enum
        ''' </summary>
        <ma_Description("_Enum")>
        [Enum] = 46

        ''' <summary>
        ''' Email
        ''' </summary>
        <ma_Description("Email")>
        Email = 47

        ''' <summary>
        ''' Recipe
        ''' </summary>
        <ma_Description("Recipe")>
        Recipe = 48

        ''' <summary>
        ''' R_Recipe
        ''' </summary>
        <ma_Description("R_Recipe")>
        R_Recipe = 49

        ''' <summary>
        ''' PointerARTList
        ''' </summary>
        <ma_Description("PointerARTList")>
        PointerARTList = 50

        ''' <summary>
        ''' R_PointerARTList
        ''' </summary>
        <ma_Description("R_PointerARTList")>
        R_PointerARTList = 51

        ''' <summary>
        ''' PointerRELList
        ''' </summary>
        <ma_Description("PointerRELList")>
        PointerRELList = 52

        ''' <summary>
        ''' R_PointerRELList
        ''' </summary>
        <ma_Description("R_PointerRELList")>
        R_PointerRELList = 53

        ''' <summary>
        ''' Password
        ''' </summary>
        <ma_Description("Password")>
        Password = 54

        ''' <summary>
        ''' GUID
        ''' </summary>
        <ma_Description("Guid")>
        Guid = 55

        ''' <summary>
        ''' PointerARTwCAT
        ''' </summary>
        <ma_Description("PointerARTwCAT")>
        PointerARTwCAT = 60

        ''' <summary>
        ''' PointerRELwCAT
        ''' </summary>
        <ma_Description("PointerRELwCAT")>
        PointerRELwCAT = 61

        ''' <summary>
        ''' ETA
        ''' </summary>
        <ma_Description("ETA")>
        ETA = 70

        ''' <summary>
        ''' R_ETA
        ''' </summary>
        <ma_Description("R_ETA")>
        R_ETA = 71

        ' Names other modules give the same types; each equals the member of the same meaning.
        <ma_Description("NString")>
        wideString = NString
        <ma_Description("ByteArray")>
        Image = ByteArray
        <ma_Description("_Long")>
        Int64 = [Long]
        <ma_Description("_String")>
        STRING50 = [String]
        <ma_Description("_String")>
        Text = [String]
        <ma_Description("_String")>
        URL = [String]
        <ma_Description("DateCust")>
        [DATE] = DateCust
        <ma_Description("_Decimal")>
        Decimal33 = [Decimal]
        <ma_Description("Coordinate")>
        [Double] = Coordinate
        <ma_Description("PointerUSR")>
        User = PointerUSR
        <ma_Description("PointerUSR")>
        Employee = PointerUSR
        <ma_Description("Password")>
        Encrypted54 = Password
        <ma_Description("DateTime")>
        TIMESTAMP = DateTime
        <ma_Description("DateTime")>
        TIME = DateTime
        <ma_Description("PointerRELList")>
        LIST_OF_TRANSPORTERS = PointerRELList
        <ma_Description("VOList")>
        LIST_OF_CODES = VOList
        <ma_Description("VOList")>
        EnumeratedString = VOList
        <ma_Description("VOList")>
        EnumeratedStringList = VOList
        <ma_Description("VOList")>
        WideStringList = VOList
    End Enum
#End Region

#Region "TPRPPropertyFlagSet1Enum"
    ''' <summary>
    ''' The two values sit on separate bits, so one Short can hold both. For example, 3 means in use
    ''' and hidden, and each flag is tested with And: (3 And IsHidden) = 2. There is no Flags
    ''' attribute, so ToString of a combined value returns "3" rather than member names. Zero,
    ''' meaning neither flag, has no named member.
    ''' </summary>
    Public Enum TPRPPropertyFlagSet1Enum As Short
        ''' <summary>
        ''' IsInUse Property Is Use
        ''' </summary>
        IsInUse = 1

        ''' <summary>
        ''' IsHidden 
        ''' </summary>
        IsHidden = 2

    End Enum
#End Region

End Namespace
