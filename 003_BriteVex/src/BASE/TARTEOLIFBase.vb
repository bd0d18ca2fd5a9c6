' Holds an end-of-life record of a name, a date and a text field. It offers the same conversions
' as TARTDOCUMBase: notifying property setters, shallow and deep clones, "|@|"-separated text,
' STRUCT copies and late-bound copies. The two collection classes join record texts with "|#|" and
' rebuild records from that text. The date's text form depends on the current culture, so
' Serialize and Deserialize must run under compatible culture settings for a round trip to
' succeed.
Imports System.Collections.ObjectModel
Imports WellaVan

Namespace BASE
    <Serializable()>
    Public Class TARTEOLIFBase
        Inherits GLBTypeBase
        ''' <summary>
        ''' Each setter stores the value and then raises the notification named after its property,
        ''' with no equality check.
        ''' </summary>
        Public Overridable Property fldARTName As String
            Get
                Return pvARTName
            End Get
            Set(value As String)
                pvARTName = value
                NotifyPropertyChanged("fldARTName")
            End Set
        End Property
        Public Overridable Property fldEndOfLifeDate As System.DateTime
            Get
                Return pvEndOfLifeDate
            End Get
            Set(value As System.DateTime)
                pvEndOfLifeDate = value
                NotifyPropertyChanged("fldEndOfLifeDate")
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

        Public Overrides Sub Clear()
            fldARTName = String.Empty
            ' DateTime.MinValue serves as the cleared date. Strings become String.Empty.
            fldEndOfLifeDate = System.DateTime.MinValue
            fldDummy20 = String.Empty
        End Sub

        ''' <summary>
        ''' The DirectCast succeeds only when the runtime type is EXT.TARTEOLIFExt or derives from
        ''' it; a plain base instance throws InvalidCastException.
        ''' </summary>
        Public Overridable Function ShallowClone() As EXT.TARTEOLIFExt
            Return DirectCast(Me.MemberwiseClone(), EXT.TARTEOLIFExt)
        End Function
        ''' <summary>
        ''' Copies the three properties through the setters of a new EXT.TARTEOLIFExt, so the copy
        ''' raises its own notifications.
        ''' </summary>
        Public Overridable Function DeepClone() As EXT.TARTEOLIFExt
            Dim WING As New EXT.TARTEOLIFExt()
            WING.fldARTName = Me.fldARTName
            WING.fldEndOfLifeDate = Me.fldEndOfLifeDate
            WING.fldDummy20 = Me.fldDummy20
            Return WING
        End Function
        Public Overridable Function Serialize() As String
            Dim ret As String = String.Empty
            ret += Me.fldARTName + "|@|"
            ' DateTime.ToString() uses the current culture's general pattern, which omits
            ' fractions of a second, so a round trip loses sub-second precision. Under en-US,
            ' DateTime.MinValue is written as "1/1/0001 12:00:00 AM".
            ret += Me.fldEndOfLifeDate.ToString() + "|@|"
            ret += Me.fldDummy20 + "|@|"
            ' Strips the final separator, leaving the form "name|@|date|@|dummy".
            ret = ret.Remove(ret.Length - 3)
            Return ret
        End Function
        Public Overridable Function Deserialize(ByVal pString As String) As EXT.TARTEOLIFExt
            ' Fewer than three parts throw IndexOutOfRangeException, and extra parts are ignored.
            Dim AGN() As String = Split(pString, "|@|", , CompareMethod.Binary)
            Me.fldARTName = AGN(0)
            ' The text is converted back to DateTime implicitly using the current culture. Text
            ' that does not parse throws InvalidCastException after fldARTName has already been
            ' set.
            Me.fldEndOfLifeDate = AGN(1)
            Me.fldDummy20 = AGN(2)
            Return Me
        End Function

        ''' <summary>
        ''' Returns a new STRUCT.TARTEOLIFStruct filled from the current values.
        ''' </summary>
        Public Function FillStruct() As STRUCT.TARTEOLIFStruct
            Dim sTARTEOLIF As New STRUCT.TARTEOLIFStruct
            sTARTEOLIF.fldARTName = Me.fldARTName
            sTARTEOLIF.fldEndOfLifeDate = Me.fldEndOfLifeDate
            sTARTEOLIF.fldDummy20 = Me.fldDummy20
            Return sTARTEOLIF
        End Function
        Public Sub FillType(ByVal pTARTEOLIFStruct As STRUCT.TARTEOLIFStruct)
            Me.fldARTName = pTARTEOLIFStruct.fldARTName
            Me.fldEndOfLifeDate = pTARTEOLIFStruct.fldEndOfLifeDate
            Me.fldDummy20 = pTARTEOLIFStruct.fldDummy20
        End Sub

        ''' <summary>
        ''' Uses late binding: the target needs writable members with these names, or a
        ''' MissingMemberException stops the copy partway through.
        ''' </summary>
        Public Sub FillStructThrift(ByRef pTARTEOLIFStruct As Object)
            pTARTEOLIFStruct.fldARTName = Me.fldARTName
            pTARTEOLIFStruct.fldEndOfLifeDate = Me.fldEndOfLifeDate
            pTARTEOLIFStruct.fldDummy20 = Me.fldDummy20
        End Sub
        Public Sub FillTypeThrift(ByVal pTARTEOLIFStruct As Object)
            Me.fldARTName = pTARTEOLIFStruct.fldARTName
            Me.fldEndOfLifeDate = pTARTEOLIFStruct.fldEndOfLifeDate
            Me.fldDummy20 = pTARTEOLIFStruct.fldDummy20
        End Sub

        ''' <summary>
        ''' pvEndOfLifeDate defaults to DateTime.MinValue, the same value that Clear assigns.
        ''' </summary>
        Private pvARTName As String
        Private pvEndOfLifeDate As System.DateTime
        Private pvDummy20 As String

    End Class
    ''' <summary>
    ''' Deserialize appends to the existing items. An empty input string adds no item.
    ''' </summary>
    <Serializable()>
    Public Class TARTEOLIFCollBase
        Inherits Collection(Of EXT.TARTEOLIFExt)

        ''' <summary>
        ''' The new list shares item references with this one, so item edits show in both lists.
        ''' </summary>
        Public Overridable Function ShallowClone() As Collection(Of EXT.TARTEOLIFExt)
            Dim WINGS As New EXT.TARTEOLIFCollExt
            For Each WING As EXT.TARTEOLIFExt In Me
                WINGS.Add(WING)
            Next
            Return WINGS
        End Function
        ''' <summary>
        ''' Each item is copied through its Overridable DeepClone, so no item objects are shared.
        ''' </summary>
        Public Overridable Function DeepClone() As Collection(Of EXT.TARTEOLIFExt)
            Dim WINGS As New EXT.TARTEOLIFCollExt()
            For Each WING As EXT.TARTEOLIFExt In Me
                Dim LWING As New EXT.TARTEOLIFExt()
                LWING = WING.DeepClone()
                WINGS.Add(LWING)
            Next
            Return WINGS
        End Function
        ''' <summary>
        ''' Joins item texts with "|#|". An empty list yields an empty string, which is skipped by
        ''' the length check and reads back as no items.
        ''' </summary>
        Public Function Serialize() As String
            Dim ret As String = String.Empty
            Dim lRet As String = String.Empty
            For Each WING As EXT.TARTEOLIFExt In Me
                ret = WING.Serialize()
                lRet += ret + "|#|"
            Next
            If lRet.Length > 3 Then
                lRet = lRet.Remove(lRet.Length - 3)
            End If
            Return lRet
        End Function
        Public Function Deserialize(ByVal pString As String) As EXT.TARTEOLIFCollExt
            If String.IsNullOrEmpty(pString) Then Return Me
            ' No record text may contain "|#|". Each part is rebuilt into a new record by that
            ' record's own Deserialize.
            Dim WINGS() As String = Split(pString, "|#|", , CompareMethod.Binary)
            Dim vWing As EXT.TARTEOLIFExt    'Variant Wing
            For Each WING As String In WINGS
                vWing = New EXT.TARTEOLIFExt()
                vWing.Deserialize(WING)
                Me.Add(vWing)
            Next
            Return Me
        End Function
    End Class
    ''' <summary>
    ''' Behaves the same as TARTEOLIFCollBase over an ObservableCollection, so every Add raises
    ''' CollectionChanged.
    ''' </summary>
    <Serializable()>
    Public Class TARTEOLIFCollObsBase
        Inherits ObservableCollection(Of EXT.TARTEOLIFExt)
        Public Overridable Function ShallowClone() As ObservableCollection(Of EXT.TARTEOLIFExt)
            Dim WINGS As New EXT.TARTEOLIFCollObsExt
            For Each WING As EXT.TARTEOLIFExt In Me
                WINGS.Add(WING)
            Next
            Return WINGS
        End Function
        Public Overridable Function DeepClone() As ObservableCollection(Of EXT.TARTEOLIFExt)
            Dim WINGS As New EXT.TARTEOLIFCollObsExt()
            For Each WING As EXT.TARTEOLIFExt In Me
                Dim LWING As New EXT.TARTEOLIFExt()
                LWING = WING.DeepClone()
                WINGS.Add(LWING)
            Next
            Return WINGS
        End Function
        Public Function Serialize() As String
            Dim ret As String = String.Empty
            Dim lRet As String = String.Empty
            For Each WING As EXT.TARTEOLIFExt In Me
                ret = WING.Serialize()
                lRet += ret + "|#|"
            Next
            If lRet.Length > 3 Then
                lRet = lRet.Remove(lRet.Length - 3)
            End If
            Return lRet
        End Function
        Public Function Deserialize(ByVal pString As String) As EXT.TARTEOLIFCollObsExt
            ' Empty or Nothing input returns the list unchanged. Otherwise records are appended
            ' after existing items.
            If String.IsNullOrEmpty(pString) Then Return Me
            Dim WINGS() As String = Split(pString, "|#|", , CompareMethod.Binary)
            Dim vWing As EXT.TARTEOLIFExt    'Variant Wing
            For Each WING As String In WINGS
                vWing = New EXT.TARTEOLIFExt()
                vWing.Deserialize(WING)
                Me.Add(vWing)
            Next
            Return Me
        End Function
    End Class
End Namespace
