Namespace ENUMS
    ''' <summary>
    ''' Request state kept in TARTPUTIM.fldFlagset1: CREATED (included), UPDATED (included and
    ''' reserved), DELETED (excluded).
    ''' </summary>
    Public Enum C_FLAGREQUEST As Short
        CREATED = 1
        UPDATED = 2
        DELETED = 3
    End Enum
End Namespace
