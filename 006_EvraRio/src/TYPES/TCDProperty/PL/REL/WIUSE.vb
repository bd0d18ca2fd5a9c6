' Declares GUID-formatted string constants for per-relation flags and settings. They cover pricing
' basis, Informex, ordering and price visibility, brand restriction and selection, and supplier
' choice. They also cover customer type, category, current version, price-list and download
' rights, export pricing and a login e-mail. As Const members they are compiled into each caller.
Namespace TYPES.TCDProperty.PL.REL
    Public Class WIUSE
        Public Const OESPriceBasedOnOEM As String = "{FF509FEE-9F92-4F33-84E8-1AC9EAE1D44A}"
        Public Const EnableInformex As String = "{0CD275C2-B2F1-47C7-8F78-B5A741765972}"
        ''' <summary>
        ''' CanOrder and HidePrices also appear in DEVICES under different GUIDs.
        ''' </summary>
        Public Const CanOrder As String = "{FCFBD9DA-7A8C-418A-98B5-39482BB263EB}"
        Public Const HidePrices As String = "{7BB51AFC-4BD2-4CEA-BBAA-BB6081EAE845}"
        Public Const IsWACSCustomer As String = "{C67E169D-3D8D-455A-9E8C-53AAED593B2E}"
        ''' <summary>
        ''' SingleBrand and SingleBrandShortCode form a pair, as do OrderAtSpecificSupplier and
        ''' SpecificSupplierId, but each is its own key.
        ''' </summary>
        Public Const SingleBrand As String = "{2560C73A-A5B2-443B-9E21-B604AEF287F8}"
        Public Const SingleBrandShortCode As String = "{E86E3966-EA7F-46DF-9FA9-A7E642D27BC4}"
        Public Const OrderAtSpecificSupplier As String = "{E5223D34-E2C3-4535-9D54-0DB3DA8C9C75}"
        Public Const SpecificSupplierId As String = "{5DD89A36-C108-4CA9-A3A9-241196CCC956}"
        Public Const IsRenleTorCustomer As String = "{71870098-B836-4393-9684-9DD329FE41C5}"
        Public Const CategoryId As String = "{92C22961-6290-446B-AB39-6A449A7C27AC}"
        Public Const CurrentVersion As String = "{7EF4EA99-511F-4504-B1CA-7EDF8FF84B17}"
        Public Const MultipleBrandSelection As String = "{110D410D-8D11-43E1-A1C7-88E71FF3DD99}"
        Public Const HidePriceLists As String = "{A974E6E4-604B-492E-82D8-D6A810FF87C2}"
        Public Const CanDownloadReplacements As String = "{B9AA966C-6DAC-46EB-95CE-537F9108458A}"
        Public Const CanDownloadProperties As String = "{8A9E6318-E1AA-4447-978E-2845BB6ADDFB}"
        Public Const ShowBrutoForExport As String = "{D300EE38-0E1B-48ED-9993-9D3F16C3889C}"



        Public Const WiuseLoginEMail As String = "{6F4F170B-6389-45C5-9023-2ABE61D54935}"
    End Class
End Namespace
