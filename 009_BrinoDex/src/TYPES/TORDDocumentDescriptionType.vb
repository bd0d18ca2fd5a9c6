' Registers three document descriptions, each under its key string, when the description type is
' constructed, and exposes the same keys as constants. Only the CMR entry sets colors and a
' document type code and allows document design; the other two entries do not set these.
Imports System.Windows.Media
Imports LyMNM_TYPES.TYPES

Namespace TYPES
  Public Class TORDDocumentDescriptionType
    Inherits MNMDocumentDescriptionType


#Region "Constructors"

    Public Sub New()
      ' **************************************************************************
      ' Document CMR 
      Dim lDocumentInfo = New MNMDocumentInfoType()
      lDocumentInfo.Description = "CMR"
      lDocumentInfo.Id = 1
      lDocumentInfo.KeyUid = "{40F4F70A-0A9D-4BEF-A313-7E09579B5C9C}"
      lDocumentInfo.Title = "CMR"
      lDocumentInfo.DocumentTypeCd = "CMR"
      lDocumentInfo.ForegroundColor = Brushes.DarkRed
      lDocumentInfo.BackgroundColor = Brushes.MediumVioletRed
      lDocumentInfo.CanDesignDocument = True
      ' Each entry is added under its own KeyUid, so a lookup by the matching MNMOrders constant
      ' finds it.
      AddDocumentInfo(lDocumentInfo.KeyUid, lDocumentInfo)

      ' **************************************************************************
      ' Document DeliveryNote
      lDocumentInfo = New MNMDocumentInfoType()
      lDocumentInfo.Description = "Delivery note"
      lDocumentInfo.Id = 2
      lDocumentInfo.KeyUid = "{425D3238-AE85-41CA-BFFA-0E3EF291658D}"
      lDocumentInfo.Title = "Delivery note"
      lDocumentInfo.CanDesignDocument = False
      AddDocumentInfo(lDocumentInfo.KeyUid, lDocumentInfo)

      ' **************************************************************************
      ' Document Order
      lDocumentInfo = New MNMDocumentInfoType()
      lDocumentInfo.Description = "Order"
      lDocumentInfo.Id = 3
      lDocumentInfo.KeyUid = "{B0AB110C-D9F2-4914-A261-B082C0A7CB54}"
      lDocumentInfo.Title = "Order"
      lDocumentInfo.CanDesignDocument = False
      AddDocumentInfo(lDocumentInfo.KeyUid, lDocumentInfo)

    End Sub


#End Region

  End Class


End Namespace


Namespace TYPES.TCDORDDocument.PL
  Public Class MNMOrders
    ''' <summary>
    ''' These literals repeat the KeyUid strings set in the constructor; changing one without the
    ''' other breaks lookups by constant.
    ''' </summary>
    Public Const CMR As String = "{40F4F70A-0A9D-4BEF-A313-7E09579B5C9C}"
    Public Const DeliveryNote As String = "{425D3238-AE85-41CA-BFFA-0E3EF291658D}"
    Public Const Order As String = "{B0AB110C-D9F2-4914-A261-B082C0A7CB54}"
  End Class
End Namespace
