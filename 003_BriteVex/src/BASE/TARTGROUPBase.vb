' Holds one group record of an id, a state code, a description, a parent group id and a spare text
' field, plus plain and observable collections of such records. Every property setter stores its
' value and calls NotifyPropertyChanged, and Clear, DeepClone, Deserialize and the Fill methods
' all assign through those setters. Serialize and Deserialize use "|@|" between fields and "|#|"
' between records, so the collections' text splits back into records and then into fields.
' FillStruct and FillType map to STRUCT.TARTGROUPStruct, and the Thrift pair maps to any object by
' late binding.
Option Strict Off
Option Explicit On

Imports System
Imports System.Collections.Generic
Imports System.Collections.ObjectModel

Namespace BASE

''' <summary>
''' ShallowClone casts to EXT.TARTGroupExt and Deserialize returns Me as that type, so both work
''' only when the instance is of that type or derives from it.
''' </summary>
<Serializable()> Public Class TARTGROUPBase
    Inherits WellaVan.GLBTypeBase

#Region "TARTGROUP_Properties"

    Private pvId As Long
    Private pvStateCd As String
    Private pvDescription As String
    Private pvParentGroupId As Long
    Private pvDummy12 As String

#End Region
#Region "TARTGROUP_Constructors"

    Public Sub New()

    End Sub

#End Region
#Region "TARTGROUP_Functions"

    ''' <summary>
    ''' Assigning Nothing to a Long gives 0, so after Clear both fldId and fldParentGroupId read 0.
    ''' Each line fires NotifyPropertyChanged.
    ''' </summary>
    Public Overrides Sub Clear()

        fldId = Nothing
        fldStateCd = String.Empty
        fldDescription = String.Empty
        fldParentGroupId = Nothing
        fldDummy12 = String.Empty

    End Sub

    ''' <summary>
    ''' MemberwiseClone copies all fields into a new object of the same runtime type. DirectCast
    ''' throws InvalidCastException unless that type is EXT.TARTGroupExt or derived from it.
    ''' </summary>
    Public Overridable Function ShallowClone() As EXT.TARTGroupExt

        Return DirectCast(MemberwiseClone(), EXT.TARTGroupExt)

    End Function

    ''' <summary>
    ''' Only the five fld values are copied, each through a setter of the new EXT.TARTGroupExt.
    ''' </summary>
    Public Overridable Function DeepClone() As EXT.TARTGroupExt

        Dim pNewTARTGROUP As New EXT.TARTGroupExt

        pNewTARTGROUP.fldId = fldId
        pNewTARTGROUP.fldStateCd = fldStateCd
        pNewTARTGROUP.fldDescription = fldDescription
        pNewTARTGROUP.fldParentGroupId = fldParentGroupId
        pNewTARTGROUP.fldDummy12 = fldDummy12

        Return pNewTARTGROUP

    End Function

    ''' <summary>
    ''' For example, id 5, state "A", description "Tools", parent 2 and an empty fldDummy12 give
    ''' "5|@|A|@|Tools|@|2|@|". A string field that is Nothing is written as empty text. No field
    ''' may contain "|@|" or "|#|".
    ''' </summary>
    Public Overridable Function Serialize() As String

        Dim pReturnValue As String = String.Empty

        pReturnValue += fldId.ToString + "|@|"
        pReturnValue += fldStateCd + "|@|"
        pReturnValue += fldDescription + "|@|"
        pReturnValue += fldParentGroupId.ToString + "|@|"
        pReturnValue += fldDummy12 + "|@|"

        ' Cuts the last "|@|". With five markers always appended, the text is never shorter than
        ' three characters.
        pReturnValue = pReturnValue.Remove(pReturnValue.Length - 3)

        Return pReturnValue

    End Function

    Public Overridable Function Deserialize(ByVal pString As String) As EXT.TARTGroupExt

        ' Parts after the fifth are ignored: "5|@|A|@|Tools|@|2|@|x|@|y" sets fldDummy12 to "x"
        ' and drops "y". Fewer than five parts throws IndexOutOfRangeException partway, with the
        ' earlier fields already set.
        Dim pArr() As String = Split(pString, "|@|")

        ' The text is converted to Long at run time. Empty or non-numeric text such as "abc"
        ' throws InvalidCastException before any field is set.
        fldId = pArr(0)
        fldStateCd = pArr(1)
        fldDescription = pArr(2)
        ' The same Long conversion applies here, but a failure now leaves fldId, fldStateCd and
        ' fldDescription already replaced.
        fldParentGroupId = pArr(3)
        fldDummy12 = pArr(4)

        ' The record is filled in place and returned as EXT.TARTGroupExt for chaining.
        Return Me

    End Function

    ''' <summary>
    ''' Copies the five values into a new STRUCT.TARTGROUPStruct. FillType reverses it.
    ''' </summary>
    Public Function FillStruct() As STRUCT.TARTGROUPStruct

        Dim pTARTGROUPStruct As New STRUCT.TARTGROUPStruct

        pTARTGROUPStruct.fldId = fldId
        pTARTGROUPStruct.fldStateCd = fldStateCd
        pTARTGROUPStruct.fldDescription = fldDescription
        pTARTGROUPStruct.fldParentGroupId = fldParentGroupId
        pTARTGROUPStruct.fldDummy12 = fldDummy12

        Return pTARTGROUPStruct

    End Function

    ''' <summary>
    ''' Each assignment goes through a setter, so loading one struct fires NotifyPropertyChanged
    ''' five times.
    ''' </summary>
    Public Sub FillType(ByVal pTARTGROUPStruct As STRUCT.TARTGROUPStruct)

        fldId = pTARTGROUPStruct.fldId
        fldStateCd = pTARTGROUPStruct.fldStateCd
        fldDescription = pTARTGROUPStruct.fldDescription
        fldParentGroupId = pTARTGROUPStruct.fldParentGroupId
        fldDummy12 = pTARTGROUPStruct.fldDummy12

    End Sub

    ''' <summary>
    ''' Member names are resolved at run time under Option Strict Off. An object lacking one of
    ''' these members throws MissingMemberException on that line, after the earlier members were
    ''' written.
    ''' </summary>
    Public Sub FillStructThrift(ByRef pTARTGROUPStruct As Object)


        pTARTGROUPStruct.fldId = fldId
        pTARTGROUPStruct.fldStateCd = fldStateCd
        pTARTGROUPStruct.fldDescription = fldDescription
        pTARTGROUPStruct.fldParentGroupId = fldParentGroupId
        pTARTGROUPStruct.fldDummy12 = fldDummy12

    End Sub

    ''' <summary>
    ''' Values are read late bound and converted to Long or String as each setter needs. A value
    ''' that cannot be converted throws with earlier fields already changed.
    ''' </summary>
    Public Sub FillTypeThrift(ByVal pTARTGROUPStruct As Object)

        fldId = pTARTGROUPStruct.fldId
        fldStateCd = pTARTGROUPStruct.fldStateCd
        fldDescription = pTARTGROUPStruct.fldDescription
        fldParentGroupId = pTARTGROUPStruct.fldParentGroupId
        fldDummy12 = pTARTGROUPStruct.fldDummy12

    End Sub

