''' <summary>
''' User record built on GLBTypeBase, holding account, password and verification entry, names,
''' e-mail, relation, language and parent-user fields. Each field raises a change notification under
''' its own property name. fldFullName is computed from the two name fields, and those two setters
''' also announce fldFullName so bound displays refresh. Clear sets the fields back to empty values
''' and is run by the base constructor before these field initializers apply.
''' </summary>
Public MustInherit Class GLBUser
    Inherits GLBTypeBase

#Region "Fields"

    ''' <summary>
    ''' In VB an Integer assigned Nothing is 0, so ids start at 0, and the Nothing assignments in
    ''' Clear also store 0.
    ''' </summary>
    Private pvfldUserId As Integer = Nothing
    Private pvfldUsrStateCd As String = String.Empty
    Private pvfldAccount As String = String.Empty
    Private pvfldPassword As String = String.Empty
    Private pvVerifyPassword As String = String.Empty

    Private pvfldFirstName As String = String.Empty
    Private pvfldLastName As String = String.Empty

    Private pvfldEmail As String = String.Empty

    Private pvfldRelationId As Integer = Nothing
    Private pvfldLanguageCd As String = String.Empty

    Private pvfldParentUserId As Integer = Nothing

    Private pvfldDummy20 As String = String.Empty

    Private pvfldReceiverId As Integer = Nothing
    Private pvfldReceiverDescription As String = String.Empty

    Property fldParentUserId As Integer
        Get
            Return pvfldParentUserId
        End Get
        Set(value As Integer)
            pvfldParentUserId = value
            NotifyPropertyChanged("fldParentUserId")
        End Set
    End Property

    Property fldUserId As Integer
        Get
            Return pvfldUserId
        End Get
        Set(value As Integer)
            pvfldUserId = value
            NotifyPropertyChanged("fldUserId")
        End Set
    End Property

    Property fldUsrStateCd As String
        Get
            Return pvfldUsrStateCd
        End Get
        Set(value As String)
            pvfldUsrStateCd = value
            NotifyPropertyChanged("fldUsrStateCd")
        End Set
    End Property

    Property fldAccount As String
        Get
            Return pvfldAccount
        End Get
        Set(ByVal value As String)
            pvfldAccount = value
            NotifyPropertyChanged("fldAccount")
        End Set
    End Property

    Property fldPassword As String
        Get
            Return pvfldPassword
        End Get

        Set(value As String)
            pvfldPassword = value
            NotifyPropertyChanged("fldPassword")
        End Set
    End Property

    ''' <summary>
    ''' Second entry of the password, kept apart from fldPassword; nothing in this class compares
    ''' the two.
    ''' </summary>
    Property VerifyPassword As String
        Get
            Return pvVerifyPassword
        End Get

        Set(value As String)
            pvVerifyPassword = value
            NotifyPropertyChanged("VerifyPassword")
        End Set
    End Property

    Property fldFirstName As String
        Get
            Return pvfldFirstName
        End Get
        Set(value As String)
            pvfldFirstName = value
            NotifyPropertyChanged("fldFirstName")
            ' fldFullName has no setter, so announcing it from the name setters is how bindings
            ' learn that it changed.
            NotifyPropertyChanged("fldFullName")
        End Set
    End Property

    Property fldLastName As String
        Get
            Return pvfldLastName
        End Get

        Set(ByVal value As String)
            pvfldLastName = value
            NotifyPropertyChanged("fldLastName")
            NotifyPropertyChanged("fldFullName")
        End Set
    End Property

    ReadOnly Property fldFullName As String
        Get
            ' Joins with a single space even when a part is empty. For example, first name "Ann"
            ' with an empty last name gives "Ann " with a trailing space.
            Return fldFirstName & " " & fldLastName
        End Get
    End Property

    Property fldEmail As String
        Get
            Return pvfldEmail
        End Get
        Set(value As String)
            pvfldEmail = value
            NotifyPropertyChanged("fldEmail")
        End Set
    End Property

    Property fldRelationId As Integer
        Get
            Return pvfldRelationId
        End Get
        Set(value As Integer)
            pvfldRelationId = value
            NotifyPropertyChanged("fldRelationId")
        End Set
    End Property

    Property fldLanguageCd As String
        Get
            Return pvfldLanguageCd
        End Get
        Set(value As String)
            pvfldLanguageCd = value
            NotifyPropertyChanged("fldLanguageCd")
        End Set
    End Property

    Property fldDummy20 As String
        Get
            Return pvfldDummy20
        End Get
        Set(value As String)
            pvfldDummy20 = value
            NotifyPropertyChanged("fldDummy20")
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Resets through the properties, so each reset raises its notification, and the name resets
    ''' also announce fldFullName. fldParentUserId is not among the reset fields and keeps its
    ''' value.
    ''' </summary>
    Public Overrides Sub Clear()
        Me.fldUserId = Nothing
        Me.fldUsrStateCd = String.Empty
        Me.fldAccount = String.Empty
        Me.fldPassword = String.Empty
        Me.VerifyPassword = String.Empty
        Me.fldFirstName = String.Empty
        Me.fldLastName = String.Empty

        Me.fldEmail = String.Empty
        Me.fldRelationId = Nothing
        Me.fldLanguageCd = String.Empty
        Me.fldDummy20 = String.Empty

    End Sub
End Class
