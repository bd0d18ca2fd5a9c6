Namespace TYPES.TCDProperty.PL.ART
    ''' <summary>
    ''' Property identifiers for warehouse settings: pallet type and size, effective dimensions,
    ''' stack height, unique-id limits and search code.
    ''' </summary>
    Public Class WMS_INFO

        ''' <summary>
        ''' Each constant is a braced GUID string declared As String and used as a property key.
        ''' This one is the limit on unique ids for one pallet.
        ''' </summary>
        Public Const MaxUniqueIdOnPallet As String = "{42557F8D-1584-4C53-A777-31A9F4A6E693}"
        Public Const TypePallet As String = "{E0EA757E-62C0-4D45-A93F-3FA145A899D9}"
        Public Const WidthPallet As String = "{C5ADA6FC-2F0B-4CB7-BE42-719F964F1B75}"
        Public Const DepthPallet As String = "{D7B4EB3E-2519-46EF-A2C7-74DE8C3DA1E5}"
        ''' <summary>
        ''' The three Effective entries are separate keys from the pallet width and depth above, so
        ''' each dimension is stored and looked up on its own.
        ''' </summary>
        Public Const EffectiveWidth As String = "{5926492D-7A72-49E2-ABAD-C61736128BB7}"
        Public Const EffectiveDepth As String = "{60591FBB-1F49-4D76-85B9-0210877120BB}"
        Public Const EffectiveHeight As String = "{564931B4-1595-4EC7-A305-7DCA429D0648}"
        Public Const SearchCode As String = "{3EAE973F-E9A4-45DB-A9FE-C13E2995EDC4}"
        Public Const ArticlesOnUniqueId As String = "{4622F739-94EF-479A-9085-358D59282A07}"
        ''' <summary>
        ''' The stack-height limit has its own key, apart from the effective height.
        ''' </summary>
        Public Const MaxStackHeight As String = "{C64854A2-ECC8-4A86-937D-0AA643523EBB}"

    End Class
End Namespace
