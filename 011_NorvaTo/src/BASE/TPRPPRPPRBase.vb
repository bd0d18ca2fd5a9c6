' Defines one record made of ids, texts, a byte array default value and numeric fields, plus a
' plain list type and an observable list type for it. Each setter stores the value and then calls
' NotifyPropertyChanged with the property's name. The record converts to one line of text, with
' its fields in a fixed order joined by "|@|", and converts back again; the list types join such
' lines with "|#|". The clone and parse methods create or cast to EXT.TPRPPrpprExt objects, so the
' base methods that cast Me assume Me is that derived type.
Imports System.Collections.ObjectModel
Imports Telerik.Windows.Data
Imports WellaVan
Imports WellaVan.BASE

Namespace BASE

    <Serializable>
    Public Class TPRPPRPPRBase
        Inherits GLBTypeBase

#Region " Class "
        Public Sub New()
        End Sub
#End Region


#Region " Property Declarations "

        ''' <summary>
        ''' None of the setters below compare the new value with the old one, so assigning the same
        ''' value again still raises a change notification.
        ''' </summary>
        Private pvId As Long
        ''' <summary>
        ''' Class Property; NN
        ''' </summary>
        ''' <value>Long</value>
        ''' <returns>Long</returns>
        Overridable Property fldId() As Long
            Get
                Return pvId
            End Get
            Set(ByVal value As Long)
                pvId = value
                NotifyPropertyChanged("fldId")
            End Set
        End Property


        Private pvName As String
        ''' <summary>
        ''' Class Property; NN
        ''' </summary>
        ''' <value>String</value>
        ''' <returns>String</returns>
        Overridable Property fldName() As String
            Get
                Return pvName
            End Get
            Set(ByVal value As String)
                pvName = value
                NotifyPropertyChanged("fldName")
            End Set
        End Property


        Private pvDescription As String
        ''' <summary>
        ''' Class Property; NN
        ''' </summary>
        ''' <value>String</value>
        ''' <returns>String</returns>
        Overridable Property fldDescription() As String
            Get
                Return pvDescription
            End Get
            Set(ByVal value As String)
                pvDescription = value
                NotifyPropertyChanged("fldDescription")
            End Set
        End Property


        Private pvDataType As String
        ''' <summary>
        ''' Class Property; NN
        ''' </summary>
        ''' <value>String</value>
        ''' <returns>String</returns>
        Overridable Property fldDataType() As String
            Get
                Return pvDataType
            End Get
            Set(ByVal value As String)
                pvDataType = value
                NotifyPropertyChanged("fldDataType")
            End Set
        End Property


        Private pvDefaultInd As String
        ''' <summary>
        ''' Class Property; NN
        ''' </summary>
        ''' <value>String</value>
        ''' <returns>String</returns>
        Overridable Property fldDefaultInd() As String
            Get
                Return pvDefaultInd
            End Get
            Set(ByVal value As String)
                pvDefaultInd = value
                NotifyPropertyChanged("fldDefaultInd")
            End Set
        End Property


        ''' <summary>
        ''' The only field that is not a value type or a string. Clear sets it to an empty array,
        ''' DeepClone copies it, ShallowClone shares it, and Serialize needs it to be set rather
        ''' than Nothing.
        ''' </summary>
        Private pvDefaultValue As Byte()
        ''' <summary>
        ''' Class Property; NN
        ''' </summary>
        ''' <value>Binary</value>
        ''' <returns>Binary</returns>
        Overridable Property fldDefaultValue() As Byte()
            Get
                Return pvDefaultValue
            End Get
            Set(ByVal value As Byte())
                pvDefaultValue = value
                NotifyPropertyChanged("fldDefaultValue")
            End Set
        End Property


        Private pvIsMandatory As String
        ''' <summary>
        ''' Class Property; NN
        ''' </summary>
        ''' <value>String</value>
        ''' <returns>String</returns>
        Overridable Property fldIsMandatory() As String
            Get
                Return pvIsMandatory
            End Get
            Set(ByVal value As String)
                pvIsMandatory = value
                NotifyPropertyChanged("fldIsMandatory")
            End Set
        End Property


        Private pvImageUrl As String
        ''' <summary>
        ''' Class Property; NN
        ''' </summary>
        ''' <value>String</value>
        ''' <returns>String</returns>
        Overridable Property fldImageUrl() As String
            Get
                Return pvImageUrl
            End Get
            Set(ByVal value As String)
                pvImageUrl = value
                NotifyPropertyChanged("fldImageUrl")
            End Set
        End Property


        ''' <summary>
        ''' A Short holds values from -32768 to 32767. Deserialize converts part 8 of the text into
        ''' this field, so a larger number there throws OverflowException.
        ''' </summary>
        Private pvFlagset1 As Short
        ''' <summary>
        ''' Class Property; NN
        ''' </summary>
        ''' <value>Short</value>
        ''' <returns>Short</returns>
        Overridable Property fldFlagset1() As Short
            Get
                Return pvFlagset1
            End Get
            Set(ByVal value As Short)
                pvFlagset1 = value
                NotifyPropertyChanged("fldFlagset1")
            End Set
        End Property


        Private pvGroupId As Long
        ''' <summary>
        ''' Class Property; NN
        ''' </summary>
        ''' <value>Long</value>
        ''' <returns>Long</returns>
        Overridable Property fldGroupId() As Long
            Get
                Return pvGroupId
            End Get
            Set(ByVal value As Long)
                pvGroupId = value
                NotifyPropertyChanged("fldGroupId")
            End Set
        End Property


        Private pvSequence As Long
        ''' <summary>
        ''' Class Property; NN
        ''' </summary>
        ''' <value>Long</value>
        ''' <returns>Long</returns>
        Overridable Property fldSequence() As Long
            Get
                Return pvSequence
            End Get
            Set(ByVal value As Long)
                pvSequence = value
                NotifyPropertyChanged("fldSequence")
            End Set
        End Property


        Private pvCategoryId As Long
        ''' <summary>
        ''' Class Property; NN
        ''' </summary>
        ''' <value>Long</value>
        ''' <returns>Long</returns>
        Overridable Property fldCategoryId() As Long
            Get
                Return pvCategoryId
            End Get
            Set(ByVal value As Long)
                pvCategoryId = value
                NotifyPropertyChanged("fldCategoryId")
            End Set
        End Property


        Private pvDummy174 As String
        ''' <summary>
        ''' Class Property; NN
        ''' </summary>
        ''' <value>String</value>
        ''' <returns>String</returns>
        Overridable Property fldDummy174() As String
            Get
                Return pvDummy174
            End Get
            Set(ByVal value As String)
                pvDummy174 = value
                NotifyPropertyChanged("fldDummy174")
            End Set
        End Property


