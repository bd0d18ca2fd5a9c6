Imports EvraRio.TYPES

Namespace TYPES

    ''' <summary>
    ''' Holds the order context passed around with an order: a relation, a customer id, a tag and
    ''' the VAT values. Each setter raises a change notification with its property name as a string
    ''' literal.
    ''' </summary>
    Public Class TINVOrderInformationType
        Inherits WellaVan.GLBTypeBase

#Region "Properties"

        'utilisé pour la recherche d'un relation (par fournisseur)
        Private pvTRELRelationInfoType As TRELRelationInfoType
        Public Property TRELRelationInfoType() As TRELRelationInfoType
            Get
                Return pvTRELRelationInfoType
            End Get
            Set(value As TRELRelationInfoType)
                pvTRELRelationInfoType = value
                NotifyPropertyChanged("TRELRelationInfoType")
            End Set
        End Property

        ''' <summary>
        ''' Free text with no format check. Any string, including an empty one, is accepted and
        ''' notified.
        ''' </summary>
        Private pvCustomerId As String
        Public Property CustomerId() As String
            Get
                Return pvCustomerId
            End Get
            Set(value As String)
                pvCustomerId = value
                NotifyPropertyChanged("CustomerId")
            End Set
        End Property

        Private pvTag As String
        Public Property Tag() As String
            Get
                Return pvTag
            End Get
            Set(value As String)
                pvTag = value
                NotifyPropertyChanged("Tag")
            End Set
        End Property

        'this field is obsolete !
        Private pvVATType As String
        ''' <summary>
        ''' Although marked obsolete, it still stores, notifies and is reset by Clear exactly like
        ''' VATCode.
        ''' </summary>
        Public Property VATType() As String
            Get
                Return pvVATType
            End Get
            Set(value As String)
                pvVATType = value
                NotifyPropertyChanged("VATType")
            End Set
        End Property

        Private pvVATCode As String
        ''' <summary>
        ''' Kept separately from VATType; neither property reads or updates the other.
        ''' </summary>
        Public Property VATCode() As String
            Get
                Return pvVATCode
            End Get
            Set(value As String)
                pvVATCode = value
                NotifyPropertyChanged("VATCode")
            End Set
        End Property

#End Region

#Region "Methods"
        ''' <summary>
        ''' The strings are reset to String.Empty rather than Nothing, so after Clear callers can
        ''' compare them or read their Length without a null check. Each reset goes through a
        ''' property and raises its own notification.
        ''' </summary>
        Public Overrides Sub Clear()

            CustomerId = String.Empty
            Tag = String.Empty
            ' Clear assigns a new empty relation rather than Nothing, so reading
            ' TRELRelationInfoType after clearing gives an object. A previous instance still held
            ' by a caller is left as it was.
            TRELRelationInfoType = New TRELRelationInfoType
            VATCode = String.Empty
            VATType = String.Empty

        End Sub

#End Region

    End Class

End Namespace
