' Holds one VAT-code record with a code, a decimal rate and a spare string, and each setter raises
' NotifyPropertyChanged with the property's name. The record moves between forms through paired
' methods. ShallowClone and DeepClone copy it, and Serialize and Deserialize turn it into
' |@|-delimited text and back. FillStruct and FillType map it to and from STRUCT.TRELVATCOStruct,
' and the Thrift pair does the same for any object through late binding. The two collection
' classes clone records one item at a time and join each record's text with |#|, so no field may
' contain either delimiter.
Imports System.Collections.ObjectModel

Namespace BASE

    <Serializable()> _
    Public Class TRELVATCOBase
        Inherits WellaVan.GLBTypeBase

        ''' <summary>
        ''' ShallowClone copies these fields directly through MemberwiseClone. Every other method
        ''' goes through the properties, so the fields it writes raise change notifications.
        ''' </summary>
        Private pvVatCode As String
        Public Overridable Property fldVatCode() As String
            Get
                Return pvVatCode
            End Get
            Set(value As String)
                pvVatCode = value
                NotifyPropertyChanged("fldVatCode")
            End Set
        End Property

        Private pvVAT As Decimal
        Public Overridable Property fldVAT() As Decimal
            Get
                Return pvVAT
            End Get
            Set(value As Decimal)
                pvVAT = value
                NotifyPropertyChanged("fldVAT")
            End Set
        End Property

        Private pvDummy20 As String
        Public Overridable Property fldDummy20() As String
            Get
                Return pvDummy20
            End Get
            Set(value As String)
                pvDummy20 = value
                NotifyPropertyChanged("fldDummy20")
            End Set
        End Property

        ''' <summary>
        ''' Strings are reset to empty rather than Nothing.
        ''' </summary>
        Public Overrides Sub Clear()
            fldVatCode = String.Empty
            fldVAT = 0
            fldDummy20 = String.Empty
        End Sub

        ''' <summary>
        ''' MemberwiseClone creates a copy of the instance's own runtime type, and the copy shares
        ''' its string references, which is harmless because strings are immutable. The cast
        ''' succeeds only when that runtime type is Ext.TRELVATCOExt or derives from it; otherwise
        ''' it throws InvalidCastException.
        ''' </summary>
        Public Overridable Function ShallowClone() As Ext.TRELVATCOExt
            Return CType(Me.MemberwiseClone(), Ext.TRELVATCOExt)
        End Function

        ''' <summary>
        ''' The result is constructed rather than cast, so this works on any instance of the class,
        ''' unlike ShallowClone.
        ''' </summary>
        Public Overridable Function DeepClone() As Ext.TRELVATCOExt
            Dim lTRELVATCOExt As New Ext.TRELVATCOExt
            lTRELVATCOExt.fldVatCode = Me.fldVatCode
            lTRELVATCOExt.fldVAT = Me.fldVAT
            lTRELVATCOExt.fldDummy20 = Me.fldDummy20
            Return lTRELVATCOExt
        End Function

        ''' <summary>
        ''' Fields are joined with |@| and the trailing three-character delimiter is cut. For
        ''' example, code A, VAT 19.5 and an empty dummy give A|@|19.5|@|. Fields must not contain
        ''' |@|; a Nothing string is written as empty.
        ''' </summary>
        Public Overridable Function Serialize() As String
            Dim lResultString As String = String.Empty
            lResultString &= Me.fldVatCode & "|@|"
            ' Decimal.ToString uses the current culture, so 19.5 may be written as 19,5.
            ' Deserialize reads the text back with CDec, which uses whichever culture is in force
            ' at that time.
            lResultString &= Me.fldVAT.ToString & "|@|"
            lResultString &= Me.fldDummy20 & "|@|"
            lResultString = lResultString.Remove(lResultString.Length - 3)
            Return lResultString
        End Function

        Public Overridable Function Deserialize(ByVal pString As String) As Ext.TRELVATCOExt
            ' Split keeps empty segments, so A|@|19.5|@| yields A, 19.5 and an empty third field.
            ' Text with fewer than three segments makes the indexing below throw, and any segments
            ' after the third are ignored.
            Dim TRELVATCOArray As String() = Split(pString, "|@|")
            fldVatCode = TRELVATCOArray(0)
            ' CDec throws on text that is not a number in the current culture, and by then
            ' fldVatCode has already been overwritten.
            fldVAT = CDec(TRELVATCOArray(1))
            fldDummy20 = TRELVATCOArray(2)
            ' The instance is filled in place and returned so calls can be chained. Converting Me
            ' to Ext.TRELVATCOExt requires the runtime instance to be that type.
            Return Me
        End Function

        ''' <summary>
        ''' FillStruct and FillType copy the same three fields in opposite directions. A new field
        ''' must be added to both, and also to the clone, serialization and Thrift methods.
        ''' </summary>
        Public Function FillStruct() As STRUCT.TRELVATCOStruct
            Dim lTRELVATCOStruct As New STRUCT.TRELVATCOStruct
            lTRELVATCOStruct.fldVatCode = Me.fldVatCode
            lTRELVATCOStruct.fldVAT = Me.fldVAT
            lTRELVATCOStruct.fldDummy20 = Me.fldDummy20
            Return lTRELVATCOStruct
        End Function

        Public Sub FillType(ByVal pTRELVATCOStruct As STRUCT.TRELVATCOStruct)
            Me.fldVatCode = pTRELVATCOStruct.fldVatCode
            Me.fldVAT = pTRELVATCOStruct.fldVAT
            Me.fldDummy20 = pTRELVATCOStruct.fldDummy20
        End Sub

        ''' <summary>
        ''' The parameter is typed Object, so these assignments are bound late, at run time. A
        ''' target without fldVatCode, fldVAT or fldDummy20 fails only when this method is called.
        ''' </summary>
        Public Sub FillStructThrift(ByRef pTRELVATCOStruct As Object)
            pTRELVATCOStruct.fldVatCode = Me.fldVatCode
            pTRELVATCOStruct.fldVAT = Me.fldVAT
            pTRELVATCOStruct.fldDummy20 = Me.fldDummy20
        End Sub

        Public Sub FillTypeThrift(ByVal pTRELVATCOStruct As Object)
            Me.fldVatCode = pTRELVATCOStruct.fldVatCode
            Me.fldVAT = pTRELVATCOStruct.fldVAT
            Me.fldDummy20 = pTRELVATCOStruct.fldDummy20
        End Sub

    End Class

    <Serializable()> _
     Public Class TRELVATCOCollBase
        Inherits Collection(Of Ext.TRELVATCOExt)

        ''' <summary>
        ''' The clone is a new collection holding the original's records, not its item storage.
        ''' </summary>
        Public Overridable Function ShallowClone() As Collection(Of Ext.TRELVATCOExt)
            Dim lTRELVATCOCollExt As New Ext.TRELVATCOCollExt
            For Each mTRELVATCOExt As Ext.TRELVATCOExt In Me
                lTRELVATCOCollExt.Add(mTRELVATCOExt)
            Next
            Return lTRELVATCOCollExt
        End Function

        Public Overridable Function DeepClone() As Collection(Of Ext.TRELVATCOExt)
            Dim lTRELVATCOCollExt As New Ext.TRELVATCOCollExt
            Dim lTRELVATCOExt As Ext.TRELVATCOExt
            ' Each record is copied through its own DeepClone, so editing an item in the result
            ' leaves the source records unchanged.
            For Each mTRELVATCOExt As Ext.TRELVATCOExt In Me
                lTRELVATCOExt = New Ext.TRELVATCOExt
                lTRELVATCOExt = mTRELVATCOExt.DeepClone
                lTRELVATCOCollExt.Add(lTRELVATCOExt)
            Next
            Return lTRELVATCOCollExt
        End Function

        Public Function Serialize() As String
            Dim lTRELVATCOString As String = String.Empty
            Dim lResultString As String = String.Empty
            ' For example, records A|@|19.5|@| and B|@|7|@| give A|@|19.5|@||#|B|@|7|@| once the
            ' final |#| is cut.
            For Each mTRELVATCOExt As Ext.TRELVATCOExt In Me
                lTRELVATCOString = mTRELVATCOExt.Serialize
                lResultString &= lTRELVATCOString & "|#|"
            Next
            ' A non-empty collection always produces more than three characters, because each
            ' record adds at least two |@| plus a |#|. An empty collection produces an empty
            ' string, which is left uncut.
            If lResultString.Length > 3 Then
                lResultString = lResultString.Remove(lResultString.Length - 3)
            End If
            Return lResultString
        End Function

        ''' <summary>
        ''' Appends to the existing items without clearing them. An empty input, an empty
        ''' collection's text, adds no records.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As Ext.TRELVATCOCollExt
            If String.IsNullOrEmpty(pString) Then Return Me
            ' Each |#| segment becomes a new record parsed by the record's Deserialize. A
            ' malformed segment throws after the earlier records have already been added.
            Dim TRELVATCOArray As String() = Split(pString, "|#|")
            Dim lTRELVATCOExt As Ext.TRELVATCOExt
            For Each mTRELVATCOString As String In TRELVATCOArray
                lTRELVATCOExt = New Ext.TRELVATCOExt
                lTRELVATCOExt.Deserialize(mTRELVATCOString)
                Me.Add(lTRELVATCOExt)
            Next
            Return Me
        End Function

    End Class

    <Serializable()> _
     Public Class TRELVATCOCollObsBase
        Inherits ObservableCollection(Of Ext.TRELVATCOExt)

        Public Overridable Function ShallowClone() As ObservableCollection(Of Ext.TRELVATCOExt)
            Dim lTRELVATCOCollObsExt As New Ext.TRELVATCOCollObsExt
            For Each mTRELVATCOExt As Ext.TRELVATCOExt In Me
                lTRELVATCOCollObsExt.Add(mTRELVATCOExt)
            Next
            Return lTRELVATCOCollObsExt
        End Function

        Public Overridable Function DeepClone() As ObservableCollection(Of Ext.TRELVATCOExt)
            Dim lTRELVATCOCollObsExt As New Ext.TRELVATCOCollObsExt
            Dim lTRELVATCOExt As Ext.TRELVATCOExt
            For Each mTRELVATCOExt As Ext.TRELVATCOExt In Me
                lTRELVATCOExt = New Ext.TRELVATCOExt
                lTRELVATCOExt = mTRELVATCOExt.DeepClone
                lTRELVATCOCollObsExt.Add(lTRELVATCOExt)
            Next
            Return lTRELVATCOCollObsExt
        End Function

        ''' <summary>
        ''' This uses the same format as the plain collection's Serialize, so either class can read
        ''' text written by the other.
        ''' </summary>
        Public Function Serialize() As String
            Dim lTRELVATCOString As String = String.Empty
            Dim lResultString As String = String.Empty
            For Each mTRELVATCOExt As Ext.TRELVATCOExt In Me
                lTRELVATCOString = mTRELVATCOExt.Serialize
                lResultString &= lTRELVATCOString & "|#|"
            Next
            If lResultString.Length > 3 Then
                lResultString = lResultString.Remove(lResultString.Length - 3)
            End If
            Return lResultString
        End Function

        Public Function Deserialize(ByVal pString As String) As Ext.TRELVATCOCollObsExt
            ' Empty or Nothing input returns Me unchanged. Otherwise each record is appended after
            ' the existing items, and each Add raises CollectionChanged.
            If String.IsNullOrEmpty(pString) Then Return Me
            Dim TRELVATCOArray As String() = Split(pString, "|#|")
            Dim lTRELVATCOExt As Ext.TRELVATCOExt
            For Each mTRELVATCOString As String In TRELVATCOArray
                lTRELVATCOExt = New Ext.TRELVATCOExt
                lTRELVATCOExt.Deserialize(mTRELVATCOString)
                Me.Add(lTRELVATCOExt)
            Next
            Return Me
        End Function

    End Class

End Namespace
