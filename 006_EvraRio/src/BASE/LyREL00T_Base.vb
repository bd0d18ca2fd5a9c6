' Base classes for two record types and their collections, plus an observable collection of a
' third element type, each able to clone itself and convert to and from a delimited text form. A
' record's Serialize joins its fields with "|@|", and its Deserialize splits on the same text and
' assigns the parts by position. Each collection's Serialize joins its elements' texts with "|#|",
' and its Deserialize splits on that and hands each part to a new element's Deserialize. Records
' also copy their fields to and from a matching struct type, or by late binding to any object with
' the same member names. Every property setter calls NotifyPropertyChanged with its own name, so
' clearing, cloning, filling and deserializing all raise change notifications field by field.
Imports System.Collections.ObjectModel
Imports WellaVan
Imports EvraRio.EXT
Imports EvraRio.STRUCT

Namespace BASE
#Region "TRELARTI"


#End Region

#Region "TRELARTIColl"

#End Region

#Region "TRELARTIColl"

#End Region

#Region "TRELCOMPA"

#End Region

#Region "TRELCOMPAColl"

#End Region

#Region "TRELCOMPACollObs"

    ''' <summary>
    ''' Observable collection of TRELCompaExt elements whose clones are built as
    ''' TRELCompaCollObsExt; its text form uses whatever field layout the element's own Serialize
    ''' and Deserialize use, only adding the "|#|" separator between elements.
    ''' </summary>
    <Serializable()>
    Public Class TRELCOMPACollObsBase
        Inherits ObservableCollection(Of TRELCompaExt)


        ''' <summary>
        ''' The clone is a new collection holding the same elements, without this collection's
        ''' handlers. Adding or removing through either one does not change the other.
        ''' </summary>
        Public Overridable Function ShallowClone() As ObservableCollection(Of TRELCompaExt)
            Dim pCollObs As New TRELCompaCollObsExt
            For Each pElementV As TRELCompaExt In Me
                pCollObs.Add(pElementV)
            Next
            Return pCollObs
        End Function

        ''' <summary>
        ''' The result holds whatever each element's DeepClone returns, in the same order, so it
        ''' shares no element references with this collection as long as that DeepClone returns new
        ''' instances.
        ''' </summary>
        Public Overridable Function DeepClone() As ObservableCollection(Of TRELCompaExt)
            Dim pCollObs As New TRELCompaCollObsExt
            Dim pElement As TRELCompaExt

            For Each pElementV As TRELCompaExt In Me
                pElement = New TRELCompaExt
                pElement = pElementV.DeepClone()
                pCollObs.Add(pElement)
            Next

            Return pCollObs
        End Function

        ''' <summary>
        ''' Elements are joined by "|#|" with no trailing separator: two elements serializing to "a"
        ''' and "b" build "a|#|b|#|", and removing the last three characters gives "a|#|b". An empty
        ''' collection never enters the loop and returns an empty string.
        ''' </summary>
        Public Function Serialize() As String
            Dim pOut As String = String.Empty
            Dim pOutFinal As String = String.Empty

            For Each pElementV As TRELCompaExt In Me
                pOut = pElementV.Serialize()
                pOutFinal = pOutFinal & pOut & "|#|"
            Next

            ' The length test keeps Remove from running on an empty result; a single element whose
            ' own text is empty leaves "|#|" as it is, since its length is exactly 3.
            If pOutFinal.Length > 3 Then
                pOutFinal = pOutFinal.Remove(pOutFinal.Length - 3)
            End If
            Return pOutFinal
        End Function

        ''' <summary>
        ''' Parts are appended to the current contents rather than replacing them, so clear the
        ''' collection first for a pure load. Returning Me as TRELCompaCollObsExt succeeds at run
        ''' time only when this instance is of that type.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As TRELCompaCollObsExt
            ' Empty text, as Serialize gives for an empty collection, adds no elements.
            If String.IsNullOrEmpty(pString) Then Return Me
            ' Binary comparison matches the separator exactly. Text with no "|#|" yields one part
            ' and so one element, while "a|#||#|b" yields three parts, the middle one empty, which
            ' is passed on as is.
            Dim pdis() As String = Split(pString, "|#|", , vbBinaryCompare)
            Dim pvar As TRELCompaExt

            For Each pvalue As String In pdis
                pvar = New TRELCompaExt
                pvar.Deserialize(pvalue)
                ' The add goes through ObservableCollection's insertion, so one CollectionChanged
                ' notification is raised per added element.
                MyBase.Add(pvar)
            Next
            Return Me
        End Function


    End Class

#End Region
#Region "TRELCONTABase"

    ''' <summary>
    ''' Record of seven fields (two Longs, an Integer and four strings) whose setters call
    ''' NotifyPropertyChanged from the base class. Its text form, struct copies and clones all visit
    ''' the fields in one fixed order: ContactId, PointerTable, PointerCd, PointerId, Tbl_CONTY_ID0,
    ''' Value, Dummy200.
    ''' </summary>
    <Serializable()>
    Public Class TRELCONTABase
        Inherits GLBTypeBase

        'fields
        Private pvContactId As Long
        Private pvPointerTable As String
        Private pvPointerCd As String
        Private pvPointerId As Long
        Private pvTbl_CONTY_ID0 As Integer
        Private pvValue As String
        Private pvDummy200 As String

        'properties

        Public Overridable Property fldContactId As Long
            Get
                Return pvContactId
            End Get
            Set(value As Long)
                pvContactId = value
                ' The notification is raised on every set, even when the new value equals the old
                ' one.
                NotifyPropertyChanged("fldContactId")
            End Set
        End Property

        Public Overridable Property fldPointerTable As String
            Get
                Return pvPointerTable
            End Get
            Set(value As String)
                pvPointerTable = value
                NotifyPropertyChanged("fldPointerTable")
            End Set
        End Property

        Public Overridable Property fldPointerCd As String
            Get
                Return pvPointerCd
            End Get
            Set(value As String)
                pvPointerCd = value
                NotifyPropertyChanged("fldPointerCd")
            End Set
        End Property

        Public Overridable Property fldPointerId As Long
            Get
                Return pvPointerId
            End Get
            Set(value As Long)
                pvPointerId = value
                NotifyPropertyChanged("fldPointerId")
            End Set
        End Property

        Public Overridable Property fldTbl_CONTY_ID0 As Integer
            Get
                Return pvTbl_CONTY_ID0
            End Get
            Set(value As Integer)
                pvTbl_CONTY_ID0 = value
                NotifyPropertyChanged("fldTbl_CONTY_ID0")
            End Set
        End Property

        Public Overridable Property fldValue As String
            Get
                Return pvValue
            End Get
            Set(value As String)
                pvValue = value
                NotifyPropertyChanged("fldValue")
            End Set
        End Property

        Public Overridable Property fldDummy200 As String
            Get
                Return pvDummy200
            End Get
            Set(value As String)
                pvDummy200 = value
                NotifyPropertyChanged("fldDummy200")
            End Set
        End Property

        ''' <summary>
        ''' Strings are reset to String.Empty rather than Nothing, and numbers to 0, so a cleared
        ''' record serializes as "0|@||@||@|0|@|0|@||@|". Each assignment goes through its setter
        ''' and raises its own notification.
        ''' </summary>
        Public Overrides Sub Clear()
            fldContactId = 0
            fldPointerTable = String.Empty
            fldPointerCd = String.Empty
            fldPointerId = 0
            fldTbl_CONTY_ID0 = 0
            fldValue = String.Empty
            fldDummy200 = String.Empty
        End Sub

        ''' <summary>
        ''' MemberwiseClone copies every field, including those declared in the base class, without
        ''' running the setters, so no notifications are raised. It returns Object, and converting
        ''' that to TRELContaExt succeeds only when this instance is a TRELContaExt or derives from
        ''' it.
        ''' </summary>
        Public Overridable Function ShallowClone() As TRELContaExt
            Return MemberwiseClone()
        End Function

        ''' <summary>
        ''' Builds a new TRELContaExt and copies the seven fields through their setters, so the copy
        ''' raises one notification per field. It is a TRELContaExt even when this instance is a
        ''' further subtype, and fields declared in the base class or in such a subtype are not
        ''' copied.
        ''' </summary>
        Public Overridable Function DeepClone() As TRELContaExt
            Dim pElement As New TRELContaExt

            pElement.fldContactId = fldContactId

            pElement.fldPointerTable = fldPointerTable

            pElement.fldPointerCd = fldPointerCd

            pElement.fldPointerId = fldPointerId

            pElement.fldTbl_CONTY_ID0 = fldTbl_CONTY_ID0

            pElement.fldValue = fldValue

            pElement.fldDummy200 = fldDummy200


            Return pElement
        End Function



        ''' <summary>
        ''' The seven fields are joined by "|@|". For ContactId 5, PointerTable "A", PointerCd "B",
        ''' PointerId 7, Tbl_CONTY_ID0 2, Value "x" and Dummy200 "", the result is
        ''' "5|@|A|@|B|@|7|@|2|@|x|@|". A string field that is Nothing is written as an empty value.
        ''' </summary>
        Public Overridable Function Serialize() As String
            Dim pOut As String = String.Empty
            pOut = pOut & fldContactId.ToString & "|@|"
            ' A round trip through Deserialize holds only while no string field contains "|@|",
            ' since such text would add parts and shift every later field by position.
            pOut = pOut & fldPointerTable & "|@|"
            pOut = pOut & fldPointerCd & "|@|"
            pOut = pOut & fldPointerId.ToString & "|@|"
            pOut = pOut & fldTbl_CONTY_ID0.ToString & "|@|"
            pOut = pOut & fldValue & "|@|"
            pOut = pOut & fldDummy200 & "|@|"

            ' Every field appends a separator, so the last three characters are always the
            ' trailing "|@|", and removing them cannot fail.
            pOut = pOut.Remove(pOut.Length - 3)

            Return pOut
        End Function

        ''' <summary>
        ''' Parts are read by position, so the text needs at least seven parts, as Serialize
        ''' produces. Fewer parts raise IndexOutOfRangeException, and extra parts are ignored.
        ''' Numeric fields take their parts through Visual Basic's implicit conversion: "7" becomes
        ''' 7, an empty or non-numeric part raises InvalidCastException, and a value beyond the
        ''' Integer range for Tbl_CONTY_ID0 raises OverflowException. Fields assigned before a
        ''' failure keep their new values.
        ''' </summary>
        Public Overridable Function Deserialize(ByVal pString As String) As TRELContaExt
            Dim pdis() As String = Split(pString, "|@|", , vbBinaryCompare)

            fldContactId = pdis(0)
            fldPointerTable = pdis(1)
            fldPointerCd = pdis(2)
            fldPointerId = pdis(3)
            fldTbl_CONTY_ID0 = pdis(4)
            fldValue = pdis(5)
            fldDummy200 = pdis(6)

            Return Me
        End Function

        ''' <summary>
        ''' Together with FillType this converts between the record and TRELCONTAStruct in both
        ''' directions, so a field added to one must be added to both methods to survive the round
        ''' trip.
        ''' </summary>
        Public Function FillStruct() As TRELCONTAStruct
            Dim pElement As New TRELCONTAStruct
            pElement.fldContactId = fldContactId
            pElement.fldPointerTable = fldPointerTable
            pElement.fldPointerCd = fldPointerCd
            pElement.fldPointerId = fldPointerId
            pElement.fldTbl_CONTY_ID0 = fldTbl_CONTY_ID0
            pElement.fldValue = fldValue
            pElement.fldDummy200 = fldDummy200

            Return pElement
        End Function

        ''' <summary>
        ''' Overwrites all seven fields through their setters, raising one notification per field.
        ''' </summary>
        Public Sub FillType(ByVal pTRELCONTAStruct As TRELCONTAStruct)
            fldContactId = pTRELCONTAStruct.fldContactId
            fldPointerTable = pTRELCONTAStruct.fldPointerTable
            fldPointerCd = pTRELCONTAStruct.fldPointerCd
            fldPointerId = pTRELCONTAStruct.fldPointerId
            fldTbl_CONTY_ID0 = pTRELCONTAStruct.fldTbl_CONTY_ID0
            fldValue = pTRELCONTAStruct.fldValue
            fldDummy200 = pTRELCONTAStruct.fldDummy200
        End Sub

        ''' <summary>
        ''' The parameter is typed Object, so each member assignment is late bound. The target can
        ''' be any object with writable members of these names, resolved at run time, and a missing
        ''' member raises MissingMemberException.
        ''' </summary>
        Public Sub FillStructThrift(ByRef pTRELCONTAStruct As Object)
            pTRELCONTAStruct.fldContactId = fldContactId
            pTRELCONTAStruct.fldPointerTable = fldPointerTable
            pTRELCONTAStruct.fldPointerCd = fldPointerCd
            pTRELCONTAStruct.fldPointerId = fldPointerId
            pTRELCONTAStruct.fldTbl_CONTY_ID0 = fldTbl_CONTY_ID0
            pTRELCONTAStruct.fldValue = fldValue
            pTRELCONTAStruct.fldDummy200 = fldDummy200
        End Sub

        ''' <summary>
        ''' The reverse late-bound copy reads each source member by name at run time and converts it
        ''' to the field's type on assignment. A source member holding text must therefore be
        ''' convertible, as in Deserialize.
        ''' </summary>
        Public Sub FillTypeThrift(ByVal pTRELCONTAStruct As Object)
            fldContactId = pTRELCONTAStruct.fldContactId
            fldPointerTable = pTRELCONTAStruct.fldPointerTable
            fldPointerCd = pTRELCONTAStruct.fldPointerCd
            fldPointerId = pTRELCONTAStruct.fldPointerId
            fldTbl_CONTY_ID0 = pTRELCONTAStruct.fldTbl_CONTY_ID0
            fldValue = pTRELCONTAStruct.fldValue
            fldDummy200 = pTRELCONTAStruct.fldDummy200
        End Sub

    End Class
#End Region
#Region "TRELCONTACollBase"

#End Region
#Region "TRELCONTACollBase"

    ''' <summary>
    ''' Plain collection of TRELContaExt without change notification. Its text form nests each
    ''' record's seven-part "|@|" text between "|#|" separators.
    ''' </summary>
    <Serializable()>
    Public Class TRELCONTACollBase
        Inherits Collection(Of TRELContaExt)
        ''' <summary>
        ''' The new TRELContaCollExt holds the same element references, so editing an element
        ''' through one collection shows in the other, while adding or removing an element does not.
        ''' </summary>
        Public Overridable Function ShallowClone() As Collection(Of TRELContaExt)
            Dim pColl As New TRELContaCollExt
            For Each pElementV As TRELContaExt In Me
                pColl.Add(pElementV)
            Next
            Return pColl
        End Function

        ''' <summary>
        ''' Each element is copied by its own DeepClone, which in TRELCONTABase builds a new record
        ''' field by field, so the result holds no elements shared with this collection.
        ''' </summary>
        Public Overridable Function DeepClone() As Collection(Of TRELContaExt)
            Dim pColl As New TRELContaCollExt
            Dim pElement As TRELContaExt

            For Each pElementV As TRELContaExt In Me
                pElement = New TRELContaExt
                pElement = pElementV.DeepClone()
                pColl.Add(pElement)
            Next

            Return pColl
        End Function

        ''' <summary>
        ''' For two records serializing to "1|@|A|@|B|@|2|@|3|@|x|@|" and
        ''' "4|@|C|@|D|@|5|@|6|@|y|@|", the result is those two texts joined by a single "|#|".
        ''' </summary>
        Public Function Serialize() As String
            Dim pOut As String = String.Empty
            Dim pOutFinal As String = String.Empty

            For Each pElementV As TRELContaExt In Me
                pOut = pElementV.Serialize()
                pOutFinal = pOutFinal & pOut & "|#|"
            Next

            If pOutFinal.Length > 3 Then
                pOutFinal = pOutFinal.Remove(pOutFinal.Length - 3)
            End If
            Return pOutFinal
        End Function

        ''' <summary>
        ''' Appends to the current contents. Each "|#|" part must itself be a full record text, or
        ''' the element's Deserialize raises an exception, leaving the elements added so far in
        ''' place.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As TRELContaCollExt
            If String.IsNullOrEmpty(pString) Then Return Me
            Dim pdis() As String = Split(pString, "|#|", , vbBinaryCompare)
            Dim pvar As TRELContaExt

            For Each pvalue As String In pdis
                pvar = New TRELContaExt
                pvar.Deserialize(pvalue)
                MyBase.Add(pvar)
            Next
            Return Me
        End Function


    End Class

#End Region
#Region "TRELCONTACollObsBase"

    ''' <summary>
    ''' Observable counterpart of TRELCONTACollBase with the same clone and text logic, so text from
    ''' either collection can be loaded by the other's Deserialize.
    ''' </summary>
    <Serializable()>
    Public Class TRELCONTACollObsBase

        Inherits ObservableCollection(Of TRELContaExt)


        ''' <summary>
        ''' The clone is a new list holding the same elements. Use DeepClone for independent
        ''' elements.
        ''' </summary>
        Public Overridable Function ShallowClone() As ObservableCollection(Of TRELContaExt)
            Dim pCollObs As New TRELContaCollObsExt
            For Each pElementV As TRELContaExt In Me
                pCollObs.Add(pElementV)
            Next
            Return pCollObs
        End Function

        ''' <summary>
        ''' The copies are added to a fresh collection, so its CollectionChanged events reach none
        ''' of this collection's subscribers.
        ''' </summary>
        Public Overridable Function DeepClone() As ObservableCollection(Of TRELContaExt)
            Dim pCollObs As New TRELContaCollObsExt
            Dim pElement As TRELContaExt

            For Each pElementV As TRELContaExt In Me
                pElement = New TRELContaExt
                pElement = pElementV.DeepClone()
                pCollObs.Add(pElement)
            Next

            Return pCollObs
        End Function

        ''' <summary>
        ''' An empty collection gives an empty string, and one record gives that record's text with
        ''' no "|#|" at all.
        ''' </summary>
        Public Function Serialize() As String
            Dim pOut As String = String.Empty
            Dim pOutFinal As String = String.Empty

            For Each pElementV As TRELContaExt In Me
                pOut = pElementV.Serialize()
                pOutFinal = pOutFinal & pOut & "|#|"
            Next

            If pOutFinal.Length > 3 Then
                pOutFinal = pOutFinal.Remove(pOutFinal.Length - 3)
            End If
            Return pOutFinal
        End Function

        ''' <summary>
        ''' An empty or Nothing string returns the collection unchanged. Otherwise each part becomes
        ''' a new record, in order, with one CollectionChanged notification per part.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As TRELContaCollObsExt
            If String.IsNullOrEmpty(pString) Then Return Me
            Dim pdis() As String = Split(pString, "|#|", , vbBinaryCompare)
            Dim pvar As TRELContaExt

            For Each pvalue As String In pdis
                pvar = New TRELContaExt
                pvar.Deserialize(pvalue)
                MyBase.Add(pvar)
            Next
            Return Me
        End Function


    End Class

