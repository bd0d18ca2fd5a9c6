' Holds one six-field record and raises a change notification on every property set. The record
' moves between several forms: Serialize and Deserialize convert it to and from one |@|-delimited
' text line in a fixed field order, and FillStruct and FillType copy it to and from
' TRELCCODE00Struct. The two Thrift methods copy it to and from any object through late binding,
' which is why Option Strict is Off here. ShallowClone and Deserialize cast Me to
' EXT.TRELCcode00Ext, so those calls need the instance to be of that type.
Option Strict Off
Option Explicit On

Imports WellaVan
Imports EvraRio.STRUCT

Namespace BASE
<Serializable()> Public Class TRELCCODE00Base
    Inherits GLBTypeBase

    Private pvId As Int32
    Private pvDescription As String
    Private pvReserved As Int16
    Private pvSelectable As Int16
    Private pvIsoCode As String
    Private pvDummy18 As String

    ''' <summary>
    ''' Each setter stores the value and then raises the notification, even when the new value
    ''' equals the old one.
    ''' </summary>
    Public Overridable Property fldId As Int32
        Get
            Return Me.pvId
        End Get
        Set(value As Int32)
            Me.pvId = value
            NotifyPropertyChanged("fldId")
        End Set
    End Property

    Public Overridable Property fldDescription As String
        Get
            Return Me.pvDescription
        End Get
        Set(value As String)
            Me.pvDescription = value
            NotifyPropertyChanged("fldDescription")
        End Set
    End Property

    Public Overridable Property fldReserved As Int16
        Get
            Return Me.pvReserved
        End Get
        Set(value As Int16)
            Me.pvReserved = value
            NotifyPropertyChanged("fldReserved")
        End Set
    End Property

    Public Overridable Property fldSelectable As Int16
        Get
            Return Me.pvSelectable
        End Get
        Set(value As Int16)
            Me.pvSelectable = value
            NotifyPropertyChanged("fldSelectable")
        End Set
    End Property

    Public Overridable Property fldIsoCode As String
        Get
            Return Me.pvIsoCode
        End Get
        Set(value As String)
            Me.pvIsoCode = value
            NotifyPropertyChanged("fldIsoCode")
        End Set
    End Property

    Public Overridable Property fldDummy18 As String
        Get
            Return Me.pvDummy18
        End Get
        Set(value As String)
            Me.pvDummy18 = value
            NotifyPropertyChanged("fldDummy18")
        End Set
    End Property

    ' Clear
    Public Overrides Sub Clear()
        ' Strings reset to empty rather than Nothing.
        fldId = 0
        fldDescription = String.Empty
        fldReserved = 0
        fldSelectable = 0
        fldIsoCode = String.Empty
        fldDummy18 = String.Empty
    End Sub

    ' ShallowClone
    Public Overridable Function ShallowClone() As EXT.TRELCcode00Ext
        ' MemberwiseClone copies every field of this instance, and the cast fails with
        ' InvalidCastException unless this object is a TRELCcode00Ext.
        Return DirectCast(Me.MemberwiseClone, EXT.TRELCcode00Ext)
    End Function

    ' DeepClone
    Public Overridable Function DeepClone() As EXT.TRELCcode00Ext
        ' The copy goes through the setters, so the new object raises one notification per field;
        ' strings are immutable, so sharing them is as good as copying them.
        Dim cEntity As New EXT.TRELCcode00Ext
        cEntity.fldId = fldId
        cEntity.fldDescription = fldDescription
        cEntity.fldReserved = fldReserved
        cEntity.fldSelectable = fldSelectable
        cEntity.fldIsoCode = fldIsoCode
        cEntity.fldDummy18 = fldDummy18
        Return cEntity
    End Function

    ' Serialize
    Public Overridable Function Serialize() As String
        Dim cRet As String = String.Empty
        ' A Nothing string concatenates as empty, so it comes back from Deserialize as
        ' String.Empty.
        cRet &= fldId.ToString & "" & "|@|"
        cRet &= fldDescription & "" & "|@|"
        cRet &= fldReserved.ToString & "" & "|@|"
        cRet &= fldSelectable.ToString & "" & "|@|"
        cRet &= fldIsoCode & "" & "|@|"
        cRet &= fldDummy18 & "" & "|@|"
        ' Drops the trailing delimiter: Id 5, Description "A", Reserved 0, Selectable 1, IsoCode
        ' "X", Dummy18 "" gives "5|@|A|@|0|@|1|@|X|@|", where the last token is the empty Dummy18.
        cRet = cRet.Remove(cRet.Length - 3)
        Return cRet
    End Function

    ' Deserialize
    Public Overridable Function Deserialize(pString As String) As EXT.TRELCcode00Ext
        Dim cTokens() As String
        ' Tokens are read in Serialize's order, and values are not escaped, so no field may
        ' contain |@| or the collection separator |#|.
        cTokens = Split(pString, "|@|")
        ' CInt and CShort throw on text that is not numeric or is out of range, such as a reserved
        ' value above 32767. Fewer than six tokens throws IndexOutOfRangeException, and fields set
        ' before the failure keep their new values.
        fldId = CInt(cTokens(0))
        fldDescription = cTokens(1)
        fldReserved = CShort(cTokens(2))
        fldSelectable = CShort(cTokens(3))
        fldIsoCode = cTokens(4)
        fldDummy18 = cTokens(5)
        Return DirectCast(Me, EXT.TRELCcode00Ext)
    End Function

    ' FillStruct
    Public Function FillStruct() As TRELCCODE00Struct
        Dim cStruct As New TRELCCODE00Struct
        cStruct.fldId = fldId
        cStruct.fldDescription = fldDescription
        cStruct.fldReserved = fldReserved
        cStruct.fldSelectable = fldSelectable
        cStruct.fldIsoCode = fldIsoCode
        cStruct.fldDummy18 = fldDummy18
        Return cStruct
    End Function

    ' FillType
    Public Sub FillType(pTRELCCODE00Struct As TRELCCODE00Struct)
        fldId = pTRELCCODE00Struct.fldId
        fldDescription = pTRELCCODE00Struct.fldDescription
        fldReserved = pTRELCCODE00Struct.fldReserved
        fldSelectable = pTRELCCODE00Struct.fldSelectable
        fldIsoCode = pTRELCCODE00Struct.fldIsoCode
        fldDummy18 = pTRELCCODE00Struct.fldDummy18
    End Sub

    'FillStructThrift
    Public Sub FillStructThrift(ByRef pTRELCCODE00Struct As Object)
        ' Late-bound: the target must expose members with these names at run time, or a
        ' MissingMemberException is thrown.
        pTRELCCODE00Struct.fldId = fldId
        pTRELCCODE00Struct.fldDescription = fldDescription
        pTRELCCODE00Struct.fldReserved = fldReserved
        pTRELCCODE00Struct.fldSelectable = fldSelectable
        pTRELCCODE00Struct.fldIsoCode = fldIsoCode
        pTRELCCODE00Struct.fldDummy18 = fldDummy18
    End Sub

    'FillTypeThrift
    Public Sub FillTypeThrift(pTRELCCODE00Struct As Object)
        ' CType converts whatever the source member holds, so a numeric string such as "7" is
        ' accepted for fldId.
        fldId = CType(pTRELCCODE00Struct.fldId, Int32)
        fldDescription = CType(pTRELCCODE00Struct.fldDescription, String)
        fldReserved = CType(pTRELCCODE00Struct.fldReserved, Int16)
        fldSelectable = CType(pTRELCCODE00Struct.fldSelectable, Int16)
        fldIsoCode = CType(pTRELCCODE00Struct.fldIsoCode, String)
        fldDummy18 = CType(pTRELCCODE00Struct.fldDummy18, String)
    End Sub

End Class
End Namespace
