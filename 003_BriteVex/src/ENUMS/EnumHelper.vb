' Turns an enum value into display text. It finds the public field that matches the value's name
' by reflection and returns the first DescriptionAttribute declared directly on that field. If
' there is none, it returns the name itself. Both overloads apply the same rule.
Imports System.Reflection
Imports System.ComponentModel

Namespace ENUMS
Public Class EnumHelper
    Public Shared Function GetEnumDescription(ByVal EnumConstant As [Enum]) As String

        ' The value must be a declared member; a value with no named field, such as an
        ' out-of-range cast, makes GetField return Nothing.
        Dim fi As FieldInfo = EnumConstant.GetType().[GetField](EnumConstant.ToString())

        Dim attr() As DescriptionAttribute =
         DirectCast(fi.GetCustomAttributes(GetType(DescriptionAttribute), False),
         DescriptionAttribute())

        If attr.Length > 0 Then
            Return attr(0).Description
        Else
            Return EnumConstant.ToString()
        End If

    End Function

    ''' <summary>
    ''' Same fallback rule; the field is looked up on the runtime type of pEnumConstant.
    ''' </summary>
    Public Shared Function GetEnumDescription(
        pEnumType As IEnumerable, ByVal pEnumConstant As [Enum]) As String

        Dim fi As FieldInfo = pEnumConstant.GetType().[GetField](pEnumConstant.ToString())

        Dim attr() As DescriptionAttribute =
         DirectCast(fi.GetCustomAttributes(GetType(DescriptionAttribute), False),
         DescriptionAttribute())

        Dim result As String

        If attr.Length > 0 Then
            result = attr(0).Description
        Else
            result = pEnumConstant.ToString()
        End If

        Return result
    End Function
End Class
End Namespace
