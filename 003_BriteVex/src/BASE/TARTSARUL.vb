' Holds one rule record of six numeric fields and one string, plus the two collection types that
' carry lists of rules. Each setter stores its value and then calls NotifyPropertyChanged with the
' property's name, so bulk operations such as Clear, DeepClone, Deserialize and FillType notify
' once per field. A rule's text form joins its seven fields with "|@|", a list joins rule texts
' with "|#|", and both Deserialize methods split in that same order. FillStruct, FillType and the
' late-bound Thrift pair map the same seven fields to and from a TARTSARULStruct.
Imports WellaVan

Namespace BASE

#Region "TARTSARULBase"
''' <summary>
''' Clone and Deserialize results are built as or cast to EXT.TARTSARULExt, so on a bare
''' TARTSARULBase, ShallowClone and Deserialize throw InvalidCastException.
''' </summary>
<Serializable()>
Public Class TARTSARULBase
    Inherits GLBTypeBase

#Region "Fields"

    Private pvRuleId As Long
    Private pvSequenceId As Short
    Private pvMask As Short
    Private pvValue As Decimal
    Private pvCostfactor As Decimal
    Private pvRounding As Short
    Private pvDummy_100 As String

#End Region

#Region "Properties"

    Public Overridable Property fldRuleId() As Long
        Get
            Return pvRuleId
        End Get
        Set(ByVal value As Long)
            pvRuleId = value
            ' There is no comparison before the store, so assigning the current value still raises
            ' a notification.
            NotifyPropertyChanged("fldRuleId")
        End Set
    End Property

    Public Overridable Property fldSequenceId() As Short
        Get
            Return pvSequenceId
        End Get
        Set(ByVal value As Short)
            pvSequenceId = value
            NotifyPropertyChanged("fldSequenceId")
        End Set
    End Property

    Public Overridable Property fldMask() As Short
        Get
            Return pvMask
        End Get
        Set(ByVal value As Short)
            pvMask = value
            NotifyPropertyChanged("fldMask")
        End Set
    End Property

    Public Overridable Property fldValue() As Decimal
        Get
            Return pvValue
        End Get
        Set(ByVal value As Decimal)
            pvValue = value
            NotifyPropertyChanged("fldValue")
        End Set
    End Property

    Public Overridable Property fldCostfactor() As Decimal
        Get
            Return pvCostfactor
        End Get
        Set(ByVal value As Decimal)
            pvCostfactor = value
            NotifyPropertyChanged("fldCostfactor")
        End Set
    End Property

    Public Overridable Property fldRounding() As Short
        Get
            Return pvRounding
        End Get
        Set(ByVal value As Short)
            pvRounding = value
            NotifyPropertyChanged("fldRounding")
        End Set
    End Property

    Public Overridable Property fldDummy_100() As String
        Get
            Return pvDummy_100
        End Get
        Set(ByVal value As String)
            pvDummy_100 = value
            NotifyPropertyChanged("fldDummy_100")
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Resets through the setters, raising seven notifications; the string becomes empty rather
    ''' than Nothing, so a cleared rule serializes as "0|@|0|@|0|@|0|@|0|@|0|@|".
    ''' </summary>
    Public Overrides Sub Clear()
        fldRuleId = 0
        fldSequenceId = 0
        fldMask = 0
        fldValue = 0.0
        fldCostfactor = 0.0
        fldRounding = 0
        fldDummy_100 = String.Empty
    End Sub

