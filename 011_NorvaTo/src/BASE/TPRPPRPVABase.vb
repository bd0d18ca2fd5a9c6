' Defines a record of two ids, two pointer texts, two byte arrays and a spare text, plus a plain
' list type and an observable list type for it. Like the other records, it raises a notification
' on every set, can be cloned, and converts to and from text split by "|@|" in a fixed field
' order, with lists joined by "|#|". It also copies its fields to and from a TPRPPRPVAStruct. The
' typed methods do this directly; the Thrift methods use late binding, so they work with any
' object that has members of the same names. Both byte arrays are handled the same way in every
' path.
Imports System.Collections.ObjectModel
Imports Telerik.Windows.Data
Imports WellaVan
Imports WellaVan.BASE
Imports NorvaTo.STRUCT

Namespace BASE

    <Serializable>
    Public Class TPRPPRPVABase
        Inherits GLBTypeBase

#Region " Class "
        Public Sub New()
        End Sub
#End Region


#Region " Property Declarations "

        ''' <summary>
        ''' The setters store the value and then notify, even when the value has not changed.
        ''' </summary>
        Private pvPRPPR_ID As Long
        ''' <summary>
        ''' Class Property; NN
        ''' </summary>
        ''' <value>Long</value>
        ''' <returns>Long</returns>
        Overridable Property fldPRPPR_ID() As Long
            Get
                Return pvPRPPR_ID
            End Get
            Set(ByVal value As Long)
                pvPRPPR_ID = value
                NotifyPropertyChanged("fldPRPPR_ID")
            End Set
        End Property


        Private pvPointerTable As String
        ''' <summary>
        ''' Class Property; NN
        ''' </summary>
        ''' <value>String</value>
        ''' <returns>String</returns>
        Overridable Property fldPointerTable() As String
            Get
                Return pvPointerTable
            End Get
            Set(ByVal value As String)
                pvPointerTable = value
                NotifyPropertyChanged("fldPointerTable")
            End Set
        End Property


        Private pvPointerCd As String
        ''' <summary>
        ''' Class Property; NN
        ''' </summary>
        ''' <value>String</value>
        ''' <returns>String</returns>
        Overridable Property fldPointerCd() As String
            Get
                Return pvPointerCd
            End Get
            Set(ByVal value As String)
                pvPointerCd = value
                NotifyPropertyChanged("fldPointerCd")
            End Set
        End Property


        Private pvPointerId As Long
        ''' <summary>
        ''' Class Property; NN
        ''' </summary>
        ''' <value>Long</value>
        ''' <returns>Long</returns>
        Overridable Property fldPointerId() As Long
            Get
                Return pvPointerId
            End Get
            Set(ByVal value As Long)
                pvPointerId = value
                NotifyPropertyChanged("fldPointerId")
            End Set
        End Property


        Private pvValue As Byte()
        ''' <summary>
        ''' Class Property; NN
        ''' </summary>
        ''' <value>Binary</value>
        ''' <returns>Binary</returns>
        Overridable Property fldValue() As Byte()
            Get
                Return pvValue
            End Get
            Set(ByVal value As Byte())
                pvValue = value
                NotifyPropertyChanged("fldValue")
            End Set
        End Property


        ''' <summary>
        ''' Despite its name, this field is a byte array. It goes through the same Unicode text
        ''' conversion as fldValue in Serialize and Deserialize.
        ''' </summary>
        Private pvLongValue As Byte()
        ''' <summary>
        ''' Class Property; NN
        ''' </summary>
        ''' <value>Text</value>
        ''' <returns>Text</returns>
        Overridable Property fldLongValue() As Byte()
            Get
                Return pvLongValue
            End Get
            Set(ByVal value As Byte())
                pvLongValue = value
                NotifyPropertyChanged("fldLongValue")
            End Set
        End Property


        Private pvDummy200 As String
        ''' <summary>
        ''' Class Property; NN
        ''' </summary>
        ''' <value>String</value>
        ''' <returns>String</returns>
        Overridable Property fldDummy200() As String
            Get
                Return pvDummy200
            End Get
            Set(ByVal value As String)
                pvDummy200 = value
                NotifyPropertyChanged("fldDummy200")
            End Set
        End Property


#End Region

