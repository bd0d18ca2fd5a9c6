' Holds one record of five values (three Long ids, an insert date and a short text) and copies it
' between this class, a matching structure, late-bound objects and a delimited string. Each
' property setter stores into a private field and then raises a change notification through the
' inherited NotifyPropertyChanged, so Clear, DeepClone, Deserialize and the Fill methods notify
' once per property. A record is flattened with "|@|" between fields. The two collection classes
' join records with "|#|", so the record split can run before the field split. Clones of the
' collections are built as TARTAlterCollExt or TARTAlterCollObsExt.
Imports EvdeTec
Imports WellaVan
Imports GarleTo_TYPES
Imports NorvaTo
Imports System.Collections.ObjectModel
Imports System.Xml.Serialization
Imports BriteVex.EXT
Imports BriteVex.STRUCT

Namespace BASE

    ''' -----------------------------------------------------------------------------
    ''' <summary>Class <c>TARTALTERBase</c> defines Structure for Type TARTAlterStruct</summary>
    ''' -----------------------------------------------------------------------------
    <Serializable()>
    Public Class TARTALTERBase
        Inherits GLBTypeBase
#Region "Constructors"

#End Region

#Region "Properties"
        ''' <summary>property fldOriginalId</summary>
        ''' <value>fldOriginalId of type long</value>
        ''' <returns>fldOriginalId from type TARTAlter</returns>
        Public Overridable Property fldOriginalId As Long
            Get
                Return pvOriginalId
            End Get
            Set(value As Long)
                pvOriginalId = value
                ' The notification is raised even when the new value equals the stored one,
                ' because no comparison is made.
                NotifyPropertyChanged("fldOriginalId")
            End Set
        End Property

        ''' <summary>property fldAlterId</summary>
        ''' <value>fldAlterId of type long</value>
        ''' <returns>fldAlterId from type TARTAlter</returns>
        Public Overridable Property fldAlterId As Long
            Get
                Return pvAlterId
            End Get
            Set(value As Long)
                pvAlterId = value
                NotifyPropertyChanged("fldAlterId")
            End Set
        End Property

        ''' <summary>property fldEncryptedId</summary>
        ''' <value>fldEncryptedId of type long</value>
        ''' <returns>fldEncryptedId from type TARTAlter</returns>
        Public Overridable Property fldEncryptedId As Long
            Get
                Return pvEncryptedId
            End Get
            Set(value As Long)
                pvEncryptedId = value
                NotifyPropertyChanged("fldEncryptedId")
            End Set
        End Property

        ''' <summary>property fldInsertDate</summary>
        ''' <value>fldInsertDate of type DateTime</value>
        ''' <returns>fldInsertDate from type TARTAlter</returns>
        Public Overridable Property fldInsertDate As Date
            Get
                Return pvInsertDate
            End Get
            Set(value As Date)
                pvInsertDate = value
                NotifyPropertyChanged("fldInsertDate")
            End Set
        End Property

        ''' <summary>property fldDummy20</summary>
        ''' <value>fldDummy20 of type String</value>
        ''' <returns>fldDummy20 from type TARTAlter</returns>
        Public Overridable Property fldDummy20 As String
            Get
                Return pvDummy20
            End Get
            Set(value As String)
                pvDummy20 = value
                NotifyPropertyChanged("fldDummy20")
            End Set
        End Property

#End Region

