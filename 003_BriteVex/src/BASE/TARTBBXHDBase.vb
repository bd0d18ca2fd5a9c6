' Defines a record made of an Int16 Id, a name, a file path and a text field, with a plain list of
' it. Setters notify by property name. Items are written as "|@|"-joined text and lists as
' "|#|"-joined item texts, and they are read back by splitting in the reverse order. The Id is the
' only non-text field and is converted to and from decimal text.
Namespace BASE
<System.Serializable()> _
Public Class TARTBBXHDBase
    Inherits WellaVan.GLBTypeBase

#Region " ** TARTBBXHD Public Properties ** "

    ''' <summary>
    ''' Int16 limits the Id to the range -32768 to 32767, and that range applies when the Id is read
    ''' back from text.
    ''' </summary>
    Private pvBlackBoxId As Int16
    Public Overridable Property fldBlackBoxId() As Int16
        Get
            Return pvBlackBoxId
        End Get
        Set(ByVal Value As Int16)
            pvBlackBoxId = Value
            NotifyPropertyChanged("fldBlackBoxId")
        End Set
    End Property

    Private pvName As String
    Public Overridable Property fldName() As String
        Get
            Return pvName
        End Get
        Set(ByVal Value As String)
            pvName = Value
            NotifyPropertyChanged("fldName")
        End Set
    End Property

    Private pvFilePath As String
    Public Overridable Property fldFilePath() As String
        Get
            Return pvFilePath
        End Get
        Set(ByVal Value As String)
            pvFilePath = Value
            NotifyPropertyChanged("fldFilePath")
        End Set
    End Property

    Private pvDummy100 As String
    Public Overridable Property fldDummy100() As String
        Get
            Return pvDummy100
        End Get
        Set(ByVal Value As String)
            pvDummy100 = Value
            NotifyPropertyChanged("fldDummy100")
        End Set
    End Property


#End Region

#Region " ** TARTBBXHD Public Methods ** "

    Public Overrides Sub Clear()
        ' A cleared record serializes as "0|@||@||@|", because the Id is written as "0" and the
        ' three text fields as empty text.
        fldBlackBoxId = 0
        fldName = String.Empty
        fldFilePath = String.Empty
        fldDummy100 = String.Empty
    End Sub

    ''' <summary>
    ''' The conversion succeeds only when this instance is a TARTBBXHDExt or derives from it. The
    ''' Int16 and string fields cannot be changed through either object afterwards.
    ''' </summary>
    Public Overridable Function ShallowClone() As BriteVex.EXT.TARTBBXHDExt
        Return Me.MemberwiseClone
    End Function

    ''' <summary>
    ''' Copies only these four fields into a new TARTBBXHDExt through its setters, so no other state
    ''' of this instance is carried over.
    ''' </summary>
    Public Overridable Function DeepClone() As BriteVex.EXT.TARTBBXHDExt

        Dim lvTARTBBXHD As New BriteVex.EXT.TARTBBXHDExt()
        lvTARTBBXHD.fldBlackBoxId = fldBlackBoxId
        lvTARTBBXHD.fldName = fldName
        lvTARTBBXHD.fldFilePath = fldFilePath
        lvTARTBBXHD.fldDummy100 = fldDummy100
        Return lvTARTBBXHD

    End Function

    ''' <summary>
    ''' The Id is written as decimal text, so 7, "N", "P", "" gives "7|@|N|@|P|@|". A Nothing
    ''' fldName, fldFilePath or fldDummy100 is written as empty text. A path that contains "|@|"
    ''' shifts the fields when read back.
    ''' </summary>
    Public Overridable Function Serialize() As String
        Dim lvString As String = String.Empty
        lvString &= fldBlackBoxId.ToString & "|@|"
        lvString &= fldName & "|@|"
        lvString &= fldFilePath & "|@|"
        lvString &= fldDummy100 & "|@|"
        ' The Id text is at least one character, so the string always has more than three
        ' characters and the cut cannot fail.
        lvString = lvString.Remove(lvString.Length - 3)

        Return lvString

    End Function

    ''' <summary>
    ''' The text must split into at least four parts, and extra parts are ignored. Fewer parts throw
    ''' an IndexOutOfRangeException after the earlier fields have been set.
    ''' </summary>
    Public Overridable Function Deserialize(ByVal pString As String) As BriteVex.EXT.TARTBBXHDExt

        Dim lvValues() As String

        lvValues = Split(pString, "|@|")

        ' The Id is assigned first, so when its conversion fails no field has changed yet. Text
        ' outside the Int16 range, such as "40000", throws an OverflowException, and empty or
        ' non-numeric text throws an InvalidCastException.
        fldBlackBoxId = lvValues(0)
        fldName = lvValues(1)
        fldFilePath = lvValues(2)
        fldDummy100 = lvValues(3)

        Return Me

    End Function

    ''' <summary>
    ''' The four current values are copied into a new TARTBBXHDStruct.
    ''' </summary>
    Public Function FillStruct() As BriteVex.STRUCT.TARTBBXHDStruct
        Dim lvTARTBBXHDStruct As New BriteVex.STRUCT.TARTBBXHDStruct
        lvTARTBBXHDStruct.fldBlackBoxId = fldBlackBoxId
        lvTARTBBXHDStruct.fldName = fldName
        lvTARTBBXHDStruct.fldFilePath = fldFilePath
        lvTARTBBXHDStruct.fldDummy100 = fldDummy100
        Return lvTARTBBXHDStruct
    End Function

    ''' <summary>
    ''' Overwrites all four fields from the argument through the setters, raising one notification
    ''' per field.
    ''' </summary>
    Public Sub FillType(ByVal pTARTBBXHDStruct As BriteVex.STRUCT.TARTBBXHDStruct)
        fldBlackBoxId = pTARTBBXHDStruct.fldBlackBoxId
        fldName = pTARTBBXHDStruct.fldName
        fldFilePath = pTARTBBXHDStruct.fldFilePath
        fldDummy100 = pTARTBBXHDStruct.fldDummy100
    End Sub

    Public Sub FillStructThrift(ByRef pTARTBBXHDStruct As Object)
        ' Late-bound writes: each target member must exist under this exact name, or a
        ' MissingMemberException is thrown at run time, and the Int16 is converted to the target
        ' member's type.
        pTARTBBXHDStruct.fldBlackBoxId = fldBlackBoxId
        pTARTBBXHDStruct.fldName = fldName
        pTARTBBXHDStruct.fldFilePath = fldFilePath
        pTARTBBXHDStruct.fldDummy100 = fldDummy100
    End Sub

    Public Sub FillTypeThrift(ByVal pTARTBBXHDStruct As Object)
        ' The late-bound value is converted to Int16 on assignment, so a source value outside the
        ' Int16 range throws an OverflowException before the other fields are set.
        fldBlackBoxId = pTARTBBXHDStruct.fldBlackBoxId
        fldName = pTARTBBXHDStruct.fldName
        fldFilePath = pTARTBBXHDStruct.fldFilePath
        fldDummy100 = pTARTBBXHDStruct.fldDummy100
    End Sub