#Region " Procedures "

        ''' <summary>
        ''' Sets both arrays to empty arrays rather than Nothing, so Serialize can run right after
        ''' Clear. It raises 7 notifications, one per field.
        ''' </summary>
        Public Overrides Sub Clear()
            fldPRPPR_ID = 0
            fldPointerTable = String.Empty
            fldPointerCd = String.Empty
            fldPointerId = 0
            fldValue = New Byte() {}
            fldLongValue = New Byte() {}
            fldDummy200 = String.Empty
        End Sub

#End Region

#Region " Methods "

        ''' <summary>
        ''' Shares both byte arrays with the copy. The cast throws InvalidCastException unless Me is
        ''' an EXT.TPRPPrpvaExt.
        ''' </summary>
        Public Overridable Function ShallowClone() As EXT.TPRPPrpvaExt
            Return DirectCast(Me.MemberwiseClone, EXT.TPRPPrpvaExt)
        End Function

        ''' <summary>
        ''' The new object is filled through its setters, so only the new object raises
        ''' notifications.
        ''' </summary>
        Public Overridable Function DeepClone() As EXT.TPRPPrpvaExt
            Dim lObjDeepCloned As New EXT.TPRPPrpvaExt
            With Me
                lObjDeepCloned.fldPRPPR_ID = .fldPRPPR_ID
                lObjDeepCloned.fldPointerTable = .fldPointerTable
                lObjDeepCloned.fldPointerCd = .fldPointerCd
                lObjDeepCloned.fldPointerId = .fldPointerId
                ' Each array is cloned on its own, so the copy and the original never share bytes.
                ' A Nothing array stays Nothing.
                lObjDeepCloned.fldValue = If(.fldValue Is Nothing, Nothing, DirectCast(.fldValue.Clone(), Byte()))
                lObjDeepCloned.fldLongValue = If(.fldLongValue Is Nothing, Nothing, DirectCast(.fldLongValue.Clone(), Byte()))
                lObjDeepCloned.fldDummy200 = .fldDummy200
            End With
            Return lObjDeepCloned
        End Function

        ''' <summary>
        ''' Both byte arrays must not be Nothing, or GetString throws; a string field that is Nothing
        ''' is written as empty text. No value may contain "|@|" or "|#|", because Deserialize splits
        ''' on them.
        ''' </summary>
        Public Overridable Function Serialize() As String
            Dim lReturn As String = String.Empty
            ' The order here, from position 0 to 6, must match the indexes used in Deserialize.
            lReturn &= Me.fldPRPPR_ID.ToString & "|@|"
            lReturn &= Me.fldPointerTable & "|@|"
            lReturn &= Me.fldPointerCd & "|@|"
            lReturn &= Me.fldPointerId.ToString & "|@|"
            ' Both arrays are read as UTF-16 little-endian text. An odd byte count or invalid
            ' UTF-16 does not come back unchanged after Deserialize.
            lReturn &= System.Text.Encoding.Unicode.GetString(Me.fldValue) & "|@|"
            lReturn &= System.Text.Encoding.Unicode.GetString(Me.fldLongValue) & "|@|"
            lReturn &= Me.fldDummy200 & "|@|"
            ' Trims the last "|@|". For example, fldPRPPR_ID 7, fldPointerTable "T", fldPointerCd
            ' "C", fldPointerId 3, empty arrays and an empty fldDummy200 give
            ' "7|@|T|@|C|@|3|@||@||@|", which splits back into 7 parts.
            lReturn = lReturn.Remove(lReturn.Length - 3)
            Return lReturn
        End Function

        ''' <summary>
        ''' Needs at least 7 parts: fewer parts throw IndexOutOfRangeException, and extra parts are
        ''' ignored. It returns Me converted to EXT.TPRPPrpvaExt.
        ''' </summary>
        Public Overridable Function Deserialize(ByVal pString As String) As EXT.TPRPPrpvaExt
            Dim lLines() As String = Split(pString, "|@|")
            ' A part that is empty or not a number throws InvalidCastException here or at
            ' fldPointerId, and the fields already set keep their new values.
            Me.fldPRPPR_ID = lLines(0)
            Me.fldPointerTable = lLines(1)
            Me.fldPointerCd = lLines(2)
            Me.fldPointerId = lLines(3)
            ' An empty part becomes an empty array, so a record read from text always serializes
            ' again.
            Me.fldValue = System.Text.Encoding.Unicode.GetBytes(lLines(4))
            Me.fldLongValue = System.Text.Encoding.Unicode.GetBytes(lLines(5))
            Me.fldDummy200 = lLines(6)
            Return Me
        End Function
#End Region

#Region "Funktions"

        ''' <summary>
        ''' Copies each field into a new TPRPPRPVAStruct. The arrays are assigned as they are and
        ''' not cloned here, unlike in DeepClone.
        ''' </summary>
        Function FillStruct() As TPRPPRPVAStruct
            Dim lTPRPPRPVAStruct As New TPRPPRPVAStruct
            lTPRPPRPVAStruct.fldPRPPR_ID = Me.fldPRPPR_ID
            lTPRPPRPVAStruct.fldPointerTable = Me.fldPointerTable
            lTPRPPRPVAStruct.fldPointerCd = Me.fldPointerCd
            lTPRPPRPVAStruct.fldPointerId = Me.fldPointerId
            lTPRPPRPVAStruct.fldValue = Me.fldValue
            lTPRPPRPVAStruct.fldLongValue = Me.fldLongValue
            lTPRPPRPVAStruct.fldDummy200 = Me.fldDummy200
            Return lTPRPPRPVAStruct
        End Function

        ''' <summary>
        ''' Assigns through the setters, so each field raises a notification. The arrays from the
        ''' struct are assigned as they are, without copying.
        ''' </summary>
        Sub FillType(ByVal pTPRPPRPVAStruct As TPRPPRPVAStruct)
            Me.fldPRPPR_ID = pTPRPPRPVAStruct.fldPRPPR_ID
            Me.fldPointerTable = pTPRPPRPVAStruct.fldPointerTable
            Me.fldPointerCd = pTPRPPRPVAStruct.fldPointerCd
            Me.fldPointerId = pTPRPPRPVAStruct.fldPointerId
            Me.fldValue = pTPRPPRPVAStruct.fldValue
            Me.fldLongValue = pTPRPPRPVAStruct.fldLongValue
            Me.fldDummy200 = pTPRPPRPVAStruct.fldDummy200
        End Sub

        ''' <summary>
        ''' The members are resolved by name at run time. If the passed object lacks a member with
        ''' one of these names, a MissingMemberException is thrown after the earlier members have
        ''' already been set.
        ''' </summary>
        Sub FillStructThrift(ByRef pTPRPPRPVAStruct As Object)
            pTPRPPRPVAStruct.fldPRPPR_ID = Me.fldPRPPR_ID
            pTPRPPRPVAStruct.fldPointerTable = Me.fldPointerTable
            pTPRPPRPVAStruct.fldPointerCd = Me.fldPointerCd
            pTPRPPRPVAStruct.fldPointerId = Me.fldPointerId
            ' The same array references are handed over, so the target holds the arrays this
            ' object has.
            pTPRPPRPVAStruct.fldValue = Me.fldValue
            pTPRPPRPVAStruct.fldLongValue = Me.fldLongValue
            pTPRPPRPVAStruct.fldDummy200 = Me.fldDummy200
        End Sub

        ''' <summary>
        ''' Reads the members late-bound. The ids convert to Long implicitly, and a source value
        ''' that cannot convert throws InvalidCastException. A Nothing string or array is kept as
        ''' Nothing; a Nothing array makes Serialize throw until that field is set.
        ''' </summary>
        Sub FillTypeThrift(ByVal pTPRPPRPVAStruct As Object)
            Me.fldPRPPR_ID = pTPRPPRPVAStruct.fldPRPPR_ID
            Me.fldPointerTable = CType(pTPRPPRPVAStruct.fldPointerTable, String)
            Me.fldPointerCd = CType(pTPRPPRPVAStruct.fldPointerCd, String)
            Me.fldPointerId = pTPRPPRPVAStruct.fldPointerId
            Me.fldValue = CType(pTPRPPRPVAStruct.fldValue, Byte())
            Me.fldLongValue = CType(pTPRPPRPVAStruct.fldLongValue, Byte())
            Me.fldDummy200 = CType(pTPRPPRPVAStruct.fldDummy200, String)
        End Sub

#End Region

    End Class

    <Serializable>
    Public Class TPRPPRPVACollBase
        Inherits Collection(Of EXT.TPRPPrpvaExt)
        ''' <summary>
        ''' The new TPRPPrpvaCollExt holds the same item objects, so an edit to an item is seen
        ''' through both lists.
        ''' </summary>
        Public Overridable Function ShallowClone() As Collection(Of EXT.TPRPPrpvaExt)
            Dim lCollShallowCloned As New EXT.TPRPPrpvaCollExt
            For Each lObj In Me
                lCollShallowCloned.Add(lObj)
            Next
            Return lCollShallowCloned
        End Function
        ''' <summary>
        ''' Each item's DeepClone clones both of its arrays, so the new list shares no bytes with
        ''' this one.
        ''' </summary>
        Public Overridable Function DeepClone() As Collection(Of EXT.TPRPPrpvaExt)
            Dim lCollDeepCloned As New EXT.TPRPPrpvaCollExt
            Dim lObjDeepCloned As EXT.TPRPPrpvaExt
            For Each lObj In Me
                lObjDeepCloned = New EXT.TPRPPrpvaExt
                lObjDeepCloned = lObj.DeepClone
                lCollDeepCloned.Add(lObjDeepCloned)
            Next
            Return lCollDeepCloned
        End Function
        ''' <summary>
        ''' Joins the lines made by TPRPPRPVABase.Serialize with "|#|". If any item has a Nothing
        ''' array, the exception from that item stops the whole call.
        ''' </summary>
        Public Function Serialize() As String
            Dim lReturn As String = String.Empty
            Dim lReturnTemp As String = String.Empty
            For Each lObj In Me
                lReturn = lObj.Serialize
                lReturnTemp = lReturnTemp & lReturn & "|#|"
            Next
            ' An item line always has 6 "|@|" markers, so a non-empty list is longer than 3
            ' characters and this trims only the final "|#|".
            If lReturnTemp.Length > 3 Then
                lReturnTemp = lReturnTemp.Remove(lReturnTemp.Length - 3)
            End If
            Return lReturnTemp
        End Function
        ''' <summary>
        ''' Appends to existing items and returns Me as EXT.TPRPPrpvaCollExt. An empty string adds
        ''' no items.
        ''' </summary>
        Function Deserialize(ByVal pString As String) As EXT.TPRPPrpvaCollExt
            If pString = String.Empty Then Return Me
            ' Splitting on "|#|" assumes no field value contains that marker; a value that does
            ' would become two broken items.
            Dim lLines() As String = Split(pString, "|#|")
            Dim lObjTemp As EXT.TPRPPrpvaExt
            For Each item As String In lLines
                lObjTemp = New EXT.TPRPPrpvaExt
                lObjTemp.Deserialize(item)
                Me.Add(lObjTemp)
            Next
            Return Me
        End Function

    End Class

    <Serializable>
    Public Class TPRPPRPVACollObsBase
        Inherits ObservableCollection(Of EXT.TPRPPrpvaExt)
        ''' <summary>
        ''' Builds a TPRPPrpvaCollObsExt that shares its items with this list.
        ''' </summary>
        Public Overridable Function ShallowClone() As ObservableCollection(Of EXT.TPRPPrpvaExt)
            Dim lCollShallowCloned As New EXT.TPRPPrpvaCollObsExt
            For Each lObj In Me
                lCollShallowCloned.Add(lObj)
            Next
            Return lCollShallowCloned
        End Function
        ''' <summary>
        ''' Gives an observable list of independent item copies, each with its own arrays.
        ''' </summary>
        Public Overridable Function DeepClone() As ObservableCollection(Of EXT.TPRPPrpvaExt)
            Dim lCollDeepCloned As New EXT.TPRPPrpvaCollObsExt
            Dim lObjDeepCloned As EXT.TPRPPrpvaExt
            For Each lObj In Me
                lObjDeepCloned = New EXT.TPRPPrpvaExt
                lObjDeepCloned = lObj.DeepClone
                lCollDeepCloned.Add(lObjDeepCloned)
            Next
            Return lCollDeepCloned
        End Function
        ''' <summary>
        ''' Uses the same format as the plain list's Serialize, so the two list types can read each
        ''' other's text.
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
        ''' Appends the parsed items, raising a collection change event for each one, and returns
        ''' Me, which must be a TPRPPrpvaCollObsExt. An empty string adds nothing, and a malformed
        ''' item stops the loop, leaving the earlier items added.
        ''' </summary>
        Function Deserialize(ByVal pString As String) As EXT.TPRPPrpvaCollObsExt
            If pString = String.Empty Then Return Me
            Dim lLines() As String = Split(pString, "|#|")
            Dim lObjTemp As EXT.TPRPPrpvaExt
            For Each item As String In lLines
                lObjTemp = New EXT.TPRPPrpvaExt
                lObjTemp.Deserialize(item)
                Me.Add(lObjTemp)
            Next
            Return Me
        End Function

    End Class

End Namespace