#End Region

#Region " Procedures "

        ''' <summary>
        ''' Resets every field to zero or empty text and raises one notification per field, 13 in
        ''' all. fldDefaultValue becomes an empty array rather than Nothing, so Serialize works on a
        ''' record that has just been cleared.
        ''' </summary>
        Public Overrides Sub Clear()
            fldId = 0
            fldName = String.Empty
            fldDescription = String.Empty
            fldDataType = String.Empty
            fldDefaultInd = String.Empty
            fldDefaultValue = New Byte() {}
            fldIsMandatory = String.Empty
            fldImageUrl = String.Empty
            fldFlagset1 = 0
            fldGroupId = 0
            fldSequence = 0
            fldCategoryId = 0
            fldDummy174 = String.Empty
        End Sub

#End Region

#Region " Methods "

        ''' <summary>
        ''' MemberwiseClone copies the fields as they are, without running the setters, so no
        ''' notifications fire and the copy shares the fldDefaultValue array with this object. The
        ''' DirectCast throws InvalidCastException unless the runtime type is EXT.TPRPPrpprExt or a
        ''' type derived from it.
        ''' </summary>
        Public Overridable Function ShallowClone() As EXT.TPRPPrpprExt
            Return DirectCast(Me.MemberwiseClone, EXT.TPRPPrpprExt)
        End Function

        ''' <summary>
        ''' Builds a new EXT.TPRPPrpprExt through the setters, so the notifications fire on the new
        ''' object only. Strings are shared because they cannot change, so only the byte array needs
        ''' its own copy.
        ''' </summary>
        Public Overridable Function DeepClone() As EXT.TPRPPrpprExt
            Dim lObjDeepCloned As New EXT.TPRPPrpprExt
            With Me
                lObjDeepCloned.fldId = .fldId
                lObjDeepCloned.fldName = .fldName
                lObjDeepCloned.fldDescription = .fldDescription
                lObjDeepCloned.fldDataType = .fldDataType
                lObjDeepCloned.fldDefaultInd = .fldDefaultInd
                ' Array.Clone gives a new array holding the same bytes, so later edits to either
                ' array stay apart. A Nothing array stays Nothing.
                lObjDeepCloned.fldDefaultValue = If(.fldDefaultValue Is Nothing, Nothing, DirectCast(.fldDefaultValue.Clone(), Byte()))
                lObjDeepCloned.fldIsMandatory = .fldIsMandatory
                lObjDeepCloned.fldImageUrl = .fldImageUrl
                lObjDeepCloned.fldFlagset1 = .fldFlagset1
                lObjDeepCloned.fldGroupId = .fldGroupId
                lObjDeepCloned.fldSequence = .fldSequence
                lObjDeepCloned.fldCategoryId = .fldCategoryId
                lObjDeepCloned.fldDummy174 = .fldDummy174
            End With
            Return lObjDeepCloned
        End Function

        ''' <summary>
        ''' fldDefaultValue must not be Nothing, because GetString on a Nothing array throws; a
        ''' string field that is Nothing is written as empty text. No value may contain "|@|" or
        ''' "|#|", or the text splits into the wrong parts when it is read back.
        ''' </summary>
        Public Overridable Function Serialize() As String
            ' Fields are written in this order, each followed by "|@|". Deserialize reads them
            ' back by position, from 0 to 12, so both lists must change together, and adding a
            ' field means adding it to both.
            Dim lReturn As String = String.Empty
            lReturn &= Me.fldId.ToString & "|@|"
            lReturn &= Me.fldName & "|@|"
            lReturn &= Me.fldDescription & "|@|"
            lReturn &= Me.fldDataType & "|@|"
            lReturn &= Me.fldDefaultInd & "|@|"
            ' The bytes are read as UTF-16 little-endian text. They come back unchanged through
            ' Deserialize only if they form valid UTF-16; an odd byte count or a lone surrogate is
            ' turned into a replacement character.
            lReturn &= System.Text.Encoding.Unicode.GetString(Me.fldDefaultValue) & "|@|"
            lReturn &= Me.fldIsMandatory & "|@|"
            lReturn &= Me.fldImageUrl & "|@|"
            lReturn &= Me.fldFlagset1.ToString & "|@|"
            lReturn &= Me.fldGroupId.ToString & "|@|"
            lReturn &= Me.fldSequence.ToString & "|@|"
            lReturn &= Me.fldCategoryId.ToString & "|@|"
            lReturn &= Me.fldDummy174 & "|@|"
            ' Removes the trailing "|@|". There are always 13 of them, so this never goes below
            ' zero. For example, fldId 5, fldName "A", all numbers 0 and all other texts and the
            ' array empty give "5|@|A|@||@||@||@||@||@||@|0|@|0|@|0|@|0|@|".
            lReturn = lReturn.Remove(lReturn.Length - 3)
            Return lReturn
        End Function

        ''' <summary>
        ''' Overwrites this object's fields in place, raising a notification for each one, and
        ''' returns Me converted to EXT.TPRPPrpprExt. That conversion throws InvalidCastException
        ''' for any other runtime type. The text needs at least 13 parts: fewer parts throw
        ''' IndexOutOfRangeException, and any parts after the thirteenth are ignored.
        ''' </summary>
        Public Overridable Function Deserialize(ByVal pString As String) As EXT.TPRPPrpprExt
            Dim lLines() As String = Split(pString, "|@|")
            ' The numeric parts convert implicitly from String. A part that is empty or not a
            ' number throws InvalidCastException, and the fields assigned before that point keep
            ' their new values.
            Me.fldId = lLines(0)
            Me.fldName = lLines(1)
            Me.fldDescription = lLines(2)
            Me.fldDataType = lLines(3)
            Me.fldDefaultInd = lLines(4)
            ' An empty part gives an empty array, never Nothing, so the result can always be
            ' serialized again.
            Me.fldDefaultValue = System.Text.Encoding.Unicode.GetBytes(lLines(5))
            Me.fldIsMandatory = lLines(6)
            Me.fldImageUrl = lLines(7)
            Me.fldFlagset1 = lLines(8)
            Me.fldGroupId = lLines(9)
            Me.fldSequence = lLines(10)
            Me.fldCategoryId = lLines(11)
            ' Text fields come back exactly as written, so a string that was Nothing before
            ' Serialize becomes empty text here.
            Me.fldDummy174 = lLines(12)
            Return Me
        End Function
#End Region

    End Class

    <Serializable>
    Public Class TPRPPRPPRCollBase
        Inherits Collection(Of EXT.TPRPPrpprExt)
        ''' <summary>
        ''' The new list holds the same item objects as this one, so an edit to an item is seen
        ''' through both lists. The result is a TPRPPrpprCollExt.
        ''' </summary>
        Public Overridable Function ShallowClone() As Collection(Of EXT.TPRPPrpprExt)
            Dim lCollShallowCloned As New EXT.TPRPPrpprCollExt
            For Each lObj In Me
                lCollShallowCloned.Add(lObj)
            Next
            Return lCollShallowCloned
        End Function
        ''' <summary>
        ''' Each item is copied with TPRPPRPPRBase.DeepClone, so every copy gets its own
        ''' fldDefaultValue array.
        ''' </summary>
        Public Overridable Function DeepClone() As Collection(Of EXT.TPRPPrpprExt)
            Dim lCollDeepCloned As New EXT.TPRPPrpprCollExt
            Dim lObjDeepCloned As EXT.TPRPPrpprExt
            For Each lObj In Me
                lObjDeepCloned = New EXT.TPRPPrpprExt
                lObjDeepCloned = lObj.DeepClone
                lCollDeepCloned.Add(lObjDeepCloned)
            Next
            Return lCollDeepCloned
        End Function
        ''' <summary>
        ''' Joins the item lines with "|#|". Because "|@|" splits the fields inside a line and "|#|"
        ''' splits the lines, neither marker may appear inside a field value.
        ''' </summary>
        Public Function Serialize() As String
            Dim lReturn As String = String.Empty
            Dim lReturnTemp As String = String.Empty
            For Each lObj In Me
                lReturn = lObj.Serialize
                lReturnTemp = lReturnTemp & lReturn & "|#|"
            Next
            ' An item line always contains "|@|" markers, so any non-empty list is longer than 3
            ' characters and loses only its final "|#|". An empty list returns empty text.
            If lReturnTemp.Length > 3 Then
                lReturnTemp = lReturnTemp.Remove(lReturnTemp.Length - 3)
            End If
            Return lReturnTemp
        End Function
        ''' <summary>
        ''' Appends to existing items and returns Me as EXT.TPRPPrpprCollExt. An empty string adds
        ''' no items.
        ''' </summary>
        Function Deserialize(ByVal pString As String) As EXT.TPRPPrpprCollExt
            ' Checking for empty text matters here: splitting "" would give one empty piece, and
            ' that piece would fail inside the item's Deserialize.
            If pString = String.Empty Then Return Me
            Dim lLines() As String = Split(pString, "|#|")
            Dim lObjTemp As EXT.TPRPPrpprExt
            For Each item As String In lLines
                lObjTemp = New EXT.TPRPPrpprExt
                ' If any item's text is malformed, the exception stops the loop, and the items
                ' added before it stay in the list.
                lObjTemp.Deserialize(item)
                Me.Add(lObjTemp)
            Next
            Return Me
        End Function

    End Class

    <Serializable>
    Public Class TPRPPRPPRCollObsBase
        Inherits ObservableCollection(Of EXT.TPRPPrpprExt)
        ''' <summary>
        ''' Shares its items with the new TPRPPrpprCollObsExt in the same way as the plain
        ''' collection version.
        ''' </summary>
        Public Overridable Function ShallowClone() As ObservableCollection(Of EXT.TPRPPrpprExt)
            Dim lCollShallowCloned As New EXT.TPRPPrpprCollObsExt
            For Each lObj In Me
                lCollShallowCloned.Add(lObj)
            Next
            Return lCollShallowCloned
        End Function
        ''' <summary>
        ''' Gives a TPRPPrpprCollObsExt whose items are independent copies, each with its own byte
        ''' array.
        ''' </summary>
        Public Overridable Function DeepClone() As ObservableCollection(Of EXT.TPRPPrpprExt)
            Dim lCollDeepCloned As New EXT.TPRPPrpprCollObsExt
            Dim lObjDeepCloned As EXT.TPRPPrpprExt
            For Each lObj In Me
                lObjDeepCloned = New EXT.TPRPPrpprExt
                lObjDeepCloned = lObj.DeepClone
                lCollDeepCloned.Add(lObjDeepCloned)
            Next
            Return lCollDeepCloned
        End Function
        ''' <summary>
        ''' Uses the same text format as TPRPPRPPRCollBase.Serialize, so text written by one list
        ''' type can be read by the other.
        ''' </summary>
        Public Function Serialize() As String
            Dim lReturn As String = String.Empty
            Dim lReturnTemp As String = String.Empty
            For Each lObj In Me
                lReturn = lObj.Serialize
                lReturnTemp = lReturnTemp & lReturn & "|#|"
            Next
            If lReturnTemp.Length > 3 Then
                lReturnTemp = lReturnTemp.Remove(lReturnTemp.Length - 3)
            End If
            Return lReturnTemp
        End Function
        ''' <summary>
        ''' Appends the parsed items, raising one collection change event per item, and returns Me,
        ''' which must be a TPRPPrpprCollObsExt or the return conversion throws
        ''' InvalidCastException.
        ''' </summary>
        Function Deserialize(ByVal pString As String) As EXT.TPRPPrpprCollObsExt
            If pString = String.Empty Then Return Me
            Dim lLines() As String = Split(pString, "|#|")
            Dim lObjTemp As EXT.TPRPPrpprExt
            For Each item As String In lLines
                lObjTemp = New EXT.TPRPPrpprExt
                lObjTemp.Deserialize(item)
                Me.Add(lObjTemp)
            Next
            Return Me
        End Function

    End Class

End Namespace
