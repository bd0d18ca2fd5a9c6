''' <summary>
''' Pairs a display text with an action code, and GLBActionColl holds an ordered list of such pairs.
''' Both fields default to String.Empty. Unlike the generated entity types, these setters raise no
''' change notification, so bound views do not see later updates. Clear empties both fields.
''' </summary>
Public Class GLBAction
    Inherits GLBTypeBase
    Private pvText As String = String.Empty
    Private pvActionCd As String = String.Empty
    Public Property Text As String
        Get
            Return Me.pvText
        End Get
        Set(ByVal value As String)
            Me.pvText = value
        End Set
    End Property
    Public Property ActionCd As String
        Get
            Return Me.pvActionCd
        End Get
        Set(ByVal Value As String)
            Me.pvActionCd = Value
        End Set
    End Property
    Public Sub New()
        Dim GLBExceptionObj As GLBExceptionBase = Nothing
        Constructor(GLBExceptionObj)
    End Sub
    Public Sub New(pText As String, pActionCd As String)
        Dim GLBExceptionObj As GLBExceptionBase = Nothing
        ' Constructor clears the record, so Text and ActionCd are set after it.
        Constructor(GLBExceptionObj)
        Me.Text = pText
        Me.ActionCd = pActionCd
    End Sub
    Public Overrides Sub Clear()
        Text = String.Empty
        ActionCd = String.Empty
    End Sub
End Class
''' <summary>
''' An ordered list that allows duplicate actions and Nothing entries.
''' </summary>
Public Class GLBActionColl
    Inherits System.Collections.ObjectModel.Collection(Of GLBAction)
    Public Sub New()
        MyBase.New()
    End Sub
End Class
