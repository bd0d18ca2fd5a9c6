' Holds one record of a group id, a short state code, a brand, a supplier class and a spare text
' field. Every property setter stores its value and calls NotifyPropertyChanged, and Clear,
' DeepClone, Deserialize and the Fill methods assign through those setters. Serialize joins the
' five values with "|@|", and Deserialize splits them back in the same order. FillStruct and
' FillType map to STRUCT.TARTGRPIDStruct, and the Thrift pair maps to any object by late binding.
Option Strict Off
Option Explicit On

Imports System
Imports System.Collections.Generic

Namespace BASE

''' <summary>
''' ShallowClone and Deserialize both treat Me as EXT.TARTGRPIDExt, so they work only on instances
''' of that type or one derived from it.
''' </summary>
<Serializable()> Public Class TARTGRPIDBase
    Inherits WellaVan.GLBTypeBase

#Region "TARTGRPID_Properties"

    Private pvGroupId As Long
    Private pvStateCd As Short
    Private pvBrand As String
    Private pvSupplierClass As String
    Private pvDummy20 As String

#End Region
#Region "TARTGRPID_Constructors"

    Public Sub New()

    End Sub

#End Region
#Region "TARTGRPID_Functions"

    Public Overrides Sub Clear()

        ' Assigning Nothing to a Long gives 0. Each of the five resets fires
        ' NotifyPropertyChanged.
        fldGroupId = Nothing
        fldStateCd = 0
        fldBrand = String.Empty
        fldSupplierClass = String.Empty
        fldDummy20 = String.Empty

    End Sub

    Public Overridable Function ShallowClone() As EXT.TARTGRPIDExt

        ' DirectCast throws InvalidCastException unless the copied object's runtime type is
        ' EXT.TARTGRPIDExt or derived from it.
        Return DirectCast(MemberwiseClone(), EXT.TARTGRPIDExt)

    End Function

    Public Overridable Function DeepClone() As EXT.TARTGRPIDExt

        ' Copies only the five fld values into a new EXT.TARTGRPIDExt, each through a setter.
        Dim pNewTARTGRPID As New EXT.TARTGRPIDExt

        pNewTARTGRPID.fldGroupId = fldGroupId
        pNewTARTGRPID.fldStateCd = fldStateCd
        pNewTARTGRPID.fldBrand = fldBrand
        pNewTARTGRPID.fldSupplierClass = fldSupplierClass
        pNewTARTGRPID.fldDummy20 = fldDummy20

        Return pNewTARTGRPID

    End Function

    ''' <summary>
    ''' A string field that is Nothing is written as empty text. No field may contain "|@|" or
    ''' "|#|". For example, group 7, state 1, brand "X", class "B" and an empty fldDummy20 give
    ''' "7|@|1|@|X|@|B|@|".
    ''' </summary>
    Public Overridable Function Serialize() As String

        Dim pReturnValue As String = String.Empty

        pReturnValue += fldGroupId.ToString + "|@|"
        pReturnValue += fldStateCd.ToString + "|@|"
        pReturnValue += fldBrand + "|@|"
        pReturnValue += fldSupplierClass + "|@|"
        pReturnValue += fldDummy20 + "|@|"

        ' Removes the last "|@|". Five markers are always appended, so the length is at least 15.
        pReturnValue = pReturnValue.Remove(pReturnValue.Length - 3)

        Return pReturnValue

    End Function

    Public Overridable Function Deserialize(ByVal pString As String) As EXT.TARTGRPIDExt

        ' Fewer than five parts throws IndexOutOfRangeException after the fields before the
        ' missing part were set. Parts after the fifth are ignored.
        Dim pArr() As String = Split(pString, "|@|")

        fldGroupId = pArr(0)
        ' Converted to Short at run time. "40000" is outside Short's range and throws
        ' OverflowException, and non-numeric text throws InvalidCastException, both after
        ' fldGroupId was already set.
        fldStateCd = pArr(1)
        fldBrand = pArr(2)
        fldSupplierClass = pArr(3)
        fldDummy20 = pArr(4)

        Return Me

    End Function

    ''' <summary>
    ''' Copies the five values into a new STRUCT.TARTGRPIDStruct. FillType reverses it.
    ''' </summary>
    Public Function FillStruct() As STRUCT.TARTGRPIDStruct

        Dim pTARTGRPIDStruct As New STRUCT.TARTGRPIDStruct

        pTARTGRPIDStruct.fldGroupId = fldGroupId
        pTARTGRPIDStruct.fldStateCd = fldStateCd
        pTARTGRPIDStruct.fldBrand = fldBrand
        pTARTGRPIDStruct.fldSupplierClass = fldSupplierClass
        pTARTGRPIDStruct.fldDummy20 = fldDummy20

        Return pTARTGRPIDStruct

    End Function

    Public Sub FillType(ByVal pTARTGRPIDStruct As STRUCT.TARTGRPIDStruct)

        fldGroupId = pTARTGRPIDStruct.fldGroupId
        fldStateCd = pTARTGRPIDStruct.fldStateCd
        fldBrand = pTARTGRPIDStruct.fldBrand
        fldSupplierClass = pTARTGRPIDStruct.fldSupplierClass
        fldDummy20 = pTARTGRPIDStruct.fldDummy20

    End Sub

    ''' <summary>
    ''' Member access is late bound, so a missing member throws MissingMemberException only when its
    ''' line runs.
    ''' </summary>
    Public Sub FillStructThrift(ByRef pTARTGRPIDStruct As Object)


        pTARTGRPIDStruct.fldGroupId = fldGroupId
        pTARTGRPIDStruct.fldStateCd = fldStateCd
        pTARTGRPIDStruct.fldBrand = fldBrand
        pTARTGRPIDStruct.fldSupplierClass = fldSupplierClass
        pTARTGRPIDStruct.fldDummy20 = fldDummy20

    End Sub

    ''' <summary>
    ''' Each value is converted to the property type at run time. A value outside Short's range
    ''' fails at fldStateCd.
    ''' </summary>
    Public Sub FillTypeThrift(ByVal pTARTGRPIDStruct As Object)

        fldGroupId = pTARTGRPIDStruct.fldGroupId
        fldStateCd = pTARTGRPIDStruct.fldStateCd
        fldBrand = pTARTGRPIDStruct.fldBrand
        fldSupplierClass = pTARTGRPIDStruct.fldSupplierClass
        fldDummy20 = pTARTGRPIDStruct.fldDummy20

    End Sub

