' Holds one search hit: a pointer to the matching record (table, code and id), five display
' columns, five extra-information columns and a status. Unlike the record structures, it has no
' TGLBReturn field.
Imports System.Runtime.InteropServices

Namespace STRUCT.TYPES
<StructLayout(LayoutKind.Sequential)>
<Serializable>
Public Structure TBASSearchStruct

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
   ''' Status is an Integer, not the return-status structure that the other record types carry.
   ''' </summary>
   Public Property Status As Integer  'TGLBReturnCode
End Structure
End Namespace
