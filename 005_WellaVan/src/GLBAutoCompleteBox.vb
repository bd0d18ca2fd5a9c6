''' <summary>
''' Describes one column of an auto-complete box: a display member, a column name and a width, each
''' raising a change notification when set. AutoCompleteBoxColumnInfoColl keeps an ordered list of
''' these column descriptions.
''' </summary>
Public Class AutoCompleteBoxColumnInfoBase
    Inherits GLBTypeBase
    Private pvDisplayMember As String
    Private pvColumnName As String
    ''' <summary>
    ''' The width starts at 0, and no setter rejects negative values.
    ''' </summary>
    Private pvColumnWidth As Integer
    Public Property DisplayMember As String
        Get
            Return pvDisplayMember
        End Get
        Set(ByVal Value As String)
            pvDisplayMember = Value
            NotifyPropertyChanged("DisplayMember")
        End Set
    End Property
    Public Property ColumnName As String
        Get
            Return pvColumnName
        End Get
        Set(ByVal Value As String)
            pvColumnName = Value
            NotifyPropertyChanged("ColumnName")
        End Set
    End Property
    Public Property ColumnWidth As Integer
        Get
            Return pvColumnWidth
        End Get
        Set(ByVal Value As Integer)
            pvColumnWidth = Value
            NotifyPropertyChanged("ColumnWidth")
        End Set
    End Property
    ''' <summary>
    ''' Clear is empty, so calling it leaves all three values, including the width, unchanged.
    ''' </summary>
    Public Overrides Sub Clear()
    End Sub
End Class

Public Class AutoCompleteBoxColumnInfoColl
    Inherits System.Collections.ObjectModel.Collection(Of AutoCompleteBoxColumnInfoBase)
    Public Sub New()
        MyBase.New()
    End Sub
End Class
