#If _MYTYPE <> "Empty" Then

Namespace ENUMS
  ''' <summary>
  ''' Stored as Short; cUndefined (0) marks a contact kind not yet set.
  ''' </summary>
  Public Enum TRELContyEnum As Short
    cUndefined = 0

    cPhone = 1
    cFax = 2
    cMobile = 3
    cEmail = 4
    cUrl = 5
    cRemark = 6 'Inhoud bevat remark
    cContact = 7 'Naam van contact die aan deze info is hangen
    cS_ContactName = 8
    cS_TelephoneNumber = 9
  End Enum
End Namespace
#End If
