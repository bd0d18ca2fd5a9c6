' Holds one record of eleven scalar fields and converts it to and from a |@|-delimited string, a
' STRUCT.TARTVALIDStruct, and any late-bound object that exposes the same member names. Every
' setter stores the value and then calls NotifyPropertyChanged from GLBTypeBase, so Clear,
' Deserialize and the Fill methods raise one notification per field as they write. The methods
' visit the fields in the same order, and Deserialize reads them back by position, so a field that
' is added or moved must be changed in each method alike. The two collection classes clone and
' serialize lists of these records, with |#| between records.
Imports WellaVan

Namespace BASE
<System.SerializableAttribute()>
Public Class TARTVALIDBase
    Inherits GLBTypeBase


#Region "properties"

#Region "scalar property declaration"

#Region "define variables - scalar property declaration"
    ''' <summary>
    ''' Only the fld properties touch these backing fields, so writing a field directly would skip
    ''' its change notification.
    ''' </summary>
    Private pvBrandShortCode As String

    Private pvVersionNr As Integer

    Private pvActionId As Long

    Private pvStatus As Short

    Private pvOriginalId As Long

    Private pvReplaId As Long

    Private pvActionType As Short

    Private pvDateTime As Date

    Private pvSectionGuid As System.Guid


    Private pvUserID As Long

    Private pvDummy_50 As String

#End Region

#Region "properties definition - scalar"
    ''' <summary>
    ''' Each setter stores the value and notifies without comparing it to the old one, so assigning
    ''' the same value again still raises a notification.
    ''' </summary>
    Public Overridable Property fldBrandShortCode() As String
        Get
            Return pvBrandShortCode
        End Get
        Set(ByVal Value As String)


            pvBrandShortCode = Value

            NotifyPropertyChanged("fldBrandShortCode")
        End Set
    End Property

    Public Overridable Property fldVersionNr() As Integer
        Get
            Return pvVersionNr
        End Get
        Set(ByVal Value As Integer)


            pvVersionNr = Value

            NotifyPropertyChanged("fldVersionNr")
        End Set
    End Property

    Public Overridable Property fldActionId() As Long
        Get
            Return pvActionId
        End Get
        Set(ByVal Value As Long)


            pvActionId = Value

            NotifyPropertyChanged("fldActionId")
        End Set
    End Property

    Public Overridable Property fldStatus() As Short
        Get
            Return pvStatus
        End Get
        Set(ByVal Value As Short)


            pvStatus = Value

            NotifyPropertyChanged("fldStatus")
        End Set
    End Property

    Public Overridable Property fldOriginalId() As Long
        Get
            Return pvOriginalId
        End Get
        Set(ByVal Value As Long)


            pvOriginalId = Value

            NotifyPropertyChanged("fldOriginalId")
        End Set
    End Property
    Public Overridable Property fldReplaId() As Long
        Get
            Return pvReplaId
        End Get
        Set(ByVal Value As Long)


            pvReplaId = Value

            NotifyPropertyChanged("fldReplaId")
        End Set
    End Property


    Public Overridable Property fldActionType() As Short
        Get
            Return pvActionType
        End Get
        Set(ByVal Value As Short)


            pvActionType = Value

            NotifyPropertyChanged("fldActionType")
        End Set
    End Property


    Public Overridable Property fldDateTime() As Date
        Get
            Return pvDateTime
        End Get
        Set(ByVal Value As Date)


            pvDateTime = Value

            NotifyPropertyChanged("fldDateTime")
        End Set
    End Property

    Public Overridable Property fldSectionGuid() As System.Guid
        Get
            Return pvSectionGuid
        End Get
        Set(ByVal Value As System.Guid)


            pvSectionGuid = Value

            NotifyPropertyChanged("fldSectionGuid")
        End Set
    End Property

    Public Overridable Property fldUserID() As Long
        Get
            Return pvUserID
        End Get
        Set(ByVal Value As Long)


            pvUserID = Value

            NotifyPropertyChanged("fldUserID")
        End Set
    End Property


    Public Overridable Property fldDummy_50() As String
        Get
            Return pvDummy_50
        End Get
        Set(ByVal Value As String)


            pvDummy_50 = Value

            NotifyPropertyChanged("fldDummy_50")
        End Set
    End Property