#End Region

End Class

<System.Serializable()> _
Public Class TARTBBXHDCollBase : Inherits System.Collections.ObjectModel.Collection(Of BriteVex.EXT.TARTBBXHDExt)

#Region " ** TARTBBXHDCollBase Public Methods ** "

    ''' <summary>
    ''' The copy has its own item list holding the same items, so adding or removing through either
    ''' collection leaves the other unchanged.
    ''' </summary>
    Public Overridable Function ShallowClone() As System.Collections.ObjectModel.Collection(Of BriteVex.EXT.TARTBBXHDExt)
        ' The copy is a TARTBBXHDCollExt holding the same item objects as this collection.
        Dim lvCollection As New BriteVex.EXT.TARTBBXHDCollExt
        For Each lvEntity As BriteVex.EXT.TARTBBXHDExt In Me
            lvCollection.Add(lvEntity)
        Next
        Return lvCollection
    End Function

    Public Overridable Function DeepClone() As System.Collections.ObjectModel.Collection(Of BriteVex.EXT.TARTBBXHDExt)

        Dim lvCollection As New BriteVex.EXT.TARTBBXHDCollExt

        ' Each item goes through its DeepClone, so the copy holds new objects. Every item must be
        ' non-Nothing.
        For Each lvEntity As BriteVex.EXT.TARTBBXHDExt In Me
            Dim lvClone As New BriteVex.EXT.TARTBBXHDExt
            lvClone = lvEntity.DeepClone
            lvCollection.Add(lvClone)
        Next

        Return lvCollection

    End Function

    Public Function Serialize() As String

        Dim lvString As String = String.Empty
        Dim lvListaString As String = String.Empty

        For Each lvEntity As BriteVex.EXT.TARTBBXHDExt In Me
            lvString = lvEntity.Serialize
            ' Each item text is followed by "|#|". For example, items "7|@|N|@|P|@|" and
            ' "8|@|M|@|Q|@|" give "7|@|N|@|P|@||#|8|@|M|@|Q|@|" after the cut.
            lvListaString &= lvString & "|#|"
        Next

        ' Only an empty collection leaves the text short enough to skip the cut, and it returns an
        ' empty string.
        If lvListaString.Length > 3 Then
            lvListaString = lvListaString.Remove(lvListaString.Length - 3)
        End If

        Return lvListaString

    End Function

    ''' <summary>
    ''' Appends without clearing. An empty string adds no item.
    ''' </summary>
    Public Function Deserialize(ByVal pString As String) As BriteVex.EXT.TARTBBXHDCollExt

        If String.IsNullOrEmpty(pString) Then Return Me
        Dim lvStrArray() As String
        Dim lvEntity As BriteVex.EXT.TARTBBXHDExt

        ' Each part is parsed as one item. A part whose Id fails to convert throws after the
        ' earlier parts have been added.
        lvStrArray = Split(pString, "|#|")
        For Each lvString In lvStrArray
            lvEntity = New BriteVex.EXT.TARTBBXHDExt
            lvEntity.Deserialize(lvString)
            Me.Add(lvEntity)
        Next

        ' Converting Me to TARTBBXHDCollExt works only when this collection is one.
        Return Me

    End Function

#End Region

End Class

End Namespace
