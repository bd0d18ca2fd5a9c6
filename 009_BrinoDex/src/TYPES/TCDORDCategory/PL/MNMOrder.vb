' Named GUID string constants for order categories, grouped under one class.
Namespace TYPES.TCDORDCategory.PL

    Public Class MNMOrder
        ' ORDER

        Public Const Cleaners = "{74FC8873-11A3-4743-B21E-2A999793DD3C}"
        Public Const Drivers = "{C758A48E-B231-47A3-8AEE-5A4905664C5C}"
    End Class

End Namespace
