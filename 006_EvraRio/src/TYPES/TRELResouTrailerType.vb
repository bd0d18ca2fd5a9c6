' Serializable trailer resource that adds a license plate to TRELResouExt and raises a
' property-changed notice each time the plate is set.
Imports WellaVan
Imports EvraRio.EXT

Namespace TYPES
<Serializable>
Public Class TRELResouTrailerType
    Inherits TRELResouExt

#Region " Properties "

    Private pvLicensePlate As String

    ''' <summary>
    ''' License plate
    ''' </summary>
    Public Property LicensePlate As String
        Get
            Return pvLicensePlate
        End Get
        Set(ByVal value As String)
            pvLicensePlate = value
            MyBase.NotifyPropertyChanged("LicensePlate")
        End Set
    End Property

#End Region

#Region " Functional Methods "

    ''' <summary>
    ''' Runs the base Clear first so inherited fields reset, then blanks LicensePlate through its
    ''' setter, which raises a change notice.
    ''' </summary>
    Public Overrides Sub Clear()
        MyBase.Clear()

        LicensePlate = String.Empty
    End Sub

#End Region

End Class
End Namespace
