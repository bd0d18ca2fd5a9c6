' WPF IValueConverter classes that bindings use to turn strings, counts, numbers, flag characters
' and GUIDs into Visibility, Boolean or nullable Double, and back. None of the classes holds
' state. Several ConvertBack methods return a fixed value or throw, so those converters only suit
' one-way bindings. Most conversions rely on the VB C-functions, which treat Nothing as zero or
' False and throw on text they cannot parse.
Imports System.Globalization
Imports System.Windows
Imports System.Windows.Data

Public Class StringToVisibilityConverter
    Implements IValueConverter
    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        If value IsNot Nothing Then

            ' Only null or empty text collapses. A single space still counts as content and shows.
            Return If(String.IsNullOrEmpty(value.ToString()), Visibility.Collapsed, Visibility.Visible)
        Else
            Return Visibility.Collapsed
        End If
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        ' Returns an unassigned Char whatever the input is.
        Dim lReturn As Char
        Return lReturn
    End Function
End Class

Public Class NotCountToVisibilityConverter
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        ' CInt(Nothing) is 0, so a null count shows the element. Non-numeric text throws.
        Dim v = CInt(value)
        Select Case v
            Case 0
                Return Visibility.Visible
            Case Else
                ' Hidden keeps the element's layout space, unlike Collapsed.
                Return Visibility.Hidden
        End Select
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        ' Always 0, so the real count cannot be recovered from the Visibility.
        Return 0
    End Function
End Class

Public Class CountToVisibilityConverter
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        Dim v = CInt(value)
        Select Case v
            Case 0
                ' This is the inverse of NotCountToVisibilityConverter. Only 0 collapses, and a
                ' negative count such as -1 shows.
                Return Visibility.Collapsed
            Case Else
                Return Visibility.Visible
        End Select
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Return 0
    End Function
End Class

Public Class ShortToBooleanConverter
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        ' Values outside the Short range throw an OverflowException. Any nonzero value, negative
        ' ones included, maps to True.
        Dim v = CShort(value)
        Select Case v
            Case 0
                Return False
            Case Else
                Return True
        End Select
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Dim yes As Boolean = True
        Dim v = CBool(value)
        ' Case yes compares against True, so True gives 1 and False or Nothing gives 0, both as
        ' Short.
        Select Case v
            Case yes
                Return CShort(1)
            Case Else
                Return CShort(0)
        End Select
    End Function
End Class

Public Class DecimalToNullableDoubleConverter
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        ' CDbl(Nothing) is 0, so a null source gives 0.0 rather than an empty nullable.
        Return New Nullable(Of Double)(CDbl(value))
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        ' A null target value comes back as 0D for the same reason.
        Return CDec(value)
    End Function
End Class

Public Class LongToIntegerConverter
    Implements IValueConverter
    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        Try
            ' CInt rounds half to even, so 2.5 gives 2.
            Return New Nullable(Of Integer)(CInt(value))
        Catch ex As Exception
            ' Out-of-range or unconvertible input gives Integer.MaxValue. For example, 3000000000
            ' shows as 2147483647.
            Return New Nullable(Of Integer)(Integer.MaxValue)
        End Try
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        ' A clamped value is written back as 2147483647, not as the original Long.
        Return CLng(value)
    End Function
End Class

Public Class LongToNullableDoubleConverter
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        ' Widening a Long to Double loses exactness above 2^53.
        Return New Nullable(Of Double)(CLng(value))
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        ' CLng rounds half to even, so 2.5 gives 2 and 3.5 gives 4.
        Return CLng(CDbl(value))
    End Function
End Class

Public Class IntegerToNullableDoubleConverter
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        Return New Nullable(Of Double)(CDbl(value))
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        ' CInt rounds half to even here too, so 2.5 becomes 2.
        Return CInt(CDbl(value))
    End Function
End Class

Public Class DoubleToNullableDoubleConverter
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        ' Both directions give a nullable Double, and null turns into 0.0 on both sides.
        Return New Nullable(Of Double)(CDbl(value))
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Return New Nullable(Of Double)(CDbl(value))
    End Function
End Class


Public Class ShortToNullableDoubleConverter
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        Return New Nullable(Of Double)(CDbl(value))
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        ' Values beyond the Short range of -32768 to 32767 throw after rounding.
        Return CShort(CDbl(value))
    End Function
End Class

Public Class NullValueToZeroConverter
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        ' The If takes the Long type from CLng, so null or empty text gives 0 as a Long.
        ' Non-numeric text such as abc throws.
        Return If(value Is Nothing OrElse String.IsNullOrEmpty(value.ToString()), 0, CLng(value))
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        ' This is identical to Convert, so the binding is symmetric.
        Return If(value Is Nothing OrElse String.IsNullOrEmpty(value.ToString()), 0, CLng(value))
    End Function
