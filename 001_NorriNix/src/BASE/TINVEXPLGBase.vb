' Holds one record of eight values as change-notifying properties and converts it to and from
' several forms: clones, a delimited text line, a typed struct, and any object with same-named
' members through late binding. Every property setter stores its value and then calls the
' inherited NotifyPropertyChanged with its own name, so Clear, DeepClone, Deserialize and both
' fill-into-this methods raise one notification per field. Serialize joins the fields with "|@|"
' and Deserialize splits on it in the same fixed order, so the two must be changed together. The
' two collection classes, one plain and one observable, hold TINVEXPLGExt records, clone them item
' by item, join record texts with "|#|" and rebuild each record through the single-record
' Deserialize.
Imports NorriNix.EXT
Imports NorriNix.STRUCT
Imports WellaVan

Namespace BASE
    ''' <summary>
    ''' Base of TINVEXPLGExt: ShallowClone and Deserialize cast this instance to that type, so on an
    ''' instance whose run-time type is not TINVEXPLGExt or derived from it they throw
    ''' InvalidCastException.
    ''' </summary>
    <Serializable> _
    Public Class TINVEXPLGBase
        Inherits GLBTypeBase
#Region "Field Names"
        ''' <summary>
        ''' The methods below reach these fields only through the properties, except ShallowClone,
        ''' whose MemberwiseClone copies them directly and raises no notifications.
        ''' </summary>
        Private pvArtBrandShortCode As String
        Private pvVersion As Integer
        Private pvTBL_INVPRGRP_ID As Long
        Private pvRegionCode As String
        Private pvState As Short
        Private pvTBL_CURCD00 As String
        Private pvDateTimeChange As DateTime
        Private pvDummy20 As String
#End Region

#Region "Properties"
        ''' <summary>
        ''' Every property follows this pattern: the setter notifies even when the new value equals
        ''' the old one, so a notification does not prove the value really changed.
        ''' </summary>
        Public Overridable Property fldArtBrandShortCode() As String
            Get
                Return pvArtBrandShortCode
            End Get
            Set(ByVal value As String)
                pvArtBrandShortCode = value
                NotifyPropertyChanged("fldArtBrandShortCode")
            End Set
        End Property

        Public Overridable Property fldVersion() As Integer
            Get
                Return pvVersion
            End Get
            Set(ByVal value As Integer)
                pvVersion = value
                NotifyPropertyChanged("fldVersion")
            End Set
        End Property

        Public Overridable Property fldTBL_INVPRGRP_ID() As Long
            Get
                Return pvTBL_INVPRGRP_ID
            End Get
            Set(ByVal value As Long)
                pvTBL_INVPRGRP_ID = value
                NotifyPropertyChanged("fldTBL_INVPRGRP_ID")
            End Set
        End Property

        Public Overridable Property fldRegionCode() As String
            Get
                Return pvRegionCode
            End Get
            Set(ByVal value As String)
                pvRegionCode = value
                NotifyPropertyChanged("fldRegionCode")
            End Set
        End Property

        Public Overridable Property fldState() As Short
            Get
                Return pvState
            End Get
            Set(ByVal value As Short)
                pvState = value
                NotifyPropertyChanged("fldState")
            End Set
        End Property

        Public Overridable Property fldTBL_CURCD00() As String
            Get
                Return pvTBL_CURCD00
            End Get
            Set(ByVal value As String)
                pvTBL_CURCD00 = value
                NotifyPropertyChanged("fldTBL_CURCD00")
            End Set
        End Property

        Public Overridable Property fldDateTimeChange() As DateTime
            Get
                Return pvDateTimeChange
            End Get
            Set(ByVal value As DateTime)
                pvDateTimeChange = value
                NotifyPropertyChanged("fldDateTimeChange")
            End Set
        End Property

        Public Overridable Property fldDummy20() As String
            Get
                Return pvDummy20
            End Get
            Set(ByVal value As String)
                pvDummy20 = value
                NotifyPropertyChanged("fldDummy20")
            End Set
        End Property
#End Region

#Region "Methods"
        ''' <summary>
        ''' Strings are reset to String.Empty, not Nothing. Nothing on the value fields gives 0 for
        ''' the numbers and DateTime.MinValue for the date. Each assignment raises its own
        ''' notification, eight in all.
        ''' </summary>
        Public Overrides Sub Clear()
            fldArtBrandShortCode = String.Empty
            fldVersion = Nothing
            fldTBL_INVPRGRP_ID = Nothing
            fldRegionCode = String.Empty
            fldState = Nothing
            fldTBL_CURCD00 = String.Empty
            fldDateTimeChange = Nothing
            fldDummy20 = String.Empty
        End Sub

        ''' <summary>
        ''' MemberwiseClone copies every field of this object, including those declared in
        ''' GLBTypeBase; the copy shares the string instances, which is harmless because strings are
        ''' immutable.
        ''' </summary>
        Public Overridable Function ShallowClone() As TINVEXPLGExt
            Return CType(Me.MemberwiseClone(), TINVEXPLGExt)
        End Function

        ''' <summary>
        ''' Fills a fresh TINVEXPLGExt through its setters, so the copy raises eight notifications,
        ''' and state held in GLBTypeBase on this object is not carried over.
        ''' </summary>
        Public Overridable Function DeepClone() As TINVEXPLGExt
            Dim mTINVEXPLGExt As New TINVEXPLGExt
            With mTINVEXPLGExt
                .fldArtBrandShortCode = Me.fldArtBrandShortCode
                .fldVersion = Me.fldVersion
                .fldTBL_INVPRGRP_ID = Me.fldTBL_INVPRGRP_ID
                .fldRegionCode = Me.fldRegionCode
                .fldState = Me.fldState
                .fldTBL_CURCD00 = Me.fldTBL_CURCD00
                .fldDateTimeChange = Me.fldDateTimeChange
                .fldDummy20 = Me.fldDummy20
            End With
            Return mTINVEXPLGExt
        End Function

        ''' <summary>
        ''' Field order here must match the indexes read in Deserialize. Example: code "AB", version
        ''' 3, group id 17, region "R1", state 1, code "C", a date and empty dummy text give
        ''' "AB|@|3|@|17|@|R1|@|1|@|C|@|&lt;date text&gt;|@|" once the last separator is removed, so
        ''' the empty last field still has its slot.
        ''' </summary>
        Public Overridable Function Serialize() As String
            Dim mTINVEXPLGstring As String = String.Empty
            ' A string field left as Nothing is written as empty text. Text containing "|@|" or
            ' "|#|" would split into extra parts when it is read back.
            mTINVEXPLGstring &= Me.fldArtBrandShortCode & "|@|"
            mTINVEXPLGstring &= Me.fldVersion.ToString & "|@|"
            mTINVEXPLGstring &= Me.fldTBL_INVPRGRP_ID.ToString & "|@|"
            mTINVEXPLGstring &= Me.fldRegionCode & "|@|"
            mTINVEXPLGstring &= Me.fldState.ToString & "|@|"
            mTINVEXPLGstring &= Me.fldTBL_CURCD00 & "|@|"
            ' DateTime.ToString uses the current culture's general format, which keeps whole
            ' seconds only, so fractional seconds and the DateTime Kind are lost on a round trip;
            ' Deserialize parses with the current culture too, so text written under one culture
            ' may not read back under another.
            mTINVEXPLGstring &= Me.fldDateTimeChange.ToString & "|@|"
            mTINVEXPLGstring &= Me.fldDummy20 & "|@|"
            ' Removes the last three characters, the "|@|" added after the final field, leaving
            ' seven separators for eight fields so that Split returns eight parts.
            mTINVEXPLGstring = mTINVEXPLGstring.Remove(mTINVEXPLGstring.Length - 3)
            Return mTINVEXPLGstring
        End Function


        ''' <summary>
        ''' Overwrites this instance field by field and returns it instead of building a new object.
        ''' The text needs at least eight "|@|"-separated parts; with fewer,
        ''' IndexOutOfRangeException is thrown after the earlier fields have already been changed,
        ''' and parts beyond the eighth are ignored.
        ''' </summary>
        Public Overridable Function Deserialize(ByVal pString As String) As TINVEXPLGExt
            Dim mList As String() = Split(pString, "|@|")

            Me.fldArtBrandShortCode = mList(0)
            ' Converting text with CType throws when the part is empty or not a number that fits
            ' the type, again leaving the fields before it already assigned.
            Me.fldVersion = CType(mList(1), Integer)
            Me.fldTBL_INVPRGRP_ID = CType(mList(2), Long)
            Me.fldRegionCode = mList(3)
            Me.fldState = CType(mList(4), Short)
            Me.fldTBL_CURCD00 = mList(5)
            Me.fldDateTimeChange = CType(mList(6), DateTime)
            Me.fldDummy20 = mList(7)


            ' The same cast as ShallowClone: it succeeds only when this instance is a
            ' TINVEXPLGExt.
            Return CType(Me, TINVEXPLGExt)

        End Function

        ''' <summary>
        ''' Reads each property once and sets the same-named member of a new TINVEXPLGStruct; only
        ''' getters run, so no notification is raised.
        ''' </summary>
        Public Function FillStruct() As TINVEXPLGStruct
            Return New TINVEXPLGStruct() With {.fldArtBrandShortCode = Me.fldArtBrandShortCode, _
                                                 .fldVersion = Me.fldVersion, _
                                                 .fldTBL_INVPRGRP_ID = Me.fldTBL_INVPRGRP_ID, _
                                                 .fldRegionCode = Me.fldRegionCode, _
                                                 .fldState = Me.fldState, _
                                                 .fldTBL_CURCD00 = Me.fldTBL_CURCD00, _
                                                 .fldDateTimeChange = Me.fldDateTimeChange, _
                                                 .fldDummy20 = Me.fldDummy20}
        End Function

        ''' <summary>
        ''' Reverse of FillStruct: all eight writes go through setters, so eight notifications are
        ''' raised even for unchanged values.
        ''' </summary>
        Public Sub FillType(ByVal pTINVEXPLGStruct As TINVEXPLGStruct)
            Me.fldArtBrandShortCode = pTINVEXPLGStruct.fldArtBrandShortCode
            Me.fldVersion = pTINVEXPLGStruct.fldVersion
            Me.fldTBL_INVPRGRP_ID = pTINVEXPLGStruct.fldTBL_INVPRGRP_ID
            Me.fldRegionCode = pTINVEXPLGStruct.fldRegionCode
            Me.fldState = pTINVEXPLGStruct.fldState
            Me.fldTBL_CURCD00 = pTINVEXPLGStruct.fldTBL_CURCD00
            Me.fldDateTimeChange = pTINVEXPLGStruct.fldDateTimeChange
            Me.fldDummy20 = pTINVEXPLGStruct.fldDummy20
        End Sub

        ''' <summary>
        ''' Late-bound because the argument is typed Object: member names are resolved at run time,
        ''' so any object with these eight members works. A missing member throws
        ''' MissingMemberException after the earlier members were already set, and values are
        ''' converted to the target member types at run time.
        ''' </summary>
        Public Sub FillStructThrift(ByRef pTINVEXPLGStruct As Object)
            pTINVEXPLGStruct.fldArtBrandShortCode = Me.fldArtBrandShortCode
            pTINVEXPLGStruct.fldVersion = Me.fldVersion
            pTINVEXPLGStruct.fldTBL_INVPRGRP_ID = Me.fldTBL_INVPRGRP_ID
            pTINVEXPLGStruct.fldRegionCode = Me.fldRegionCode
            pTINVEXPLGStruct.fldState = Me.fldState
            pTINVEXPLGStruct.fldTBL_CURCD00 = Me.fldTBL_CURCD00
            pTINVEXPLGStruct.fldDateTimeChange = Me.fldDateTimeChange
            pTINVEXPLGStruct.fldDummy20 = Me.fldDummy20
        End Sub

        ''' <summary>
        ''' Late-bound reverse of FillStructThrift; each value read is converted to the property's
        ''' type at run time, so Nothing becomes 0 for a number, and a value that cannot convert
        ''' throws partway through the assignments.
        ''' </summary>
        Public Sub FillTypeThrift(ByVal pTINVEXPLGStruct As Object)
            Me.fldArtBrandShortCode = pTINVEXPLGStruct.fldArtBrandShortCode
            Me.fldVersion = pTINVEXPLGStruct.fldVersion
            Me.fldTBL_INVPRGRP_ID = pTINVEXPLGStruct.fldTBL_INVPRGRP_ID
            Me.fldRegionCode = pTINVEXPLGStruct.fldRegionCode
            Me.fldState = pTINVEXPLGStruct.fldState
            Me.fldTBL_CURCD00 = pTINVEXPLGStruct.fldTBL_CURCD00
            Me.fldDateTimeChange = pTINVEXPLGStruct.fldDateTimeChange
            Me.fldDummy20 = pTINVEXPLGStruct.fldDummy20

        End Sub
