' Returns the text of an enum value's DescriptionAttribute, read by reflection, or the value's
' ToString when the attribute is absent. Both overloads compute the result the same way from the
' enum argument.
Imports System.ComponentModel
Imports System.Reflection
Namespace ENUMS
Public Class EnumHelper
  'Get Enum Description
  Public Shared Function GetEnumDescription(ByVal EnumConstant As [Enum]) As String
    ' GetField finds the member named by ToString; this needs the value to be a single named
    ' member, since otherwise GetField returns Nothing.
    Dim fi As FieldInfo = EnumConstant.GetType().GetField(EnumConstant.ToString())
    Dim attr() As DescriptionAttribute = CType(fi.GetCustomAttributes(GetType(DescriptionAttribute), False), DescriptionAttribute())
    If attr.Length > 0 Then Return attr(0).Description Else Return EnumConstant.ToString()
  End Function
  'Get Enum Description
  Public Shared Function GetEnumDescription(ByVal pEnumType As System.Collections.IEnumerable, ByVal pEnumConstant As [Enum]) As String
    Dim fi As FieldInfo = pEnumConstant.GetType().GetField(pEnumConstant.ToString())
    Dim attr() As DescriptionAttribute = CType(fi.GetCustomAttributes(GetType(DescriptionAttribute), False), DescriptionAttribute())
    If attr.Length > 0 Then
      GetEnumDescription = attr(0).Description
    Else
      GetEnumDescription = pEnumConstant.ToString()
    End If
  End Function
End Class
End Namespace
