' Holds a four-field record made of a Long id, a state code, a description and fldDummy20,
' together with plain and observable collections of it. Property setters raise a change
' notification each time they are set. Serialize and Deserialize put "|@|" between fields and
' "|#|" between items, and FillStruct and FillType copy the record to and from
' STRUCT.TRELRESGRStruct. The ShallowClone and Deserialize casts succeed only when the running
' object is the EXT subtype.
Namespace BASE

<Serializable()> _
Public Class TRELRESGRBase
Inherits WellaVan.GLBTypeBase


        ''' <summary>
        ''' Backing field. Only the property setter notifies; writing pvId directly does not. The
        ''' same holds for the other fields.
        ''' </summary>
        Private pvId As long
        Public Overridable Property fldId() As long

            Get

                Return pvId

            End Get


        Set

        pvId = value

        NotifyPropertyChanged("fldId")

        End Set

        End Property
        Private pvStateCd As string
        Public Overridable Property fldStateCd() As string

            Get

                Return pvStateCd

            End Get


        Set

        pvStateCd = value

        NotifyPropertyChanged("fldStateCd")

        End Set

        End Property
        Private pvDescription As string
        Public Overridable Property fldDescription() As string

            Get

                Return pvDescription

            End Get


        Set

        pvDescription = value

        NotifyPropertyChanged("fldDescription")

        End Set

        End Property
        Private pvDummy20 As string
        Public Overridable Property fldDummy20() As string

            Get

                Return pvDummy20

            End Get


        Set

        pvDummy20 = value

        NotifyPropertyChanged("fldDummy20")

        End Set

        End Property

        ''' <summary>
        ''' Strings are reset to String.Empty, not Nothing.
        ''' </summary>
        Public Overrides Sub Clear()
            fldId = 0
            fldStateCd = String.Empty
            fldDescription = String.Empty
            fldDummy20 = String.Empty
            
        End Sub

        ''' <summary>
        ''' MemberwiseClone keeps the runtime type and copies all fields. The cast throws
        ''' InvalidCastException unless this instance is a TRELResgrExt or derives from one.
        ''' </summary>
        Public Overridable Function ShallowClone() As EvraRio.EXT.TRELResgrExt
           Return CType(Me.MemberwiseClone(), EvraRio.EXT.TRELResgrExt)
        End Function
    
        ''' <summary>
        ''' Constructs a new TRELResgrExt and sets the four fields through its setters, so only
        ''' these fields are copied and the copy raises its own notifications.
        ''' </summary>
        Public Overridable Function DeepClone() As EvraRio.EXT.TRELResgrExt
            Dim lvType = New EvraRio.EXT.TRELResgrExt
            
            lvType.fldId = fldId
            lvType.fldStateCd = fldStateCd
            lvType.fldDescription = fldDescription
            lvType.fldDummy20 = fldDummy20
            
            Return lvType
        End Function

        Public Overridable Function Serialize() As string
            Dim lvString As String
            lvString = String.Empty

            ' Example: Id 7, StateCd "A", Description Nothing and fldDummy20 empty build
            ' "7|@|A|@||@||@|", which is trimmed to "7|@|A|@||@|". The Nothing value is written as
            ' empty.
            lvString = lvString & (fldId.ToString) & "|@|"
            lvString = lvString & (fldStateCd) & "|@|"
            lvString = lvString & (fldDescription) & "|@|"
            lvString = lvString & (fldDummy20) & "|@|"

            lvString = lvString.Remove(lvString.Length - 3)

            Return lvString
           
        End Function

        Public Overridable Function Deserialize(pString as String) As EvraRio.EXT.TRELResgrExt
            Dim lvPO() As String

            ' CLng throws on an empty or non-numeric first piece, and fewer than four pieces cause
            ' IndexOutOfRangeException. Pieces past index 3 are ignored, so a value that itself
            ' contains "|@|" shifts the later fields.
            lvPO = Split(pString, "|@|")
            fldId = CLng(lvPO(0))
            fldStateCd = lvPO(1)
            fldDescription = lvPO(2)
            fldDummy20 = lvPO(3)

            Return CType(Me, EvraRio.EXT.TRELResgrExt)
        End Function

        ''' <summary>
        ''' Field-by-field copy into a new struct. FillType reverses it through the setters.
        ''' </summary>
        Public Function FillStruct() As EvraRio.STRUCT.TRELRESGRStruct
            Dim lvTRELRESGRStruct As New EvraRio.STRUCT.TRELRESGRStruct
            lvTRELRESGRStruct.fldId = fldId
            lvTRELRESGRStruct.fldStateCd = fldStateCd
            lvTRELRESGRStruct.fldDescription = fldDescription
            lvTRELRESGRStruct.fldDummy20 = fldDummy20
            Return lvTRELRESGRStruct
        End Function

        Public Sub FillType(pTRELRESGRStruct As EvraRio.STRUCT.TRELRESGRStruct)
            fldId = pTRELRESGRStruct.fldId
            fldStateCd = pTRELRESGRStruct.fldStateCd
            fldDescription = pTRELRESGRStruct.fldDescription
            fldDummy20 = pTRELRESGRStruct.fldDummy20
        End Sub

        ''' <summary>
        ''' Late-bound: members are resolved by name on the Object at run time, so a missing member
        ''' fails only when the call runs.
        ''' </summary>
        Public Sub FillStructThrift(ByRef pTRELRESGRStruct As Object)
            pTRELRESGRStruct.fldId = fldId
            pTRELRESGRStruct.fldStateCd = fldStateCd
            pTRELRESGRStruct.fldDescription = fldDescription
            pTRELRESGRStruct.fldDummy20 = fldDummy20
        End Sub

        Public Sub FillTypeThrift(pTRELRESGRStruct As Object)
            fldId = pTRELRESGRStruct.fldId
            fldStateCd = pTRELRESGRStruct.fldStateCd
            fldDescription = pTRELRESGRStruct.fldDescription
            fldDummy20 = pTRELRESGRStruct.fldDummy20
        End Sub

