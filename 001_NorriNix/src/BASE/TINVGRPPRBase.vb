' Holds one priced record of nine values as change-notifying properties and converts it to and
' from clones, a "|@|"-delimited text line, a typed struct and any object with same-named members
' through late binding. Each setter stores its value and calls the inherited NotifyPropertyChanged
' with its own name, so every method that writes through the properties raises one notification
' per field. Serialize and Deserialize share one fixed field order and must be changed together.
' The collection class holds TINVGrpprExt records, clones them one by one and joins their text
' with "|#|", rebuilding each record through the single-record Deserialize.
Imports NorriNix.EXT
Imports NorriNix.STRUCT
Imports WellaVan

Namespace BASE
    ''' <summary>
    ''' Base of TINVGrpprExt: ShallowClone and Deserialize cast this instance to that type and throw
    ''' InvalidCastException when it is not one.
    ''' </summary>
    <Serializable> _
    Public Class TINVGRPPRBase
        Inherits GLBTypeBase

#Region "Field Names"
        ''' <summary>
        ''' Nine backing fields; only ShallowClone touches them directly, through MemberwiseClone,
        ''' and every other method goes through the notifying properties.
        ''' </summary>
        Private pvTBL_INVPRCGR00 As Long
        Private pvARTCategCD As String
        Private pvARTPointerTable As String
        Private pvARTPointerCd As String
        Private pvARTPointerId As Long
        ''' <summary>
        ''' Stored as Decimal, so the price keeps its exact decimal digits; Serialize writes it with
        ''' the current culture's decimal separator, which Deserialize must read back under the same
        ''' culture.
        ''' </summary>
        Private pvPrice As Decimal
        Private pvTBL_INVCURCD00 As Long
        Private pvTBL_INVVATCD00 As Long
        Private pvDummy_200 As String
#End Region

#Region "Properties"
        ''' <summary>
        ''' Each setter raises its notification even when the value does not change.
        ''' </summary>
        Public Overridable Property fldTBL_INVPRCGR00() As Long
            Get
                Return pvTBL_INVPRCGR00
            End Get
            Set(ByVal value As Long)
                pvTBL_INVPRCGR00 = value
                NotifyPropertyChanged("fldTBL_INVPRCGR00")
            End Set
        End Property

        Public Overridable Property fldARTCategCD() As String
            Get
                Return pvARTCategCD
            End Get
            Set(ByVal value As String)
                pvARTCategCD = value
                NotifyPropertyChanged("fldARTCategCD")
            End Set
        End Property

        Public Overridable Property fldARTPointerTable() As String
            Get
                Return pvARTPointerTable
            End Get
            Set(ByVal value As String)
                pvARTPointerTable = value
                NotifyPropertyChanged("fldARTPointerTable")
            End Set
        End Property

        Public Overridable Property fldARTPointerCd() As String
            Get
                Return pvARTPointerCd
            End Get
            Set(ByVal value As String)
                pvARTPointerCd = value
                NotifyPropertyChanged("fldARTPointerCd")
            End Set
        End Property

        Public Overridable Property fldARTPointerId() As Long
            Get
                Return pvARTPointerId
            End Get
            Set(ByVal value As Long)
                pvARTPointerId = value
                NotifyPropertyChanged("fldARTPointerId")
            End Set
        End Property

        Public Overridable Property fldPrice() As Decimal
            Get
                Return pvPrice
            End Get
            Set(ByVal value As Decimal)
                pvPrice = value
                NotifyPropertyChanged("fldPrice")
            End Set
        End Property

        Public Overridable Property fldTBL_INVCURCD00() As Long
            Get
                Return pvTBL_INVCURCD00
            End Get
            Set(ByVal value As Long)
                pvTBL_INVCURCD00 = value
                NotifyPropertyChanged("fldTBL_INVCURCD00")
            End Set
        End Property

        Public Overridable Property fldTBL_INVVATCD00() As Long
            Get
                Return pvTBL_INVVATCD00
            End Get
            Set(ByVal value As Long)
                pvTBL_INVVATCD00 = value
                NotifyPropertyChanged("fldTBL_INVVATCD00")
            End Set
        End Property

        Public Overridable Property fldDummy_200() As String
            Get
                Return pvDummy_200
            End Get
            Set(ByVal value As String)
                pvDummy_200 = value
                NotifyPropertyChanged("fldDummy_200")
            End Set
        End Property
#End Region

