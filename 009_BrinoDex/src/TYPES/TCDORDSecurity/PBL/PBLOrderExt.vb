' Holds the numeric ids and GUID keys of six order rights; TORDSecurityDescriptionType registers
' each key with the id listed here, so both places must change together.
Namespace TYPES.TCDORDSecurity.PBL

    Public Class PBLOrderExt

#Region "enums"

        Public Enum RightId As Long

            HasSelectSupplierRight = 30000
            HasCreateCreditNoteRight = 30002
            HasCreatePrePaymentRight = 30003
            HasCalculatePriceBasedOnSupplierRight = 30004
            HasEditAfterActivationRight = 30010
            HasEditTagRemarkAfterActivationRight = 30011

        End Enum

#End Region

#Region "constants"

        Public Const CreateCreditNoteRight = "{BCB885EA-0749-4868-A0A3-19FA1149CB2E}"
        ''' <summary>
        ''' Registered with id 30003, which the enum calls HasCreatePrePaymentRight, so a search by
        ''' one name misses the other.
        ''' </summary>
        Public Const CreateProformaRight = "{07794301-D690-4B55-AFC5-25EFECC3D781}"
        Public Const EditAfterActivationRight = "{8269101F-EA3D-4807-8B0B-52A863FA9904}"
        Public Const EditTagRemarkAfterActivationRight = "{A975EED5-4338-4AE5-8864-24D0C56C2A14}"
        Public Const SelectSupplierRight = "{8AEF9888-F3B8-43A3-AB84-F76D78605F1E}"
        Public Const CalculatePriceBasedOnSupplierRight = "{144D859E-24A4-4190-9011-455A66F10EFC}"

#End Region

    End Class

End Namespace