#End Region
#Region "TRELCONTYBase"

    ''' <summary>
    ''' Record of six fields (an Integer, two Shorts and three strings) with the same notification,
    ''' clearing, cloning, text and struct conversions as TRELCONTABase. The fields are visited in
    ''' the order Id, TrCd, Description, Reserved, Selectable, Dummy20.
    ''' </summary>
    <Serializable()>
    Public Class TRELCONTYBase
        Inherits GLBTypeBase

        'fields
        Private pvId As Integer
        Private pvTrCd As String
        Private pvDescription As String
        Private pvReserved As Short
        Private pvSelectable As Short
        Private pvDummy20 As String

        'properties

        Public Overridable Property fldId As Integer
            Get
                Return pvId
            End Get
            Set(value As Integer)
                pvId = value
                NotifyPropertyChanged("fldId")
            End Set
        End Property

        Public Overridable Property fldTrCd As String
            Get
                Return pvTrCd
            End Get
            Set(value As String)
                pvTrCd = value
                NotifyPropertyChanged("fldTrCd")
            End Set
        End Property

        Public Overridable Property fldDescription As String
            Get
                Return pvDescription
            End Get
            Set(value As String)
                pvDescription = value
                NotifyPropertyChanged("fldDescription")
            End Set
        End Property

        Public Overridable Property fldReserved As Short
            Get
                Return pvReserved
            End Get
            Set(value As Short)
                pvReserved = value
                NotifyPropertyChanged("fldReserved")
            End Set
        End Property

        Public Overridable Property fldSelectable As Short
            Get
                Return pvSelectable
            End Get
            Set(value As Short)
                pvSelectable = value
                NotifyPropertyChanged("fldSelectable")
            End Set
        End Property

        Public Overridable Property fldDummy20 As String
            Get
                Return pvDummy20
            End Get
            Set(value As String)
                pvDummy20 = value
                NotifyPropertyChanged("fldDummy20")
            End Set
        End Property

        ''' <summary>
        ''' A cleared record serializes as "0|@||@||@|0|@|0|@|".
        ''' </summary>
        Public Overrides Sub Clear()
            fldId = 0
            fldTrCd = String.Empty
            fldDescription = String.Empty
            fldReserved = 0
            fldSelectable = 0
            fldDummy20 = String.Empty
        End Sub

        ''' <summary>
        ''' No setters run here, and converting the Object result needs this instance to be a
        ''' TRELContyExt or to derive from it.
        ''' </summary>
        Public Overridable Function ShallowClone() As TRELContyExt
            Return MemberwiseClone()
        End Function

        ''' <summary>
        ''' The copy raises one notification per field and contains only these six fields, always as
        ''' a TRELContyExt.
        ''' </summary>
        Public Overridable Function DeepClone() As TRELContyExt
            Dim pElement As New TRELContyExt

            pElement.fldId = fldId

            pElement.fldTrCd = fldTrCd

            pElement.fldDescription = fldDescription

            pElement.fldReserved = fldReserved

            pElement.fldSelectable = fldSelectable

            pElement.fldDummy20 = fldDummy20


            Return pElement
        End Function



        ''' <summary>
        ''' For Id 3, TrCd "T", Description "D", Reserved 0, Selectable 1 and Dummy20 "", the result
        ''' is "3|@|T|@|D|@|0|@|1|@|". A string field that is Nothing is written as empty.
        ''' </summary>
        Public Overridable Function Serialize() As String
            Dim pOut As String = String.Empty
            pOut = pOut & fldId.ToString & "|@|"
            pOut = pOut & fldTrCd & "|@|"
            pOut = pOut & fldDescription & "|@|"
            pOut = pOut & fldReserved.ToString & "|@|"
            pOut = pOut & fldSelectable.ToString & "|@|"
            pOut = pOut & fldDummy20 & "|@|"

            ' Six separators are always appended, so removing three characters drops only the last
            ' one.
            pOut = pOut.Remove(pOut.Length - 3)

            Return pOut
        End Function

        ''' <summary>
        ''' The text needs at least six parts. fldReserved and fldSelectable are Short, so a part
        ''' such as "40000" exceeds 32767 and raises OverflowException, while "1" becomes 1 and
        ''' "abc" raises InvalidCastException.
        ''' </summary>
        Public Overridable Function Deserialize(ByVal pString As String) As TRELContyExt
            Dim pdis() As String = Split(pString, "|@|", , vbBinaryCompare)

            fldId = pdis(0)
            fldTrCd = pdis(1)
            fldDescription = pdis(2)
            fldReserved = pdis(3)
            fldSelectable = pdis(4)
            fldDummy20 = pdis(5)

            Return Me
        End Function

        ''' <summary>
        ''' Pairs with FillType, so both methods must list the same six fields.
        ''' </summary>
        Public Function FillStruct() As TRELCONTYStruct
            Dim pElement As New TRELCONTYStruct
            pElement.fldId = fldId
            pElement.fldTrCd = fldTrCd
            pElement.fldDescription = fldDescription
            pElement.fldReserved = fldReserved
            pElement.fldSelectable = fldSelectable
            pElement.fldDummy20 = fldDummy20

            Return pElement
        End Function

        Public Sub FillType(ByVal pTRELCONTYStruct As TRELCONTYStruct)
            fldId = pTRELCONTYStruct.fldId
            fldTrCd = pTRELCONTYStruct.fldTrCd
            fldDescription = pTRELCONTYStruct.fldDescription
            fldReserved = pTRELCONTYStruct.fldReserved
            fldSelectable = pTRELCONTYStruct.fldSelectable
            fldDummy20 = pTRELCONTYStruct.fldDummy20
        End Sub

        ''' <summary>
        ''' Late bound like TRELCONTABase.FillStructThrift: members are found by name at run time,
        ''' and a missing one raises MissingMemberException.
        ''' </summary>
        Public Sub FillStructThrift(ByRef pTRELCONTYStruct As Object)
            pTRELCONTYStruct.fldId = fldId
            pTRELCONTYStruct.fldTrCd = fldTrCd
            pTRELCONTYStruct.fldDescription = fldDescription
            pTRELCONTYStruct.fldReserved = fldReserved
            pTRELCONTYStruct.fldSelectable = fldSelectable
            pTRELCONTYStruct.fldDummy20 = fldDummy20
        End Sub

        ''' <summary>
        ''' Each source member is converted to the field's type on assignment, so a Short field
        ''' rejects values outside -32768 to 32767.
        ''' </summary>
        Public Sub FillTypeThrift(ByVal pTRELCONTYStruct As Object)
            fldId = pTRELCONTYStruct.fldId
            fldTrCd = pTRELCONTYStruct.fldTrCd
            fldDescription = pTRELCONTYStruct.fldDescription
            fldReserved = pTRELCONTYStruct.fldReserved
            fldSelectable = pTRELCONTYStruct.fldSelectable
            fldDummy20 = pTRELCONTYStruct.fldDummy20
        End Sub

    End Class
