' Groups the fixed codes shared across the program as Public Const members of plain classes,
' mostly short strings that are compared against stored or passed codes. TGLBLogBase, for example,
' stamps CDLogType.cException into fldTypeCd. Const values are copied into the code that uses them
' when that code is compiled, so a changed value reaches other assemblies only after they are
' rebuilt.
Option Explicit On
Option Strict On

Namespace CD
    Public Class CDResolveAssembly
        Public Const cCustomerValueSlotName As String = "CustomerValue"
        Public Const cCustomerModeSlotName As String = "CustomerMode"

    End Class

    Public Class CDCustomerMode
        Public Const cCustomerId As String = "CUSTOMERID"
        Public Const cCustomerUid As String = "CUSTOMERUID"
        Public Const cCustomerReference As String = "CUSTOMERREFERENCE"
    End Class


    Public Class CDDomainState
        Public Const cActive As String = "ACT"
        Public Const cDisabled As String = "DIS"
        Public Const cDeleted As String = "DEL"
    End Class

    Public Class CDDomainType
        Public Const cMainMenu As String = "MNM"
        Public Const cWeb As String = "WWW"
    End Class

    Public Class CDErrorCodes
        Public Const NotFound As String = "NOF"
        Public Const Unknown As String = "UNK"
        Public Const EndOfFile As String = "EOF"
        ''' <summary>
        ''' The one numeric code in this class, an Int16 of -100 (the S suffix makes it Short),
        ''' unlike the string codes beside it.
        ''' </summary>
        Public Const cKeyDefinedNoRecordProcessed As Int16 = -100S
    End Class

    ''' <summary>
    ''' The values are full upper-case words. TGLBLogBase's message constructor stores whatever type
    ''' code it is given, so passing these constants keeps the stored codes consistent.
    ''' </summary>
    Public Class CDLogType
        Public Const cUndefined As String = "UNDEFINED"
        Public Const cException As String = "EXCEPTION"
        Public Const cError As String = "ERROR"
        Public Const cWarning As String = "WARNING"
        Public Const cInformation As String = "INFORMATION"
        Public Const cMessage As String = "MESSAGE"
        Public Const cTrace As String = "TRACE"
        Public Const cDebug As String = "DEBUG"
        Public Const cStatTotal As String = "STATTOTAL"
        Public Const cStat As String = "STAT"
        Public Const cTranslation As String = "TRANSLATION"
    End Class

    Public Class CDNotifyStateType
        ''' <summary>
        ''' Has the same text as CDLogType.cException, so the two compare equal as strings.
        ''' </summary>
        Public Const cException As String = "EXCEPTION"
    End Class

    Public Class CDStatusbarState
        Public Const cReady As String = "RDY"
        Public Const cProcessing As String = "PRC"
        Public Const cError As String = "ERR"
        ''' <summary>
        ''' Unlike the three-letter codes around them, cNoRight and cWaitForPriority hold full
        ''' words.
        ''' </summary>
        Public Const cNoRight As String = "NORIGHT"
        Public Const cLocked As String = "LCK"
        Public Const cPrinting As String = "PRT"
        Public Const cInvalid As String = "INV"
        Public Const cCreating As String = "CRT"
        Public Const cWarning As String = "WRN"
        Public Const cWaitForPriority As String = "WAITFORPRIORITY"
    End Class

    Public Class CDDeviceTypeCd
        Public Const cSerial As String = "SER"
        Public Const cTCP As String = "TCP"
    End Class
    Public Class CDStatusBarCommand
        Public Const cRefresh As String = "Refresh"
        Public Const cMessageUpdate As String = "MessageUpdate"
        Public Const cTranslate As String = "Translate"
    End Class


    Public Class CDTraceType
        Public Const cIn As String = "IN"

        Public Const cOut As String = "OUT"
        Public Const cOutException As String = "OUTEXCEPTION"

        Public Const cTry As String = "TRY"
        Public Const cCatch As String = "CATCH"
        ''' <summary>
        ''' Mixed case, unlike the other trace codes, so a case-sensitive comparison must match
        ''' "Finally" exactly.
        ''' </summary>
        Public Const cFinally As String = "Finally"

        Public Const cIf As String = "IF"
        Public Const cThen As String = "THEN"
        Public Const cElse As String = "ELSE"
        Public Const cEndIf As String = "ENDIF"

        ''' <summary>
        ''' cInformation and cTranslation carry the same text as their namesakes in CDLogType.
        ''' </summary>
        Public Const cInformation As String = "INFORMATION"

        Public Const cTranslation As String = "TRANSLATION"
    End Class

    Public Class CDGLBMode
        Public Const cCompany As String = "COMPANY"
        Public Const cCorporate As String = "CORPORATE"
        Public Const cMachine As String = "MACHINE"

    End Class
End Namespace
