' Extends the category price-group item with a TBASClas0Ext reference, whose description is
' exposed read-only as PriceGroup. Assigning the object copies its fldId into fldTBL_INVPRGRP00_ID
' and notifies both properties.
Namespace EXT

  <Serializable()>
  Public Class TINVCatpgExt
    Inherits BASE.TINVCATPGBase
    Private pvPriceGroup As String
    Public ReadOnly Property PriceGroup As String
      Get
        Dim pvReturn = String.Empty
        ' When there is no object, the getter returns an empty string instead of Nothing.
        If PriceGroupObject IsNot Nothing Then
          pvReturn = PriceGroupObject.fldDescription
        End If
        Return pvReturn
      End Get
    End Property

    Private pvPriceGroupObject As EvdeTec.EXT.TBASClas0Ext
    Public Property PriceGroupObject As EvdeTec.EXT.TBASClas0Ext
      Get
        Return pvPriceGroupObject
      End Get
      Set(value As EvdeTec.EXT.TBASClas0Ext)
        pvPriceGroupObject = value
        ' Assigning Nothing keeps the id that was copied before.
        If value IsNot Nothing Then
          fldTBL_INVPRGRP00_ID = value.fldId
        End If
        NotifyPropertyChanged("PriceGroupObject")
        NotifyPropertyChanged("PriceGroup")
      End Set
    End Property

    Public Overrides Sub Clear()
      MyBase.Clear()
      ' This comes after MyBase.Clear, so the id copied by the setter is the last write.
      PriceGroupObject = New EvdeTec.EXT.TBASClas0Ext
    End Sub
  End Class

  <Serializable()>
  Public Class TINVCatpgCollExt
    Inherits BASE.TINVCatpgCollBase

  End Class

  <Serializable()>
  Public Class TINVCatpgCollObsExt
    Inherits BASE.TINVCatpgCollObsBase

  End Class

End Namespace