#Region "Clone Methods"
    ''' <summary>
    ''' Copies every field at once without calling any setter, so the copy raises no notifications.
    ''' </summary>
    Public Overridable Function ShallowClone() As EXT.TARTSARULExt
        Return CType(Me.MemberwiseClone, EXT.TARTSARULExt)
    End Function

    ''' <summary>
    ''' A new TARTSARULExt receives the seven fields through its setters; fields held only by the
    ''' base class or a subclass are not copied.
    ''' </summary>
    Public Overridable Function DeepClone() As EXT.TARTSARULExt
        Dim rTARTSARULExt As New EXT.TARTSARULExt
        With rTARTSARULExt
            .fldRuleId = Me.fldRuleId
            .fldSequenceId = Me.fldSequenceId
            .fldMask = Me.fldMask
            .fldValue = Me.fldValue
            .fldCostfactor = Me.fldCostfactor
            .fldRounding = Me.fldRounding
            .fldDummy_100 = Me.fldDummy_100
        End With
        Return rTARTSARULExt
    End Function
#End Region

#Region "Serialize Methods"
    ''' <summary>
    ''' Numbers are written with ToString under the current culture, so the decimal mark in fldValue
    ''' or fldCostfactor must be read back under the same culture. For rule 42, sequence 1, mask 3,
    ''' value 2.5, cost factor 1.1, rounding 2 and an empty fldDummy_100, with "." as the decimal
    ''' mark, the result after the trim is "42|@|1|@|3|@|2.5|@|1.1|@|2|@|".
    ''' </summary>
    Public Overridable Function Serialize() As String
        Dim rString As String = String.Empty
        rString += Me.fldRuleId.ToString & "|@|"
        rString += Me.fldSequenceId.ToString & "|@|"
        rString += Me.fldMask.ToString & "|@|"
        rString += Me.fldValue.ToString & "|@|"
        rString += Me.fldCostfactor.ToString & "|@|"
        rString += Me.fldRounding.ToString & "|@|"
        ' fldDummy_100 is the only reference-typed field; Nothing is written as empty text.
        rString += Me.fldDummy_100 & "|@|"
        ' Drops only the last "|@|"; six delimiters remain, so the text splits back into seven
        ' parts.
        rString = rString.Remove(rString.Length - 3)
        Return rString
    End Function

    ''' <summary>
    ''' Overwrites this instance field by field and returns it. Fewer than seven parts throws
    ''' IndexOutOfRangeException with the earlier fields already changed. fldDummy_100 text holding
    ''' "|@|" keeps only its first piece, because only rParts(6) is read.
    ''' </summary>
    Public Overridable Function Deserialize(ByVal pString As String) As EXT.TARTSARULExt
        Dim rParts() As String = Split(pString, "|@|")
        ' Text converts to Long by implicit conversion; an empty part throws InvalidCastException.
        Me.fldRuleId = rParts(0)
        ' The same range rule applies to fldMask and fldRounding: text outside -32768 to 32767
        ' cannot fit a Short and throws OverflowException.
        Me.fldSequenceId = rParts(1)
        Me.fldMask = rParts(2)
        Me.fldValue = rParts(3)
        Me.fldCostfactor = rParts(4)
        Me.fldRounding = rParts(5)
        Me.fldDummy_100 = rParts(6)
        Return CType(Me, EXT.TARTSARULExt)
    End Function
