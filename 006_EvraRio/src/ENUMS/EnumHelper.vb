' Returns the text of the DescriptionAttribute on an enum member, or the member's name when the
' member has no such attribute. Both overloads reflect on the runtime type of the value and use
' the first attribute found.
Imports System.Reflection
Imports System.ComponentModel

Namespace ENUMS

    Public Class EnumHelper

        Public Shared Function GetEnumDescription(ByVal EnumConstant As System.Enum) As String
            ' For a defined value, ToString gives the member name. For an undefined number or a
            ' combined flags value, no field has that name, so GetField returns Nothing and the
            ' next line throws.
            Dim fieldInfo As System.Reflection.FieldInfo = EnumConstant.GetType().GetField(EnumConstant.ToString())
            Dim attr() As DescriptionAttribute = _
                     CType(fieldInfo.GetCustomAttributes(GetType(DescriptionAttribute), False),  _
                     DescriptionAttribute())

            If attr.Length > 0 Then
                Return attr(0).Description
            Else
                Return EnumConstant.ToString()
            End If
        End Function

        ''' <summary>
        ''' The field is looked up on the runtime type of pEnumConstant, so that type must declare a
        ''' field named like the constant.
        ''' </summary>
        Public Shared Function GetEnumDescription(pEnumType As System.Collections.IEnumerable, ByVal pEnumConstant As System.Enum) As String
            Dim lFieldInfo As System.Reflection.FieldInfo = pEnumConstant.[GetType]().GetField(pEnumConstant.ToString())
            Dim lAttributes As DescriptionAttribute() = DirectCast(lFieldInfo.GetCustomAttributes(GetType(DescriptionAttribute), False), DescriptionAttribute())

            Return If(lAttributes.Length > 0, lAttributes(0).Description, pEnumConstant.ToString())
        End Function

    End Class

End Namespace
