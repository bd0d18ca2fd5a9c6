#If _MYTYPE <> "Empty" Then

Namespace ENUMS
  ''' <summary>
  ''' Codes 0 to 8 are consecutive; cUndefined (0) is also what an unset field holds.
  ''' </summary>
  Public Enum TRELRelationTypeEnum As Short
    'Als hierin wat wijzigt moeten de wijzigingen 
    'ook worden doorgevoerd op UpdateCntInf()

    cUndefined = 0
    cCompany = 1
    cDepartment = 2
    cEmploy = 3
    cEnterprise = 4
    cGroup = 5
    cPrivate = 6
    cResource = 7
    cResourceGroup = 8
  End Enum
End Namespace
#End If