#End Region

    ''' <summary>
    ''' Returns a new struct holding the seven fields; FillType copies them back through the
    ''' setters, one notification per field.
    ''' </summary>
    Public Function FillStruct() As BriteVex.STRUCT.TARTSARULStruct
        Dim mSTRUCT As New BriteVex.STRUCT.TARTSARULStruct
        mSTRUCT.fldRuleId = Me.fldRuleId
        mSTRUCT.fldSequenceId = Me.fldSequenceId
        mSTRUCT.fldMask = Me.fldMask
        mSTRUCT.fldValue = Me.fldValue
        mSTRUCT.fldCostfactor = Me.fldCostfactor
        mSTRUCT.fldRounding = Me.fldRounding
        mSTRUCT.fldDummy_100 = Me.fldDummy_100
        Return mSTRUCT
    End Function

    Public Sub FillType(ByVal pTARTSARULStruct As BriteVex.STRUCT.TARTSARULStruct)
        Me.fldRuleId = pTARTSARULStruct.fldRuleId
        Me.fldSequenceId = pTARTSARULStruct.fldSequenceId
        Me.fldMask = pTARTSARULStruct.fldMask
        Me.fldValue = pTARTSARULStruct.fldValue
        Me.fldCostfactor = pTARTSARULStruct.fldCostfactor
        Me.fldRounding = pTARTSARULStruct.fldRounding
        Me.fldDummy_100 = pTARTSARULStruct.fldDummy_100
    End Sub

    ''' <summary>
    ''' Each assignment is resolved by member name at run time, so any object with writable members
    ''' of these names is accepted; a missing name throws MissingMemberException partway through.
    ''' </summary>
    Public Sub FillStructThrift(ByRef pTARTSARULStruct As Object)
        pTARTSARULStruct.fldRuleId = Me.fldRuleId
        pTARTSARULStruct.fldSequenceId = Me.fldSequenceId
        pTARTSARULStruct.fldMask = Me.fldMask
        pTARTSARULStruct.fldValue = Me.fldValue
        pTARTSARULStruct.fldCostfactor = Me.fldCostfactor
        pTARTSARULStruct.fldRounding = Me.fldRounding
        pTARTSARULStruct.fldDummy_100 = Me.fldDummy_100
    End Sub

    ''' <summary>
    ''' Values read by name are converted at assignment, so a source Integer of 70000 in fldMask
    ''' throws OverflowException.
    ''' </summary>
    Public Sub FillTypeThrift(ByVal pTARTSARULStruct As Object)
        Me.fldRuleId = pTARTSARULStruct.fldRuleId
        Me.fldSequenceId = pTARTSARULStruct.fldSequenceId
        Me.fldMask = pTARTSARULStruct.fldMask
        Me.fldValue = pTARTSARULStruct.fldValue
        Me.fldCostfactor = pTARTSARULStruct.fldCostfactor
        Me.fldRounding = pTARTSARULStruct.fldRounding
        Me.fldDummy_100 = pTARTSARULStruct.fldDummy_100
    End Sub

End Class
#End Region

#Region "TARTSARULCollBase"
<Serializable()>
Public Class TARTSARULCollBase
    Inherits ObjectModel.Collection(Of EXT.TARTSARULExt)

    ''' <summary>
    ''' The copy has its own inner item list holding the same rules, so adding or removing through
    ''' either does not show in the other.
    ''' </summary>
    Public Overridable Function ShallowClone() As Collections.ObjectModel.Collection(Of EXT.TARTSARULExt)
        Dim rT7TARTSARULColl As New EXT.TARTSARULCollExt
        For Each xTARTSARUL As EXT.TARTSARULExt In Me
            rT7TARTSARULColl.Add(xTARTSARUL)
        Next
        Return rT7TARTSARULColl
    End Function

    ''' <summary>
    ''' Items are copied by their own DeepClone, so changing a rule in the copy leaves the original
    ''' rule untouched; a Nothing item throws NullReferenceException.
    ''' </summary>
    Public Overridable Function DeepClone() As Collections.ObjectModel.Collection(Of EXT.TARTSARULExt)
        Dim rT7TARTSARULColl As New EXT.TARTSARULCollExt
        For Each xTARTSARUL As EXT.TARTSARULExt In Me
            Dim nTARTSARUL As New EXT.TARTSARULExt
            nTARTSARUL = xTARTSARUL.DeepClone()
            rT7TARTSARULColl.Add(nTARTSARUL)
        Next
        Return rT7TARTSARULColl
    End Function

    ''' <summary>
    ''' Rule texts are joined with "|#|" in collection order; an empty collection yields an empty
    ''' string, because the trim runs only once something was appended.
    ''' </summary>
    Public Function Serialize() As String
        Dim rString As String = String.Empty
        Dim xString As String = String.Empty
        For Each xTARTSARUL As EXT.TARTSARULExt In Me
            rString = xTARTSARUL.Serialize
            xString += rString & "|#|"
        Next
        If xString.Length > 3 Then xString = xString.Remove(xString.Length - 3)
        Return xString
    End Function

    ''' <summary>
    ''' Adds the parsed rules after any rules already present instead of replacing them. Empty or
    ''' Nothing input returns the collection unchanged.
    ''' </summary>
    Public Function Deserialize(ByVal pString As String) As EXT.TARTSARULCollExt
        If String.IsNullOrEmpty(pString) Then Return CType(Me, EXT.TARTSARULCollExt)
        Dim rT7TARTSARUL As EXT.TARTSARULExt
        Dim mStrings() As String = Split(pString, "|#|")
        For Each xString As String In mStrings
            rT7TARTSARUL = New EXT.TARTSARULExt
            rT7TARTSARUL.Deserialize(xString)
            ' A rule that fails to parse stops the loop, and the rules before it stay in the
            ' collection.
            Me.Add(rT7TARTSARUL)
        Next
        ' The cast succeeds only when the runtime type is TARTSARULCollExt.
        Return CType(Me, EXT.TARTSARULCollExt)
    End Function

