Namespace TYPES.TCDProperty.PL.REL
    ''' <summary>
    ''' ExtraParameter1 to ExtraParameter5 are generic slots with distinct keys. Adding a sixth
    ''' needs a new unique value.
    ''' </summary>
    Public Class EIFStock
        ''' <summary>
        ''' Each constant is a brace-wrapped GUID string that differs from every other value here,
        ''' so each name selects its own key.
        ''' </summary>
        Public Const DllName As String = "{7525ABA0-868F-4DE3-A5C8-CCAFB00AAE94}"
        Public Const UserName As String = "{6117B9C4-B509-4B5E-BB95-C46DE40544D8}"
        ''' <summary>
        ''' PassWord, like UserName, holds only a key string and never a credential.
        ''' </summary>
        Public Const PassWord As String = "{2C7BCAFC-22F4-4381-A692-2EE00BEED5CA}"
        Public Const EndpointStock As String = "{6FB76CA7-BB65-481A-BD10-02CC77850741}"
        Public Const EndpointAuth As String = "{7D5ED741-FEED-47DD-929F-240ABF50A29D}"
        Public Const SupportedBrands As String = "{F7E3DD5A-3370-403C-9EA7-0406171ECF89}"

        ''' <summary>
        ''' These are Const values, so each string is compiled into its callers, and changing one
        ''' requires rebuilding those callers.
        ''' </summary>
        Public Const ExtraParameter1 As String = "{2FF1B1CE-9801-4598-9414-8033D90EEEBE}"
        Public Const ExtraParameter2 As String = "{070C7DAB-3228-4B6E-8747-8FBFC9CD527D}"
        Public Const ExtraParameter3 As String = "{3092B1DB-88FB-48AF-91AD-0690BD1B4EF9}"
        Public Const ExtraParameter4 As String = "{85C054BD-ECEE-4942-B858-EBE1EAD0A197}"
        Public Const ExtraParameter5 As String = "{5ED8315D-D561-4BA1-BD2C-BE8FE9DE5390}"


    End Class
End Namespace
