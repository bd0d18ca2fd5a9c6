' Serves as the root XML object of a floor plan, pairing a default-settings object with an
' observable collection of levels, and raises change notices when either is replaced. Clear
' installs fresh empty instances of both. DeepClone rebuilds the level collection by cloning each
' level and also clones the defaults.
Imports System.Xml.Serialization
Imports WellaVan

Namespace TYPES.FLOORPLAN
<Serializable>
Public Class TBASFloorplanXMLType
    Inherits GLBTypeBase

    Private pvFloorplanDefault As TBASFloorplanDefaultType
    <XmlElement("flxFloorplanDefault")>
    Public Property flxFloorplanDefault As TBASFloorplanDefaultType
        Get
            Return pvFloorplanDefault
        End Get

        Set(value As TBASFloorplanDefaultType)

            pvFloorplanDefault = value
            NotifyPropertyChanged("flxFloorplanDefault")

        End Set
    End Property

    Private pvFloorplanLevelCollObs As TBASFloorplanLevelCollObsType
    <XmlElement("flxFloorplanLevelCollObs")>
    Public Property flxFloorplanLevelCollObs As TBASFloorplanLevelCollObsType
        Get
            Return pvFloorplanLevelCollObs
        End Get

        Set(value As TBASFloorplanLevelCollObsType)

            pvFloorplanLevelCollObs = value
            NotifyPropertyChanged("flxFloorplanLevelCollObs")

        End Set
    End Property


    Public Overrides Sub Clear()

        flxFloorplanDefault = New TBASFloorplanDefaultType
        flxFloorplanLevelCollObs = New TBASFloorplanLevelCollObsType

    End Sub

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Both properties must be set, by Clear or by deserialization, before this is called. The
    ''' constructor leaves them Nothing, and the loop or the defaults clone would then throw.
    ''' </summary>
    Public Function DeepClone() As TBASFloorplanXMLType

        DeepClone = New TBASFloorplanXMLType

        DeepClone.flxFloorplanLevelCollObs = New TBASFloorplanLevelCollObsType
        For Each lTBASFloorplanLevelType In flxFloorplanLevelCollObs
            DeepClone.flxFloorplanLevelCollObs.Add(lTBASFloorplanLevelType.DeepClone)
        Next

        DeepClone.flxFloorplanDefault = flxFloorplanDefault.DeepClone()

    End Function

End Class
End Namespace