#Region "Methods"
        ''' <summary>
        ''' Strings become String.Empty rather than Nothing. Nothing gives 0 for the Long fields and
        ''' for the price. Each assignment raises its own notification.
        ''' </summary>
        Public Overrides Sub Clear()
            fldTBL_INVPRCGR00 = Nothing
            fldARTCategCD = String.Empty
            fldARTPointerTable = String.Empty
            fldARTPointerCd = String.Empty
            fldARTPointerId = Nothing
            fldPrice = Nothing
            fldTBL_INVCURCD00 = Nothing
            fldTBL_INVVATCD00 = Nothing
            fldDummy_200 = String.Empty
        End Sub

        ''' <summary>
        ''' MemberwiseClone copies all fields, including those of GLBTypeBase, without raising
        ''' notifications; the shared strings are harmless because strings are immutable.
        ''' </summary>
        Public Overridable Function ShallowClone() As TINVGrpprExt
            Return CType(Me.MemberwiseClone(), TINVGrpprExt)
        End Function

        ''' <summary>
        ''' Fills a fresh TINVGrpprExt through its setters, raising nine notifications; state held
        ''' by GLBTypeBase on this object is not carried over.
        ''' </summary>
        Public Overridable Function DeepClone() As TINVGrpprExt
            Dim mTINVGrpprExt As New TINVGrpprExt
            With mTINVGrpprExt
                .fldTBL_INVPRCGR00 = Me.fldTBL_INVPRCGR00
                .fldARTCategCD = Me.fldARTCategCD
                .fldARTPointerTable = Me.fldARTPointerTable
                .fldARTPointerCd = Me.fldARTPointerCd
                .fldARTPointerId = Me.fldARTPointerId
                .fldPrice = Me.fldPrice
                .fldTBL_INVCURCD00 = Me.fldTBL_INVCURCD00
                .fldTBL_INVVATCD00 = Me.fldTBL_INVVATCD00
                .fldDummy_200 = Me.fldDummy_200
            End With
            Return mTINVGrpprExt
        End Function

        ''' <summary>
        ''' Order must match the indexes in Deserialize. Example: group 5, category "K", table "T",
        ''' code "", id 42, price 12.50, ids 1 and 2 and empty dummy text give
        ''' "5|@|K|@|T|@||@|42|@|12.50|@|1|@|2|@|" under a culture with a point separator, once the
        ''' trailing separator is cut; empty strings still keep their slots.
        ''' </summary>
        Public Overridable Function Serialize() As String
            Dim mTINVGrpprstring As String = String.Empty
            mTINVGrpprstring &= Me.fldTBL_INVPRCGR00.ToString & "|@|"
            ' A string field left as Nothing is written as empty text. Text containing "|@|" or
            ' "|#|" would shift the parts when read back.
            mTINVGrpprstring &= Me.fldARTCategCD & "|@|"
            mTINVGrpprstring &= Me.fldARTPointerTable & "|@|"
            mTINVGrpprstring &= Me.fldARTPointerCd & "|@|"
            mTINVGrpprstring &= Me.fldARTPointerId.ToString & "|@|"
            mTINVGrpprstring &= Me.fldPrice.ToString & "|@|"
            mTINVGrpprstring &= Me.fldTBL_INVCURCD00.ToString & "|@|"
            mTINVGrpprstring &= Me.fldTBL_INVVATCD00.ToString & "|@|"
            mTINVGrpprstring &= Me.fldDummy_200 & "|@|"
            ' Removing the last three characters leaves eight separators for nine fields, which is
            ' the count Deserialize's Split needs.
            mTINVGrpprstring = mTINVGrpprstring.Remove(mTINVGrpprstring.Length - 3)
            Return mTINVGrpprstring
        End Function


        ''' <summary>
        ''' Writes into this instance and returns it. At least nine parts are needed; fewer throw
        ''' IndexOutOfRangeException at the first missing index with the earlier fields already
        ''' replaced, and extra parts are ignored.
        ''' </summary>
        Public Overridable Function Deserialize(ByVal pString As String) As TINVGrpprExt
            Dim mList As String() = Split(pString, "|@|")

            Me.fldTBL_INVPRCGR00 = CType(mList(0), Long)
            ' CType of a String to String changes nothing; only the Long and Decimal parts can
            ' fail, throwing on empty or non-numeric text.
            Me.fldARTCategCD = CType(mList(1), String)
            Me.fldARTPointerTable = CType(mList(2), String)
            Me.fldARTPointerCd = CType(mList(3), String)
            Me.fldARTPointerId = CType(mList(4), Long)
            ' Parsed with the current culture, so a price written where the decimal separator is a
            ' comma is misread or rejected where it is a point.
            Me.fldPrice = CType(mList(5), Decimal)
            Me.fldTBL_INVCURCD00 = CType(mList(6), Long)
            Me.fldTBL_INVVATCD00 = CType(mList(7), Long)
            Me.fldDummy_200 = CType(mList(8), String)

            ' Succeeds only when this instance is a TINVGrpprExt.
            Return CType(Me, TINVGrpprExt)

        End Function

        ''' <summary>
        ''' Reads each property once into a new TINVGRPPRStruct; only getters run, so no
        ''' notification is raised.
        ''' </summary>
        Public Function FillStruct() As TINVGRPPRStruct
            Return New TINVGRPPRStruct() With {.fldTBL_INVPRCGR00 = Me.fldTBL_INVPRCGR00, _
                                                 .fldARTCategCD = Me.fldARTCategCD, _
                                                 .fldARTPointerTable = Me.fldARTPointerTable, _
                                                 .fldARTPointerCd = Me.fldARTPointerCd, _
                                                 .fldARTPointerId = Me.fldARTPointerId, _
                                                 .fldPrice = Me.fldPrice, _
                                                 .fldTBL_INVCURCD00 = Me.fldTBL_INVCURCD00, _
                                                 .fldTBL_INVVATCD00 = Me.fldTBL_INVVATCD00, _
                                                 .fldDummy_200 = Me.fldDummy_200}
        End Function

        ''' <summary>
        ''' Reverse of FillStruct: all nine writes go through setters and each one notifies.
        ''' </summary>
        Public Sub FillType(ByVal pTINVGRPPRStruct As TINVGRPPRStruct)
            Me.fldTBL_INVPRCGR00 = pTINVGRPPRStruct.fldTBL_INVPRCGR00
            Me.fldARTCategCD = pTINVGRPPRStruct.fldARTCategCD
            Me.fldARTPointerTable = pTINVGRPPRStruct.fldARTPointerTable
            Me.fldARTPointerCd = pTINVGRPPRStruct.fldARTPointerCd
            Me.fldARTPointerId = pTINVGRPPRStruct.fldARTPointerId
            Me.fldPrice = pTINVGRPPRStruct.fldPrice
            Me.fldTBL_INVCURCD00 = pTINVGRPPRStruct.fldTBL_INVCURCD00
            Me.fldTBL_INVVATCD00 = pTINVGRPPRStruct.fldTBL_INVVATCD00
            Me.fldDummy_200 = pTINVGRPPRStruct.fldDummy_200
        End Sub

        ''' <summary>
        ''' Late-bound on Object: members are found by name at run time, a missing one throws
        ''' MissingMemberException after the earlier ones were set, and values are converted to the
        ''' member types at run time.
        ''' </summary>
        Public Sub FillStructThrift(ByRef pTINVGRPPRStruct As Object)
            pTINVGRPPRStruct.fldTBL_INVPRCGR00 = Me.fldTBL_INVPRCGR00
            pTINVGRPPRStruct.fldARTCategCD = Me.fldARTCategCD
            pTINVGRPPRStruct.fldARTPointerTable = Me.fldARTPointerTable
            pTINVGRPPRStruct.fldARTPointerCd = Me.fldARTPointerCd
            pTINVGRPPRStruct.fldARTPointerId = Me.fldARTPointerId
            pTINVGRPPRStruct.fldPrice = Me.fldPrice
            pTINVGRPPRStruct.fldTBL_INVCURCD00 = Me.fldTBL_INVCURCD00
            pTINVGRPPRStruct.fldTBL_INVVATCD00 = Me.fldTBL_INVVATCD00
            pTINVGRPPRStruct.fldDummy_200 = Me.fldDummy_200
        End Sub

        ''' <summary>
        ''' Late-bound reverse: values are converted to the property types at run time, so Nothing
        ''' becomes 0 for the Long and Decimal fields, and unconvertible values throw partway
        ''' through.
        ''' </summary>
        Public Sub FillTypeThrift(ByVal pTINVGRPPRStruct As Object)
            Me.fldTBL_INVPRCGR00 = pTINVGRPPRStruct.fldTBL_INVPRCGR00
            Me.fldARTCategCD = pTINVGRPPRStruct.fldARTCategCD
            Me.fldARTPointerTable = pTINVGRPPRStruct.fldARTPointerTable
            Me.fldARTPointerCd = pTINVGRPPRStruct.fldARTPointerCd
            Me.fldARTPointerId = pTINVGRPPRStruct.fldARTPointerId
            Me.fldPrice = pTINVGRPPRStruct.fldPrice
            Me.fldTBL_INVCURCD00 = pTINVGRPPRStruct.fldTBL_INVCURCD00
            Me.fldTBL_INVVATCD00 = pTINVGRPPRStruct.fldTBL_INVVATCD00
            Me.fldDummy_200 = pTINVGRPPRStruct.fldDummy_200
        End Sub
