#If _MYTYPE <> "Empty" Then

Namespace ENUMS
  ''' <summary>
  ''' New has no explicit value and takes 1, so the stored codes are 0, 1, 5 and 9.
  ''' </summary>
  Public Enum TRELBufferStatusEnum As Short
    Undefined = 0
    ''' <summary>
    ''' The record is imported but not already edited 
    ''' </summary>
    [New]
    [Error] = 5
    ''' <summary>
    ''' The record is not longer in use
    ''' </summary>
    Finished = 9
  End Enum
End Namespace
#End If
