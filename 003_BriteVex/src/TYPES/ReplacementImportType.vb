' Holds one row of a replacement import, pairing an old article (brand, part number, name) with
' the new article that replaces it, plus a message text. Each setter stores the value and then
' raises NotifyPropertyChanged with the property's name as a literal string, so those strings must
' match the property names. Clear overrides the base version and sets all seven strings to
' String.Empty.
#Region " Imports "

Imports WellaVan
#End Region

Namespace TYPES

    Public Class ReplacementImportType
        Inherits GLBTypeBase

        Public Sub New()
        End Sub

        Private pvOldBrand As String
        Public Property OldBrand() As String
            Get
                Return pvOldBrand
            End Get
            Set(ByVal value As String)
                pvOldBrand = value
                Me.NotifyPropertyChanged("OldBrand")
            End Set
        End Property

        Private pvOldPartNumber As String
        Public Property OldPartNumber() As String
            Get
                Return pvOldPartNumber
            End Get
            Set(ByVal value As String)
                pvOldPartNumber = value
                Me.NotifyPropertyChanged("OldPartNumber")
            End Set
        End Property

        Private pvOldArticleName As String
        Public Property OldArticleName() As String
            Get
                Return pvOldArticleName
            End Get
            Set(ByVal value As String)
                pvOldArticleName = value
                Me.NotifyPropertyChanged("OldArticleName")
            End Set
        End Property

        Private pvNewBrand As String
        Public Property NewBrand() As String
            Get
                Return pvNewBrand
            End Get
            Set(ByVal value As String)
                pvNewBrand = value
                Me.NotifyPropertyChanged("NewBrand")
            End Set
        End Property

        Private pvNewPartNumber As String
        Public Property NewPartNumber() As String
            Get
                Return pvNewPartNumber
            End Get
            Set(ByVal value As String)
                pvNewPartNumber = value
                Me.NotifyPropertyChanged("NewPartNumber")
            End Set
        End Property

        Private pvNewArticleName As String
        Public Property NewArticleName() As String
            Get
                Return pvNewArticleName
            End Get
            Set(ByVal value As String)
                pvNewArticleName = value
                Me.NotifyPropertyChanged("NewArticleName")
            End Set
        End Property

        Private pvMessage As String
        Public Property Message() As String
            Get
                Return pvMessage
            End Get
            Set(ByVal value As String)
                pvMessage = value
                Me.NotifyPropertyChanged("Message")
            End Set
        End Property

        ''' <summary>
        ''' Uses String.Empty rather than Nothing, so code reading a cleared row can call string
        ''' members such as Trim or Length on every field without a null check.
        ''' </summary>
        Public Overrides Sub Clear()
            Me.OldBrand = String.Empty
            Me.OldPartNumber = String.Empty
            Me.OldArticleName = String.Empty
            Me.NewBrand = String.Empty
            Me.NewPartNumber = String.Empty
            Me.NewArticleName = String.Empty
            Me.Message = String.Empty
        End Sub
    End Class

End Namespace