#End Region
#Region "TARTGRPID_Interfaces"

    ''' <summary>
    ''' Getters return the backing field. Setters notify on every assignment, even when the value is
    ''' unchanged.
    ''' </summary>
    Public Overridable Property fldGroupId() As Long
        Get
            fldGroupId = pvGroupId
        End Get
        Set(ByVal Value As Long)
            pvGroupId = Value
            NotifyPropertyChanged("fldGroupId")
        End Set
    End Property

    Public Overridable Property fldStateCd() As Short
        Get
            fldStateCd = pvStateCd
        End Get
        Set(ByVal Value As Short)
            pvStateCd = Value
            NotifyPropertyChanged("fldStateCd")
        End Set
    End Property

    Public Overridable Property fldBrand() As String
        Get
            fldBrand = pvBrand
        End Get
        Set(ByVal Value As String)
            pvBrand = Value
            NotifyPropertyChanged("fldBrand")
        End Set
    End Property

    Public Overridable Property fldSupplierClass() As String
        Get
            fldSupplierClass = pvSupplierClass
        End Get
        Set(ByVal Value As String)
            pvSupplierClass = Value
            NotifyPropertyChanged("fldSupplierClass")
        End Set
    End Property

    Public Overridable Property fldDummy20() As String
        Get
            fldDummy20 = pvDummy20
        End Get
        Set(ByVal Value As String)
            pvDummy20 = Value
            NotifyPropertyChanged("fldDummy20")
        End Set
    End Property

#End Region

End Class

End Namespace
