' Holds one export row that pairs a relation name with a profit amount excluding VAT. Both setters
' raise NotifyPropertyChanged from GLBTypeBase, and Clear resets through them. The row is carried
' in a plain collection or an observable, bindable one.
Imports System.Collections.ObjectModel

Namespace TYPES
    Public Class TAPINVExportCarflexType
        Inherits WellaVan.GLBTypeBase

#Region "Private properties"
        Private Property pvRelationName As String
        Private Property pvProfitExclVAT As Decimal
#End Region

#Region "Public properties"
        Public Property RelationName As String
            Get
                Return pvRelationName
            End Get

            Set(value As String)
                pvRelationName = value
                NotifyPropertyChanged("RelationName")
            End Set
        End Property

        Public Property ProfitExclVAT As Decimal
            Get
                Return pvProfitExclVAT
            End Get

            Set(value As Decimal)
                pvProfitExclVAT = value
                NotifyPropertyChanged("ProfitExclVAT")
            End Set
        End Property
#End Region

        ''' <summary>
        ''' Goes through the public setters, so both RelationName and ProfitExclVAT raise change
        ''' notifications when reset.
        ''' </summary>
        Public Overrides Sub Clear()
            RelationName = String.Empty
            ProfitExclVAT = 0
        End Sub
    End Class

    <Serializable>
    Public Class TAPINVExportCarflexColl
        Inherits Collection(Of TAPINVExportCarflexType)
    End Class

    ''' <summary>
    ''' Collection change events come from here; value changes inside a row come from the row
    ''' itself.
    ''' </summary>
    <Serializable>
    Public Class TAPINVExportCarflexCollObs
        Inherits ObservableCollection(Of TAPINVExportCarflexType)
    End Class
End Namespace