#End Region

#End Region

#End Region 'properties

#Region "methods"

#Region "Clear"
    ''' <summary>
    ''' Strings are reset to empty rather than Nothing. Each assignment goes through its
    ''' property and raises its own change notification.
    ''' </summary>
    Public Overrides Sub Clear()

        ''INIZIALIZZA VALORI
        fldBrandShortCode = String.Empty

        fldVersionNr = 0

        fldActionId = 0

        fldStatus = 0

        fldOriginalId = 0

        fldReplaId = 0

        fldActionType = 0

        fldDateTime = Date.MinValue

        ' Nothing on a Guid structure gives its default value, not a null reference, so Serialize
        ' and FillStruct can still call ToString on it.
        fldSectionGuid = Nothing


        fldUserID = 0

        fldDummy_50 = String.Empty

    End Sub

#End Region

#Region "Clone Shallow/deep"
    ''' <summary>
    ''' MemberwiseClone keeps the runtime type and copies every field, including any held by
    ''' GLBTypeBase or the derived class, so the cast succeeds only when this instance is a
    ''' TARTVALIDExt.
    ''' </summary>
    Public Overridable Function ShallowClone() As EXT.TARTVALIDExt

        Return CType(Me.MemberwiseClone(), EXT.TARTVALIDExt)

    End Function

    ''' <summary>
    ''' Builds a fresh TARTVALIDExt and copies only the eleven properties through their setters, so
    ''' unlike ShallowClone any other state starts from the new object's defaults.
    ''' </summary>
    Public Overridable Function DeepClone() As EXT.TARTVALIDExt
        Dim myNewObj As New EXT.TARTVALIDExt

        myNewObj.fldBrandShortCode = Me.fldBrandShortCode

        myNewObj.fldVersionNr = Me.fldVersionNr

        myNewObj.fldActionId = Me.fldActionId

        myNewObj.fldStatus = Me.fldStatus

        myNewObj.fldOriginalId = Me.fldOriginalId

        myNewObj.fldReplaId = Me.fldReplaId

        myNewObj.fldActionType = Me.fldActionType

        myNewObj.fldDateTime = Me.fldDateTime

        myNewObj.fldSectionGuid = Me.fldSectionGuid


        myNewObj.fldUserID = Me.fldUserID

        myNewObj.fldDummy_50 = Me.fldDummy_50

        Return myNewObj

    End Function
#End Region

#Region "Serialize/deserialize"
    ''' <summary>
    ''' Joins the fields in fixed order with |@| and drops the trailing separator, so fields "A", 2
    ''' and 7 would give "A|@|2|@|7". A value containing |@| shifts every later field on
    ''' Deserialize. A string field that is Nothing is written as empty text.
    ''' </summary>
    Public Overridable Function Serialize() As String
        Dim SerializedReturn As String = String.Empty

        SerializedReturn += fldBrandShortCode + "|@|"
        SerializedReturn += fldVersionNr.ToString + "|@|"
        SerializedReturn += fldActionId.ToString + "|@|"
        SerializedReturn += fldStatus.ToString + "|@|"
        SerializedReturn += fldOriginalId.ToString + "|@|"
        SerializedReturn += fldReplaId.ToString + "|@|"
        SerializedReturn += fldActionType.ToString + "|@|"
        ' Date.ToString follows the current culture, and Deserialize converts the text back under
        ' the current culture too, so the string must be read under the culture it was written in.
        SerializedReturn += fldDateTime.ToString + "|@|"
        SerializedReturn += fldSectionGuid.ToString + "|@|"

        SerializedReturn += fldUserID.ToString + "|@|"
        SerializedReturn += fldDummy_50 + "|@|"

        ' Remove(Length - 3) cuts the last |@|. Each field writes at least its separator and every
        ' number writes at least one digit, so the text always has more than three characters and
        ' needs no guard here.
        SerializedReturn = SerializedReturn.Remove(SerializedReturn.Length - 3)
        Return SerializedReturn
    End Function

    Public Overridable Function Deserialize(pString As String) As EXT.TARTVALIDExt

        ' Eleven fields give ten separators and so eleven pieces. Text with fewer than ten |@|
        ' throws IndexOutOfRangeException at the first missing index, and pieces past index 10 are
        ' ignored.
        Dim arrayString() As String = Split(pString, "|@|")

        fldBrandShortCode = arrayString(0)

        ' Numeric and date fields are filled by implicit conversion from text. A piece that is not
        ' a number throws InvalidCastException, and one out of range, such as 40000 for the Short
        ' fldStatus, throws OverflowException.
        fldVersionNr = arrayString(1)

        fldActionId = arrayString(2)

        fldStatus = arrayString(3)

        fldOriginalId = arrayString(4)

        fldReplaId = arrayString(5)

        fldActionType = arrayString(6)

        fldDateTime = arrayString(7)

        ' New Guid throws FormatException when the piece is not a GUID in a recognised layout.
        fldSectionGuid = New Guid(arrayString(8))


        fldUserID = arrayString(9)

        ' An empty last piece gives String.Empty, so a Dummy_50 that was Nothing comes back as
        ' empty text, not Nothing.
        fldDummy_50 = arrayString(10)

        ' Fills this instance in place and returns it; converting Me to EXT.TARTVALIDExt fails at
        ' run time unless this object is one.
        Return Me
    End Function

