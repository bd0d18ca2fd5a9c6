Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Collections.ObjectModel
Imports System.text.RegularExpressions

Imports WellaVan
Imports BrinoDex.STRUCT
Imports BrinoDex.EXT

Namespace BASE

''' <summary>
''' Linee ordine (documento)
''' Root Order Lines (document)
''' </summary>
<Serializable()> _
Public Class TORDLINHDBase
    Inherits GLBTypeBase

#Region "Costructors"
    Public Sub New()
        MyBase.New()
    End Sub


#End Region


#Region "Fields"
    ''' <summary>
    ''' Backing fields for the properties below. The string fields stay Nothing until they are set
    ''' or Clear runs.
    ''' </summary>
    Private pvCategoryId As Long
    Private pvOrderId As Long
    Private pvOrderLine As Integer
    Private pvBrand As String
    Private pvName As String
    Private pvTBL_ORDSTATE As Long
    Private pvQuantity As decimal
    Private pvDummy20 As String

#End Region

#Region "Properties"
    ''' <summary>
    ''' Tipo di Ordine 1-Acquisto 2-Vendita
    ''' </summary>
    ''' <value>Long x</value>
    ''' <returns>Return value of fldCategoryId</returns>
    ''' <remarks>fldCategoryId</remarks>
    Public Overridable Property fldCategoryId() As Long
        Get
            Return pvCategoryId
        End Get
        Set(ByVal Value As Long)
            pvCategoryId = Value
            ' Every setter stores the value and then raises NotifyPropertyChanged with its own
            ' property name, even when the value is unchanged. A renamed property must keep this
            ' text in step, or bindings will not update.
            NotifyPropertyChanged("fldCategoryId")
        End Set
    End Property
    ''' <summary>
    ''' Numero progressivo d'ordine
    ''' </summary>
    ''' <value>Long x</value>
    ''' <returns>Return value of fldOrderId</returns>
    ''' <remarks>fldOrderId</remarks>
    Public Overridable Property fldOrderId() As Long
        Get
            Return pvOrderId
        End Get
        Set(ByVal Value As Long)
            pvOrderId = Value
            NotifyPropertyChanged("fldOrderId")
        End Set
    End Property
    ''' <summary>
    ''' Numero progressivo della linea d'ordine da 1 a N
    ''' </summary>
    ''' <value>Integer x</value>
    ''' <returns>Return value of fldOrderLine</returns>
    ''' <remarks>fldOrderLine</remarks>
    Public Overridable Property fldOrderLine() As Integer
        Get
            Return pvOrderLine
        End Get
        Set(ByVal Value As Integer)
            pvOrderLine = Value
            NotifyPropertyChanged("fldOrderLine")
        End Set
    End Property
    ''' <summary>
    ''' Brand del prodotto
    ''' </summary>
    ''' <value>String x</value>
    ''' <returns>Return value of fldBrand</returns>
    ''' <remarks>fldBrand</remarks>
    Public Overridable Property fldBrand() As String
        Get
            Return pvBrand
        End Get
        Set(ByVal Value As String)
            pvBrand = Value
            NotifyPropertyChanged("fldBrand")
        End Set
    End Property
    ''' <summary>
    ''' Nome del prodotto
    ''' </summary>
    ''' <value>String x</value>
    ''' <returns>Return value of fldName</returns>
    ''' <remarks>fldName</remarks>
    Public Overridable Property fldName() As String
        Get
            Return pvName
        End Get
        Set(ByVal Value As String)
            pvName = Value
            NotifyPropertyChanged("fldName")
        End Set
    End Property

    Public Overridable Property fldTBL_ORDSTATE() As Long
        Get
            Return pvTBL_ORDSTATE
        End Get
        Set(ByVal Value As Long)
            pvTBL_ORDSTATE = Value
            NotifyPropertyChanged("fldTBL_ORDSTATE")
        End Set
    End Property
    ''' <summary>
    ''' Quantità
    ''' </summary>
    ''' <value>Decimal x</value>
    ''' <returns>Return value of fldQuantity</returns>
    ''' <remarks>fldQuantity</remarks>
    Public Overridable Property fldQuantity() As Decimal
        Get
            Return pvQuantity
        End Get
        Set(ByVal Value As Decimal)
            pvQuantity = Value
            NotifyPropertyChanged("fldQuantity")
        End Set
    End Property

    Public Overridable Property fldDummy20() As String
        Get
            Return pvDummy20
        End Get
        Set(ByVal Value As String)
            pvDummy20 = Value
            NotifyPropertyChanged("fldDummy20")
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Resets through the properties rather than the fields, so each reset raises its change
    ''' notification. Strings become empty instead of Nothing, and numbers become zero.
    ''' </summary>
    Public Overrides Sub Clear()
        fldCategoryId = 0
        fldOrderId = 0
        fldOrderLine = 0
        fldBrand = String.Empty
        fldName = String.Empty
        fldTBL_ORDSTATE = 0
        fldQuantity = 0
        fldDummy20 = String.Empty
    End Sub

    ''' <summary>
    ''' MemberwiseClone keeps the runtime type and copies each field. The DirectCast succeeds only
    ''' when this instance is a TORDLINHDExt or derives from it.
    ''' </summary>
    Public Overridable Function ShallowClone() As TORDLINHDExt
        Return DirectCast(MyBase.MemberwiseClone(), TORDLINHDExt)
    End Function

    ''' <summary>
    ''' Copies the eight properties into a fresh TORDLINHDExt through their setters. All of them are
    ''' numbers or strings, so among these fields the copy shares no mutable state with the source.
    ''' </summary>
    Public Overridable Function DeepClone() As TORDLINHDExt
        Dim vNewObj As New TORDLINHDExt
        vNewObj.fldCategoryId = fldCategoryId
        vNewObj.fldOrderId = fldOrderId
        vNewObj.fldOrderLine = fldOrderLine
        vNewObj.fldBrand = fldBrand
        vNewObj.fldName = fldName
        vNewObj.fldTBL_ORDSTATE = fldTBL_ORDSTATE
        vNewObj.fldQuantity = fldQuantity
        vNewObj.fldDummy20 = fldDummy20
        Return vNewObj
    End Function

    Public Overridable Function Serialize() As String
        Dim pString As String = String.Empty
        pString = pString & fldCategoryId.ToString & "|@|"
        pString = pString & fldOrderId.ToString & "|@|"
        pString = pString & fldOrderLine.ToString & "|@|"
        pString = pString & fldBrand & "|@|"
        pString = pString & fldName & "|@|"
        pString = pString & fldTBL_ORDSTATE.ToString & "|@|"
        ' Decimal.ToString uses the current culture, and CDec in Deserialize parses with it as
        ' well. The text therefore round-trips only under the same culture settings.
        pString = pString & fldQuantity.ToString & "|@|"
        pString = pString & fldDummy20 & "|@|"

        ' Every field is followed by the separator, so removing the last three characters drops
        ' exactly the final one.
        pString = pString.Remove(pString.Length - 3)
        Return pString
    End Function

    ''' <summary>
    ''' Overwrites this instance's fields by position from a Serialize string and returns it as
    ''' TORDLINHDExt. Fewer than eight parts throws on indexing, text that does not convert throws
    ''' from CLng, CInt or CDec, and extra parts are ignored. Brand, name and dummy must not contain
    ''' "|@|" or "|#|", or the parts shift.
    ''' </summary>
    Public Overridable Function Deserialize(pString As String) As TORDLINHDExt
        Dim Temp() As String
        Temp = Strings.Split(pString, "|@|")

        fldCategoryId = CLng(Temp(0))
        fldOrderId = CLng(Temp(1))
        fldOrderLine = CInt(Temp(2))
        fldBrand = CStr(Temp(3))
        fldName = CStr(Temp(4))
        fldTBL_ORDSTATE = CLng(Temp(5))
        fldQuantity = CDec(Temp(6))
        fldDummy20 = CStr(Temp(7))

        Return Me
    End Function

    ''' <summary>
    ''' Conversione in struttura
    ''' </summary>
    ''' <returns>TORDLINHDStruct</returns>
    ''' <remarks></remarks>
    Public Function FillStruct() As STRUCT.TORDLINHDStruct
        ' Copies the eight fields into a new TORDLINHDStruct; FillType does the reverse.
        Dim pResult As New STRUCT.TORDLINHDStruct

        pResult.fldCategoryId = fldCategoryId
        pResult.fldOrderId = fldOrderId
        pResult.fldOrderLine = fldOrderLine
        pResult.fldBrand = fldBrand
        pResult.fldName = fldName
        pResult.fldTBL_ORDSTATE = fldTBL_ORDSTATE
        pResult.fldQuantity = fldQuantity
        pResult.fldDummy20 = fldDummy20
        Return pResult
    End Function

    ''' <summary>
    ''' Overwrites all eight properties from the struct and raises a change notification for each.
    ''' </summary>
    Public Sub FillType(pTORDLINHDStruct As STRUCT.TORDLINHDStruct)
        fldCategoryId = pTORDLINHDStruct.fldCategoryId
        fldOrderId = pTORDLINHDStruct.fldOrderId
        fldOrderLine = pTORDLINHDStruct.fldOrderLine
        fldBrand = pTORDLINHDStruct.fldBrand
        fldName = pTORDLINHDStruct.fldName
        fldTBL_ORDSTATE = pTORDLINHDStruct.fldTBL_ORDSTATE
        fldQuantity = pTORDLINHDStruct.fldQuantity
        fldDummy20 = pTORDLINHDStruct.fldDummy20
    End Sub

    ''' <summary>
    ''' With Option Strict Off the Object argument is late bound. The target must expose settable
    ''' members with these exact names, or a MissingMemberException is thrown at run time.
    ''' </summary>
    Public Sub FillStructThrift(ByRef pTORDLINHDStruct As Object)
        pTORDLINHDStruct.fldCategoryId = fldCategoryId
        pTORDLINHDStruct.fldOrderId = fldOrderId
        pTORDLINHDStruct.fldOrderLine = fldOrderLine
        pTORDLINHDStruct.fldBrand = fldBrand
        pTORDLINHDStruct.fldName = fldName
        pTORDLINHDStruct.fldTBL_ORDSTATE = fldTBL_ORDSTATE
        pTORDLINHDStruct.fldQuantity = fldQuantity
        pTORDLINHDStruct.fldDummy20 = fldDummy20
    End Sub

    Public Sub FillTypeThrift(pTORDLINHDStruct As Object)
        ' These reads are late bound, and each value is converted to the property type at run
        ' time. A value that cannot be converted throws.
        fldCategoryId = pTORDLINHDStruct.fldCategoryId
        fldOrderId = pTORDLINHDStruct.fldOrderId
        fldOrderLine = pTORDLINHDStruct.fldOrderLine
        fldBrand = pTORDLINHDStruct.fldBrand
        fldName = pTORDLINHDStruct.fldName
        fldTBL_ORDSTATE = pTORDLINHDStruct.fldTBL_ORDSTATE
        fldQuantity = pTORDLINHDStruct.fldQuantity
        fldDummy20 = pTORDLINHDStruct.fldDummy20
    End Sub

