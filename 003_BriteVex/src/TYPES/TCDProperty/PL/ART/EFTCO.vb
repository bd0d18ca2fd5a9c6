' Gives one fixed GUID string a name for each EFTCO entry: a code, a guideline, and one per
' language name. Because these are Const, each value is compiled into every caller. Editing a
' value therefore takes effect only in code that is rebuilt. Each constant holds a GUID key, not
' text in that language.
Namespace TYPES.TCDProperty.PL.ART
    Public Class EFTCO
        Public Const EFTCOBulgarian As String = "{93538023-3AF6-4A2A-9EB5-C700D0959025}"
        ''' <summary>
        ''' EFTCOCode, and EFTCOGuideline further down, sit among the language entries but are not
        ''' named after a language.
        ''' </summary>
        Public Const EFTCOCode As String = "{8C9F1335-E500-464F-93E6-8F50D1FAB48C}"
        Public Const EFTCOCzech As String = "{1592E4C9-7C8A-417A-81E1-1697C57522A7}"
        Public Const EFTCODansk As String = "{57D75B2D-86A6-4CAE-AC80-D2910C690A8F}"
        Public Const EFTCODeutsch As String = "{85F58000-2005-41A1-827C-0601FEB09D9D}"
        Public Const EFTCOEnglish As String = "{737D305C-F0B0-4175-865B-3697D6BB61B1}"
        Public Const EFTCOEspanol As String = "{8EBFCA84-C70D-417B-AA9A-719644B4E161}"
        ''' <summary>
        ''' This identifier contains the letter ç, which Visual Basic allows in names. Every
        ''' reference must spell it with that same character.
        ''' </summary>
        Public Const EFTCOFrançais As String = "{109163C5-3C37-4A50-841B-1AD92389AE3E}"
        Public Const EFTCOGuideline As String = "{B9C84823-1BAD-4B36-A4C1-B0362DA2A6FE}"
        Public Const EFTCOHungarian As String = "{E79C4209-2302-4CCD-B84F-BEF53704472C}"
        Public Const EFTCOItaliano As String = "{1DEC81BF-5857-4AE4-BE69-F344FE99A207}"
        Public Const EFTCONederlands As String = "{FB9D5C59-28BD-4CF2-A45F-BE9D87BF3F3C}"
        Public Const EFTCONorsk As String = "{4A83C224-ED10-4237-A3E2-F675DE8D5ED2}"
        Public Const EFTCOPolish As String = "{1234A9FB-1DC0-4D90-8096-24272A9BE143}"
        Public Const EFTCOPortugues As String = "{05129C82-EBD0-446C-9BA1-B06F3E40497F}"
        Public Const EFTCORomaneste As String = "{F171C35A-E251-42D9-8F9E-4A964483461F}"
        Public Const EFTCOSlovak As String = "{D8686A0B-7CA2-4046-AE64-2A6E0185DD3D}"
        Public Const EFTCOSuomi As String = "{033A076F-9ABF-47B0-AC42-82B07913AD1A}"
        Public Const EFTCOSvenska As String = "{FE85978A-F5A3-479A-A854-97612244BB8C}"
        Public Const EFTCOTurkce As String = "{4BDB85DC-36B3-494E-B70B-094233A07E8D}"
        ''' <summary>
        ''' The entries from here on are not in the alphabetical order of those above, so find a
        ''' language by its name rather than by its place in the list.
        ''' </summary>
        Public Const EFTCORussian As String = "{6E377376-F740-4E71-BABF-57E2AC62B3A4}"
        Public Const EFTCOSlovensko As String = "{DA779FB5-C813-4A56-BD62-C6A534C24FBE}"
        Public Const EFTCOUkrainian As String = "{E7557529-2761-4714-9D7F-01D27080411C}"
        Public Const EFTCOHrvatski As String = "{A3DF9434-6FB2-4C92-88B5-3066CBA07F06}"
        Public Const EFTCOIsraeli As String = "{DF4582F7-BFD5-4DCC-AB25-ADCC4637FB98}"
        Public Const EFTCOSerbian As String = "{E2287985-923A-4886-A291-DD9EF494831D}"
    End Class
End Namespace
