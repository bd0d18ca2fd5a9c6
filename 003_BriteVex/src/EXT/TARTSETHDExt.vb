' Extends BASE.TARTSETHDBase in three ways: properties parsed from the underscore-separated set
' name, three child observable collections, and copy routines to and from the
' STRUCT.TARTSETHDStruct and STRUCT.TARTSETHDStruct_V1 layouts. Type, Brand, RegionLanguage and
' DateAsyyyyMMddhhmmss are recomputed on every read by splitting fldSetName without its extension,
' and the last two pick different segments depending on Type. The constructor and Clear both
' create fresh empty collections, and DeepClone swaps the base clone's collections for deep
' copies. The plain struct routines leave out fldFlagSet1 and force it to 0 on load, while the _V1
' routines carry it; the Thrift variants do the same through late-bound Object access.
Imports LyBAS_TOOLS_TYPES
Imports LyMNM_TOOLS_TYPES.BASE

Namespace EXT
<Serializable()> Public Class TARTSETHDExt
    Inherits BASE.TARTSETHDBase

    ''' <summary>
    ''' The three collections are created by the constructor and again by Clear. Clear and DeepClone
    ''' replace the references rather than reuse the existing instances.
    ''' </summary>
    Private pvflxTARTSETDTCollObs As TARTSETDTCollObsExt
    Private pvflxTARTSETDTCollObsPreviousErrors As TARTSETDTCollObsExt
    Private pvflxTARTBRSUPCollObs As TARTBRSUPCollObsExt
    ''' <summary>
    ''' Gets the file type (Purch_ESED_GAU_20201021T000000.csv)
    ''' </summary>
    Public ReadOnly Property Type As String
        Get
            Dim lvRet As String = String.Empty

            ' fldSetName must not be Nothing, or Split is called on Nothing. Example:
            ' "Set_SALES_BR_RL_20201021T000000.csv" loses its extension and splits into five
            ' segments, so Type is segment 1, "SALES".
            Dim lvFiles() As String = System.IO.Path.GetFileNameWithoutExtension(fldSetName).Split("_")
            ' A name with no underscore gives a single segment, so Type is empty.
            If lvFiles.Count >= 2 Then
                lvRet = lvFiles(1)
            End If

            Return lvRet
        End Get
    End Property
    ''' <summary>
    ''' Gets the file Brand (Purch_ESED_GAU_20201021T000000.csv)
    ''' </summary>
    Public ReadOnly Property Brand As String
        Get
            Dim lvRet As String = String.Empty

            Dim lvFiles() As String = System.IO.Path.GetFileNameWithoutExtension(fldSetName).Split("_")
            ' Brand is always segment 2, whatever the Type, and needs at least three segments; the
            ' example above gives "BR".
            If lvFiles.Count >= 3 Then
                lvRet = lvFiles(2)
            End If

            Return lvRet
        End Get
    End Property
    ''' <summary>
    ''' Gets the file RegionLanguage (Purch_ESED_GAU_20201021T000000.csv)
    ''' </summary>
    Public ReadOnly Property RegionLanguage As String
        Get
            Dim lvRet As String = String.Empty

            Dim lvFiles() As String = System.IO.Path.GetFileNameWithoutExtension(fldSetName).Split("_")
            ' Type re-splits the name on its own, so each read of this property parses fldSetName
            ' twice.
            Dim lvType As String = Me.Type

            ' Only the exact values SALES, TRANS and PURCH have a case; any other Type matches
            ' nothing and leaves the result empty.
            Select Case lvType
                Case "SALES", "TRANS"
                    ' For SALES and TRANS names the region-language segment is index 3, so the
                    ' example name gives "RL"; with fewer than four segments the result stays
                    ' empty.
                    If lvFiles.Count >= 4 Then
                        lvRet = lvFiles(3)
                    End If
                Case "PURCH"
                    ' PURCH names carry no region-language segment, which is why their date
                    ' segment sits one place earlier in DateAsyyyyMMddhhmmss.
                    lvRet = String.Empty
            End Select

            Return lvRet
        End Get
    End Property
    ''' <summary>
    ''' Gets the file DateAsyyyyMMddhhmmss (Purch_ESED_GAU_20201021T000000.csv)
    ''' </summary>
    Public ReadOnly Property DateAsyyyyMMddhhmmss As String
        Get
            Dim lvRet As String = String.Empty

            Dim lvFiles() As String = System.IO.Path.GetFileNameWithoutExtension(fldSetName).Split("_")
            Dim lvType As String = Me.Type

            Select Case lvType
                Case "SALES", "TRANS"
                    ' For SALES and TRANS the date is segment 4 and needs five segments:
                    ' "Set_SALES_BR_RL_20201021T000000" gives "20201021T000000".
                    If lvFiles.Count >= 5 Then
                        lvRet = lvFiles(4)
                    End If
                Case "PURCH"
                    ' For PURCH the date moves up to segment 3: "Set_PURCH_BR_20201021T000000"
                    ' gives "20201021T000000".
                    If lvFiles.Count >= 4 Then
                        lvRet = lvFiles(3)
                    End If
            End Select

            ' The result is the raw segment text; nothing here parses or checks it as a date.
            Return lvRet
        End Get
    End Property
    ''' <summary>
    ''' Gets or sets the Set DT collection
    ''' </summary>
    Public Property flxTARTSETDTCollObs As TARTSETDTCollObsExt
        Get
            Return pvflxTARTSETDTCollObs
        End Get
        Set(value As TARTSETDTCollObsExt)
            ' The notification reports only that the reference was replaced; adding or removing
            ' items inside the collection is not raised from here.
            pvflxTARTSETDTCollObs = value
            NotifyPropertyChanged("flxTARTSETDTCollObs")
        End Set
    End Property
    ''' <summary>
    ''' Gets or sets the Set DT collection of previous errors
    ''' </summary>
    Public Property flxTARTSETDTCollObsPreviousErrors As TARTSETDTCollObsExt
        Get
            Return pvflxTARTSETDTCollObsPreviousErrors
        End Get
        Set(value As TARTSETDTCollObsExt)
            ' Same pattern as flxTARTSETDTCollObs: a separate instance of the same collection
            ' type, with its own notification name.
            pvflxTARTSETDTCollObsPreviousErrors = value
            NotifyPropertyChanged("flxTARTSETDTCollObsPreviousErrors")
        End Set
    End Property
    ''' <summary>
    ''' Gets or sets the BRSUP collection
    ''' </summary>
    Public Property flxTARTBRSUPCollObs As TARTBRSUPCollObsExt
        Get
            Return pvflxTARTBRSUPCollObs
        End Get
        Set(value As TARTBRSUPCollObsExt)
            ' Holds TARTBRSUPCollObsExt items, whose entries are TARTBRSUPExt-related records with
            ' their own notifying strings.
            pvflxTARTBRSUPCollObs = value
            NotifyPropertyChanged("flxTARTBRSUPCollObs")
        End Set
    End Property

    Sub New()
        MyBase.New()
        ' Created after MyBase.New so the collections exist before any caller reads them; each
        ' assignment goes through the setter and raises a notification during construction.
        flxTARTSETDTCollObs = New TARTSETDTCollObsExt
        flxTARTSETDTCollObsPreviousErrors = New TARTSETDTCollObsExt
        flxTARTBRSUPCollObs = New TARTBRSUPCollObsExt
    End Sub

    Public Overrides Sub Clear()
        ' Base fields are reset first, then new empty collections replace the old ones, so a
        ' reference handed out earlier keeps its old contents.
        MyBase.Clear()
        'Do specific Clear here
        flxTARTSETDTCollObs = New TARTSETDTCollObsExt
        flxTARTSETDTCollObsPreviousErrors = New TARTSETDTCollObsExt
        flxTARTBRSUPCollObs = New TARTBRSUPCollObsExt
    End Sub

    Public Overrides Function DeepClone() As TARTSETHDExt
        Dim lvRet As TARTSETHDExt = MyBase.DeepClone()

        ' Each collection on the base clone is replaced by a deep copy of this object's
        ' collection, so the clone shares no collection instance with the original.
        lvRet.flxTARTSETDTCollObs = Me.flxTARTSETDTCollObs.DeepClone()
        lvRet.flxTARTSETDTCollObsPreviousErrors = Me.flxTARTSETDTCollObsPreviousErrors.DeepClone()
        lvRet.flxTARTBRSUPCollObs = Me.flxTARTBRSUPCollObs.DeepClone()

        Return lvRet
    End Function

    ''' <summary>
    ''' Copies five fields. fldFlagSet1 has no slot in this layout, and the object's fldDummy_48 is
    ''' written into the struct's fldDummy_50.
    ''' </summary>
    Public Function FillStruct() As STRUCT.TARTSETHDStruct

        Return New STRUCT.TARTSETHDStruct With
        {
        .fldStatus = Me.fldStatus,
        .fldSetId = Me.fldSetId,
        .fldSetName = Me.fldSetName,
        .fldImportDateTime = Me.fldImportDateTime,
        .fldDummy_50 = Me.fldDummy_48
        }
    End Function
    ''' <summary>
    ''' The reverse of FillStruct. Because the struct has no flag field, fldFlagSet1 is set to 0 and
    ''' any flags already on the object are lost.
    ''' </summary>
    Public Sub FillType(ByVal pTARTSETHDStruct As STRUCT.TARTSETHDStruct)

        Me.fldStatus = pTARTSETHDStruct.fldStatus
        Me.fldSetId = pTARTSETHDStruct.fldSetId
        Me.fldSetName = pTARTSETHDStruct.fldSetName
        Me.fldImportDateTime = pTARTSETHDStruct.fldImportDateTime
        Me.fldFlagSet1 = 0
        Me.fldDummy_48 = pTARTSETHDStruct.fldDummy_50
    End Sub
    ''' <summary>
    ''' Late-bound form of FillStruct: the passed object needs members with these exact names, or
    ''' the assignment fails at run time with MissingMemberException. Because the parameter is
    ''' ByRef, a structure passed in can have its changed copy flow back to the caller's variable.
    ''' </summary>
    Public Sub FillStructThrift(ByRef pTARTSETHDStruct As Object)

        pTARTSETHDStruct.fldStatus = Me.fldStatus
        pTARTSETHDStruct.fldSetId = Me.fldSetId
        pTARTSETHDStruct.fldSetName = Me.fldSetName
        pTARTSETHDStruct.fldImportDateTime = Me.fldImportDateTime
        pTARTSETHDStruct.fldDummy_50 = Me.fldDummy_48
    End Sub
    ''' <summary>
    ''' Late-bound counterpart of FillType; fldFlagSet1 is likewise forced to 0 because this layout
    ''' has no flag field.
    ''' </summary>
    Public Sub FillTypeThrift(ByVal pTARTSETHDStruct As Object)

        Me.fldStatus = pTARTSETHDStruct.fldStatus
        Me.fldSetId = pTARTSETHDStruct.fldSetId
        Me.fldSetName = pTARTSETHDStruct.fldSetName
        Me.fldImportDateTime = pTARTSETHDStruct.fldImportDateTime
        Me.fldFlagSet1 = 0
        Me.fldDummy_48 = pTARTSETHDStruct.fldDummy_50
    End Sub
    ''' <summary>
    ''' The V1 layout includes fldFlagSet1 and uses fldDummy_48 on both sides, so a FillStruct_V1
    ''' followed by FillType_V1 restores all six fields unchanged.
    ''' </summary>
    Public Function FillStruct_V1() As STRUCT.TARTSETHDStruct_V1

        Return New STRUCT.TARTSETHDStruct_V1 With
        {.fldStatus = Me.fldStatus,
        .fldSetId = Me.fldSetId,
        .fldSetName = Me.fldSetName,
        .fldImportDateTime = Me.fldImportDateTime,
        .fldFlagSet1 = Me.fldFlagSet1,
        .fldDummy_48 = Me.fldDummy_48
        }
    End Function
    Public Sub FillType_V1(ByVal pTARTSETHDStruct_V1 As STRUCT.TARTSETHDStruct_V1)

        ' Unlike FillType, this keeps the incoming flag bits instead of zeroing them.
        Me.fldStatus = pTARTSETHDStruct_V1.fldStatus
        Me.fldSetId = pTARTSETHDStruct_V1.fldSetId
        Me.fldSetName = pTARTSETHDStruct_V1.fldSetName
        Me.fldImportDateTime = pTARTSETHDStruct_V1.fldImportDateTime
        Me.fldFlagSet1 = pTARTSETHDStruct_V1.fldFlagSet1
        Me.fldDummy_48 = pTARTSETHDStruct_V1.fldDummy_48

    End Sub
    Public Sub FillStructThrift_V1(ByRef pTARTSETHDStruct_V1 As Object)

        ' Writes the same six fields as FillStruct_V1 by late binding. Each member name must exist
        ' on the object passed in.
        pTARTSETHDStruct_V1.fldStatus = Me.fldStatus
        pTARTSETHDStruct_V1.fldSetId = Me.fldSetId
        pTARTSETHDStruct_V1.fldSetName = Me.fldSetName
        pTARTSETHDStruct_V1.fldImportDateTime = Me.fldImportDateTime
        pTARTSETHDStruct_V1.fldFlagSet1 = Me.fldFlagSet1
        pTARTSETHDStruct_V1.fldDummy_48 = Me.fldDummy_48

    End Sub
    Public Sub FillTypeThrift_V1(ByVal pTARTSETHDStruct_V1 As Object)

        ' Late-bound counterpart of FillType_V1; a missing member on the passed object fails at
        ' run time, and the fields before it are already assigned.
        Me.fldStatus = pTARTSETHDStruct_V1.fldStatus
        Me.fldSetId = pTARTSETHDStruct_V1.fldSetId
        Me.fldSetName = pTARTSETHDStruct_V1.fldSetName
        Me.fldImportDateTime = pTARTSETHDStruct_V1.fldImportDateTime
        Me.fldFlagSet1 = pTARTSETHDStruct_V1.fldFlagSet1
        Me.fldDummy_48 = pTARTSETHDStruct_V1.fldDummy_48

    End Sub

End Class
End Namespace