#Region "Methods"

        ''' <summary>
        ''' <para>Procedure Name: Clear</para>
        ''' All properties will be set to the corresponding NULL or default values
        ''' </summary>
        ''' <remarks>it is called before the filling of a type to make sure that all the properties have default values.
        ''' (e.g. to avoid sending old values in some webservice calls)
        ''' </remarks>
        Public Overrides Sub Clear()

            fldOriginalId = 0
            fldAlterId = 0
            fldEncryptedId = 0
            ' Assigning Nothing to a Date stores its default, Date.MinValue, so a cleared record
            ' still serializes a real date string rather than an empty field.
            fldInsertDate = Nothing
            ' The text field is cleared to an empty string.
            fldDummy20 = String.Empty

        End Sub

        ''' <summary>
        ''' <para>Procedure Name: ShallowClone</para>
        ''' </summary>
        ''' <returns>TARTAlterExt</returns>
        Public Overridable Function ShallowClone() As TARTAlterExt
            ' MemberwiseClone copies the fields as they are, without going through the setters, so
            ' no notification is raised. The copy shares the same string references. The
            ' conversion to TARTAlterExt succeeds only when this instance is a TARTAlterExt or
            ' derives from it.
            Return Me.MemberwiseClone()
        End Function

        ''' <summary>
        ''' <para>Procedure Name: DeepClone</para>
        ''' </summary>
        ''' <returns>TARTAlterExt</returns>
        Public Overridable Function DeepClone() As TARTAlterExt
            ' The copy is built through the setters of a new TARTAlterExt, so it does not depend
            ' on this instance's runtime type, and each assignment notifies on the new object.
            Dim lvTARTAlterExt As New TARTAlterExt

            lvTARTAlterExt.fldOriginalId = fldOriginalId
            lvTARTAlterExt.fldAlterId = fldAlterId
            lvTARTAlterExt.fldEncryptedId = fldEncryptedId
            lvTARTAlterExt.fldInsertDate = fldInsertDate
            lvTARTAlterExt.fldDummy20 = fldDummy20

            Return lvTARTAlterExt
        End Function

        ''' <summary>
        ''' <para>Procedure Name: Serialize</para>
        ''' </summary>
        ''' <returns>String</returns>
        Public Overridable Function Serialize() As String
            Dim lvSerialised As String = String.Empty

            ' Fields are written in the fixed order OriginalId, AlterId, EncryptedId, InsertDate,
            ' Dummy20, which Deserialize reads back by position. A value containing "|@|" would
            ' produce extra pieces and cut that value short or misalign the fields after it.
            lvSerialised &= fldOriginalId.ToString + "|@|"
            lvSerialised &= fldAlterId.ToString + "|@|"
            lvSerialised &= fldEncryptedId.ToString + "|@|"
            ' Date.ToString uses the current culture, and Deserialize converts the text back with
            ' the current culture too, so a string written under one culture setting may not read
            ' back under another.
            lvSerialised &= fldInsertDate.ToString + "|@|"
            lvSerialised &= fldDummy20 + "|@|"

            ' Each field is followed by the delimiter, so removing the last three characters drops
            ' only the final "|@|". Example: ids 5, 7 and 9, a date D and the text "x" give
            ' "5|@|7|@|9|@|D|@|x".
            lvSerialised = lvSerialised.Remove(lvSerialised.Length - 3)

            Return lvSerialised
        End Function


        ''' <summary>
        ''' <para>Procedure Name: Deserialize</para>
        ''' </summary>
        ''' <returns>TARTAlterExt</returns>
        Public Overridable Function Deserialize(ByVal pString As String) As TARTAlterExt
            Dim lvSerialised() As String

            ' Split is the Visual Basic string function. The pieces reach the typed properties by
            ' implicit conversion, so a non-numeric id or an unparsable date throws. A string with
            ' fewer than five pieces fails on the index, and pieces after the fifth are ignored.
            lvSerialised = Split(pString, "|@|")

            fldOriginalId = lvSerialised(0)
            fldAlterId = lvSerialised(1)
            fldEncryptedId = lvSerialised(2)
            fldInsertDate = lvSerialised(3)
            fldDummy20 = lvSerialised(4)

            ' The values are loaded into this same instance, which is returned as TARTAlterExt so
            ' a call can be chained. No new object is created.
            Return Me

        End Function

        ''' <summary>
        ''' Copies the five properties into a new TARTAlterStruct. FillType performs the reverse
        ''' copy.
        ''' </summary>
        Public Function FillStruct() As TARTAlterStruct
            Dim lvTARTALTERStruct As New TARTAlterStruct

            lvTARTALTERStruct.fldOriginalId = fldOriginalId
            lvTARTALTERStruct.fldAlterId = fldAlterId
            lvTARTALTERStruct.fldEncryptedId = fldEncryptedId
            lvTARTALTERStruct.fldInsertDate = fldInsertDate
            lvTARTALTERStruct.fldDummy20 = fldDummy20

            Return lvTARTALTERStruct
        End Function

        ''' <summary>
        ''' Overwrites all five properties from the structure, raising a notification for each, so
        ''' no Clear is needed beforehand.
        ''' </summary>
        Public Sub FillType(ByVal pTARTALTERStruct As TARTAlterStruct)
            fldOriginalId = pTARTALTERStruct.fldOriginalId
            fldAlterId = pTARTALTERStruct.fldAlterId
            fldEncryptedId = pTARTALTERStruct.fldEncryptedId
            fldInsertDate = pTARTALTERStruct.fldInsertDate
            fldDummy20 = pTARTALTERStruct.fldDummy20

        End Sub
        ''' <summary>
        ''' The target is typed Object, so each assignment is resolved by late binding at run time.
        ''' Any object with writable members of these names works, and a missing member fails only
        ''' when the call runs.
        ''' </summary>
        Public Sub FillStructThrift(ByRef pTARTALTERStruct As Object)
            pTARTALTERStruct.fldOriginalId = fldOriginalId
            pTARTALTERStruct.fldAlterId = fldAlterId
            pTARTALTERStruct.fldEncryptedId = fldEncryptedId
            pTARTALTERStruct.fldInsertDate = fldInsertDate
            pTARTALTERStruct.fldDummy20 = fldDummy20

        End Sub

        ''' <summary>
        ''' Reads the five members from the given object by late binding and converts each one to
        ''' the property's type. The source needs only members with matching names and convertible
        ''' values.
        ''' </summary>
        Public Sub FillTypeThrift(ByVal pTARTALTERStruct As Object)
            fldOriginalId = pTARTALTERStruct.fldOriginalId
            fldAlterId = pTARTALTERStruct.fldAlterId
            fldEncryptedId = pTARTALTERStruct.fldEncryptedId
            fldInsertDate = pTARTALTERStruct.fldInsertDate
            fldDummy20 = pTARTALTERStruct.fldDummy20

        End Sub
#End Region

#Region "Data members"

        ''' <summary>
        ''' These backing fields are written directly only by MemberwiseClone. Every other change
        ''' goes through the setters, which raise the notifications.
        ''' </summary>
        Private pvOriginalId As Long
        Private pvAlterId As Long
        Private pvEncryptedId As Long
        Private pvInsertDate As Date
        Private pvDummy20 As String

#End Region

    End Class

    ''' -----------------------------------------------------------------------------
    ''' <summary>Class TARTALTERCollBase</summary>
    ''' -----------------------------------------------------------------------------
    <Serializable()>
    Public Class TARTALTERCollBase
        Inherits Collection(Of TARTAlterExt)

