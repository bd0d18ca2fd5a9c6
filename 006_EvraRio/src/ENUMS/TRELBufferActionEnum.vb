#If _MYTYPE <> "Empty" Then

Namespace ENUMS
  ''' <summary>
  ''' There is no zero member, so an unset Short of 0 matches no action.
  ''' </summary>
  Public Enum TRELBufferActionEnum As Short
    ''' <summary>
    ''' The collis of the order need to be printed
    ''' </summary>
    ColliPrint = 1
    ''' <summary>
    ''' The parcel label need to be printed
    ''' </summary>
    ParcelPrint = 2
  End Enum
End Namespace
#End If