End Class


Public Class CharToVisibilityConverter
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        Dim lReturn As Visibility
        ' ToString is called with no null check, so a null value throws a NullReferenceException.
        ' ToLower makes Y, T and TRUE match too.
        Select Case value.ToString.ToLower
            Case "1", "y", "t", "true"
                lReturn = Visibility.Visible
            Case Else
                lReturn = Visibility.Collapsed
        End Select
        Return lReturn
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        ' Hidden and Collapsed both give the Char 0, so only Visible gives 1.
        Select Case CType(value, Visibility)
            Case Visibility.Visible
                Return "1"c
            Case Else
                Return "0"c
        End Select
    End Function
End Class

Public Class ContentToEnabledConverter
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert

        ' Any non-null value enables the control, including an empty string or 0.
        Return If(value Is Nothing, False, True)
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack

        ' Throws, so this converter only works in one-way bindings.
        Throw New NotImplementedException()
    End Function
End Class

Public Class ContentToVisibilityConverter
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert

        ' Visible for any non-null value, even an empty string.
        Return If(value Is Nothing, Visibility.Collapsed, Visibility.Visible)
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack

        Throw New NotImplementedException()
    End Function
End Class
Public Class IntegerToVisibilityConverter
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        ' Only exactly 1 shows the element. The values 0, 2 and -1 all hide it but keep its space.
        Dim v = CInt(value)
        Select Case v
            Case 1
                Return Visibility.Visible
            Case Else
                Return Visibility.Hidden
        End Select
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        ' Returns an Integer 1 for Visible, and 0 for Hidden and Collapsed.
        Select Case CType(value, Visibility)
            Case Visibility.Visible
                Return 1
            Case Else
                Return 0
        End Select
    End Function
End Class


Public Class StringToGuidConverter
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        ' Null, empty or badly formatted text throws from the Guid constructor.
        Return New Guid(CStr(value))
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        ' The B format gives 32 hex digits in hyphenated groups inside braces.
        Return CType(value, Guid).ToString("B")
    End Function
End Class

Public Class PipeDelimiterConverter
    Implements IValueConverter

    ''' <summary>
    ''' The binding parameter is a segment index.
    ''' </summary>
    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        Dim lOut As String = String.Empty
        Dim lValue As String = CStr(value)
        Dim lParameter As Integer
        Dim lSplits As String()
        ' Text without a pipe, or null text, gives an empty string even though it forms a single
        ' segment. CStr(Nothing) compares equal to an empty string, so null also lands here.
        If lValue <> String.Empty AndAlso lValue.Contains("|") Then
            ' Missing or non-numeric parameter text throws, but only when the value contains a
            ' pipe.
            lParameter = Integer.Parse(CType(parameter, String))
            lSplits = Split(lValue, "|")
            If lParameter < 0 Then lParameter = 0
            ' The index is clamped to the segments that exist. For a|b|c, a parameter of 5 becomes
            ' 2 and gives c.
            If lParameter > lSplits.Length - 1 Then lParameter = lSplits.Length - 1
            ' Index 0, including negative parameters clamped to 0, gives an empty string, so the
            ' first segment is never returned. A parameter of 1 on a|b|c gives b.
            If lParameter > 0 Then
                lOut = lSplits(lParameter)
            End If
        End If
        Return lOut
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Return String.Empty
    End Function
End Class

Public Class StringToObjectConverter
    Implements IValueConverter

    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        ' Passes the value through unchanged.
        Return value

    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        ' Uses VB string conversion, so a number comes back as its text, for example 5 becomes
        ' "5".
        Return CType(value, String)
    End Function
End Class

Public Class StringToBooleanConverter
    Implements IValueConverter
    Public Function Convert(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.Convert
        If value IsNot Nothing Then

            ' This uses the same truthy set as CharToVisibilityConverter, compared without regard
            ' to case. Anything else gives False, including the text 0 and null.
            Select Case value.ToString.ToLower

                Case "1", "y", "t", "true"
                    Return True
                Case Else
                    Return False
            End Select
        Else

            Return False
        End If
    End Function

    Public Function ConvertBack(value As Object, targetType As Type, parameter As Object, culture As CultureInfo) As Object Implements IValueConverter.ConvertBack
        Dim yes As Boolean = True
        Dim v = CBool(value)
        Select Case v
            ' True is stored as the text 1, and False or Nothing as 0.
            Case yes
                Return "1"
            Case Else
                Return "0"
        End Select
    End Function
End Class
