' Serializable extensions of the BASE TINVBBXDV item and its collections. Only the item adds a
' member: a TINVBBXHDExt reference whose setter notifies bindings.
Namespace EXT

  <Serializable()>
  Public Class TINVBBXDVExt
    Inherits BASE.TINVBBXDVBase
    Private pvflxTINVBBXHD As TINVBBXHDExt
    Public Property flxTINVBBXHD As TINVBBXHDExt
      Get
        Return pvflxTINVBBXHD
      End Get
      Set(ByVal value As TINVBBXHDExt)
        pvflxTINVBBXHD = value
        ' The notification is raised on every assignment, including Nothing or the same object.
        NotifyPropertyChanged("flxTINVBBXHD")
      End Set
    End Property

  End Class

  <Serializable()>
  Public Class TINVBBXDVCollExt
    Inherits BASE.TINVBBXDVCollBase

  End Class

  <Serializable()>
  Public Class TINVBBXDVCollObsExt
    Inherits BASE.TINVBBXDVCollObsBase

  End Class

End Namespace
