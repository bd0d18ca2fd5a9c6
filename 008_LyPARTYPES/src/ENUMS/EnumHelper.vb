' Turns an enum value into display text: the Description attribute on the value's declared field
' when present, else the value's name, with both overloads doing the same lookup.
Namespace ENUMS
Public Class EnumHelper

  Public Shared Function GetEnumDescription(ByVal EnumConstant As [Enum]) As String

      ' The value must name one declared member; a combined flags value or an undefined number
      ' gives text such as "3" that matches no field.
      Dim fi As System.Reflection.FieldInfo = EnumConstant.GetType().GetField(EnumConstant.ToString())
      Dim aattr As System.ComponentModel.DescriptionAttribute() = fi.GetCustomAttributes(GetType(System.ComponentModel.DescriptionAttribute), False)

      ' Only the first Description attribute is read; with none, a member named Active yields
      ' "Active".
      If aattr.Length > 0 Then
          Return aattr(0).Description
      Else
          Return EnumConstant.ToString()
      End If

  End Function

        ''' <summary>
        ''' Finds the field by the constant's name on the constant's own type. It falls back to the
        ''' constant's name.
        ''' </summary>
        Public Shared Function GetEnumDescription(pEnumType As System.Collections.IEnumerable, pEnumConstant As [Enum]) As String

            Dim fi As System.Reflection.FieldInfo = pEnumConstant.GetType().GetField(pEnumConstant.ToString())
            Dim aattr As System.ComponentModel.DescriptionAttribute() = CType(fi.GetCustomAttributes(GetType(System.ComponentModel.DescriptionAttribute), False), System.ComponentModel.DescriptionAttribute())

            If aattr.Length > 0 Then
                Return aattr(0).Description
            Else
                Return pEnumConstant.ToString()
            End If

        End Function

    End Class

End Namespace
