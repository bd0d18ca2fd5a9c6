Namespace BASE

    ''' <summary>
    ''' Serializable type with the same notify-on-set properties as the other item types, plus
    ''' copying to and from STRUCT.TINVRELCPStruct and to and from any late-bound object that has
    ''' the same property names.
    ''' </summary>
    <Serializable()> _
    Public Class TINVRELCPBase
        Inherits WellaVan.GLBTypeBase

        Private pvRELPointerTable As String
        Private pvRELPointerCd As String
        Private pvRELPointerId As Int64
        ''' <summary>
        ''' Long and Int64 are the same type in Visual Basic, so these fields match the Int64
        ''' properties that expose them.
        ''' </summary>
        Private pvTBL_CATEG_ID As Long
        Private pvTBL_INVPRGRP00_ID As Long

        Public Overridable Property fldRELPointerTable() As String
            Get
                Return pvRELPointerTable
            End Get
            Set(ByVal value As String)
                pvRELPointerTable = value
                Me.NotifyPropertyChanged("fldRELPointerTable")
            End Set
        End Property

        Public Overridable Property fldRELPointerCd() As String
            Get
                Return pvRELPointerCd
            End Get
            Set(ByVal value As String)
                pvRELPointerCd = value
                Me.NotifyPropertyChanged("fldRELPointerCd")
            End Set
        End Property

        Public Overridable Property fldRELPointerId() As Int64
            Get
                Return pvRELPointerId
            End Get
            Set(ByVal value As Int64)
                pvRELPointerId = value
                Me.NotifyPropertyChanged("fldRELPointerId")
            End Set
        End Property

        Public Overridable Property fldTBL_CATEG_ID() As Int64
            Get
                Return pvTBL_CATEG_ID
            End Get
            Set(ByVal value As Int64)
                pvTBL_CATEG_ID = value
                Me.NotifyPropertyChanged("fldTBL_CATEG_ID")
            End Set
        End Property

        Public Overridable Property fldTBL_INVPRGRP00_ID() As Int64
            Get
                Return pvTBL_INVPRGRP00_ID
            End Get
            Set(ByVal value As Int64)
                pvTBL_INVPRGRP00_ID = value
                Me.NotifyPropertyChanged("fldTBL_INVPRGRP00_ID")
            End Set
        End Property
        Public Overridable Property fldDummy_50() As String
            Get
                Return pvDummy_50
            End Get
            Set(ByVal value As String)
                pvDummy_50 = value
                Me.NotifyPropertyChanged("fldDummy_50")
            End Set
        End Property
        ''' <summary>
        ''' Declared after its property, which makes no difference to use; it carries no
        ''' NonSerialized mark, so binary serialization includes it.
        ''' </summary>
        Private pvDummy_50 As String

        ''' <summary>
        ''' Sets all six properties through their setters, so six change notifications fire; strings
        ''' become empty and numbers 0.
        ''' </summary>
        Public Overrides Sub Clear()
            fldRELPointerTable = String.Empty
            fldRELPointerCd = String.Empty
            fldRELPointerId = 0
            fldTBL_CATEG_ID = 0
            fldTBL_INVPRGRP00_ID = 0
            fldDummy_50 = String.Empty
        End Sub

        ''' <summary>
        ''' The DirectCast works only when the runtime instance is an EXT.TINVRELCPExt or a subtype
        ''' of it.
        ''' </summary>
        Public Overridable Function ShallowClone() As EXT.TINVRELCPExt
            ShallowClone = DirectCast(Me.MemberwiseClone, EXT.TINVRELCPExt)
        End Function

        ''' <summary>
        ''' Copies the six properties into a new EXT.TINVRELCPExt through its setters, which raise
        ''' notifications on the copy.
        ''' </summary>
        Public Overridable Function DeepClone() As EXT.TINVRELCPExt
            Dim destination As New EXT.TINVRELCPExt
            destination.fldRELPointerTable = Me.fldRELPointerTable
            destination.fldRELPointerCd = Me.fldRELPointerCd
            destination.fldRELPointerId = Me.fldRELPointerId
            destination.fldTBL_CATEG_ID = Me.fldTBL_CATEG_ID
            destination.fldTBL_INVPRGRP00_ID = Me.fldTBL_INVPRGRP00_ID
            destination.fldDummy_50 = Me.fldDummy_50

            Return destination
        End Function

        ''' <summary>
        ''' Writes six values in the order Deserialize reads them; for example "T", "C", 7, 2, 9 and
        ''' an empty dummy give "T|@|C|@|7|@|2|@|9|@|", with the empty last field kept.
        ''' </summary>
        Public Overridable Function Serialize() As String

            Serialize = String.Empty

            Serialize &= fldRELPointerTable & "|@|"
            Serialize &= fldRELPointerCd & "|@|"
            Serialize &= fldRELPointerId.ToString & "|@|"
            Serialize &= fldTBL_CATEG_ID.ToString & "|@|"
            Serialize &= fldTBL_INVPRGRP00_ID.ToString & "|@|"
            Serialize &= fldDummy_50 & "|@|"
            Serialize = Serialize.Remove(Serialize.Length - 3)

        End Function

        ''' <summary>
        ''' Needs at least six "|@|" parts; fewer throw IndexOutOfRangeException, and non-numeric
        ''' text in parts 2 to 4 throws InvalidCastException from the implicit conversion.
        ''' </summary>
        Public Overridable Function Deserialize(ByVal pString As String) As EXT.TINVRELCPExt

            Dim s() As String = Split(pString, "|@|")

            fldRELPointerTable = s(0)
            fldRELPointerCd = s(1)
            fldRELPointerId = s(2)
            fldTBL_CATEG_ID = s(3)
            fldTBL_INVPRGRP00_ID = s(4)
            fldDummy_50 = s(5)

            Return Me
        End Function

        ''' <summary>
        ''' Copies the six values into a new structure; FillType is the matching reverse step.
        ''' </summary>
        Public Function FillStruct() As STRUCT.TINVRELCPStruct

            Return New STRUCT.TINVRELCPStruct With {.fldRELPointerTable = Me.fldRELPointerTable _
                , .fldRELPointerCd = Me.fldRELPointerCd _
                , .fldRELPointerId = Me.fldRELPointerId _
                , .fldTBL_CATEG_ID = Me.fldTBL_CATEG_ID _
                , .fldTBL_INVPRGRP00_ID = Me.fldTBL_INVPRGRP00_ID _
                , .fldDummy_50 = Me.fldDummy_50 _
}
        End Function

        ''' <summary>
        ''' Overwrites all six properties from the structure, raising a notification for each one.
        ''' </summary>
        Public Sub FillType(ByVal pTINVRELCPStruct As STRUCT.TINVRELCPStruct)

            Me.fldRELPointerTable = pTINVRELCPStruct.fldRELPointerTable
            Me.fldRELPointerCd = pTINVRELCPStruct.fldRELPointerCd
            Me.fldRELPointerId = pTINVRELCPStruct.fldRELPointerId
            Me.fldTBL_CATEG_ID = pTINVRELCPStruct.fldTBL_CATEG_ID
            Me.fldTBL_INVPRGRP00_ID = pTINVRELCPStruct.fldTBL_INVPRGRP00_ID
            Me.fldDummy_50 = pTINVRELCPStruct.fldDummy_50
        End Sub


        ''' <summary>
        ''' Late-bound: the names are resolved at run time, so the object must expose writable
        ''' members with these names or a MissingMemberException is thrown; it must also not be
        ''' Nothing.
        ''' </summary>
        Public Sub FillStructThrift(ByRef pTINVRELCPStruct As Object)

            pTINVRELCPStruct.fldRELPointerTable = Me.fldRELPointerTable
            pTINVRELCPStruct.fldRELPointerCd = Me.fldRELPointerCd
            pTINVRELCPStruct.fldRELPointerId = Me.fldRELPointerId
            pTINVRELCPStruct.fldTBL_CATEG_ID = Me.fldTBL_CATEG_ID
            pTINVRELCPStruct.fldTBL_INVPRGRP00_ID = Me.fldTBL_INVPRGRP00_ID
            pTINVRELCPStruct.fldDummy_50 = Me.fldDummy_50

        End Sub

        ''' <summary>
        ''' Reads the same six names from the object through late binding, and each value must
        ''' convert to the property's type.
        ''' </summary>
        Public Sub FillTypeThrift(ByVal pTINVRELCPStruct As Object)

            Me.fldRELPointerTable = pTINVRELCPStruct.fldRELPointerTable
            Me.fldRELPointerCd = pTINVRELCPStruct.fldRELPointerCd
            Me.fldRELPointerId = pTINVRELCPStruct.fldRELPointerId
            Me.fldTBL_CATEG_ID = pTINVRELCPStruct.fldTBL_CATEG_ID
            Me.fldTBL_INVPRGRP00_ID = pTINVRELCPStruct.fldTBL_INVPRGRP00_ID
            Me.fldDummy_50 = pTINVRELCPStruct.fldDummy_50

        End Sub
    End Class

    ''' <summary>
    ''' Joins item strings with "|#|"; it has no byte-array methods and its Serialize and
    ''' Deserialize cannot be overridden.
    ''' </summary>
    <Serializable()> _
    Public Class TINVRELCPCollBase
        Inherits System.Collections.ObjectModel.Collection(Of EXT.TINVRELCPExt)


        Public Overridable Function ShallowClone() As System.Collections.ObjectModel.Collection(Of EXT.TINVRELCPExt)
            Dim destination As New EXT.TINVRELCPCollExt
            For Each i As EXT.TINVRELCPExt In Me
                destination.Add(i)
            Next
            ShallowClone = destination
        End Function

        ''' <summary>
        ''' Each item is copied with TINVRELCPBase.DeepClone, so the result shares no items with
        ''' this collection.
        ''' </summary>
        Public Overridable Function DeepClone() As System.Collections.ObjectModel.Collection(Of EXT.TINVRELCPExt)

            Dim destination As New EXT.TINVRELCPCollExt
            Dim iEXT As EXT.TINVRELCPExt
            For Each i As EXT.TINVRELCPExt In Me
                iEXT = New EXT.TINVRELCPExt
                iEXT = i.DeepClone
                destination.Add(iEXT)
            Next

            DeepClone = destination
        End Function

        ''' <summary>
        ''' Two items "A" and "B" give "A|#|B"; an empty collection gives an empty string because of
        ''' the length guard.
        ''' </summary>
        Public Function Serialize() As String

            Dim ii As String = String.Empty
            Serialize = String.Empty

            For Each i As EXT.TINVRELCPExt In Me
                ii = i.Serialize
                Serialize &= ii & "|#|"
            Next

            If Serialize.Length > 3 Then
                Serialize = Serialize.Remove(Serialize.Length - 3)
            End If

        End Function

        ''' <summary>
        ''' Appends to the existing items rather than replacing them; null or empty input returns Me
        ''' unchanged.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As EXT.TINVRELCPCollExt

            If String.IsNullOrEmpty(pString) Then Return Me
            Dim s() As String = Split(pString, "|#|")
            Dim iLyObj As EXT.TINVRELCPExt

            For Each ss As String In s

                iLyObj = New EXT.TINVRELCPExt
                iLyObj.Deserialize(ss)
                Me.Add(iLyObj)

            Next

            Return Me

        End Function
    End Class

    ''' <summary>
    ''' Observable version of the collection: every Add during cloning or Deserialize raises
    ''' CollectionChanged.
    ''' </summary>
    <Serializable()> _
    Public Class TINVRELCPCollObsBase
        Inherits System.Collections.ObjectModel.ObservableCollection(Of EXT.TINVRELCPExt)


        Public Overridable Function ShallowClone() As System.Collections.ObjectModel.ObservableCollection(Of EXT.TINVRELCPExt)
            Dim destination As New EXT.TINVRELCPCollObsExt
            For Each i As EXT.TINVRELCPExt In Me
                destination.Add(i)
            Next
            ShallowClone = destination
        End Function

        Public Overridable Function DeepClone() As System.Collections.ObjectModel.ObservableCollection(Of EXT.TINVRELCPExt)

            Dim destination As New EXT.TINVRELCPCollObsExt
            Dim iEXT As EXT.TINVRELCPExt
            For Each i As EXT.TINVRELCPExt In Me
                iEXT = New EXT.TINVRELCPExt
                iEXT = i.DeepClone
                destination.Add(iEXT)
            Next

            DeepClone = destination
        End Function

        Public Function Serialize() As String

            Dim ii As String = String.Empty
            Serialize = String.Empty

            For Each i As EXT.TINVRELCPExt In Me
                ii = i.Serialize
                Serialize &= ii & "|#|"
            Next

            If Serialize.Length > 3 Then
                Serialize = Serialize.Remove(Serialize.Length - 3)
            End If

        End Function

        ''' <summary>
        ''' Each "|#|" part becomes a new item through TINVRELCPBase.Deserialize, so a malformed
        ''' part throws after the items before it have already been added.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As EXT.TINVRELCPCollObsExt

            If String.IsNullOrEmpty(pString) Then Return Me
            Dim s() As String = Split(pString, "|#|")
            Dim iLyObj As EXT.TINVRELCPExt

            For Each ss As String In s

                iLyObj = New EXT.TINVRELCPExt
                iLyObj.Deserialize(ss)
                Me.Add(iLyObj)

            Next

            Return Me

        End Function
    End Class

End Namespace