End Class
''' <summary>
''' TORDLINHD
''' Collezzione di oggeti TORDLINHD
''' TORDLINHD Type Collection
''' </summary>
<Serializable()> _
Public Class TORDLINHDCollBase
    Inherits Collection(Of TORDLINHDExt)
    'Default .NET Collection
    'Added, Inserted, Removed, Cleared ... NOT Observable
    Public Overridable Function ShallowClone() As Collection(Of TORDLINHDExt)
        ' The new TORDLINHDCollExt holds the same element references in the same order, so edits
        ' to an element show through both collections.
        Dim vCollNew As New TORDLINHDCollExt
        For Each vObjOld As TORDLINHDExt In Me
            vCollNew.Add(vObjOld)
        Next
        Return vCollNew
    End Function

    Public Overridable Function DeepClone() As Collection(Of TORDLINHDExt)
        Dim vCollNew As New TORDLINHDCollExt
        Dim vObjNew As TORDLINHDExt
        For Each vObjOld As TORDLINHDExt In Me
            vObjNew = New TORDLINHDExt
            ' Each element is copied by its own DeepClone, so the new collection holds separate
            ' instances in the same order.
            vObjNew = vObjOld.DeepClone
            vCollNew.Add(vObjNew)
        Next
        Return vCollNew
    End Function

    ''' <summary>
    ''' Unlike the clone methods, this is not Overridable. It joins each line's "|@|" record with
    ''' "|#|" and drops the trailing separator. An empty collection gives an empty string.
    ''' </summary>
    Public Function Serialize() As String
        Dim pString As String = String.Empty
        Dim pStringTotal As String = String.Empty
        For Each pObj As TORDLINHDExt In Me
            pString = pObj.Serialize()
            pStringTotal = pStringTotal & pString & "|#|"
        Next
        If pStringTotal.Length > 3 Then
            pStringTotal = pStringTotal.Remove(pStringTotal.Length - 3)
        End If
        Return pStringTotal
    End Function

    ''' <summary>
    ''' Appends parsed lines to the current contents and returns Me as TORDLINHDCollExt. An empty
    ''' string adds nothing. Each piece must hold the eight "|@|"-separated fields that the
    ''' element's Deserialize expects.
    ''' </summary>
    Public Function Deserialize(pString As String) As TORDLINHDCollExt
        Dim Temp() As String
        If pString = String.Empty Then Return Me
        Temp = Strings.Split(pString, "|#|")
        For Each pSubString As String In Temp
            Dim vObj As New TORDLINHDExt
            vObj.Deserialize(pSubString)
            Me.Add(vObj)
        Next
        Return Me
    End Function