#End Region

#Region "generate STRUCT"
    'genera una versione Struct della classe 
    Public Function FillStruct() As STRUCT.TARTVALIDStruct
        Dim pTARTVALIDStruct As New STRUCT.TARTVALIDStruct

        pTARTVALIDStruct.fldBrandShortCode = fldBrandShortCode

        pTARTVALIDStruct.fldVersionNr = fldVersionNr

        pTARTVALIDStruct.fldActionId = fldActionId

        pTARTVALIDStruct.fldStatus = fldStatus

        pTARTVALIDStruct.fldOriginalId = fldOriginalId

        pTARTVALIDStruct.fldReplaId = fldReplaId

        pTARTVALIDStruct.fldActionType = fldActionType

        pTARTVALIDStruct.fldDateTime = fldDateTime

        ' The guid goes into the struct as text, while FillStructThrift passes the Guid value
        ' itself.
        pTARTVALIDStruct.fldSectionGuid = fldSectionGuid.ToString


        pTARTVALIDStruct.fldUserID = fldUserID

        pTARTVALIDStruct.fldDummy_50 = fldDummy_50

        Return pTARTVALIDStruct

    End Function
#End Region

#Region "fill from STRUCT"
    Public Sub FillType(ByVal pTARTVALIDStruct As STRUCT.TARTVALIDStruct)
        'riempi le proprietà dell'oggetto partendo dalla versione Struct
        fldBrandShortCode = pTARTVALIDStruct.fldBrandShortCode

        fldVersionNr = pTARTVALIDStruct.fldVersionNr

        fldActionId = pTARTVALIDStruct.fldActionId

        fldStatus = pTARTVALIDStruct.fldStatus

        fldOriginalId = pTARTVALIDStruct.fldOriginalId

        fldReplaId = pTARTVALIDStruct.fldReplaId

        fldActionType = pTARTVALIDStruct.fldActionType

        fldDateTime = pTARTVALIDStruct.fldDateTime

        ' Guid.Parse throws on text that is not a GUID, and on Nothing, so a struct whose guid
        ' text was never set cannot be loaded; one built by FillStruct always parses.
        fldSectionGuid = System.Guid.Parse(pTARTVALIDStruct.fldSectionGuid)


        fldUserID = pTARTVALIDStruct.fldUserID

        fldDummy_50 = pTARTVALIDStruct.fldDummy_50

    End Sub
#End Region

