' Looks up the Description attribute on an enum value's declared field and returns its text, or
' the value's name when the field has none.
Imports System.ComponentModel
Imports System.Reflection

Namespace ENUMS
Public Class EnumHelper
  Public Shared Function GetEnumDescription(ByVal EnumConstant As [Enum]) As String

    Dim flieldInfo As FieldInfo = EnumConstant.GetType().GetField(EnumConstant.ToString())

    Dim aenum As DescriptionAttribute() = DirectCast(flieldInfo.GetCustomAttributes(GetType(DescriptionAttribute), False), DescriptionAttribute())

    Return If(aenum.Length > 0, aenum(0).Description, EnumConstant.ToString())
  End Function
End Class
End Namespace