#Region "Constructors"

#End Region

#Region "Properties"

#End Region

#Region "Methods"

        ''' <summary>
        ''' <para>Procedure Name: ShallowClone</para>
        ''' </summary>
        ''' <returns>TARTALTERCollBase</returns>
        Public Overridable Function ShallowClone() As Collection(Of TARTAlterExt)
            ' The new collection holds the same item references, so a property change on an item
            ' shows through both collections. Only the membership is independent.
            Dim lvStudyAlterCollExt As New TARTAlterCollExt
            For Each lvTartAlterExtItem As TARTAlterExt In Me
                lvStudyAlterCollExt.Add(lvTartAlterExtItem)
            Next
            Return lvStudyAlterCollExt
        End Function

        ''' <summary>
        ''' <para>Procedure Name: DeepClone</para>
        ''' </summary>
        ''' <returns>TARTALTERCollBase</returns>
        Public Overridable Function DeepClone() As Collection(Of TARTAlterExt)
            ' Each item is copied through its own DeepClone, so the returned collection shares no
            ' items with this one.
            Dim lvStudyAlterCollExt As New TARTAlterCollExt
            Dim lvStudyAlterExt As TARTAlterExt

            For Each lvTartAlterExtItem As TARTAlterExt In Me
                lvStudyAlterExt = New TARTAlterExt
                lvStudyAlterExt = lvTartAlterExtItem.DeepClone
                lvStudyAlterCollExt.Add(lvStudyAlterExt)
            Next

            Return lvStudyAlterCollExt

        End Function

        Public Function Serialize() As String
            Dim lvSerialised As String = String.Empty
            Dim lvStudyAlterSerialized As String = String.Empty

            ' The record delimiter "|#|" differs from the field delimiter "|@|", so Deserialize
            ' can split records first and fields second.
            For Each lvStudyAlterExt As TARTAlterExt In Me
                lvStudyAlterSerialized = lvStudyAlterExt.Serialize
                lvSerialised &= lvStudyAlterSerialized + "|#|"
            Next

            ' An empty collection leaves the string empty, and the length check keeps Remove from
            ' getting a negative index. A non-empty result ends with "|#|", which is dropped.
            ' Example: records A and B give "A|#|B".
            If lvSerialised.Length > 3 Then
                lvSerialised = lvSerialised.Remove(lvSerialised.Length - 3)
            End If

            Return lvSerialised
        End Function

        Public Function Deserialize(ByVal pString As String) As TARTAlterCollExt
            ' Null or empty input returns the collection unchanged. Otherwise the parsed records
            ' are appended after any items already present, because nothing is cleared first.
            If String.IsNullOrEmpty(pString) Then Return Me
            Dim lvSerialised() As String
            Dim lvTARTAlterExt As TARTAlterExt

            ' Each piece is parsed by a fresh TARTAlterExt. A malformed piece throws from its
            ' Deserialize, and the records added before it stay in the collection.
            lvSerialised = Split(pString, "|#|")

            For Each lvSerialisedItem As String In lvSerialised
                lvTARTAlterExt = New TARTAlterExt
                lvTARTAlterExt.Deserialize(lvSerialisedItem)

                Add(lvTARTAlterExt)
            Next

            Return Me

        End Function

