Namespace TYPES.TCDProperty.PL.ORD
    ''' <summary>
    ''' Property keys for the order header. Each value is a braced GUID string used as a lookup key,
    ''' not as a display text.
    ''' </summary>
    Public Class ORDER

        ''' <summary>
        ''' Each key is a Const, so its GUID string is built into any compiled code that reads it. A
        ''' changed value takes effect there only after that code is rebuilt. Entries stored under
        ''' the old string are then no longer found with it.
        ''' </summary>
        Public Const Project = "{9543281D-9579-4948-A355-3937128208EE}"
        Public Const CreationDateTime = "{6DC06EF8-3A80-4BA6-BA5A-F580185D0522}"
        Public Const CreationUser = "{B9BC7209-E053-443B-A8B9-232B5DA37E7C}"
        Public Const LastUpdatedDateTime = "{B72486CB-1771-49A1-A5FE-982A6E5E5431}"
        Public Const LastUpdatedUser = "{00E1A2A7-68DE-4629-B3D8-ED107F1EF69E}"
        Public Const PreferredDeliveryDate = "{982F26F4-B4A2-4152-8CD3-38ED8210BEE2}"
        Public Const SpecialPriceGroup = "{FB5A2B79-8072-4FB6-9F5D-6A0DD8969934}"
        Public Const OrderDiscount = "{4155E6DE-572A-4974-B9F6-127FC34AAD24}"
        Public Const TransportCost = "{5D3501A0-08AB-4024-80D0-49057810104D}"
        Public Const ReorderNoTransportCost = "{6832FEF1-FDAB-4EA2-A42B-6A19A1767401}"
        ''' <summary>
        ''' The active flag, the description and the percentage of a surcharge are three separate
        ''' entries, each looked up by its own GUID.
        ''' </summary>
        Public Const SurchargeActive = "{08C96995-54C9-47E8-897C-0FE3DF742D9A}"
        Public Const SurchargeDescription = "{2D0E40C6-077B-4FCC-ABE3-F9C6D1440E4E}"
        Public Const SurchargePercentage = "{6818F38A-48F0-4B78-BB47-7E1B46A78003}"
        Public Const RemarkDriver = "{2F9FB628-4AE5-41DC-A17F-F37819D7F7DA}"
        Public Const IsCallOrder = "{B1F43623-1541-43F4-BA35-8E5B097C3F35}"

    End Class
End Namespace