End Class

<Serializable()> _
Public Class TRELRESGRCollBase
    Inherits ObjectModel.Collection(Of EvraRio.EXT.TRELResgrExt)


    Public Overridable Function ShallowClone() As ObjectModel.Collection(Of EvraRio.EXT.TRELResgrExt)
        Dim lvColl as New EvraRio.EXT.TRELResgrCollExt
        For Each lvItem As EvraRio.EXT.TRELResgrExt In Me
            lvColl.Add(lvItem)
        Next
        Return lvColl
    End Function

    ''' <summary>
    ''' Each record is replaced by its own DeepClone, keeping the list order.
    ''' </summary>
    Public Overridable Function DeepClone() As ObjectModel.Collection(Of EvraRio.EXT.TRELResgrExt)
        Dim lvColl as New EvraRio.EXT.TRELResgrCollExt
        
        For Each lvItem In Me

            Dim lvItemClone As New EvraRio.EXT.TRELResgrExt()
            lvItemClone = lvItem.DeepClone()
            lvColl.Add(lvItemClone)
        Next
        Return lvColl
    End Function

    ''' <summary>
    ''' With two records serialising to "1|@|X|@||@|" and "2|@|Y|@||@|", the result is
    ''' "1|@|X|@||@||#|2|@|Y|@||@|".
    ''' </summary>
    Public Function Serialize() As String

        Dim lvString As String
        lvString = String.Empty

        Dim lvStringColl As String
        lvStringColl = String.Empty

        For Each lvItem In Me
            lvString = lvItem.Serialize()
            lvStringColl = lvStringColl + lvString + "|#|"
        Next

        ' An empty list stays String.Empty. The check keeps Remove from receiving a negative
        ' index.
        If lvStringColl.Length > 3 Then
            lvStringColl = lvStringColl.Remove(lvStringColl.Length - 3)
        End If

        Return lvStringColl

    End Function

    ''' <summary>
    ''' Appends to the existing items. An empty string, an empty list's text, adds no items.
    ''' </summary>
    Public Function Deserialize(pString As String) As EvraRio.EXT.TRELResgrCollExt
        If String.IsNullOrEmpty(pString) Then Return CType(Me, EvraRio.EXT.TRELResgrCollExt)
        Dim lvStringColl() As String
        lvStringColl = Split(pString, "|#|")

        Dim lvItem As EvraRio.EXT.TRELResgrExt

        ' A malformed piece throws partway through the loop, and the items added before it remain.
        For Each lvString In lvStringColl
            lvItem = New EvraRio.EXT.TRELResgrExt
            lvItem.Deserialize(lvString)
            Me.Add(lvItem)
        Next

        Return CType(Me, EvraRio.EXT.TRELResgrCollExt)
    End Function
End Class

''' <summary>
''' Observable twin of TRELRESGRCollBase. Each Add, including each one made by Deserialize, raises
''' CollectionChanged.
''' </summary>
<Serializable()> _
Public Class TRELRESGRCollObsBase
    Inherits ObjectModel.ObservableCollection(Of EvraRio.EXT.TRELResgrExt)


    Public Overridable Function ShallowClone() As ObjectModel.ObservableCollection(Of EvraRio.EXT.TRELResgrExt)
        Dim lvColl as New EvraRio.EXT.TRELResgrCollObsExt
        For Each lvItem As EvraRio.EXT.TRELResgrExt In Me
            lvColl.Add(lvItem)
        Next
        Return lvColl
    End Function

    Public Overridable Function DeepClone() As ObjectModel.ObservableCollection(Of EvraRio.EXT.TRELResgrExt)
        Dim lvColl as New EvraRio.EXT.TRELResgrCollObsExt
        
        For Each lvItem In Me

            Dim lvItemClone As New EvraRio.EXT.TRELResgrExt()
            lvItemClone = lvItem.DeepClone()
            lvColl.Add(lvItemClone)
        Next
        Return lvColl
    End Function

    Public Function Serialize() As String

        Dim lvString As String
        lvString = String.Empty

        Dim lvStringColl As String
        lvStringColl = String.Empty

        For Each lvItem In Me
            lvString = lvItem.Serialize()
            lvStringColl = lvStringColl + lvString + "|#|"
        Next

        If lvStringColl.Length > 3 Then
            lvStringColl = lvStringColl.Remove(lvStringColl.Length - 3)
        End If

        Return lvStringColl

    End Function

    Public Function Deserialize(pString As String) As EvraRio.EXT.TRELResgrCollObsExt
        ' Nothing or empty input leaves the collection unchanged and raises no events.
        If String.IsNullOrEmpty(pString) Then Return CType(Me, EvraRio.EXT.TRELResgrCollObsExt)
        Dim lvStringColl() As String
        lvStringColl = Split(pString, "|#|")

        Dim lvItem As EvraRio.EXT.TRELResgrExt

        For Each lvString In lvStringColl
            lvItem = New EvraRio.EXT.TRELResgrExt
            lvItem.Deserialize(lvString)
            Me.Add(lvItem)
        Next

        Return CType(Me, EvraRio.EXT.TRELResgrCollObsExt)
    End Function
End Class

End Namespace
