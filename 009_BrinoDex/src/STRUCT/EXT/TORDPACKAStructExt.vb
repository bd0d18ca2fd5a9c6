Imports System.Xml.Serialization
Imports NorvaTo.STRUCT
Namespace STRUCT.EXT
  ''' <summary>
    ''' OK
    ''' OK 2022-01-27
    ''' </summary>
  <Serializable()> _
        Public Structure TORDPACKAStructExt
            ''' <summary>
            ''' OK
            ''' OK 2022-01-20
            ''' </summary>
            Public TORDPACKAStruct As TORDPACKAStruct_V2
            ''' <summary>
            ''' OK
            ''' OK 2022-01-27
            ''' </summary>
            Public flxArticleName As String
        End Structure
    ''' <summary>
    ''' OK
    ''' OK 2022-01-27
    ''' </summary>
    <Serializable()> _
          Public Structure TORDPACKAStructExt_V3
        ''' <summary>
        ''' OK
        ''' OK 2022-01-20
        ''' </summary>
        Public TORDPACKAStruct As TORDPACKAStruct_V2
        ''' <summary>
        ''' OK
        ''' OK 2022-01-27
        ''' </summary>
        Public flxArticleName As String
        ''' <summary>
        ''' OK
        ''' OK 2022-01-20
        ''' </summary>
        Public TPRPPRPVAColl As TPRPPRPVAStructColl

    End Structure


End Namespace
