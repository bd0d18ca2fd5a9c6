Imports WellaVan

Namespace TYPES
''' <summary>
''' Name and three description lines of an article.
''' </summary>
Public Class TArticleInformationTypes
    Inherits GLBTypeBase


    ''' <summary>
    ''' This field is Nothing until the setter or Clear assigns it. A new instance therefore differs
    ''' from a cleared one, which holds String.Empty.
    ''' </summary>
    Private pvName As String
    Public Property Name As String
        Get
            Return pvName
        End Get
        Set(ByVal value As String)
            pvName = value
            ' The property name is passed as a literal string. Renaming the property without
            ' changing this string leaves listeners receiving the old name.
            NotifyPropertyChanged("Name")
        End Set
    End Property

    Private pvDescription1 As String
    Public Property Description1 As String
        Get
            Return pvDescription1
        End Get
        Set(ByVal value As String)
            pvDescription1 = value
            NotifyPropertyChanged("Description1")
        End Set
    End Property

    Private pvDescription2 As String
    Public Property Description2 As String
        Get
            Return pvDescription2
        End Get
        Set(ByVal value As String)
            pvDescription2 = value
            NotifyPropertyChanged("Description2")
        End Set
    End Property

    Private pvDescription3 As String
    Public Property Description3 As String
        Get
            Return pvDescription3
        End Get
        Set(ByVal value As String)
            pvDescription3 = value
            NotifyPropertyChanged("Description3")
        End Set
    End Property


    ''' <summary>
    ''' Empty strings rather than Nothing, so bound text stays valid.
    ''' </summary>
    Public Overrides Sub Clear()
        ' Each line goes through its property setter, so clearing makes four NotifyPropertyChanged
        ' calls, one per field, in this order.
        Name = String.Empty
        Description1 = String.Empty
        Description2 = String.Empty
        Description3 = String.Empty
    End Sub

End Class
End Namespace