#End Region
#Region "TRELCONTYCollBase"

    ''' <summary>
    ''' For records "3|@|T|@|D|@|0|@|1|@|" and "4|@|U|@|E|@|0|@|0|@|", Serialize joins them with
    ''' "|#|", and Deserialize of that text appends two records.
    ''' </summary>
    <Serializable()>
    Public Class TRELCONTYCollBase
        Inherits Collection(Of TRELContyExt)
        Public Overridable Function ShallowClone() As Collection(Of TRELContyExt)
            Dim pColl As New TRELContyCollExt
            For Each pElementV As TRELContyExt In Me
                pColl.Add(pElementV)
            Next
            Return pColl
        End Function

        ''' <summary>
        ''' Each element is copied by its own DeepClone, so editing a copy leaves this collection's
        ''' records unchanged.
        ''' </summary>
        Public Overridable Function DeepClone() As Collection(Of TRELContyExt)
            Dim pColl As New TRELContyCollExt
            Dim pElement As TRELContyExt

            For Each pElementV As TRELContyExt In Me
                pElement = New TRELContyExt
                pElement = pElementV.DeepClone()
                pColl.Add(pElement)
            Next

            Return pColl
        End Function

        Public Function Serialize() As String
            Dim pOut As String = String.Empty
            Dim pOutFinal As String = String.Empty

            For Each pElementV As TRELContyExt In Me
                pOut = pElementV.Serialize()
                pOutFinal = pOutFinal & pOut & "|#|"
            Next

            If pOutFinal.Length > 3 Then
                pOutFinal = pOutFinal.Remove(pOutFinal.Length - 3)
            End If
            Return pOutFinal
        End Function

        ''' <summary>
        ''' Appends to the current contents, and each part must hold at least six "|@|" parts.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As TRELContyCollExt
            If String.IsNullOrEmpty(pString) Then Return Me
            Dim pdis() As String = Split(pString, "|#|", , vbBinaryCompare)
            Dim pvar As TRELContyExt

            For Each pvalue As String In pdis
                pvar = New TRELContyExt
                pvar.Deserialize(pvalue)
                MyBase.Add(pvar)
            Next
            Return Me
        End Function


    End Class

