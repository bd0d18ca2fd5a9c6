' Defines an attached CultureInfo property that WPF passes down the element tree. A value set on a
' container is read by GetCulture on any descendant, and an element with no ancestor value gets
' Nothing.
Imports NorvaTo
Imports System.Globalization
Imports System.Windows

Namespace Global.MultiLanguageMarkup
    Friend Class Design
        Public Shared ReadOnly CultureProperty As DependencyProperty = DependencyProperty.RegisterAttached("Culture", GetType(CultureInfo), GetType(Design), New FrameworkPropertyMetadata(Nothing, FrameworkPropertyMetadataOptions.Inherits))

        Public Shared Function GetCulture(ByVal obj As DependencyObject) As CultureInfo
            Return CType(obj.GetValue(CultureProperty), CultureInfo)
        End Function

        Public Shared Sub SetCulture(ByVal obj As DependencyObject, ByVal value As CultureInfo)
            obj.SetValue(CultureProperty, value)
        End Sub
    End Class
End Namespace
