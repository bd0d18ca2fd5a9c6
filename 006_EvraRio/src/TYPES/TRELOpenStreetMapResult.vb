' Holds place results as plain data. TRELOpenStreetMapResultTypeColl is a non-observable
' collection of TRELOpenStreetMapResultType entries. Each entry carries an index, display name,
' street, administrative areas, coordinates and a bounding-box flag. Its properties only store
' values and raise no change notification, and Clear returns an entry to empty strings, zero and
' False.
Imports NorvaTo.TCDProperty.PL
Imports WellaVan

Namespace TYPES
    Public Class TRELOpenStreetMapResultTypeColl
        Inherits ObjectModel.Collection(Of TRELOpenStreetMapResultType)

        Public Sub New()
            MyBase.New
        End Sub
    End Class
    Public Class TRELOpenStreetMapResultType
        Inherits GLBTypeBase

#Region "Constructor"
        ''' <summary>
        ''' This is the only constructor, so every entry is created with an index; Clear later
        ''' resets that index to 0.
        ''' </summary>
        Public Sub New(ByVal pIndex As Integer)
            Index = pIndex
        End Sub
#End Region

#Region "Field Declarations"
        Private pvAdminArea1 As String
        ''' <summary>
        ''' Visual Basic matches names case-insensitively, so these lower-case fields pair with the
        ''' AdminArea3 and AdminArea5 properties as written.
        ''' </summary>
        Private pvadminArea3 As String
        Private pvadminArea5 As String

        Private pvDisplayName As String

        ''' <summary>
        ''' A stored flag; nothing in this class computes it from Latitude and Longitude.
        ''' </summary>
        Private pvInBoundingBox As Boolean

        Private pvIndex As Integer

        Private pvLatitude As Double
        Private pvLongitude As Double
        Private pvStreet As String
#End Region

#Region "Property Implementations"
        Public Property AdminArea1 As String
            Get
                Return pvAdminArea1
            End Get
            Set(value As String)
                pvAdminArea1 = value
            End Set
        End Property

        Public Property AdminArea3 As String
            Get
                Return pvadminArea3
            End Get
            Set(value As String)
                pvadminArea3 = value
            End Set
        End Property

        Public Property AdminArea5 As String
            Get
                Return pvadminArea5
            End Get
            Set(value As String)
                pvadminArea5 = value
            End Set
        End Property

        Public Property DisplayName As String
            Get
                Return pvDisplayName
            End Get
            Set(value As String)
                pvDisplayName = value
            End Set
        End Property

        Public Property InBoundingBox As Boolean
            Get
                Return pvInBoundingBox
            End Get
            Set(value As Boolean)
                pvInBoundingBox = value
            End Set
        End Property

        Public Property Index As Integer
            Get
                Return pvIndex
            End Get
            Set(value As Integer)
                pvIndex = value
            End Set
        End Property

        Public Property Latitude As Double
            Get
                Return pvLatitude
            End Get
            Set(value As Double)
                pvLatitude = value
            End Set
        End Property

        Public Property Longitude As Double
            Get
                Return pvLongitude
            End Get
            Set(value As Double)
                pvLongitude = value
            End Set
        End Property

        Public Property Street As String
            Get
                Return pvStreet
            End Get
            Set(value As String)
                pvStreet = value
            End Set
        End Property
#End Region

#Region "Method Implementations"
        Public Overrides Sub Clear()
            ' Strings become String.Empty rather than Nothing, so string members can be called on
            ' them after clearing.
            AdminArea1 = String.Empty
            AdminArea3 = String.Empty
            AdminArea5 = String.Empty
            ' Zero is also a real coordinate, so a cleared entry cannot be told apart, by these
            ' values alone, from one at latitude 0 and longitude 0.
            Latitude = 0
            Longitude = 0
            DisplayName = String.Empty
            InBoundingBox = False
            ' Overwrites the index given to the constructor, so callers that rely on it must set
            ' it again after Clear.
            Index = 0
            Street = String.Empty
        End Sub
#End Region
    End Class
End Namespace