#End Region
#Region "TARTGROUP_Interfaces"

    ''' <summary>
    ''' Getters assign the backing field to the property name as their result. Setters notify on
    ''' every assignment, changed or not.
    ''' </summary>
    Public Overridable Property fldId() As Long
        Get
            fldId = pvId
        End Get
        Set(ByVal Value As Long)
            pvId = Value
            NotifyPropertyChanged("fldId")
        End Set
    End Property

    Public Overridable Property fldStateCd() As String
        Get
            fldStateCd = pvStateCd
        End Get
        Set(ByVal Value As String)
            pvStateCd = Value
            NotifyPropertyChanged("fldStateCd")
        End Set
    End Property

    Public Overridable Property fldDescription() As String
        Get
            fldDescription = pvDescription
        End Get
        Set(ByVal Value As String)
            pvDescription = Value
            NotifyPropertyChanged("fldDescription")
        End Set
    End Property

    Public Overridable Property fldParentGroupId() As Long
        Get
            fldParentGroupId = pvParentGroupId
        End Get
        Set(ByVal Value As Long)
            pvParentGroupId = Value
            NotifyPropertyChanged("fldParentGroupId")
        End Set
    End Property

    Public Overridable Property fldDummy12() As String
        Get
            fldDummy12 = pvDummy12
        End Get
        Set(ByVal Value As String)
            pvDummy12 = Value
            NotifyPropertyChanged("fldDummy12")
        End Set
    End Property

#End Region

End Class

