' Holds one pick-by-light row of six values (a pointer id, code and table, a pick number, a
' quantity and a serial number) and raises a change notice through the base type each time a
' property is set. Serialize and Deserialize turn the row into and out of one "|@|"-separated
' text, which the collection type joins with "|#|", so both methods must keep the same field
' order.
Imports WellaVan

Namespace TYPES
Public Class TArticlePickByLightInformationTypes
    Inherits GLBTypeBase


    Private pvPointerId As Long
    Public Property PointerId As Integer
        Get
            Return pvPointerId
        End Get
        Set(ByVal value As Integer)
            pvPointerId = value
            NotifyPropertyChanged("PointerId")
        End Set
    End Property
    Private pvPointerCd As String
    Public Property PointerCd As String
        Get
            Return pvPointerCd
        End Get
        Set(ByVal value As String)
            pvPointerCd = value
            NotifyPropertyChanged("PointerCd")
        End Set
    End Property
    Private pvPointerTable As String
    Public Property PointerTable As String
        Get
            Return pvPointerTable
        End Get
        Set(ByVal value As String)
            pvPointerTable = value
            NotifyPropertyChanged("PointerTable")
        End Set
    End Property
    Private pvPickNr As Integer
    Public Property PickNr As Integer
        Get
            Return pvPickNr
        End Get
        Set(ByVal value As Integer)
            pvPickNr = value
            NotifyPropertyChanged("PickNr")
        End Set
    End Property
    Private pvQuantity As Decimal
    Public Property Quantity As Decimal
        Get
            Return pvQuantity
        End Get
        Set(ByVal value As Decimal)
            pvQuantity = value
            NotifyPropertyChanged("Quantity")
        End Set
    End Property
    Private pvSerialNumber As String
    Public Property SerialNumber As String
        Get
            Return pvSerialNumber
        End Get
        Set(ByVal value As String)
            pvSerialNumber = value
            NotifyPropertyChanged("SerialNumber")
        End Set
    End Property

#Region " Functions "

    ''' <summary>
    ''' Each assignment goes through its property setter, so clearing raises one change notice per
    ''' field, and the text fields become empty text rather than Nothing.
    ''' </summary>
    Public Overrides Sub Clear()
        PickNr = 0
        Quantity = 0
        PointerTable = String.Empty
        PointerCd = String.Empty
        PointerId = 0
        SerialNumber = String.Empty
    End Sub
    ''' <summary>
    ''' MemberwiseClone copies the field values into a new object, and the string fields in both
    ''' objects then point to the same immutable strings.
    ''' </summary>
    Public Overridable Function ShallowClone() As TArticlePickByLightInformationTypes
        Return DirectCast(MemberwiseClone(), TArticlePickByLightInformationTypes)
    End Function
    Public Overridable Function DeepClone() As TArticlePickByLightInformationTypes
        Dim pvItem As New TArticlePickByLightInformationTypes
        pvItem.PickNr = PickNr
        pvItem.Quantity = Quantity
        Return pvItem
    End Function
    ''' <summary>
    ''' Six fields in a fixed order that Deserialize reads by position. Values 5, "A", "T", 2, 1.5
    ''' and "S1" give "5|@|A|@|T|@|2|@|1.5|@|S1". A text field that is Nothing is written as
    ''' empty text. No value may contain "|@|" or "|#|".
    ''' </summary>
    Public Overridable Function Serialize() As String
        Dim pvResult As String = String.Empty
        pvResult &= PointerId.ToString & "|@|"
        pvResult &= PointerCd & "|@|"
        pvResult &= PointerTable & "|@|"
        pvResult &= PickNr.ToString & "|@|"
        pvResult &= Quantity.ToString & "|@|"
        pvResult &= SerialNumber & "|@|"
        ' Drops the last three characters, which are the trailing "|@|" written after
        ' SerialNumber.
        pvResult = pvResult.Remove(pvResult.Length - 3)
        Return pvResult
    End Function
    Public Overridable Function Deserialize(pString As String) As TArticlePickByLightInformationTypes
        ' Each part is converted to its property's type by Visual Basic's implicit string
        ' conversion. Text with fewer than six parts throws on indexing, and a part that is not a
        ' number throws when it is assigned to PointerId, PickNr or Quantity.
        Dim temp As String() = Split(pString, "|@|")
        PointerId = temp(0)
        PointerCd = temp(1)
        PointerTable = temp(2)
        PickNr = temp(3)
        Quantity = temp(4)
        SerialNumber = temp(5)
        Return Me
    End Function

#End Region

End Class
End Namespace
