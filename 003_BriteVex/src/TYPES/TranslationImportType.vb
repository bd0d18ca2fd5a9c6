' Holds one translation-import record as strings: article name, language code, three descriptions
' and a message. Each setter raises a property-changed notification through the base type. Clear
' resets every value to an empty string through those same setters.
Imports WellaVan

Namespace TYPES
    Public Class TranslationImportType
        Inherits GLBTypeBase

        ''' <summary>
        ''' Backing fields for the properties below. Each setter writes its field first and notifies
        ''' only after that, so a listener reading the property sees the new value.
        ''' </summary>
        Private pvArticleName As String
        Private pvDescription1 As String
        Private pvDescription2 As String
        Private pvDescription3 As String
        Private pvLanguageCode As String
        Private pvMessage As String

        Public Property Description1() As String
            Get
                Description1 = pvDescription1
            End Get
            Set(ByVal Value As String)
                pvDescription1 = Value
                ' The name literal must match the property name exactly. If the property is
                ' renamed without updating this string, listeners will miss the change.
                NotifyPropertyChanged("Description1")
            End Set
        End Property
        Public Property Description2() As String
            Get
                Description2 = pvDescription2
            End Get
            Set(ByVal Value As String)
                pvDescription2 = Value
                NotifyPropertyChanged("Description2")
            End Set
        End Property
        Public Property Description3() As String
            Get
                Description3 = pvDescription3
            End Get
            Set(ByVal Value As String)
                pvDescription3 = Value
                NotifyPropertyChanged("Description3")
            End Set
        End Property
        Public Property ArticleName() As String
            Get
                ArticleName = pvArticleName
            End Get
            Set(ByVal Value As String)
                pvArticleName = Value
                NotifyPropertyChanged("ArticleName")
            End Set
        End Property
        Public Property LanguageCode() As String
            Get
                LanguageCode = pvLanguageCode
            End Get
            Set(ByVal Value As String)
                pvLanguageCode = Value
                NotifyPropertyChanged("LanguageCode")
            End Set
        End Property
        Public Property Message() As String
            Get
                Message = pvMessage
            End Get
            Set(ByVal Value As String)
                pvMessage = Value
                NotifyPropertyChanged("Message")
            End Set
        End Property
        ''' <summary>
        ''' Goes through the setters rather than the fields, so each of the six resets raises its
        ''' own notification. The values become String.Empty rather than Nothing.
        ''' </summary>
        Public Overrides Sub Clear()
            ArticleName = String.Empty
            Description1 = String.Empty
            Description2 = String.Empty
            Description3 = String.Empty
            LanguageCode = String.Empty
            Message = String.Empty
        End Sub
    End Class
End Namespace
