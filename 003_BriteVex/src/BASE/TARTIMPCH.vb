' Models a record of four text fields, fldType, fldImportName, fldName and fldDummy20, and keeps
' plain and observable lists of such records. Each setter stores its value and then calls
' NotifyPropertyChanged with the property's name, so Clear, DeepClone, Deserialize and the Fill
' methods raise one notification for each field they set. A record becomes text as its fields
' joined by |@| in declared order, and a list joins record texts with |#|. The same four fields
' are also copied to and from STRUCT.TARTIMPCHStruct and a late-bound object.
Namespace BASE
    <Serializable()>
    Public Class TARTIMPCHBase
        Inherits WellaVan.GLBTypeBase

#Region " Table Structure "

        Private pvType As String
        Public Overridable Property fldType() As String
            Get
                Return pvType
            End Get
            Set(ByVal Value As String)
                pvType = Value
                NotifyPropertyChanged("fldType")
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

        Private pvName As String
        Public Overridable Property fldName() As String
            Get
                Return pvName
            End Get
            Set(ByVal Value As String)
                pvName = Value
                NotifyPropertyChanged("fldName")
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
        ''' Fields become empty strings rather than Nothing. Each assignment goes through its
        ''' property, so one change notification is raised per field.
        ''' </summary>
        Public Overrides Sub Clear()
            fldType = String.Empty
            fldImportName = String.Empty
            fldName = String.Empty
            fldDummy20 = String.Empty
        End Sub

        ''' <summary>
        ''' MemberwiseClone copies every field without going through the setters, so no notification
        ''' is raised. The result converts to EXT.TARTImpchExt only when this instance is of that
        ''' type or derives from it; otherwise the conversion throws InvalidCastException.
        ''' </summary>
        Public Overridable Function ShallowClone() As EXT.TARTImpchExt
            Return MemberwiseClone()
        End Function

        ''' <summary>
        ''' Copies only the four declared fields, through the clone's setters. Strings are
        ''' immutable, so sharing their references gives an independent copy.
        ''' </summary>
        Public Overridable Function DeepClone() As EXT.TARTImpchExt
            Dim oClone As New EXT.TARTImpchExt

            oClone.fldType = fldType
            oClone.fldImportName = fldImportName
            oClone.fldName = fldName
            oClone.fldDummy20 = fldDummy20

            Return oClone
        End Function

        Public Overridable Function Serialize() As String
            Dim strRet As String = String.Empty
            ' A field that is Nothing is written as empty text.
            strRet &= fldType & "|@|"
            strRet &= fldImportName & "|@|"
            strRet &= fldName & "|@|"
            strRet &= fldDummy20 & "|@|"
            ' The four separators make the text at least twelve characters long, so this Remove is
            ' always in range. Example: fldType "A", fldImportName "B" and the others empty give
            ' "A|@|B|@||@||@|", which becomes "A|@|B|@||@|". Field text must not contain |@|,
            ' because Deserialize would split on it and shift the later fields.
            strRet = strRet.Remove(strRet.Length - 3)
            Return strRet
        End Function

        Public Overridable Function Deserialize(ByVal pString As String) As EXT.TARTImpchExt
            ' Example: "A|@|B|@||@|" splits into "A", "B", "", "". Fewer than four pieces makes an
            ' index below throw IndexOutOfRangeException after the earlier fields are already set,
            ' and pieces after the fourth are ignored.
            Dim strArray() As String = Split(pString, "|@|")
            fldType = strArray(0)
            fldImportName = strArray(1)
            fldName = strArray(2)
            fldDummy20 = strArray(3)

            Return Me
        End Function