#End Region

    End Class


    ''' <summary>
    ''' A plain list of TINVGrpprExt records; cloning and text conversion are delegated to each
    ''' record.
    ''' </summary>
    <Serializable> _
    Public Class TINVGRPPRCollBase
        Inherits Collections.ObjectModel.Collection(Of TINVGrpprExt)

        ''' <summary>
        ''' The clone is a new list holding the same records as this collection.
        ''' </summary>
        Public Overridable Function ShallowClone() As Collections.ObjectModel.Collection(Of TINVGrpprExt)
            ' Built as a TINVGrpprCollExt behind the base return type, so callers may cast the
            ' result back to it.
            Dim mTINVGrpprCollExt As New TINVGrpprCollExt
            For Each mTINVGrpprExt As TINVGrpprExt In Me
                mTINVGrpprCollExt.Add(mTINVGrpprExt)
            Next
            Return mTINVGrpprCollExt
        End Function

        Public Overridable Function DeepClone() As Collections.ObjectModel.Collection(Of TINVGrpprExt)
            Dim mTINVGrpprCollExt As New TINVGrpprCollExt
            ' Each item's DeepClone supplies the copy, so no record object is shared; a Nothing
            ' item throws NullReferenceException.
            Using mEnumerator As IEnumerator(Of TINVGrpprExt) = Me.GetEnumerator
                Do While (mEnumerator.MoveNext())
                    Dim mTINVGrpprExt As New TINVGrpprExt
                    mTINVGrpprExt = mEnumerator.Current().DeepClone
                    mTINVGrpprCollExt.Add(mTINVGrpprExt)
                Loop
            End Using
            Return mTINVGrpprCollExt
        End Function

        Public Function Serialize() As String
            Dim mTINVGrpprstring As String = String.Empty
            Dim mTINVGrpprCollstring As String = String.Empty

            ' Example: records serialized as "A" and "B" become "A|#|B|#|" and, after the trim
            ' below, "A|#|B".
            Using mEnumerator As IEnumerator(Of TINVGrpprExt) = Me.GetEnumerator

                Do While (mEnumerator.MoveNext())
                    mTINVGrpprstring = mEnumerator.Current().Serialize
                    mTINVGrpprCollstring &= mTINVGrpprstring & "|#|"
                Loop
            End Using
            ' An empty collection returns an empty string, and the check avoids Remove with a
            ' negative index; a record's text always holds eight separators, so any real result
            ' passes.
            If mTINVGrpprCollstring.Length > 3 Then
                mTINVGrpprCollstring = mTINVGrpprCollstring.Remove(mTINVGrpprCollstring.Length - 3)
            End If
            Return mTINVGrpprCollstring
        End Function


        ''' <summary>
        ''' Appends to the current items rather than replacing them. An empty pString, the text of an
        ''' empty collection, adds no records. The result is Me cast to TINVGrpprCollExt,
        ''' which throws InvalidCastException when this instance is not one.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As TINVGrpprCollExt
            ' Nothing is handled like an empty string.
            If String.IsNullOrEmpty(pString) Then Return CType(Me, TINVGrpprCollExt)
            Dim mTINVGrpprCollString As String() = Split(pString, "|#|")
            Dim mTINVGrpprstring As TINVGrpprExt

            For Each mstring As String In mTINVGrpprCollString
                mTINVGrpprstring = New TINVGrpprExt
                ' A record that fails to parse throws here, leaving the records before it already
                ' added.
                mTINVGrpprstring.Deserialize(mstring)
                Me.Add(mTINVGrpprstring)
            Next
            Return CType(Me, TINVGrpprCollExt)
        End Function

    End Class


End Namespace