#Region "Serialize/deserialize Thrift"
    'genera version for Thrift (generico ritorna oggetto "vuoto" colonne a null) 
    Public Sub FillStructThrift(ByRef pTARTVALIDStruct As Object)

        ' The target is Object, so each access is late-bound and needs Option Strict Off. A target
        ' lacking one of these members throws MissingMemberException partway through, with the
        ' earlier members already set.
        pTARTVALIDStruct.fldBrandShortCode = fldBrandShortCode

        pTARTVALIDStruct.fldVersionNr = fldVersionNr

        pTARTVALIDStruct.fldActionId = fldActionId

        pTARTVALIDStruct.fldStatus = fldStatus

        pTARTVALIDStruct.fldOriginalId = fldOriginalId

        pTARTVALIDStruct.fldReplaId = fldReplaId

        pTARTVALIDStruct.fldActionType = fldActionType

        pTARTVALIDStruct.fldDateTime = fldDateTime

        pTARTVALIDStruct.fldSectionGuid = fldSectionGuid


        pTARTVALIDStruct.fldUserID = fldUserID

        pTARTVALIDStruct.fldDummy_50 = fldDummy_50

    End Sub

    'riempi le proprietà dell'oggetto partendo da oggetto Thrift (generico) 
    Public Sub FillTypeThrift(ByVal pTARTVALIDStruct As Object)
        ' Late-bound reads are converted to each property's type on assignment. A missing member
        ' or a failed conversion stops partway, leaving the earlier properties of this object
        ' already overwritten.
        fldBrandShortCode = pTARTVALIDStruct.fldBrandShortCode

        fldVersionNr = pTARTVALIDStruct.fldVersionNr

        fldActionId = pTARTVALIDStruct.fldActionId

        fldStatus = pTARTVALIDStruct.fldStatus

        fldOriginalId = pTARTVALIDStruct.fldOriginalId

        fldReplaId = pTARTVALIDStruct.fldReplaId

        fldActionType = pTARTVALIDStruct.fldActionType

        fldDateTime = pTARTVALIDStruct.fldDateTime

        ' The guid is taken as it stands rather than parsed from text as in FillType, which
        ' matches the Guid value that FillStructThrift writes.
        fldSectionGuid = pTARTVALIDStruct.fldSectionGuid


        fldUserID = pTARTVALIDStruct.fldUserID

        fldDummy_50 = pTARTVALIDStruct.fldDummy_50

    End Sub

#End Region

#End Region 'methods


End Class

<System.SerializableAttribute()>
Public Class TARTVALIDCollBase
    Inherits System.Collections.ObjectModel.Collection(Of BriteVex.EXT.TARTVALIDExt)

#Region "Clone Shallow/deep"
    ''' <summary>
    ''' The copy has its own inner item list holding the same records, so adds and removes through
    ''' either collection are not seen by the other.
    ''' </summary>
    Public Overridable Function ShallowClone() As System.Collections.ObjectModel.Collection(Of BriteVex.EXT.TARTVALIDExt)
        Dim myNewObj As New BriteVex.EXT.TARTVALIDCollExt
        For Each singleObj2 As BriteVex.EXT.TARTVALIDExt In Me
            myNewObj.Add(singleObj2)
        Next
        Return myNewObj
    End Function

    ''' <summary>
    ''' Each record is copied through its own DeepClone, so no record is shared. The result is a
    ''' TARTVALIDCollExt, though the declared return type is the base Collection.
    ''' </summary>
    Public Overridable Function DeepClone() As System.Collections.ObjectModel.Collection(Of BriteVex.EXT.TARTVALIDExt)
        Dim myNewObj As New BriteVex.EXT.TARTVALIDCollExt

        Dim singleObj As BriteVex.EXT.TARTVALIDExt

        For Each singleObj2 As BriteVex.EXT.TARTVALIDExt In Me
            singleObj = New BriteVex.EXT.TARTVALIDExt()
            singleObj = singleObj2.DeepClone()
            myNewObj.Add(singleObj)
        Next

        Return myNewObj
    End Function
#End Region