#Region " Conversion : Type - Struct "

        ''' <summary>
        ''' Builds a new STRUCT.TARTIMPCHStruct with the same four fields that FillType reads back.
        ''' </summary>
        Public Function FillStruct() As STRUCT.TARTIMPCHStruct
            Dim oStruct As New STRUCT.TARTIMPCHStruct
            oStruct.fldType = fldType
            oStruct.fldImportName = fldImportName
            oStruct.fldName = fldName
            oStruct.fldDummy20 = fldDummy20
            Return oStruct
        End Function

        ''' <summary>
        ''' Assigns through the setters, so four change notifications are raised even for unchanged
        ''' values.
        ''' </summary>
        Public Sub FillType(ByVal pTARTIMPCHStruct As STRUCT.TARTIMPCHStruct)
            fldType = pTARTIMPCHStruct.fldType
            fldImportName = pTARTIMPCHStruct.fldImportName
            fldName = pTARTIMPCHStruct.fldName
            fldDummy20 = pTARTIMPCHStruct.fldDummy20
        End Sub

#Region " Thrift "

        ''' <summary>
        ''' The parameter is typed Object, so each member is bound by name at run time. A target
        ''' without one of these four members makes the call throw MissingMemberException.
        ''' </summary>
        Public Sub FillStructThrift(ByRef pTARTIMPCHStruct As Object)
            pTARTIMPCHStruct.fldType = fldType
            pTARTIMPCHStruct.fldImportName = fldImportName
            pTARTIMPCHStruct.fldName = fldName
            pTARTIMPCHStruct.fldDummy20 = fldDummy20
        End Sub

        ''' <summary>
        ''' Reads the same four members by name and assigns them through the setters, converting
        ''' each value to String.
        ''' </summary>
        Public Sub FillTypeThrift(ByVal pTARTIMPCHStruct As Object)
            fldType = pTARTIMPCHStruct.fldType
            fldImportName = pTARTIMPCHStruct.fldImportName
            fldName = pTARTIMPCHStruct.fldName
            fldDummy20 = pTARTIMPCHStruct.fldDummy20
        End Sub

#End Region

#End Region

    End Class

    <Serializable()>
    Public Class TARTIMPCHCollBase
        Inherits ObjectModel.Collection(Of EXT.TARTImpchExt)

        ''' <summary>
        ''' The new EXT.TARTImpchCollExt holds the same record references, so an edit made through
        ''' either list shows in both.
        ''' </summary>
        Public Overridable Function ShallowClone() As ObjectModel.Collection(Of EXT.TARTImpchExt)
            Dim oClone As New EXT.TARTImpchCollExt
            For Each oItem As EXT.TARTImpchExt In Me
                oClone.Add(oItem)
            Next
            Return oClone
        End Function

        Public Overridable Function DeepClone() As ObjectModel.Collection(Of EXT.TARTImpchExt)
            Dim oClone As New EXT.TARTImpchCollExt

            For Each oItem As EXT.TARTImpchExt In Me
                Dim oCopy As New EXT.TARTImpchExt
                ' Each record's DeepClone copies its four fields into a new record, so the two
                ' lists share no records.
                oCopy = oItem.DeepClone()
                oClone.Add(oCopy)
            Next

            Return oClone
        End Function

        Public Function Serialize() As String
            Dim strItem As String = String.Empty
            Dim strRet As String = String.Empty

            For Each oItem As EXT.TARTImpchExt In Me
                strItem = oItem.Serialize()
                strRet &= strItem + "|#|"
            Next
            ' An empty list keeps the empty string. Otherwise the trailing |#| is cut: records
            ' "A|@||@||@|" and "C|@||@||@|" give "A|@||@||@||#|C|@||@||@|".
            If strRet.Length > 3 Then
                strRet = strRet.Remove(strRet.Length - 3)
            End If

            Return strRet
        End Function

        ''' <summary>
        ''' New items are appended to the existing ones. An empty string adds no item.
        ''' </summary>
        Public Function Deserialize(ByVal pString As String) As EXT.TARTImpchCollExt
            If String.IsNullOrEmpty(pString) Then Return Me
            ' Each piece needs four |@|-separated fields. A shorter piece makes the call throw,
            ' and the records before it have already been added.
            Dim strArray() As String = Split(pString, "|#|")
            Dim oItem As EXT.TARTImpchExt

            For Each strItem As String In strArray
                oItem = New EXT.TARTImpchExt
                oItem.Deserialize(strItem)
                Me.Add(oItem)
            Next

            Return Me
        End Function

    End Class

    <Serializable()>
    Public Class TARTIMPCHCollObsBase
        Inherits ObjectModel.ObservableCollection(Of EXT.TARTImpchExt)

        Public Overridable Function ShallowClone() As ObjectModel.ObservableCollection(Of EXT.TARTImpchExt)
            Dim oClone As New EXT.TARTImpchCollObsExt
            For Each oItem As EXT.TARTImpchExt In Me
                oClone.Add(oItem)
            Next
            Return oClone
        End Function

        Public Overridable Function DeepClone() As ObjectModel.ObservableCollection(Of EXT.TARTImpchExt)
            Dim oClone As New EXT.TARTImpchCollObsExt

            For Each oItem As EXT.TARTImpchExt In Me
                Dim oCopy As New EXT.TARTImpchExt
                oCopy = oItem.DeepClone()
                oClone.Add(oCopy)
            Next

            Return oClone
        End Function

        Public Function Serialize() As String
            Dim strItem As String = String.Empty
            Dim strRet As String = String.Empty

            For Each oItem As EXT.TARTImpchExt In Me
                strItem = oItem.Serialize()
                strRet &= strItem + "|#|"
            Next
            If strRet.Length > 3 Then
                strRet = strRet.Remove(strRet.Length - 3)
            End If

            Return strRet
        End Function

        Public Function Deserialize(ByVal pString As String) As EXT.TARTImpchCollObsExt
            If String.IsNullOrEmpty(pString) Then Return Me
            Dim strArray() As String = Split(pString, "|#|")
            Dim oItem As EXT.TARTImpchExt

            For Each strItem As String In strArray
                oItem = New EXT.TARTImpchExt
                oItem.Deserialize(strItem)
                ' Add raises CollectionChanged once for each record, after that record's fields
                ' are set.
                Me.Add(oItem)
            Next

            Return Me
        End Function

    End Class
End Namespace
