' Models a ten-field import record that mixes numbers, strings and a Date, and keeps a plain list
' of such records. Each setter stores its value and then calls NotifyPropertyChanged with the
' property name, so Clear, DeepClone, Deserialize and both Fill-type methods raise one
' notification for each field. Serialize writes all ten fields as text joined by |@| in declared
' order. Deserialize reads them back by position, converting numbers and the date with CShort,
' CLng, CInt and CDate. The list class joins record texts with |#|, and the same ten fields are
' also copied to and from STRUCT.TARTIMPLGStruct and a late-bound object.
Namespace BASE
    <Serializable()>
    Public Class TARTIMPLGBase
        Inherits WellaVan.GLBTypeBase

#Region " Table Structure "

        Private pvStatus As Short
        Public Overridable Property fldStatus() As Short
            Get
                Return pvStatus
            End Get
            Set(ByVal Value As Short)
                pvStatus = Value
                NotifyPropertyChanged("fldStatus")
            End Set
        End Property

        Private pvBrandShortCode As String
        Public Overridable Property fldBrandShortCode() As String
            Get
                Return pvBrandShortCode
            End Get
            Set(ByVal Value As String)
                pvBrandShortCode = Value
                NotifyPropertyChanged("fldBrandShortCode")
            End Set
        End Property

        Private pvVersionId As Long
        Public Overridable Property fldVersionId() As Long
            Get
                Return pvVersionId
            End Get
            Set(ByVal Value As Long)
                pvVersionId = Value
                NotifyPropertyChanged("fldVersionId")
            End Set
        End Property

        Private pvSeqId As Integer
        Public Overridable Property fldSeqId() As Integer
            Get
                Return pvSeqId
            End Get
            Set(ByVal Value As Integer)
                pvSeqId = Value
                NotifyPropertyChanged("fldSeqId")
            End Set
        End Property

        Private pvSupplierPointerTable As String
        Public Overridable Property fldSupplierPointerTable() As String
            Get
                Return pvSupplierPointerTable
            End Get
            Set(ByVal Value As String)
                pvSupplierPointerTable = Value
                NotifyPropertyChanged("fldSupplierPointerTable")
            End Set
        End Property

        Private pvSupplierPointerCd As String
        Public Overridable Property fldSupplierPointerCd() As String
            Get
                Return pvSupplierPointerCd
            End Get
            Set(ByVal Value As String)
                pvSupplierPointerCd = Value
                NotifyPropertyChanged("fldSupplierPointerCd")
            End Set
        End Property

        Private pvSupplierPointerId As Long
        Public Overridable Property fldSupplierPointerId() As Long
            Get
                Return pvSupplierPointerId
            End Get
            Set(ByVal Value As Long)
                pvSupplierPointerId = Value
                NotifyPropertyChanged("fldSupplierPointerId")
            End Set
        End Property

        Private pvImportName As String
        Public Overridable Property fldImportName() As String
            Get
                Return pvImportName
            End Get
            Set(ByVal Value As String)
                pvImportName = Value
                NotifyPropertyChanged("fldImportName")
            End Set
        End Property

        Private pvImportDateTime As Date
        Public Overridable Property fldImportDateTime() As Date
            Get
                Return pvImportDateTime
            End Get
            Set(ByVal Value As Date)
                pvImportDateTime = Value
                NotifyPropertyChanged("fldImportDateTime")
            End Set
        End Property

        Private pvDummy20 As String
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
        ''' Strings become empty rather than Nothing. Each assignment raises its own change
        ''' notification.
        ''' </summary>
        Public Overrides Sub Clear()
            fldStatus = 0
            fldBrandShortCode = String.Empty
            fldVersionId = 0
            fldSeqId = 0
            fldSupplierPointerTable = String.Empty
            fldSupplierPointerCd = String.Empty
            fldSupplierPointerId = 0
            fldImportName = String.Empty
            ' Assigning Nothing to a Date gives Date.MinValue, not a null, so a cleared record
            ' still serializes a real date text.
            fldImportDateTime = Nothing
            fldDummy20 = String.Empty
        End Sub

        ''' <summary>
        ''' MemberwiseClone copies every field without using the setters, so no notification is
        ''' raised. The conversion to EXT.TARTIMPLGExt throws InvalidCastException unless this
        ''' instance is of that type or derives from it.
        ''' </summary>
        Public Overridable Function ShallowClone() As EXT.TARTIMPLGExt
            Return MemberwiseClone()
        End Function

        ''' <summary>
        ''' Copies the ten declared fields through the clone's setters. Each one is a value type or
        ''' an immutable string, so the clone shares no mutable state through them.
        ''' </summary>
        Public Overridable Function DeepClone() As EXT.TARTIMPLGExt
            Dim oClone As New EXT.TARTIMPLGExt

            oClone.fldStatus = fldStatus
            oClone.fldBrandShortCode = fldBrandShortCode
            oClone.fldVersionId = fldVersionId
            oClone.fldSeqId = fldSeqId
            oClone.fldSupplierPointerTable = fldSupplierPointerTable
            oClone.fldSupplierPointerCd = fldSupplierPointerCd
            oClone.fldSupplierPointerId = fldSupplierPointerId
            oClone.fldImportName = fldImportName
            oClone.fldImportDateTime = fldImportDateTime
            oClone.fldDummy20 = fldDummy20

            Return oClone
        End Function

        ''' <summary>
        ''' The field order here fixes the indexes Deserialize reads: 0 status, 1 brand short code,
        ''' 2 version id, 3 sequence id, 4 to 6 supplier pointer table, code and id, 7 import name,
        ''' 8 import date-time, 9 fldDummy20.
        ''' </summary>
        Public Overridable Function Serialize() As String
            Dim strRet As String = String.Empty
            ' Numbers and the Date use ToString with the current culture, and CDate in Deserialize
            ' also parses with the current culture, so text written under one culture may not read
            ' back under another.
            strRet &= fldStatus.ToString & "|@|"
            ' A string field that is Nothing is written as empty text.
            strRet &= fldBrandShortCode & "|@|"
            strRet &= fldVersionId.ToString & "|@|"
            strRet &= fldSeqId.ToString & "|@|"
            strRet &= fldSupplierPointerTable & "|@|"
            strRet &= fldSupplierPointerCd & "|@|"
            strRet &= fldSupplierPointerId.ToString & "|@|"
            strRet &= fldImportName & "|@|"
            ' The default Date text carries whole seconds only, so fractions of a second are not
            ' restored by Deserialize.
            strRet &= fldImportDateTime.ToString & "|@|"
            strRet &= fldDummy20 & "|@|"
            ' Example: status 1, brand "AB", version 5, sequence 2, empty supplier strings,
            ' supplier id 0 and import name "X" give "1|@|AB|@|5|@|2|@||@||@|0|@|X|@|". The date
            ' text, "|@|", fldDummy20 and a final "|@|" follow, and this line cuts that final
            ' "|@|".
            strRet = strRet.Remove(strRet.Length - 3)
            Return strRet
        End Function

        Public Overridable Function Deserialize(ByVal pString As String) As EXT.TARTIMPLGExt
            ' Split must yield at least ten pieces. Fewer makes an index below throw
            ' IndexOutOfRangeException after the earlier fields are already set, so a failed call
            ' can leave the record partly overwritten.
            Dim strArray() As String = Split(pString, "|@|")
            ' CShort, CLng and CInt throw InvalidCastException on empty or non-numeric text. They
            ' throw OverflowException when the value is out of range for the type, such as 40000
            ' for fldStatus.
            fldStatus = CShort(strArray(0))
            fldBrandShortCode = strArray(1)
            fldVersionId = CLng(strArray(2))
            fldSeqId = CInt(strArray(3))
            fldSupplierPointerTable = strArray(4)
            fldSupplierPointerCd = strArray(5)
            fldSupplierPointerId = CLng(strArray(6))
            fldImportName = strArray(7)
            ' An empty or non-date piece makes CDate throw InvalidCastException.
            fldImportDateTime = CDate(strArray(8))
            fldDummy20 = strArray(9)

            Return Me
        End Function

#Region " Conversion : Type - Struct "

        ''' <summary>
        ''' Builds a new STRUCT.TARTIMPLGStruct with the ten fields that FillType reads back.
        ''' </summary>
        Public Function FillStruct() As STRUCT.TARTIMPLGStruct
            Dim oStruct As New STRUCT.TARTIMPLGStruct
            oStruct.fldStatus = fldStatus
            oStruct.fldBrandShortCode = fldBrandShortCode
            oStruct.fldVersionId = fldVersionId
            oStruct.fldSeqId = fldSeqId
            oStruct.fldSupplierPointerTable = fldSupplierPointerTable
            oStruct.fldSupplierPointerCd = fldSupplierPointerCd
            oStruct.fldSupplierPointerId = fldSupplierPointerId
            oStruct.fldImportName = fldImportName
            oStruct.fldImportDateTime = fldImportDateTime
            oStruct.fldDummy20 = fldDummy20
            Return oStruct
        End Function

        ''' <summary>
        ''' Assigns through the setters, so ten change notifications are raised even for unchanged
        ''' values.
        ''' </summary>
        Public Sub FillType(ByVal pTARTIMPLGStruct As STRUCT.TARTIMPLGStruct)
            fldStatus = pTARTIMPLGStruct.fldStatus
            fldBrandShortCode = pTARTIMPLGStruct.fldBrandShortCode
            fldVersionId = pTARTIMPLGStruct.fldVersionId
            fldSeqId = pTARTIMPLGStruct.fldSeqId
            fldSupplierPointerTable = pTARTIMPLGStruct.fldSupplierPointerTable
            fldSupplierPointerCd = pTARTIMPLGStruct.fldSupplierPointerCd
            fldSupplierPointerId = pTARTIMPLGStruct.fldSupplierPointerId
            fldImportName = pTARTIMPLGStruct.fldImportName
            fldImportDateTime = pTARTIMPLGStruct.fldImportDateTime
            fldDummy20 = pTARTIMPLGStruct.fldDummy20
        End Sub

