Imports BrinoDex
Imports System.Windows
Imports System.Globalization

Namespace Global.MultiLanguageMarkup
''' <summary>
''' Culture is registered with Inherits, so a value set on an outer element flows down to every
''' child element unless a child sets its own. The default is Nothing.
''' </summary>
Class Design
    ''' <summary>
    ''' AttachedProperty Culture, erbt an alle Elemente (FrameworkProprtyMetaData...Inherste)
    ''' </summary>
    Public Shared ReadOnly CultureProperty As DependencyProperty =
            DependencyProperty.RegisterAttached("Culture", GetType(CultureInfo), GetType(Design),
                                                New FrameworkPropertyMetadata(Nothing, FrameworkPropertyMetadataOptions.Inherits))

    ''' <summary>
    ''' Func zum Setzen des Wertes
    ''' </summary>
    ''' <param name="obj">DependencyObject: Element für das, der Wert gesetzt werden soll</param>
    ''' <param name="value">CultureInfo: zu setzender Wert</param>
    ''' <remarks></remarks>
    Public Shared Sub SetCulture(obj As DependencyObject, value As CultureInfo)
        ' Passing Nothing sets a local value that blocks inheritance. ClearValue restores the
        ' inherited culture.
        obj.SetValue(CultureProperty, value)
    End Sub

    ''' <param name="obj">DependencyObject: Element für das gesucht werden soll</param>
    ''' <returns>returns den Wert der Property </returns>
    ''' <remarks></remarks>
    Public Shared Function GetCulture(obj As DependencyObject) As CultureInfo
        ' Returns Nothing when neither the element nor any ancestor has a culture.
        Return CType(obj.GetValue(CultureProperty), CultureInfo)
    End Function

End Class

End Namespace