#End Region
#Region "TRELCONTYCollObsBase"

    ''' <summary>
    ''' Observable counterpart of TRELCONTYCollBase with the same text format, so text from either
    ''' collection loads into the other.
    ''' </summary>
    <Serializable()>
    Public Class TRELCONTYCollObsBase

        Inherits ObservableCollection(Of TRELContyExt)


        Public Overridable Function ShallowClone() As ObservableCollection(Of TRELContyExt)
            Dim pCollObs As New TRELContyCollObsExt
            For Each pElementV As TRELContyExt In Me
                pCollObs.Add(pElementV)
            Next
            Return pCollObs
        End Function

        ''' <summary>
        ''' The copies are added to a fresh collection, so none of this collection's subscribers are
        ''' notified.
        ''' </summary>
        Public Overridable Function DeepClone() As ObservableCollection(Of TRELContyExt)
            Dim pCollObs As New TRELContyCollObsExt
            Dim pElement As TRELContyExt

            For Each pElementV As TRELContyExt In Me
                pElement = New TRELContyExt
                pElement = pElementV.DeepClone()
                pCollObs.Add(pElement)
            Next

            Return pCollObs
        End Function

        ''' <summary>
        ''' Empty gives an empty string, and a single record gives its text without any "|#|".
        ''' </summary>
        Public Function Serialize() As String
            Dim pOut As String = String.Empty
            Dim pOutFinal As String = String.Empty

            For Each pElementV As TRELContyExt In Me
                pOut = pElementV.Serialize()
                pOutFinal = pOutFinal & pOut & "|#|"
            Next

            If pOutFinal.Length > 3 Then
                pOutFinal = pOutFinal.Remove(pOutFinal.Length - 3)
            End If
            Return pOutFinal
        End Function

        ''' <summary>
        ''' An empty or Nothing string leaves the collection unchanged. Otherwise each part is
        ''' appended in order, raising one CollectionChanged notification per record.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As TRELContyCollObsExt
            If String.IsNullOrEmpty(pString) Then Return Me
            Dim pdis() As String = Split(pString, "|#|", , vbBinaryCompare)
            Dim pvar As TRELContyExt

            For Each pvalue As String In pdis
                pvar = New TRELContyExt
                pvar.Deserialize(pvalue)
                MyBase.Add(pvar)
            Next
            Return Me
        End Function


    End Class

#End Region
End Namespace
