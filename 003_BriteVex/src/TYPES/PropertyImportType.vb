' Holds one row of a property import: the target article by name and id, the property id and
' value, and a message text. Each setter reports the change through the inherited
' NotifyPropertyChanged. Clear resets every field and gives PropertyValue a fresh TPRPPrpvaExt.
' DeepClone copies the row so that the copy's PropertyValue is a separate object.
#Region " Option Statements "

Option Explicit On
Option Infer Off

#End Region

#Region " Imports "

Imports WellaVan
Imports NorvaTo.EXT
#End Region

Namespace TYPES

    Public Class PropertyImportType
        Inherits GLBTypeBase

        Public Sub New()        'Required to support serialization
        End Sub

        Private pvArticleName As String
        Public Property ArticleName() As String
            Get
                Return pvArticleName
            End Get
            Set(ByVal value As String)
                pvArticleName = value
                Me.NotifyPropertyChanged("ArticleName")
            End Set
        End Property

        Private pvPropertyId As Long
        Public Property PropertyId() As Long
            Get
                Return pvPropertyId
            End Get
            Set(ByVal value As Long)
                pvPropertyId = value
                Me.NotifyPropertyChanged("PropertyId")
            End Set
        End Property

        Private pvPropertyValue As TPRPPrpvaExt
        Public Property PropertyValue() As TPRPPrpvaExt
            Get
                Return pvPropertyValue
            End Get
            Set(ByVal value As TPRPPrpvaExt)
                pvPropertyValue = value
                Me.NotifyPropertyChanged("PropertyValue")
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

        Private pvArticleId As Long
        Public Property ArticleId() As Long
            Get
                Return pvArticleId
            End Get
            Set(ByVal value As Long)
                pvArticleId = value
                Me.NotifyPropertyChanged("ArticleId")
            End Set
        End Property

        ''' <summary>
        ''' Resets strings to empty and ids to zero, and gives PropertyValue a new TPRPPrpvaExt,
        ''' which lets DeepClone run on a cleared row. The empty constructor does not call Clear
        ''' itself.
        ''' </summary>
        Public Overrides Sub Clear()
            Me.ArticleName = String.Empty
            Me.PropertyId = 0
            Me.PropertyValue = New TPRPPrpvaExt
            Me.Message = String.Empty
            Me.ArticleId = 0
        End Sub

        ''' <summary>
        ''' Copies field by field into a new row. Strings and Long ids carry over by value or as
        ''' immutable references, while PropertyValue is cloned through its own DeepClone. If
        ''' PropertyValue is Nothing, that call throws NullReferenceException, so it must be set
        ''' first, for example by Clear.
        ''' </summary>
        Public Overridable Function DeepClone() As PropertyImportType
            Dim Item As New PropertyImportType
            Item.ArticleName = Me.ArticleName
            Item.ArticleId = Me.ArticleId
            Item.PropertyValue = Me.PropertyValue.DeepClone
            Item.PropertyId = Me.PropertyId
            Item.Message = Me.Message
            Return Item
        End Function
    End Class

End Namespace
