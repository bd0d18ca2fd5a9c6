Imports System.ComponentModel




Namespace ENUMS
''' <summary>
''' Returns the text of an enum member's DescriptionAttribute, or the member name when it has none.
''' </summary>
Public Class EnumHelper


    ''' <summary>
    ''' To get the description of an enum value
    ''' </summary>
    ''' <param name="EnumConstant">The enum constant</param>
    ''' <returns>The description or the name of the constant</returns>
    Public Shared Function GetEnumDescription(ByVal EnumConstant As [Enum]) As String
        ' The field is found by the constant's name. A value with no named member, such as an
        ' undefined number or a combination of flags, has none and gives its own text.
        Dim fi As System.Reflection.FieldInfo = EnumConstant.[GetType]().GetField(EnumConstant.ToString())
        If fi Is Nothing Then Return EnumConstant.ToString()

        Dim aattr As DescriptionAttribute() = DirectCast(fi.GetCustomAttributes(GetType(DescriptionAttribute), False), DescriptionAttribute())

        ' Only the first attribute's text is returned.
        If aattr.Length > 0 Then
            Return aattr(0).Description
        Else
            Return EnumConstant.ToString()
        End If
    End Function

    ''' <summary>
    ''' To get the description of an enum constant
    ''' </summary>
    ''' <param name="pEnumType">The enum type</param>
    ''' <param name="pEnumConstant">The constant</param>
    ''' <returns>The description or the name of the constant</returns>
    Public Shared Function GetEnumDescription(pEnumType As IEnumerable, pEnumConstant As [Enum]) As String
        Dim fi As System.Reflection.FieldInfo = pEnumConstant.[GetType]().GetField(pEnumConstant.ToString())

        Dim aattr As DescriptionAttribute() = DirectCast(fi.GetCustomAttributes(GetType(DescriptionAttribute), False), DescriptionAttribute())

        If aattr.Length > 0 Then
            Return aattr(0).Description
        Else
            Return pEnumConstant.ToString()
        End If
    End Function
End Class

End Namespace