#Region "Serialize/deserialize"
    Public Function Serialize() As String
        Dim SerializedReturn As String = String.Empty
        Dim tempStr As String = String.Empty

        Dim singleObj As BriteVex.EXT.TARTVALIDExt
        For Each singleObj In Me
            tempStr = singleObj.Serialize()
            ' Records use |@| inside and |#| between them, so a string field containing |#| would
            ' split its record in two on Deserialize.
            SerializedReturn += tempStr + "|#|"
        Next

        'remove last serparator
        If SerializedReturn.Length > 3 Then
            ' Any record adds more than three characters, so only an empty collection fails the
            ' check; it stays empty text instead of calling Remove with a negative length. Records
            ' X and Y give X|#|Y|#|, then X|#|Y.
            SerializedReturn = SerializedReturn.Remove(SerializedReturn.Length - 3)
        End If

        Return SerializedReturn
    End Function

    ''' <summary>
    ''' Appends to the existing items instead of replacing them. An empty input, the text of an
    ''' empty collection, adds no record.
    ''' Returning Me as TARTVALIDCollExt works only when this is one.
    ''' </summary>
    Public Function Deserialize(pString As String) As BriteVex.EXT.TARTVALIDCollExt

        If String.IsNullOrEmpty(pString) Then Return Me
        Dim arrayString() As String = Split(pString, "|#|")

        ' Each piece is parsed by a fresh record's Deserialize. A malformed piece throws there,
        ' after the earlier records have already been added.
        For Each singleString As String In arrayString
            Dim singleObj As New BriteVex.EXT.TARTVALIDExt
            singleObj.Deserialize(singleString)
            MyBase.Add(singleObj)
        Next

        Return Me
    End Function
#End Region

End Class

<System.SerializableAttribute()>
Public Class TARTVALIDCollObsBase
    Inherits System.Collections.ObjectModel.ObservableCollection(Of BriteVex.EXT.TARTVALIDExt)

#Region "Clone Shallow/deep"
    ''' <summary>
    ''' The copy is a new observable collection with no CollectionChanged handlers. It holds the
    ''' same record objects, so edits to a record show through both collections.
    ''' </summary>
    Public Overridable Function ShallowClone() As System.Collections.ObjectModel.ObservableCollection(Of BriteVex.EXT.TARTVALIDExt)
        Dim myNewObj As New BriteVex.EXT.TARTVALIDCollObsExt
        For Each singleObj2 As BriteVex.EXT.TARTVALIDExt In Me
            myNewObj.Add(singleObj2)
        Next
        Return myNewObj
    End Function

    ''' <summary>
    ''' Records are copied through their own DeepClone into a TARTVALIDCollObsExt, which is returned
    ''' typed as the base ObservableCollection.
    ''' </summary>
    Public Overridable Function DeepClone() As System.Collections.ObjectModel.ObservableCollection(Of BriteVex.EXT.TARTVALIDExt)
        Dim myNewObj As New BriteVex.EXT.TARTVALIDCollObsExt

        Dim singleObj As BriteVex.EXT.TARTVALIDExt

        For Each singleObj2 As BriteVex.EXT.TARTVALIDExt In Me
            singleObj = New BriteVex.EXT.TARTVALIDExt()
            singleObj = singleObj2.DeepClone()
            myNewObj.Add(singleObj)
        Next

        Return myNewObj
    End Function
#End Region

#Region "Serialize/deserialize"
    Public Function Serialize() As String
        Dim SerializedReturn As String = String.Empty
        Dim tempStr As String = String.Empty

        Dim singleObj As BriteVex.EXT.TARTVALIDExt
        For Each singleObj In Me
            tempStr = singleObj.Serialize()
            SerializedReturn += tempStr + "|#|"
        Next

        'remove last serparator
        If SerializedReturn.Length > 3 Then
            SerializedReturn = SerializedReturn.Remove(SerializedReturn.Length - 3)
        End If

        Return SerializedReturn
    End Function

    ''' <summary>
    ''' Appends to the existing items, returns at once on empty or Nothing input, and returns Me,
    ''' which must be a TARTVALIDCollObsExt for the conversion to succeed.
    ''' </summary>
    Public Function Deserialize(pString As String) As BriteVex.EXT.TARTVALIDCollObsExt

        If String.IsNullOrEmpty(pString) Then Return Me
        Dim arrayString() As String = Split(pString, "|#|")

        For Each singleString As String In arrayString
            Dim singleObj As New BriteVex.EXT.TARTVALIDExt
            singleObj.Deserialize(singleString)
            ' Each Add raises CollectionChanged once, so loading three records notifies listeners
            ' three times.
            MyBase.Add(singleObj)
        Next

        Return Me
    End Function
#End Region

End Class

End Namespace
