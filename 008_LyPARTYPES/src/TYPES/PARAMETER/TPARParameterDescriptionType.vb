' Keeps an in-memory registry of parameter definitions in three dictionaries: by domain, group and
' parameter, by domain and group as ordered lists, and by group id alone. AddPParameterInfo fills
' all three and GetInfo reads from the first. Both build the same 'domain|group|parameter' key
' text, so the two formats must stay in step.
Imports WellaVan.STRUCT
Imports WellaVan.TYPES
Imports WellaVan.ENUMS
Imports MibeVan
Imports LyPAR_TYPES.ENUMS
Imports LyPAR_TYPES.STRUCT

Namespace TYPES.PARAMETER

    Public Class TPARParameterDescriptionType
        Inherits WellaVan.GLBTypeBase

#Region "Properties"
        ''' <summary>
        ''' Parameters listed per 'domain|group' key, in the order they were added.
        ''' </summary>
        Public Property ParameterGroupHandlerDict As Dictionary(Of String, LyPAR_TYPES.TYPES.ADMINISTRATION.TPARParameterInfoCollObsType)
        ''' <summary>
        ''' One definition per 'domain|group|parameter' key, such as the Guid text followed by |5|7.
        ''' </summary>
        Public Property ParameterHandlerDict As Dictionary(Of String, LyPAR_TYPES.TYPES.ADMINISTRATION.TPARParameterInfoType)
        ''' <summary>
        ''' Group ids seen so far, with the same text as key and value.
        ''' </summary>
        Public Property ParameterGroupDict As Dictionary(Of String, String)
#End Region

        ''' <summary>
        ''' The dictionaries are created before Clear runs, and Clear does nothing, so a new
        ''' instance starts with three empty dictionaries.
        ''' </summary>
        Public Sub New()
            ParameterGroupHandlerDict = New Dictionary(Of String, ADMINISTRATION.TPARParameterInfoCollObsType)
            ParameterHandlerDict = New Dictionary(Of String, LyPAR_TYPES.TYPES.ADMINISTRATION.TPARParameterInfoType)
            ParameterGroupDict = New Dictionary(Of String, String)
            Clear()
        End Sub

        Public Overrides Sub Clear()

        End Sub

        ''' <summary>
        ''' Registers one definition and returns -1 if the parameter key already exists or any step
        ''' throws. A duplicate key leaves the registry as it was.
        ''' </summary>
        Public Function AddPParameterInfo(
                                       ByVal pDomainUid As Guid,
                                       ByVal pGroupId As Long,
                                       ByVal pParameterId As Long,
                                       ByVal pTPARParameterInfo As LyPAR_TYPES.TYPES.ADMINISTRATION.TPARParameterInfoType
                                       ) As WellaVan.GLBReturnCode

            Dim GLBMThrowCodeRet As New WellaVan.GLBReturnCode
            Try

                ' Options with an Undefined display type inherit the parameter's display type.
                ' This runs before the duplicate check, so the passed options are changed even
                ' when the call returns -1. A Nothing collection or info throws, which yields -1.
                For Each ParameterOption In pTPARParameterInfo.flxTPARParameterOptionCollObs
                    If ParameterOption.flxDisplayDataType = ENUMS.TPARDisplayDataTypeEnum.Undefined Then
                        ParameterOption.flxDisplayDataType = pTPARParameterInfo.flxDisplayDataType
                    End If
                Next

                ' Must match the key built in GetInfo, or lookups will miss.
                Dim ParamKey As String = String.Format("{0}|{1}|{2}", pDomainUid.ToString(), pGroupId, pParameterId)
                Dim GroupKey As String = String.Format("{0}|{1}", pDomainUid.ToString(), pGroupId)

                If Not ParameterHandlerDict.ContainsKey(ParamKey) Then
                    ParameterHandlerDict.Add(ParamKey, pTPARParameterInfo)
                Else
                    GLBMThrowCodeRet.ReturnCode = -1
                    'Parameter already exists
                    Return GLBMThrowCodeRet
                End If

                ' Keyed by the info object's own flxGroupId turned into text, not by pGroupId, so
                ' the two can differ.
                If Not ParameterGroupDict.ContainsKey(pTPARParameterInfo.flxGroupId) Then
                    ParameterGroupDict.Add(pTPARParameterInfo.flxGroupId, pTPARParameterInfo.flxGroupId)
                End If

                ' The list is created on first use, and each parameter is appended, so insertion
                ' order is kept.
                If Not ParameterGroupHandlerDict.ContainsKey(GroupKey) Then
                    ParameterGroupHandlerDict.Add(GroupKey, New LyPAR_TYPES.TYPES.ADMINISTRATION.TPARParameterInfoCollObsType)
                End If
                ParameterGroupHandlerDict(GroupKey).Add(pTPARParameterInfo)

            Catch ex As Exception
                ' An exception after the ParameterHandlerDict.Add leaves that entry registered
                ' while the result still reports -1.
                GLBMThrowCodeRet.ReturnCode = -1
            End Try

            Return GLBMThrowCodeRet

        End Function

        Public Function GetInfo(
                                       ByVal pDomainUid As Guid,
                                       ByVal pGroupId As Long,
                                       ByVal pParameterId As Long
                                       ) As LyPAR_TYPES.TYPES.ADMINISTRATION.TPARParameterInfoType

            ' A miss returns a fresh TPARParameterInfoType instead of Nothing, so callers need no
            ' null check but see a miss as an empty definition.
            Dim ReturnValue As New LyPAR_TYPES.TYPES.ADMINISTRATION.TPARParameterInfoType

            Dim ParamKey As String = String.Format("{0}|{1}|{2}", pDomainUid.ToString(), pGroupId, pParameterId)
            If ParameterHandlerDict.ContainsKey(ParamKey) Then
                ' Returns the stored instance itself, so changes the caller makes also appear in
                ' the registry and its group list.
                ReturnValue = ParameterHandlerDict(ParamKey)
            End If

            Return ReturnValue

        End Function

    End Class


End Namespace
