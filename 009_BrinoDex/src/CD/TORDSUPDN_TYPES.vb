' Builds a fixed list of delivery types for picking one, with entries for EMAIL, FTP, MAP and
' SPECIAL. The constructor creates the observable collection and then adds the four entries in
' that order, so every new instance starts already filled. Each entry uses the same constant text
' for both its type and its description.
Imports System.ComponentModel

Namespace CD

Public Class TCDORDSUPDNTypeColl
    Property TORDSUPDNTypeCollObs() As TYPES.TORDSUPDNTypeCollObsType

    ''' <summary>
    ''' Creation of the constructor
    ''' </summary>
    Public Sub New()
        Me.TORDSUPDNTypeCollObs = New TYPES.TORDSUPDNTypeCollObsType

        Dim lcNewIssueTyp As New TYPES.TORDSUPDNTypeType
        With lcNewIssueTyp
            .Type = TCDORDSUPDNType.cEMAIL
            .Description = TCDORDSUPDNType.cEMAIL
        End With
        Me.TORDSUPDNTypeCollObs.Add(lcNewIssueTyp)

        ' The variable is given a new object before each add, so every entry in the collection is
        ' a separate instance.
        lcNewIssueTyp = New TYPES.TORDSUPDNTypeType
        With lcNewIssueTyp
            .Type = TCDORDSUPDNType.cFTP
            .Description = TCDORDSUPDNType.cFTP
        End With
        Me.TORDSUPDNTypeCollObs.Add(lcNewIssueTyp)

        lcNewIssueTyp = New TYPES.TORDSUPDNTypeType
        With lcNewIssueTyp
            .Type = TCDORDSUPDNType.cMAP
            .Description = TCDORDSUPDNType.cMAP
        End With
        Me.TORDSUPDNTypeCollObs.Add(lcNewIssueTyp)

        lcNewIssueTyp = New TYPES.TORDSUPDNTypeType
        With lcNewIssueTyp
            .Type = TCDORDSUPDNType.cSPECIAL
            .Description = TCDORDSUPDNType.cSPECIAL
        End With
        Me.TORDSUPDNTypeCollObs.Add(lcNewIssueTyp)

    End Sub

End Class

''' <summary>
''' These values act as both stored key and display text, so changing one changes what the list
''' shows.
''' </summary>
Public Class TCDORDSUPDNType
    Public Const cEMAIL As String = "EMAIL"
    Public Const cFTP As String = "FTP"
    Public Const cMAP As String = "MAP"
    Public Const cSPECIAL As String = "SPECIAL"
End Class

End Namespace
