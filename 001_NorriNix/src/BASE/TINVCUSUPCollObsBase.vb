Imports System.Collections.ObjectModel
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Xml.Serialization
Imports NorriNix.STRUCT
Imports System.IO
Imports NorriNix.EXT

Namespace BASE

    <Serializable()> _
    Public Class TINVCUSUPCollObsBase
        Inherits ObservableCollection(Of TINVCUSUPExt)

        Public Overridable Function ShallowClone() As ObservableCollection(Of TINVCUSUPExt)
            ' The copy holds the same item objects. Because it is a new ObservableCollection,
            ' listeners attached to this one are not attached to it.
            Dim _ReturnColl As New TINVCUSUPCollObsExt
            For Each _Item As TINVCUSUPExt In Me
                _ReturnColl.Add(_Item)
            Next
            Return _ReturnColl
        End Function
        Public Overridable Function DeepClone() As ObservableCollection(Of TINVCUSUPExt)


            Dim _ReturnColl As New TINVCUSUPCollObsExt
            Dim _ReturnValue As TINVCUSUPExt

            For Each _Item As TINVCUSUPExt In Me
                _ReturnValue = New TINVCUSUPExt
                ' Entries are cloned one by one with DeepClone. Each Add raises a
                ' CollectionChanged event on the new collection, though no listener can be
                ' attached yet.
                _ReturnValue = _Item.DeepClone()
                _ReturnColl.Add(_ReturnValue)
            Next

            Return _ReturnColl
        End Function

        Public Overridable Function Serialize() As String
            Dim _ReturnValue As String = String.Empty
            Dim _ReturnString As String = String.Empty

            For Each _Item In Me
                _ReturnValue = _Item.Serialize
                ' Output has the same "|#|"-between-items layout as the plain collection, so a
                ' string written by either type can be read by the other.
                _ReturnString &= _ReturnValue & "|#|"
            Next

            ' Remove last | element as this is the separator separating each field
            If _ReturnString.Length > 3 Then
                _ReturnString = _ReturnString.Remove(_ReturnString.Length - 3)
            End If

            Return _ReturnString
        End Function

        Public Overridable Function Deserialize(pString As String) As TINVCUSUPCollObsExt
            Dim _ElementTable() As String
            Dim _ReturnElement As TINVCUSUPExt

            ' Null or empty input returns early, before any Add, so no CollectionChanged event is
            ' raised.
            If String.IsNullOrEmpty(pString) Then
                Return CType(Me, TINVCUSUPCollObsExt)
            End If

            _ElementTable = Split(pString, "|#|")
            For Each _Element As String In _ElementTable
                _ReturnElement = New TINVCUSUPExt
                _ReturnElement.Deserialize(_Element)
                ' Items are added one at a time onto the existing contents. Listeners receive one
                ' Add notification per element rather than a single reset.
                Add(_ReturnElement)
            Next

            Return CType(Me, TINVCUSUPCollObsExt)
        End Function

        Public Overridable Function FromByteArray(pByteArray As Byte()) As TINVCUSUPCollObsExt

            Dim bf As New BinaryFormatter

            Dim _ReturnColl As TINVCUSUPCollObsExt

            ' The bytes must hold a TINVCUSUPCollObsExt. This instance is neither read nor
            ' changed, and a new collection is returned.
            Using ms As New MemoryStream(pByteArray)
                ms.Position = 0
                _ReturnColl = CType(bf.Deserialize(ms), TINVCUSUPCollObsExt)
            End Using

            Return _ReturnColl

        End Function

        Public Overridable Function ToByteArray() As Byte()
            Dim _ReturnValue As Byte()

            Dim _bf As New BinaryFormatter
            Using _ms As New MemoryStream
                ' Writes this collection and its items through BinaryFormatter. Each item's
                ' fldDummy18 is left out, as in the item's own ToByteArray.
                _bf.Serialize(_ms, Me)
                _ReturnValue = _ms.ToArray()
            End Using

            Return _ReturnValue
        End Function

    End Class
End Namespace
