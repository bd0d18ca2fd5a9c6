' Serializable structure for one search entry: a pointer table, code and id, five display strings,
' five extra-information strings and an integer Status. Being a Structure, it is copied on
' assignment, so setting a property on a copy leaves the original unchanged.
#If _MYTYPE <> "Empty" Then

Imports LyLIB00B.CLS.BASE.BASES
Imports LyGLB00B.LINQ2SQL.SHARED

Namespace STRUCT.TYPES
  ''' <summary>
  ''' Contains context information
  ''' </summary>
<Serializable()>
  Public Structure TRELSearchStruct

    Public Property PointerTable As String
    Public Property PointerCd As String
    Public Property PointerId As Long
    Public Property Display1 As String
    Public Property Display2 As String
    Public Property Display3 As String
    Public Property Display4 As String
    Public Property Display5 As String

    Public Property ExtraInformation1 As String
    Public Property ExtraInformation2 As String
    Public Property ExtraInformation3 As String
    Public Property ExtraInformation4 As String
    Public Property ExtraInformation5 As String

    ''' <summary>
    ''' An entry whose Status is never set keeps 0.
    ''' </summary>
    Public Property Status As Integer

  End Structure  '------------------------------------------------------------------------------------------------------------

End Namespace
#End If
