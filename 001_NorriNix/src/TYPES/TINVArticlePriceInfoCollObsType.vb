' Holds article price info items in an observable list together with a request identifier, and
' converts the whole list into a TINVArticlePriceInfoCollStruct. Item changes are announced by
' ObservableCollection itself. The identifier's setter raises PropertyChanged through the base's
' protected OnPropertyChanged.
Namespace TYPES
    <Serializable>
    Public Class TINVArticlePriceInfoCollObsType
        Inherits ObjectModel.ObservableCollection(Of TINVArticlePriceInfoType)

#Region "Properties"

        Private pvflxAlternativesRequestUid As String
        Public Property flxAlternativesRequestUid() As String
            Get
                Return pvflxAlternativesRequestUid
            End Get
            Set(value As String)
                pvflxAlternativesRequestUid = value
                ' ObservableCollection exposes PropertyChanged only through this protected
                ' overload, so the event args are built here with the property's name.
                OnPropertyChanged(New ComponentModel.PropertyChangedEventArgs("flxAlternativesRequestUid"))
            End Set
        End Property

#End Region

#Region "Methods"

        ''' <summary>
        ''' Converts the whole list. Each item goes through FillStruct, so its alternatives are
        ''' included. With no items the struct list is empty, not Nothing.
        ''' </summary>
        Public Function FillStruct() As STRUCT.TYPES.TINVArticlePriceInfoCollStruct

            Dim vTINVArticlePriceInfoCollStruct As New NorriNix.STRUCT.TYPES.TINVArticlePriceInfoCollStruct(True)

            vTINVArticlePriceInfoCollStruct.flxAlternativesRequestUid = Me.flxAlternativesRequestUid
            ' Each result gets a fresh return struct, so nothing from an earlier conversion
            ' carries over.
            vTINVArticlePriceInfoCollStruct.flxTGLBReturn = New WellaVan.STRUCT.TGLBReturnStruct()

            Dim vTINVArticlePriceInfoStruct As NorriNix.STRUCT.TYPES.TINVArticlePriceInfoStruct

            ' Items are converted by index, so the struct list keeps the collection's order. A
            ' Nothing item would throw when its FillStruct is called.
            For vIndex As Integer = 0 To Me.Items.Count - 1

                vTINVArticlePriceInfoStruct = Me.Items(vIndex).FillStruct
                vTINVArticlePriceInfoCollStruct.flxTINVArticlePriceInfoStructColl.Add(vTINVArticlePriceInfoStruct)

            Next

            Return vTINVArticlePriceInfoCollStruct

        End Function

#End Region

    End Class
End Namespace