End Class

''' <summary>
''' TORDLINHD
''' Collezzione Osservabile di oggeti TORDLINHD
''' TORDLINHD Observable Type Collection
''' </summary>
<Serializable()> _
Public Class TORDLINHDCollObsBase
    Inherits ObservableCollection(Of TORDLINHDExt)

    'Observable .NET Collection
    'INotifyCollectionChanged
    'INotifyPropertyChanged

    Public Overridable Function ShallowClone() As ObservableCollection(Of TORDLINHDExt)
        ' Makes the same reference-sharing copy as the plain collection, built as a
        ' TORDLINHDCollObsExt so the copy is observable too.
        Dim vCollNew As New TORDLINHDCollObsExt
        For Each vObjOld As TORDLINHDExt In Me
            vCollNew.Add(vObjOld)
        Next
        Return vCollNew
    End Function

    Public Overridable Function DeepClone() As ObservableCollection(Of TORDLINHDExt)
        Dim vCollNew As New TORDLINHDCollObsExt
        Dim vObjNew As TORDLINHDExt
        For Each vObjOld As TORDLINHDExt In Me
            vObjNew = New TORDLINHDExt
            ' Makes a deep copy through each element's DeepClone and preserves the order.
            vObjNew = vObjOld.DeepClone
            vCollNew.Add(vObjNew)
        Next
        Return vCollNew
    End Function

    ''' <summary>
    ''' Uses the same format as TORDLINHDCollBase.Serialize, so text from either collection type can
    ''' be read by the other's Deserialize.
    ''' </summary>
    Public Function Serialize() As String
        Dim pString As String = String.Empty
        Dim pStringTotal As String = String.Empty
        For Each pObj As TORDLINHDExt In Me
            pString = pObj.Serialize()
            pStringTotal = pStringTotal & pString & "|#|"
        Next
        If pStringTotal.Length > 3 Then
            pStringTotal = pStringTotal.Remove(pStringTotal.Length - 3)
        End If
        Return pStringTotal
    End Function

    Public Function Deserialize(pString As String) As TORDLINHDCollObsExt
        Dim Temp() As String
        If pString = String.Empty Then Return Me
        Temp = Strings.Split(pString, "|#|")
        For Each pSubString As String In Temp
            Dim vObj As New TORDLINHDExt
            vObj.Deserialize(pSubString)
            ' Each Add raises CollectionChanged, so bound views update once per parsed line.
            Me.Add(vObj)
        Next
        Return Me
    End Function

End Class
End Namespace