#Region " Thrift "

        ''' <summary>
        ''' Late-bound: each of the ten members is looked up by name at run time, and a missing
        ''' member throws MissingMemberException.
        ''' </summary>
        Public Sub FillStructThrift(ByRef pTARTIMPLGStruct As Object)
            pTARTIMPLGStruct.fldStatus = fldStatus
            pTARTIMPLGStruct.fldBrandShortCode = fldBrandShortCode
            pTARTIMPLGStruct.fldVersionId = fldVersionId
            pTARTIMPLGStruct.fldSeqId = fldSeqId
            pTARTIMPLGStruct.fldSupplierPointerTable = fldSupplierPointerTable
            pTARTIMPLGStruct.fldSupplierPointerCd = fldSupplierPointerCd
            pTARTIMPLGStruct.fldSupplierPointerId = fldSupplierPointerId
            pTARTIMPLGStruct.fldImportName = fldImportName
            pTARTIMPLGStruct.fldImportDateTime = fldImportDateTime
            pTARTIMPLGStruct.fldDummy20 = fldDummy20
        End Sub

        ''' <summary>
        ''' Reads the same ten members by name and converts each value to the property's type on
        ''' assignment. A value that cannot convert, such as non-numeric text for fldSeqId, throws
        ''' after the earlier fields are already set.
        ''' </summary>
        Public Sub FillTypeThrift(ByVal pTARTIMPLGStruct As Object)
            fldStatus = pTARTIMPLGStruct.fldStatus
            fldBrandShortCode = pTARTIMPLGStruct.fldBrandShortCode
            fldVersionId = pTARTIMPLGStruct.fldVersionId
            fldSeqId = pTARTIMPLGStruct.fldSeqId
            fldSupplierPointerTable = pTARTIMPLGStruct.fldSupplierPointerTable
            fldSupplierPointerCd = pTARTIMPLGStruct.fldSupplierPointerCd
            fldSupplierPointerId = pTARTIMPLGStruct.fldSupplierPointerId
            fldImportName = pTARTIMPLGStruct.fldImportName
            fldImportDateTime = pTARTIMPLGStruct.fldImportDateTime
            fldDummy20 = pTARTIMPLGStruct.fldDummy20
        End Sub

#End Region

#End Region

    End Class

    <Serializable()>
    Public Class TARTIMPLGCollBase
        Inherits ObjectModel.Collection(Of EXT.TARTIMPLGExt)

        ''' <summary>
        ''' The new EXT.TARTIMPLGCollExt holds the same record references, so a record edited
        ''' through either list shows the change in both.
        ''' </summary>
        Public Overridable Function ShallowClone() As ObjectModel.Collection(Of EXT.TARTIMPLGExt)
            Dim oClone As New EXT.TARTIMPLGCollExt
            For Each oItem As EXT.TARTIMPLGExt In Me
                oClone.Add(oItem)
            Next
            Return oClone
        End Function

        Public Overridable Function DeepClone() As ObjectModel.Collection(Of EXT.TARTIMPLGExt)
            Dim oClone As New EXT.TARTIMPLGCollExt

            For Each oItem As EXT.TARTIMPLGExt In Me
                Dim oCopy As New EXT.TARTIMPLGExt
                ' Each record's DeepClone copies its ten fields into a new record.
                oCopy = oItem.DeepClone()
                oClone.Add(oCopy)
            Next

            Return oClone
        End Function

        Public Function Serialize() As String
            Dim strItem As String = String.Empty
            Dim strRet As String = String.Empty

            For Each oItem As EXT.TARTIMPLGExt In Me
                strItem = oItem.Serialize()
                strRet &= strItem + "|#|"
            Next
            ' An empty list leaves strRet empty and skips the cut. Otherwise the |#| after the
            ' last record is removed.
            If strRet.Length > 3 Then
                strRet = strRet.Remove(strRet.Length - 3)
            End If

            Return strRet
        End Function

        Public Function Deserialize(ByVal pString As String) As EXT.TARTIMPLGCollExt
            ' Existing items are kept and new ones appended. An empty string adds no item.
            If String.IsNullOrEmpty(pString) Then Return Me
            ' Example: "r1|#|r2" gives two pieces and appends two records in that order. Each
            ' piece must hold ten |@|-separated fields, and a bad piece throws after the records
            ' before it have been added.
            Dim strArray() As String = Split(pString, "|#|")
            Dim oItem As EXT.TARTIMPLGExt

            For Each strItem As String In strArray
                oItem = New EXT.TARTIMPLGExt
                oItem.Deserialize(strItem)
                Me.Add(oItem)
            Next

            Return Me
        End Function

    End Class
End Namespace