#End Region

    End Class

    ''' <summary>
    ''' Observable form of the plain collection, with the same clone and string formats. Each Add
    ''' raises CollectionChanged, so Deserialize notifies once per parsed record rather than once
    ''' overall.
    ''' </summary>
    <Serializable()>
    Public Class TARTALTERCollObsBase
        Inherits ObservableCollection(Of TARTAlterExt)

#Region "Constructors"

#End Region

#Region "Properties"

#End Region

#Region "Methods"

        ''' <summary>
        ''' <para>Procedure Name: ShallowClone</para>
        ''' </summary>
        ''' <returns>TARTALTERCollObsBase</returns>
        Public Overridable Function ShallowClone() As ObservableCollection(Of TARTAlterExt)
            Dim lvTARTAlterCollExt As New TARTAlterCollObsExt
            For Each lvTARTAlterExtItem As TARTAlterExt In Me
                lvTARTAlterCollExt.Add(lvTARTAlterExtItem)
            Next
            Return lvTARTAlterCollExt
        End Function

        ''' <summary>
        ''' <para>Procedure Name: DeepClone</para>
        ''' </summary>
        ''' <returns>TARTALTERCollObsBase</returns>
        Public Overridable Function DeepClone() As ObservableCollection(Of TARTAlterExt)
            ' Builds the copy from each item's DeepClone, so the returned collection holds
            ' independent records.
            Dim lvTARTAlterCollExt As New TARTAlterCollObsExt
            Dim lvTartAlterExt As TARTAlterExt

            For Each lvTARTAlterExtItem As TARTAlterExt In Me
                lvTartAlterExt = New TARTAlterExt
                lvTartAlterExt = lvTARTAlterExtItem.DeepClone
                lvTARTAlterCollExt.Add(lvTartAlterExt)
            Next

            Return lvTARTAlterCollExt
        End Function

        Public Function Serialize() As String
            Dim lvSerialised As String = String.Empty
            Dim lvTARTAlterSerialized As String = String.Empty

            For Each lvTARTAlterExt As TARTAlterExt In Me
                lvTARTAlterSerialized = lvTARTAlterExt.Serialize
                lvSerialised &= lvTARTAlterSerialized + "|#|"
            Next

            If lvSerialised.Length > 3 Then
                lvSerialised = lvSerialised.Remove(lvSerialised.Length - 3)
            End If

            Return lvSerialised
        End Function

        Public Function Deserialize(ByVal pString As String) As TARTAlterCollObsExt
            ' Empty input changes nothing. Otherwise records are appended to the existing items,
            ' and each Add notifies observers.
            If String.IsNullOrEmpty(pString) Then Return Me
            Dim lvSerialised() As String
            Dim lvTARTAlterExt As TARTAlterExt

            lvSerialised = Split(pString, "|#|")

            For Each lvSerialisedItem As String In lvSerialised
                lvTARTAlterExt = New TARTAlterExt
                lvTARTAlterExt.Deserialize(lvSerialisedItem)

                Add(lvTARTAlterExt)
            Next

            Return Me

        End Function

#End Region

    End Class

End Namespace