''' <summary>
''' Deserialize returns Me narrowed to EXT.TARTGroupCollExt, so the instance must be of that type.
''' </summary>
<Serializable()> Public Class TARTGROUPCollBase
    Inherits Collection(Of EXT.TARTGroupExt)

#Region "TARTGROUP_CurrencyEx_Functions"

    ''' <summary>
    ''' The clone has its own backing list holding the same items, so adding or removing through
    ''' either instance does not show in the other.
    ''' </summary>
    Public Overridable Overloads Function ShallowClone() As Collection(Of EXT.TARTGroupExt)

        ' The same record objects are added, so changing fldDescription on an item through the
        ' clone shows through the original too.
        Dim pNewTARTGROUPColl As New EXT.TARTGroupCollExt
        For Each pTARTGROUP As EXT.TARTGroupExt In Me
            pNewTARTGROUPColl.Add(pTARTGROUP)
        Next
        Return pNewTARTGROUPColl

    End Function

    Public Overridable Overloads Function DeepClone() As Collection(Of EXT.TARTGroupExt)

        Dim pNewTARTGROUPColl As New EXT.TARTGroupCollExt

        Dim pNewTARTGROUP As EXT.TARTGroupExt

        For Each pTARTGROUP As EXT.TARTGroupExt In Me
            pNewTARTGROUP = New EXT.TARTGroupExt
            ' Each record's DeepClone makes a separate object, so edits to a cloned record do not
            ' reach the original.
            pNewTARTGROUP = pTARTGROUP.DeepClone
            pNewTARTGROUPColl.Add(pNewTARTGROUP)
        Next

        Return pNewTARTGROUPColl

    End Function

    Public Function Serialize() As String

        Dim pPartString As String = String.Empty
        Dim pReturnValue As String = String.Empty

        For Each pTARTGROUP As EXT.TARTGroupExt In Me
            pPartString = pTARTGROUP.Serialize
            pReturnValue += pPartString + "|#|"
        Next
        ' For records "5|@|A|@|Tools|@|2|@|" and "6|@|A|@|Parts|@|5|@|", the result is
        ' "5|@|A|@|Tools|@|2|@||#|6|@|A|@|Parts|@|5|@|". The empty last field leaves "|@|" right
        ' before "|#|", and Split still separates them cleanly. An empty collection stays empty
        ' text. A Nothing item throws NullReferenceException.
        If pReturnValue.Length > 3 Then
            pReturnValue = pReturnValue.Remove(pReturnValue.Length - 3)
        End If

        Return pReturnValue

    End Function

    ''' <summary>
    ''' Appends without clearing. An empty string adds no item. Items added before a failing part
    ''' remain.
    ''' </summary>
    Public Function Deserialize(ByVal pString As String) As EXT.TARTGroupCollExt

        ' Empty input would otherwise split into one empty part, which the record's Deserialize
        ' cannot read, so it returns early with nothing added.
        If String.IsNullOrEmpty(pString) Then Return Me
        Dim pArr() As String = Split(pString, "|#|")

        Dim pTARTGROUP As EXT.TARTGroupExt

        For Each pPartString As String In pArr
            pTARTGROUP = New EXT.TARTGroupExt
            pTARTGROUP.Deserialize(pPartString)
            ' Appending keeps the records in the order they appear in the text.
            MyBase.Add(pTARTGROUP)
        Next

        Return Me

    End Function

#End Region
#Region "TARTGROUP_CurrencyEx_Constructors"

    Public Sub New()

    End Sub

#End Region

End Class

''' <summary>
''' Observable variant of TARTGROUPCollBase with the same text format and cloning. Each Add raises
''' CollectionChanged.
''' </summary>
<Serializable()> Public Class TARTGROUPCollObsBase
    Inherits ObservableCollection(Of EXT.TARTGroupExt)

#Region "TARTGROUP_CurrencyEx_Functions"

    ''' <summary>
    ''' The clone has its own backing list holding the same items.
    ''' </summary>
    Public Overridable Overloads Function ShallowClone() As ObservableCollection(Of EXT.TARTGroupExt)

        Dim pNewTARTGROUPColl As New EXT.TARTGroupCollObsExt
        For Each pTARTGROUP As EXT.TARTGroupExt In Me
            pNewTARTGROUPColl.Add(pTARTGROUP)
        Next
        Return pNewTARTGROUPColl

    End Function

    ''' <summary>
    ''' Each record is copied by its own DeepClone into a new EXT.TARTGroupCollObsExt.
    ''' </summary>
    Public Overridable Overloads Function DeepClone() As ObservableCollection(Of EXT.TARTGroupExt)

        Dim pNewTARTGROUPColl As New EXT.TARTGroupCollObsExt

        Dim pNewTARTGROUP As EXT.TARTGroupExt

        For Each pTARTGROUP As EXT.TARTGroupExt In Me
            pNewTARTGROUP = New EXT.TARTGroupExt
            pNewTARTGROUP = pTARTGROUP.DeepClone
            pNewTARTGROUPColl.Add(pNewTARTGROUP)
        Next

        Return pNewTARTGROUPColl

    End Function

    Public Function Serialize() As String

        Dim pPartString As String = String.Empty
        Dim pReturnValue As String = String.Empty

        For Each pTARTGROUP As EXT.TARTGroupExt In Me
            pPartString = pTARTGROUP.Serialize
            pReturnValue += pPartString + "|#|"
        Next
        ' An empty collection returns empty text. Otherwise only the final "|#|" is removed.
        If pReturnValue.Length > 3 Then
            pReturnValue = pReturnValue.Remove(pReturnValue.Length - 3)
        End If

        Return pReturnValue

    End Function

    Public Function Deserialize(ByVal pString As String) As EXT.TARTGroupCollObsExt

        ' Nothing or empty text leaves the collection untouched. The result is Me narrowed to
        ' EXT.TARTGroupCollObsExt.
        If String.IsNullOrEmpty(pString) Then Return Me
        Dim pArr() As String = Split(pString, "|#|")

        Dim pTARTGROUP As EXT.TARTGroupExt

        For Each pPartString As String In pArr
            pTARTGROUP = New EXT.TARTGroupExt
            pTARTGROUP.Deserialize(pPartString)
            ' One CollectionChanged event is raised per record appended, and records added before
            ' a failing part stay.
            MyBase.Add(pTARTGROUP)
        Next

        Return Me

    End Function

#End Region
#Region "TARTGROUP_CurrencyEx_Constructors"

    Public Sub New()

    End Sub

#End Region

End Class

End Namespace