End Class

''' <summary>
''' Shares the plain collection's text format, so rule lists serialized by one type deserialize in
''' the other.
''' </summary>
<Serializable()>
Public Class TARTSARULCollObsBase
    Inherits ObjectModel.ObservableCollection(Of EXT.TARTSARULExt)

    ''' <summary>
    ''' Has its own item list and no CollectionChanged handlers, so observers of the original do not
    ''' see changes made through the copy.
    ''' </summary>
    Public Overridable Function ShallowClone() As ObjectModel.ObservableCollection(Of EXT.TARTSARULExt)
        Dim rT7TARTSARULColl As New EXT.TARTSARULCollObsExt
        For Each xTARTSARUL As EXT.TARTSARULExt In Me
            rT7TARTSARULColl.Add(xTARTSARUL)
        Next
        Return rT7TARTSARULColl
    End Function

    ''' <summary>
    ''' Each rule is copied by DeepClone into a new collection that has no CollectionChanged
    ''' handlers.
    ''' </summary>
    Public Overridable Function DeepClone() As ObjectModel.ObservableCollection(Of EXT.TARTSARULExt)
        Dim rT7TARTSARULColl As New EXT.TARTSARULCollObsExt
        For Each xTARTSARUL As EXT.TARTSARULExt In Me
            Dim nTARTSARUL As New EXT.TARTSARULExt
            nTARTSARUL = xTARTSARUL.DeepClone()
            rT7TARTSARULColl.Add(nTARTSARUL)
        Next
        Return rT7TARTSARULColl
    End Function

    Public Function Serialize() As String
        Dim rString As String = String.Empty
        Dim xString As String = String.Empty
        For Each xTARTSARUL As EXT.TARTSARULExt In Me
            rString = xTARTSARUL.Serialize
            xString += rString & "|#|"
        Next
        If xString.Length > 3 Then xString = xString.Remove(xString.Length - 3)
        Return xString
    End Function

    ''' <summary>
    ''' Each Add raises CollectionChanged on this collection, one event per parsed rule.
    ''' </summary>
    Public Function Deserialize(ByVal pString As String) As EXT.TARTSARULCollObsExt
        If String.IsNullOrEmpty(pString) Then Return CType(Me, EXT.TARTSARULCollObsExt)
        Dim rT7TARTSARUL As EXT.TARTSARULExt
        Dim mStrings() As String = Split(pString, "|#|")
        For Each xString As String In mStrings
            rT7TARTSARUL = New EXT.TARTSARULExt
            rT7TARTSARUL.Deserialize(xString)
            Me.Add(rT7TARTSARUL)
        Next
        Return CType(Me, EXT.TARTSARULCollObsExt)
    End Function

End Class
#End Region

End Namespace