#End Region

    End Class


    ''' <summary>
    ''' A plain list of TINVEXPLGExt records; cloning and text conversion are delegated to each
    ''' record's own DeepClone, Serialize and Deserialize.
    ''' </summary>
    <Serializable> _
    Public Class TINVEXPLGCollBase
        Inherits Collections.ObjectModel.Collection(Of TINVEXPLGExt)

        ''' <summary>
        ''' The clone is a new list holding the same records.
        ''' </summary>
        Public Overridable Function ShallowClone() As Collections.ObjectModel.Collection(Of TINVEXPLGExt)
            ' Built as a TINVEXPLGCollExt and returned through the base collection type, so
            ' callers may cast the result back to TINVEXPLGCollExt.
            Dim mTINVEXPLGCollExt As New TINVEXPLGCollExt
            For Each mTINVEXPLGExt As TINVEXPLGExt In Me
                mTINVEXPLGCollExt.Add(mTINVEXPLGExt)
            Next
            Return mTINVEXPLGCollExt
        End Function

        Public Overridable Function DeepClone() As Collections.ObjectModel.Collection(Of TINVEXPLGExt)
            Dim mTINVEXPLGCollExt As New TINVEXPLGCollExt
            ' Each item's own DeepClone supplies its copy, so the new collection shares no record
            ' objects with this one; a Nothing item throws NullReferenceException.
            Using mEnumerator As IEnumerator(Of TINVEXPLGExt) = Me.GetEnumerator
                Do While (mEnumerator.MoveNext())
                    Dim mTINVEXPLGExt As New TINVEXPLGExt
                    mTINVEXPLGExt = mEnumerator.Current().DeepClone
                    mTINVEXPLGCollExt.Add(mTINVEXPLGExt)
                Loop
            End Using
            Return mTINVEXPLGCollExt
        End Function

        Public Function Serialize() As String
            Dim mTINVEXPLGstring As String = String.Empty
            Dim mTINVEXPLGCollstring As String = String.Empty

            ' Records are joined in list order with "|#|" after each, and the last separator is
            ' cut below. Example: records serialized as "A" and "B" give "A|#|B|#|", then "A|#|B".
            Using mEnumerator As IEnumerator(Of TINVEXPLGExt) = Me.GetEnumerator

                Do While (mEnumerator.MoveNext())
                    mTINVEXPLGstring = mEnumerator.Current().Serialize
                    mTINVEXPLGCollstring &= mTINVEXPLGstring & "|#|"
                Loop
            End Using
            ' An empty collection leaves the string empty, and this check keeps Remove from being
            ' called with a negative start index; any real record text carries seven field
            ' separators, so a non-empty result always passes.
            If mTINVEXPLGCollstring.Length > 3 Then
                mTINVEXPLGCollstring = mTINVEXPLGCollstring.Remove(mTINVEXPLGCollstring.Length - 3)
            End If
            Return mTINVEXPLGCollstring
        End Function


        ''' <summary>
        ''' Appends to the existing items instead of replacing them. An empty pString, the text of an
        ''' empty collection, adds no records. The result is Me cast to TINVEXPLGCollExt, which throws InvalidCastException when this
        ''' instance is not one.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As TINVEXPLGCollExt
            ' Nothing is handled the same way as an empty string here.
            If String.IsNullOrEmpty(pString) Then Return CType(Me, TINVEXPLGCollExt)
            Dim mTINVEXPLGCollString As String() = Split(pString, "|#|")
            Dim mTINVEXPLGstring As TINVEXPLGExt

            For Each mstring As String In mTINVEXPLGCollString
                mTINVEXPLGstring = New TINVEXPLGExt
                ' A record that fails to parse throws from here, after the records before it have
                ' already been added to this collection.
                mTINVEXPLGstring.Deserialize(mstring)
                Me.Add(mTINVEXPLGstring)
            Next
            Return CType(Me, TINVEXPLGCollExt)
        End Function

    End Class


    ''' <summary>
    ''' Same methods as TINVEXPLGCollBase but built on an ObservableCollection, so each Add raises
    ''' CollectionChanged.
    ''' </summary>
    <Serializable> _
    Public Class TINVEXPLGCollObsBase
        Inherits ObjectModel.ObservableCollection(Of TINVEXPLGExt)

        ''' <summary>
        ''' The clone is a new list holding the same records, as in the plain collection.
        ''' </summary>
        Public Overridable Function ShallowClone() As ObjectModel.ObservableCollection(Of TINVEXPLGExt)
            Dim mTINVEXPLGCollObsExt As New TINVEXPLGCollObsExt
            For Each mTINVEXPLGExt As TINVEXPLGExt In Me
                mTINVEXPLGCollObsExt.Add(mTINVEXPLGExt)
            Next
            Return mTINVEXPLGCollObsExt
        End Function

        Public Overridable Function DeepClone() As ObjectModel.ObservableCollection(Of TINVEXPLGExt)
            Dim mTINVEXPLGCollObsExt As New TINVEXPLGCollObsExt
            ' As in the plain collection, each item's DeepClone supplies the copy and a Nothing
            ' item throws NullReferenceException.
            Using mEnumerator As IEnumerator(Of TINVEXPLGExt) = Me.GetEnumerator
                Do While (mEnumerator.MoveNext())
                    Dim mTINVEXPLGExt As New TINVEXPLGExt
                    mTINVEXPLGExt = mEnumerator.Current().DeepClone
                    mTINVEXPLGCollObsExt.Add(mTINVEXPLGExt)
                Loop
            End Using
            Return mTINVEXPLGCollObsExt
        End Function

        Public Function Serialize() As String
            Dim mTINVEXPLGstring As String = String.Empty
            Dim mTINVEXPLGCollstring As String = String.Empty
            Using mEnumerator As IEnumerator(Of TINVEXPLGExt) = Me.GetEnumerator
                Do While (mEnumerator.MoveNext())
                    mTINVEXPLGstring = mEnumerator.Current().Serialize
                    mTINVEXPLGCollstring &= mTINVEXPLGstring & "|#|"
                Loop
            End Using
            ' The same guard as the plain collection: an empty collection returns an empty string.
            If mTINVEXPLGCollstring.Length > 3 Then
                mTINVEXPLGCollstring = mTINVEXPLGCollstring.Remove(mTINVEXPLGCollstring.Length - 3)
            End If
            Return mTINVEXPLGCollstring
        End Function


        ''' <summary>
        ''' Appends like the plain collection's Deserialize: Nothing or empty text adds no records,
        ''' and the result is Me cast to TINVEXPLGCollObsExt, which throws InvalidCastException when
        ''' this instance is not one.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As TINVEXPLGCollObsExt
            If String.IsNullOrEmpty(pString) Then Return CType(Me, TINVEXPLGCollObsExt)
            Dim mTINVEXPLGCollString As String() = Split(pString, "|#|")
            Dim mTINVEXPLGstring As TINVEXPLGExt
            For Each mstring As String In mTINVEXPLGCollString
                mTINVEXPLGstring = New TINVEXPLGExt
                mTINVEXPLGstring.Deserialize(mstring)
                ' Each added record raises its own CollectionChanged event, so subscribers are
                ' notified once per record, and a failing record leaves the earlier ones added.
                Me.Add(mTINVEXPLGstring)
            Next
            Return CType(Me, TINVEXPLGCollObsExt)
        End Function

    End Class

End Namespace
