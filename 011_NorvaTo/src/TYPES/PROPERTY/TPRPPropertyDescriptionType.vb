' Keeps a registry of property descriptions keyed by string, the subset that has been assigned,
' and a view of that subset filtered by group. Callers register entries with AddPPropertyInfo,
' which also records each entry's group id. AssignedParameter then copies a registered entry into
' the assigned dictionary, optionally setting its value first. PropertyFilteredDict returns the
' assigned entries whose group matches FilterGroupId, which Clear resets to 0.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports WellaVan
Imports NorvaTo.TYPES.ADMINISTRATION

Namespace TYPES.PROPERTY
    Public Class TPRPPropertyDescriptionType : Inherits GLBTypeBase

        ''' <summary>
        ''' Holds the filter as text; FilterGroupId converts with CStr and CLng, so after the
        ''' constructor runs Clear it holds "0".
        ''' </summary>
        Private pvFilterGroupId As String

        Public Property FilterGroupId As Long
            Get
                Return CLng(pvFilterGroupId)
            End Get
            Set(value As Long)
                pvFilterGroupId = CStr(value)
                NotifyPropertyChanged("FilterGroupId")
                ' Also signals PropertyFilteredDict, because that view is computed from
                ' FilterGroupId and bound consumers need to read it again.
                NotifyPropertyChanged("PropertyFilteredDict")
            End Set
        End Property
        Public Property PropertyHandlerDict As Dictionary(Of String, TPRPPropertyInfoType)

        Public Property PropertyAssignedDict As Dictionary(Of String, TPRPPropertyInfoType)
        Public Property PropertyGroupDict As Dictionary(Of String, String)

        Public ReadOnly Property PropertyFilteredDict As Dictionary(Of String, TPRPPropertyInfoType)
            Get
                Dim pFilteredDict As Dictionary(Of String, TPRPPropertyInfoType) = New Dictionary(Of String, TPRPPropertyInfoType)
                ' A new dictionary is built on every read and keyed by each entry's KeyUid, so two
                ' assigned entries sharing a KeyUid would make Add throw.
                For Each PropertyInfo In PropertyAssignedDict.Values
                    If PropertyInfo.GroupId = FilterGroupId Then
                        pFilteredDict.Add(PropertyInfo.KeyUid, PropertyInfo)
                    End If
                Next
                Return pFilteredDict
            End Get
        End Property
        Public Sub New()
            PropertyHandlerDict = New Dictionary(Of String, TPRPPropertyInfoType)
            PropertyAssignedDict = New Dictionary(Of String, TPRPPropertyInfoType)
            PropertyGroupDict = New Dictionary(Of String, String)
            Clear()
        End Sub
        Public Overrides Sub Clear()
            FilterGroupId = 0
        End Sub

        ''' <summary>
        ''' Returns -1 when the key is already registered and keeps the first entry; otherwise it
        ''' returns the default value 0.
        ''' </summary>
        Public Function AddPPropertyInfo(pKeyUid As String, ByVal pPropertyinfo As TPRPPropertyInfoType) As Short
            If Not PropertyHandlerDict.ContainsKey(pKeyUid) Then
                Call PropertyHandlerDict.Add(pKeyUid, pPropertyinfo)
            Else
                AddPPropertyInfo = -1
            End If
            ' Runs even for a duplicate key, so the group is still recorded; group 7 is stored
            ' with key "7" and value "7".
            If Not PropertyGroupDict.ContainsKey(CStr(pPropertyinfo.GroupId)) Then
                Call PropertyGroupDict.Add(CStr(pPropertyinfo.GroupId), CStr(pPropertyinfo.GroupId))
            End If

        End Function
        ''' <summary>
        ''' Returns -1 for an unregistered key and otherwise 0; the indexer replaces any earlier
        ''' assignment under the same key.
        ''' </summary>
        Public Function AssignedParameter(pKeyUid As String) As Short
            Dim pPropertyInfo As New TPRPPropertyInfoType

            If PropertyHandlerDict.ContainsKey(pKeyUid) Then
                Call PropertyHandlerDict.TryGetValue(pKeyUid, pPropertyInfo)
                PropertyAssignedDict(pKeyUid) = pPropertyInfo
            Else
                Return -1
            End If
        End Function
        Public Function AssignedParameter(pKeyUid As String, pValue As String) As Short
            Dim pPropertyInfo As New TPRPPropertyInfoType

            If PropertyHandlerDict.ContainsKey(pKeyUid) Then
                Call PropertyHandlerDict.TryGetValue(pKeyUid, pPropertyInfo)
                pPropertyInfo.Value = pValue
                PropertyAssignedDict(pKeyUid) = pPropertyInfo
            Else
                Return -1
            End If
        End Function
        ''' <summary>
        ''' Reports through pIsassigned and checks only the assigned dictionary; the return value is
        ''' always 0.
        ''' </summary>
        Public Function IsAssigned(pKeyUid As String, ByRef pIsassigned As Boolean) As Short
            Dim pPropertyInfo As New TPRPPropertyInfoType

            If PropertyAssignedDict.ContainsKey(pKeyUid) Then
                pIsassigned = True
            Else
                pIsassigned = False
            End If
        End Function

        Public Function GetInfo(pKeyUid As String) As TPRPPropertyInfoType
            Dim pPropertyInfo As New TPRPPropertyInfoType
            ' When the key is missing, TryGetValue replaces pPropertyInfo with the type's default,
            ' so the caller does not get the new instance.
            Call PropertyHandlerDict.TryGetValue(pKeyUid, pPropertyInfo)
            Return pPropertyInfo
        End Function
        Public Function GetInfoByGroupIdAndPropertyId(pDomainShortCode As String, pGroupId As Long, pPropertyId As Long) As TPRPPropertyInfoType
            Dim pPropertyInfo As New TPRPPropertyInfoType

            ' Linear scan that stops at the first entry matching domain code, group and id; with
            ' no match, the newly created instance is returned.
            For Each pPropertyInfoKeyPair In PropertyHandlerDict
                If (pPropertyInfoKeyPair.Value.DomainShortCode = pDomainShortCode) AndAlso (pPropertyInfoKeyPair.Value.GroupId = pGroupId) AndAlso (pPropertyInfoKeyPair.Value.Id = pPropertyId) Then
                    pPropertyInfo = (pPropertyInfoKeyPair.Value)
                    Exit For
                End If
            Next
            Return pPropertyInfo
        End Function
    End Class

End Namespace
