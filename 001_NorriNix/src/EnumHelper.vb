' Gets the DescriptionAttribute text of an enum value by reflection on its field, and falls back
' to the value's name when the field has no such attribute.
Imports System.ComponentModel
Imports System.Reflection

Namespace ENUMS
Public Class EnumHelper
  Public Shared Function GetEnumDescription(EnumConstant As [Enum]) _
   As String
    ' A combined flags value or an undefined number has no field of that name, so fi is Nothing
    ' and the next line throws.
    Dim fi As FieldInfo = EnumConstant.GetType().GetField(EnumConstant.ToString())
    Dim attr() As DescriptionAttribute = _
     DirectCast(fi.GetCustomAttributes(GetType(DescriptionAttribute), False),  _
     DescriptionAttribute())
    If attr.Length > 0 Then
      Return attr(0).Description
    Else
      Return EnumConstant.ToString()
    End If
  End Function
End Class
End Namespace
