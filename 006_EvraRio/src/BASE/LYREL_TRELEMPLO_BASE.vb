' Holds a record of eighteen values (an id, code and text fields, three address lines, three dates
' and one more text) and moves it between forms: property change notifications, copies, a
' delimited text form, a struct type and late-bound objects. Every setter stores its value and
' passes the property's name to NotifyPropertyChanged from GLBTypeBase, so Clear, DeepClone,
' Deserialize and the Fill methods raise one notification for each field they write. Record text
' is the eighteen values joined by "|@|" in declaration order, and the two collection types join
' such records with "|#|", so both levels of Serialize and Deserialize must keep the same field
' order. ShallowClone and the Deserialize methods hand back Me or its copy as an EvraRio.EXT type,
' which works only when the object really is of that type.
Imports WellaVan

Namespace BASE

    ''' <summary>
    ''' Backing fields start at the type defaults (0, Nothing and DateTime.MinValue) until Clear or
    ''' a setter runs, and Clear sets strings to empty text rather than Nothing.
    ''' </summary>
    <Serializable()> _
    Public Class TRELEMPLOBase
        Inherits WellaVan.GLBTypeBase

        Private pvId                                  As Long
        Private pvStateCd                             As String
        Private pvLanguageCd                          As String
        Private pvName                                As String
        Private pvDescription                         As String
        Private pvComment                             As String
        Private pvCountryIsoCd                        As String
        Private pvState                               As String
        Private pvPostalCode                          As String
        Private pvCityName                            As String
        Private pvPostBox                             As String
        Private pvAddressLine1                        As String
        Private pvAddressLine2                        As String
        Private pvAddressLine3                        As String
        ''' <summary>
        ''' The three dates use DateTime.MinValue as their empty value after Clear, since a DateTime
        ''' cannot hold Nothing.
        ''' </summary>
        Private pvBirthdayDt                          As DateTime
        Private pvStartEmploymentDt                   As DateTime
        Private pvEndDeploymentDt                     As DateTime
        ''' <summary>
        ''' Treated like the other text fields: it takes part in Clear, both clones, both text forms
        ''' and all four Fill methods.
        ''' </summary>
        Private pvDummy200                            As String

        ''' <summary>
        ''' Every property below has this shape: the setter does not compare the new value with the
        ''' old one, so writing an unchanged value still raises a notification under the property's
        ''' own name.
        ''' </summary>
        Public Overridable Property fldId() As Long
            Get
                fldId = pvId
            End Get
            Set(ByVal value As Long)
                pvId = value
                NotifyPropertyChanged("fldId")
            End Set
        End Property

        Public Overridable Property fldStateCd() As String
            Get
                fldStateCd = pvStateCd
            End Get
            Set(ByVal value As String)
                pvStateCd = value
                NotifyPropertyChanged("fldStateCd")
            End Set
        End Property

        Public Overridable Property fldLanguageCd() As String
            Get
                fldLanguageCd = pvLanguageCd
            End Get
            Set(ByVal value As String)
                pvLanguageCd = value
                NotifyPropertyChanged("fldLanguageCd")
            End Set
        End Property

        Public Overridable Property fldName() As String
            Get
                fldName = pvName
            End Get
            Set(ByVal value As String)
                pvName = value
                NotifyPropertyChanged("fldName")
            End Set
        End Property

        Public Overridable Property fldDescription() As String
            Get
                fldDescription = pvDescription
            End Get
            Set(ByVal value As String)
                pvDescription = value
                NotifyPropertyChanged("fldDescription")
            End Set
        End Property

        Public Overridable Property fldComment() As String
            Get
                fldComment = pvComment
            End Get
            Set(ByVal value As String)
                pvComment = value
                NotifyPropertyChanged("fldComment")
            End Set
        End Property

        Public Overridable Property fldCountryIsoCd() As String
            Get
                fldCountryIsoCd = pvCountryIsoCd
            End Get
            Set(ByVal value As String)
                pvCountryIsoCd = value
                NotifyPropertyChanged("fldCountryIsoCd")
            End Set
        End Property

        Public Overridable Property fldState() As String
            Get
                fldState = pvState
            End Get
            Set(ByVal value As String)
                pvState = value
                NotifyPropertyChanged("fldState")
            End Set
        End Property

        Public Overridable Property fldPostalCode() As String
            Get
                fldPostalCode = pvPostalCode
            End Get
            Set(ByVal value As String)
                pvPostalCode = value
                NotifyPropertyChanged("fldPostalCode")
            End Set
        End Property

        Public Overridable Property fldCityName() As String
            Get
                fldCityName = pvCityName
            End Get
            Set(ByVal value As String)
                pvCityName = value
                NotifyPropertyChanged("fldCityName")
            End Set
        End Property

        Public Overridable Property fldPostBox() As String
            Get
                fldPostBox = pvPostBox
            End Get
            Set(ByVal value As String)
                pvPostBox = value
                NotifyPropertyChanged("fldPostBox")
            End Set
        End Property

        Public Overridable Property fldAddressLine1() As String
            Get
                fldAddressLine1 = pvAddressLine1
            End Get
            Set(ByVal value As String)
                pvAddressLine1 = value
                NotifyPropertyChanged("fldAddressLine1")
            End Set
        End Property

        Public Overridable Property fldAddressLine2() As String
            Get
                fldAddressLine2 = pvAddressLine2
            End Get
            Set(ByVal value As String)
                pvAddressLine2 = value
                NotifyPropertyChanged("fldAddressLine2")
            End Set
        End Property

        Public Overridable Property fldAddressLine3() As String
            Get
                fldAddressLine3 = pvAddressLine3
            End Get
            Set(ByVal value As String)
                pvAddressLine3 = value
                NotifyPropertyChanged("fldAddressLine3")
            End Set
        End Property

        Public Overridable Property fldBirthdayDt() As DateTime
            Get
                fldBirthdayDt = pvBirthdayDt
            End Get
            Set(ByVal value As DateTime)
                pvBirthdayDt = value
                NotifyPropertyChanged("fldBirthdayDt")
            End Set
        End Property

        Public Overridable Property fldStartEmploymentDt() As DateTime
            Get
                fldStartEmploymentDt = pvStartEmploymentDt
            End Get
            Set(ByVal value As DateTime)
                pvStartEmploymentDt = value
                NotifyPropertyChanged("fldStartEmploymentDt")
            End Set
        End Property

        Public Overridable Property fldEndDeploymentDt() As DateTime
            Get
                fldEndDeploymentDt = pvEndDeploymentDt
            End Get
            Set(ByVal value As DateTime)
                pvEndDeploymentDt = value
                NotifyPropertyChanged("fldEndDeploymentDt")
            End Set
        End Property

        Public Overridable Property fldDummy200() As String
            Get
                fldDummy200 = pvDummy200
            End Get
            Set(ByVal value As String)
                pvDummy200 = value
                NotifyPropertyChanged("fldDummy200")
            End Set
        End Property

        ''' <summary>
        ''' Resets through the properties rather than the fields, so listeners see eighteen change
        ''' notifications. The id becomes 0, strings become empty text and dates become
        ''' DateTime.MinValue, which Serialize then writes as that date's text.
        ''' </summary>
        Public Overrides Sub Clear()
            Me.fldId = 0
            Me.fldStateCd = String.Empty
            Me.fldLanguageCd = String.Empty
            Me.fldName = String.Empty
            Me.fldDescription = String.Empty
            Me.fldComment = String.Empty
            Me.fldCountryIsoCd = String.Empty
            Me.fldState = String.Empty
            Me.fldPostalCode = String.Empty
            Me.fldCityName = String.Empty
            Me.fldPostBox = String.Empty
            Me.fldAddressLine1 = String.Empty
            Me.fldAddressLine2 = String.Empty
            Me.fldAddressLine3 = String.Empty
            Me.fldBirthdayDt = DateTime.MinValue
            Me.fldStartEmploymentDt = DateTime.MinValue
            Me.fldEndDeploymentDt = DateTime.MinValue
            Me.fldDummy200 = String.Empty
        End Sub

        ''' <summary>
        ''' MemberwiseClone copies every field, including those declared in GLBTypeBase, into a new
        ''' object of the same runtime type without running any setter, so no notification is
        ''' raised. DirectCast then throws InvalidCastException unless this object is a
        ''' TRELEmploExt. The strings are shared, but they are immutable, so setting a property on
        ''' one copy does not show on the other.
        ''' </summary>
        Public Overridable Function ShallowClone() As EvraRio.EXT.TRELEmploExt
            Return DirectCast(MemberwiseClone(), EvraRio.EXT.TRELEmploExt)
        End Function

        ''' <summary>
        ''' Builds a fresh TRELEmploExt and copies the eighteen values through its setters, so the
        ''' new object raises its own notifications while being filled. Unlike ShallowClone it works
        ''' from any runtime type, and any state held only in GLBTypeBase keeps the new object's
        ''' defaults.
        ''' </summary>
        Public Overridable Function DeepClone() As EvraRio.EXT.TRELEmploExt
            Dim myClone As New EvraRio.EXT.TRELEmploExt()
            myClone.fldId = Me.fldId
            myClone.fldStateCd = Me.fldStateCd
            myClone.fldLanguageCd = Me.fldLanguageCd
            myClone.fldName = Me.fldName
            myClone.fldDescription = Me.fldDescription
            myClone.fldComment = Me.fldComment
            myClone.fldCountryIsoCd = Me.fldCountryIsoCd
            myClone.fldState = Me.fldState
            myClone.fldPostalCode = Me.fldPostalCode
            myClone.fldCityName = Me.fldCityName
            myClone.fldPostBox = Me.fldPostBox
            myClone.fldAddressLine1 = Me.fldAddressLine1
            myClone.fldAddressLine2 = Me.fldAddressLine2
            myClone.fldAddressLine3 = Me.fldAddressLine3
            myClone.fldBirthdayDt = Me.fldBirthdayDt
            myClone.fldStartEmploymentDt = Me.fldStartEmploymentDt
            myClone.fldEndDeploymentDt = Me.fldEndDeploymentDt
            myClone.fldDummy200 = Me.fldDummy200
            Return myClone
        End Function

        ''' <summary>
        ''' Each value is followed by "|@|" and the last three characters are then cut off, which
        ''' leaves exactly seventeen separators. For example, id 7 with an empty state code makes
        ''' the text start "7|@||@|". Text that itself contains "|@|" or "|#|" would split into
        ''' extra values when read back.
        ''' </summary>
        Public Overridable Function Serialize() As String
            Dim myTmpString As String = String.Empty
            myTmpString = myTmpString & Me.fldId.ToString & "|@|"
            ' A string field that is Nothing is written as an empty value.
            myTmpString = myTmpString & Me.fldStateCd & "|@|"
            myTmpString = myTmpString & Me.fldLanguageCd & "|@|"
            myTmpString = myTmpString & Me.fldName & "|@|"
            myTmpString = myTmpString & Me.fldDescription & "|@|"
            myTmpString = myTmpString & Me.fldComment & "|@|"
            myTmpString = myTmpString & Me.fldCountryIsoCd & "|@|"
            myTmpString = myTmpString & Me.fldState & "|@|"
            myTmpString = myTmpString & Me.fldPostalCode & "|@|"
            myTmpString = myTmpString & Me.fldCityName & "|@|"
            myTmpString = myTmpString & Me.fldPostBox & "|@|"
            myTmpString = myTmpString & Me.fldAddressLine1 & "|@|"
            myTmpString = myTmpString & Me.fldAddressLine2 & "|@|"
            myTmpString = myTmpString & Me.fldAddressLine3 & "|@|"
            ' DateTime.ToString uses the current culture's short date and long time pattern, so
            ' fractions of a second are not written, and the text can only be read back under a
            ' culture that parses that pattern.
            myTmpString = myTmpString & Me.fldBirthdayDt.ToString & "|@|"
            myTmpString = myTmpString & Me.fldStartEmploymentDt.ToString & "|@|"
            myTmpString = myTmpString & Me.fldEndDeploymentDt.ToString & "|@|"
            myTmpString = myTmpString & Me.fldDummy200 & "|@|"
            ' Removes the trailing "|@|" added after the last value. Eighteen separators make the
            ' string at least 54 characters long here, so the cut is always in range.
            myTmpString = myTmpString.Remove(myTmpString.Length - 3)
            Return myTmpString
        End Function

        ''' <summary>
        ''' Fills this object in place from text written by Serialize and returns Me, which converts
        ''' to TRELEmploExt only when this object is of that type. Split keeps empty parts, so an
        ''' empty value comes back as empty text, not Nothing.
        ''' </summary>
        Public Overridable Function Deserialize(pString As String) As EvraRio.EXT.TRELEmploExt
            Dim myTmpArr()  As String
            ' The text must split into at least eighteen parts. With fewer, an
            ' IndexOutOfRangeException is raised partway through, after the earlier fields have
            ' already been set. Parts beyond the eighteenth are ignored.
            myTmpArr = Split(pString, "|@|")
            ' CType parses under the current culture, so an empty or non-numeric id throws
            ' InvalidCastException before any field has changed.
            Me.fldId = CType(myTmpArr(0), Long)
            Me.fldStateCd = CType(myTmpArr(1), String)
            Me.fldLanguageCd = CType(myTmpArr(2), String)
            Me.fldName = CType(myTmpArr(3), String)
            Me.fldDescription = CType(myTmpArr(4), String)
            Me.fldComment = CType(myTmpArr(5), String)
            Me.fldCountryIsoCd = CType(myTmpArr(6), String)
            Me.fldState = CType(myTmpArr(7), String)
            Me.fldPostalCode = CType(myTmpArr(8), String)
            Me.fldCityName = CType(myTmpArr(9), String)
            Me.fldPostBox = CType(myTmpArr(10), String)
            Me.fldAddressLine1 = CType(myTmpArr(11), String)
            Me.fldAddressLine2 = CType(myTmpArr(12), String)
            Me.fldAddressLine3 = CType(myTmpArr(13), String)
            ' Each date text must parse under the current culture, the same one Serialize used, or
            ' the conversion throws and leaves the fields before it already set.
            Me.fldBirthdayDt = CType(myTmpArr(14), DateTime)
            Me.fldStartEmploymentDt = CType(myTmpArr(15), DateTime)
            Me.fldEndDeploymentDt = CType(myTmpArr(16), DateTime)
            Me.fldDummy200 = CType(myTmpArr(17), String)
            Return Me
        End Function

        ''' <summary>
        ''' Copies the eighteen values into a new TRELEMPLOStruct without raising any notification
        ''' on this object.
        ''' </summary>
        Public Function FillStruct() As EvraRio.STRUCT.TRELEMPLOStruct
            Dim myTRELEMPLOStruct As New EvraRio.STRUCT.TRELEMPLOStruct
            myTRELEMPLOStruct.fldId = Me.fldId
            myTRELEMPLOStruct.fldStateCd = Me.fldStateCd
            myTRELEMPLOStruct.fldLanguageCd = Me.fldLanguageCd
            myTRELEMPLOStruct.fldName = Me.fldName
            myTRELEMPLOStruct.fldDescription = Me.fldDescription
            myTRELEMPLOStruct.fldComment = Me.fldComment
            myTRELEMPLOStruct.fldCountryIsoCd = Me.fldCountryIsoCd
            myTRELEMPLOStruct.fldState = Me.fldState
            myTRELEMPLOStruct.fldPostalCode = Me.fldPostalCode
            myTRELEMPLOStruct.fldCityName = Me.fldCityName
            myTRELEMPLOStruct.fldPostBox = Me.fldPostBox
            myTRELEMPLOStruct.fldAddressLine1 = Me.fldAddressLine1
            myTRELEMPLOStruct.fldAddressLine2 = Me.fldAddressLine2
            myTRELEMPLOStruct.fldAddressLine3 = Me.fldAddressLine3
            myTRELEMPLOStruct.fldBirthdayDt = Me.fldBirthdayDt
            myTRELEMPLOStruct.fldStartEmploymentDt = Me.fldStartEmploymentDt
            myTRELEMPLOStruct.fldEndDeploymentDt = Me.fldEndDeploymentDt
            myTRELEMPLOStruct.fldDummy200 = Me.fldDummy200
            Return myTRELEMPLOStruct
        End Function

        ''' <summary>
        ''' Reverse of FillStruct. It writes through the setters, so listeners get eighteen
        ''' notifications even when the values are unchanged.
        ''' </summary>
        Public Sub FillType(pTRELEMPLOStruct As EvraRio.STRUCT.TRELEMPLOStruct)
            Me.fldId = pTRELEMPLOStruct.fldId
            Me.fldStateCd = pTRELEMPLOStruct.fldStateCd
            Me.fldLanguageCd = pTRELEMPLOStruct.fldLanguageCd
            Me.fldName = pTRELEMPLOStruct.fldName
            Me.fldDescription = pTRELEMPLOStruct.fldDescription
            Me.fldComment = pTRELEMPLOStruct.fldComment
            Me.fldCountryIsoCd = pTRELEMPLOStruct.fldCountryIsoCd
            Me.fldState = pTRELEMPLOStruct.fldState
            Me.fldPostalCode = pTRELEMPLOStruct.fldPostalCode
            Me.fldCityName = pTRELEMPLOStruct.fldCityName
            Me.fldPostBox = pTRELEMPLOStruct.fldPostBox
            Me.fldAddressLine1 = pTRELEMPLOStruct.fldAddressLine1
            Me.fldAddressLine2 = pTRELEMPLOStruct.fldAddressLine2
            Me.fldAddressLine3 = pTRELEMPLOStruct.fldAddressLine3
            Me.fldBirthdayDt = pTRELEMPLOStruct.fldBirthdayDt
            Me.fldStartEmploymentDt = pTRELEMPLOStruct.fldStartEmploymentDt
            Me.fldEndDeploymentDt = pTRELEMPLOStruct.fldEndDeploymentDt
            Me.fldDummy200 = pTRELEMPLOStruct.fldDummy200
        End Sub

        ''' <summary>
        ''' Takes Object, so any type with members of these names can be filled. The assignments are
        ''' late-bound and resolved by name at run time, so a missing member, or one whose type
        ''' cannot take the value, throws only when its line runs, after the earlier members have
        ''' been written.
        ''' </summary>
        Public Sub FillStructThrift(ByRef pTRELEMPLOStruct As Object)
            pTRELEMPLOStruct.fldId = Me.fldId
            pTRELEMPLOStruct.fldStateCd = Me.fldStateCd
            pTRELEMPLOStruct.fldLanguageCd = Me.fldLanguageCd
            pTRELEMPLOStruct.fldName = Me.fldName
            pTRELEMPLOStruct.fldDescription = Me.fldDescription
            pTRELEMPLOStruct.fldComment = Me.fldComment
            pTRELEMPLOStruct.fldCountryIsoCd = Me.fldCountryIsoCd
            pTRELEMPLOStruct.fldState = Me.fldState
            pTRELEMPLOStruct.fldPostalCode = Me.fldPostalCode
            pTRELEMPLOStruct.fldCityName = Me.fldCityName
            pTRELEMPLOStruct.fldPostBox = Me.fldPostBox
            pTRELEMPLOStruct.fldAddressLine1 = Me.fldAddressLine1
            pTRELEMPLOStruct.fldAddressLine2 = Me.fldAddressLine2
            pTRELEMPLOStruct.fldAddressLine3 = Me.fldAddressLine3
            pTRELEMPLOStruct.fldBirthdayDt = Me.fldBirthdayDt
            pTRELEMPLOStruct.fldStartEmploymentDt = Me.fldStartEmploymentDt
            pTRELEMPLOStruct.fldEndDeploymentDt = Me.fldEndDeploymentDt
            pTRELEMPLOStruct.fldDummy200 = Me.fldDummy200
        End Sub

        ''' <summary>
        ''' Late-bound reverse of FillStructThrift. Each member is read by name at run time and
        ''' converted to the property's type, so a source that lacks a member or holds a value that
        ''' cannot convert throws midway and leaves the earlier fields already changed.
        ''' </summary>
        Public Sub FillTypeThrift(pTRELEMPLOStruct As Object)
            Me.fldId = pTRELEMPLOStruct.fldId
            Me.fldStateCd = pTRELEMPLOStruct.fldStateCd
            Me.fldLanguageCd = pTRELEMPLOStruct.fldLanguageCd
            Me.fldName = pTRELEMPLOStruct.fldName
            Me.fldDescription = pTRELEMPLOStruct.fldDescription
            Me.fldComment = pTRELEMPLOStruct.fldComment
            Me.fldCountryIsoCd = pTRELEMPLOStruct.fldCountryIsoCd
            Me.fldState = pTRELEMPLOStruct.fldState
            Me.fldPostalCode = pTRELEMPLOStruct.fldPostalCode
            Me.fldCityName = pTRELEMPLOStruct.fldCityName
            Me.fldPostBox = pTRELEMPLOStruct.fldPostBox
            Me.fldAddressLine1 = pTRELEMPLOStruct.fldAddressLine1
            Me.fldAddressLine2 = pTRELEMPLOStruct.fldAddressLine2
            Me.fldAddressLine3 = pTRELEMPLOStruct.fldAddressLine3
            Me.fldBirthdayDt = pTRELEMPLOStruct.fldBirthdayDt
            Me.fldStartEmploymentDt = pTRELEMPLOStruct.fldStartEmploymentDt
            Me.fldEndDeploymentDt = pTRELEMPLOStruct.fldEndDeploymentDt
            Me.fldDummy200 = pTRELEMPLOStruct.fldDummy200
        End Sub

    End Class

    ''' <summary>
    ''' A Collection may hold Nothing items, but DeepClone and Serialize call members on each item
    ''' and would throw NullReferenceException on such an entry.
    ''' </summary>
    <Serializable()> _
    Public Class TRELEMPLOCollBase
        Inherits Collections.ObjectModel.Collection(Of EvraRio.EXT.TRELEmploExt)

        Public Overridable Function ShallowClone() As Collections.ObjectModel.Collection(Of EvraRio.EXT.TRELEmploExt)
            ' The copy is a new list holding the same items, so adding or removing in either list
            ' does not show in the other.
            Dim myClone As New EvraRio.EXT.TRELEmploCollExt
            For Each myData As EvraRio.EXT.TRELEmploExt In Me
                myClone.Add(myData)
            Next
            Return myClone
        End Function

        ''' <summary>
        ''' Each item is copied through its own DeepClone, so the new list holds new objects with
        ''' the same values in the same order. The result is a TRELEmploCollExt returned as the base
        ''' collection type.
        ''' </summary>
        Public Overridable Function DeepClone() As Collections.ObjectModel.Collection(Of EvraRio.EXT.TRELEmploExt)
            Dim myClone As New EvraRio.EXT.TRELEmploCollExt
            Dim myTmpData As EvraRio.EXT.TRELEmploExt
            For Each myData As EvraRio.EXT.TRELEmploExt In Me
                myTmpData = New EvraRio.EXT.TRELEmploExt
                myTmpData = myData.DeepClone()
                myClone.Add(myTmpData)
            Next
            Return myClone
        End Function

        ''' <summary>
        ''' Records are joined with "|#|", which differs from the "|@|" used between values, so the
        ''' two levels can be split apart again. For two records A and B the loop yields "A|#|B|#|"
        ''' and the trim gives "A|#|B". An empty list stays empty text.
        ''' </summary>
        Public Function Serialize() As String
            Dim myData As String = String.Empty
            Dim myTmpString As String = String.Empty
            For Each myTmpData As EvraRio.EXT.TRELEmploExt In Me
                myData = myTmpData.Serialize
                myTmpString = myTmpString & myData & "|#|"
            Next
            ' Only an empty list gives a length of 3 or less, since each record adds at least 54
            ' characters. The check keeps Remove from getting a negative index.
            If myTmpString.Length > 3 Then
                myTmpString = myTmpString.Remove(myTmpString.Length - 3)
            End If
            Return myTmpString
        End Function

        ''' <summary>
        ''' Appends to whatever the list already holds rather than replacing it, so call Clear first
        ''' to load a fresh set. Returns Me, which converts to TRELEmploCollExt only when this list
        ''' is of that type.
        ''' </summary>
        Public Function Deserialize(pString As String) As EvraRio.EXT.TRELEmploCollExt
            Dim myTmpArr()          As String
            ' The empty text written for an empty list adds no records.
            If String.IsNullOrEmpty(pString) Then Return Me
            ' Each part is one record. A malformed part throws from TRELEmploExt.Deserialize and
            ' leaves the records added before it in the list.
            myTmpArr = Split(pString, "|#|")
            Dim myData As EvraRio.EXT.TRELEmploExt
            For Each myVal As String In myTmpArr
                myData = New EvraRio.EXT.TRELEmploExt
                ' Deserialize fills myData in place, so its return value is not needed here.
                myData.Deserialize(myVal)
                MyBase.Add(myData)
            Next
            Return Me
        End Function
    End Class

    ''' <summary>
    ''' Uses the same text form and cloning as TRELEMPLOCollBase, but over an ObservableCollection,
    ''' so each item added raises CollectionChanged.
    ''' </summary>
    <Serializable()> _
    Public Class TRELEMPLOCollObsBase
        Inherits Collections.ObjectModel.ObservableCollection(Of EvraRio.EXT.TRELEmploExt)

        Public Overridable Function ShallowClone() As Collections.ObjectModel.ObservableCollection(Of EvraRio.EXT.TRELEmploExt)
            ' The copy is a new list holding the same items, without this list's handlers, so
            ' adding or removing in either list does not show in the other.
            Dim myClone As New EvraRio.EXT.TRELEmploCollObsExt
            For Each myData As EvraRio.EXT.TRELEmploExt In Me
                myClone.Add(myData)
            Next
            Return myClone
        End Function

        ''' <summary>
        ''' Copies each item through its DeepClone into a TRELEmploCollObsExt, so the new list
        ''' shares no items with this one.
        ''' </summary>
        Public Overridable Function DeepClone() As Collections.ObjectModel.ObservableCollection(Of EvraRio.EXT.TRELEmploExt)
            Dim myClone As New EvraRio.EXT.TRELEmploCollObsExt
            Dim myTmpData As EvraRio.EXT.TRELEmploExt
            For Each myData As EvraRio.EXT.TRELEmploExt In Me
                myTmpData = New EvraRio.EXT.TRELEmploExt
                myTmpData = myData.DeepClone()
                myClone.Add(myTmpData)
            Next
            Return myClone
        End Function

        ''' <summary>
        ''' Produces the same text as TRELEMPLOCollBase.Serialize, so text from either list type can
        ''' be read by the Deserialize of either type.
        ''' </summary>
        Public Function Serialize() As String
            Dim myData As String = String.Empty
            Dim myTmpString As String = String.Empty
            For Each myTmpData As EvraRio.EXT.TRELEmploExt In Me
                myData = myTmpData.Serialize
                myTmpString = myTmpString & myData & "|#|"
            Next
            If myTmpString.Length > 3 Then
                myTmpString = myTmpString.Remove(myTmpString.Length - 3)
            End If
            Return myTmpString
        End Function

        ''' <summary>
        ''' Each MyBase.Add raises CollectionChanged, so bound views see one notification per record
        ''' read. Like the plain list, it appends to the existing items and returns Me as a
        ''' TRELEmploCollObsExt.
        ''' </summary>
        Public Function Deserialize(pString As String) As EvraRio.EXT.TRELEmploCollObsExt
            Dim myTmpArr()          As String
            ' The empty text written for an empty list adds no records.
            If String.IsNullOrEmpty(pString) Then Return Me
            myTmpArr = Split(pString, "|#|")
            Dim myData As EvraRio.EXT.TRELEmploExt
            For Each myVal As String In myTmpArr
                myData = New EvraRio.EXT.TRELEmploExt
                myData.Deserialize(myVal)
                MyBase.Add(myData)
            Next
            Return Me
        End Function
    End Class

End Namespace
