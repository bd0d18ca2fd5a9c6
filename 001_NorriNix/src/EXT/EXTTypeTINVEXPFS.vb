' Converts a TINVEXPFSExt to and from two carrier shapes. FillStruct and FillType work with a
' typed STRUCT.TINVEXPFSStruct, while FillStructThrift and FillTypeThrift work with any late-bound
' object. Each pair copies the same six fields by name and maps fldDummy04 to and from fldDummy20.
' The pairs differ only in how they handle the category and customer ids. The collection classes
' add nothing.
Namespace EXT

  <Serializable()>
  Public Class TINVEXPFSExt
    Inherits BASE.TINVEXPFSBase

    ''' <summary>
    ''' Category and customer ids are not copied, so a round trip through FillStruct and then
    ''' FillType leaves both at 0.
    ''' </summary>
    Public Overridable Function FillStruct() As STRUCT.TINVEXPFSStruct
      Dim strResult As New STRUCT.TINVEXPFSStruct
      '      ' syntax: destination = source

      '      ' fill fields
      strResult.fldArtBrandShortCode = fldArtBrandShortCode
      strResult.fldVersion = fldVersion
      strResult.fldTBL_INVPRGRP_ID = fldTBL_INVPRGRP_ID
      strResult.fldRegionCode = fldRegionCode
      strResult.fldState = fldState
      strResult.fldTBL_CURCD00 = fldTBL_CURCD00
      strResult.fldDummy20 = fldDummy04

      Return strResult
    End Function

    Public Overridable Sub FillType(ByVal pTINVEXPFSStruct As STRUCT.TINVEXPFSStruct)
      fldArtBrandShortCode = pTINVEXPFSStruct.fldArtBrandShortCode
      fldVersion = pTINVEXPFSStruct.fldVersion
      fldTBL_INVPRGRP_ID = pTINVEXPFSStruct.fldTBL_INVPRGRP_ID
      fldRegionCode = pTINVEXPFSStruct.fldRegionCode
      fldState = pTINVEXPFSStruct.fldState
      fldTBL_CURCD00 = pTINVEXPFSStruct.fldTBL_CURCD00
      ' Both ids are set to 0 rather than read from the struct, so any ids this object held before
      ' are lost.
      fldCategoryId = 0
      fldCustomerId = 0
      fldDummy04 = pTINVEXPFSStruct.fldDummy20
    End Sub

    ''' <summary>
    ''' The parameter is late-bound, so member names are resolved at run time. If the target lacks
    ''' one of these members, MissingMemberException is raised partway through, and the members
    ''' before it stay written.
    ''' </summary>
    Public Overridable Sub FillStructThrift(ByRef pTINVEXPFSStruct As Object)

      '      ' syntax: destination = source

      '      ' fill fields
      pTINVEXPFSStruct.fldArtBrandShortCode = fldArtBrandShortCode
      pTINVEXPFSStruct.fldVersion = fldVersion
      pTINVEXPFSStruct.fldTBL_INVPRGRP_ID = fldTBL_INVPRGRP_ID
      pTINVEXPFSStruct.fldRegionCode = fldRegionCode
      pTINVEXPFSStruct.fldState = fldState
      pTINVEXPFSStruct.fldTBL_CURCD00 = fldTBL_CURCD00
      pTINVEXPFSStruct.fldDummy20 = fldDummy04
    End Sub

    ''' <summary>
    ''' Unlike FillType, this reads fldCategoryId and fldCustomerId from the source, although
    ''' FillStructThrift never writes them back.
    ''' </summary>
    Public Overridable Sub FillTypeThrift(ByVal pTINVEXPFSStruct As Object)
      fldArtBrandShortCode = pTINVEXPFSStruct.fldArtBrandShortCode
      fldVersion = pTINVEXPFSStruct.fldVersion
      fldTBL_INVPRGRP_ID = pTINVEXPFSStruct.fldTBL_INVPRGRP_ID
      fldRegionCode = pTINVEXPFSStruct.fldRegionCode
      fldState = pTINVEXPFSStruct.fldState
      fldTBL_CURCD00 = pTINVEXPFSStruct.fldTBL_CURCD00
      fldCategoryId = pTINVEXPFSStruct.fldCategoryId
      fldCustomerId = pTINVEXPFSStruct.fldCustomerId
      fldDummy04 = pTINVEXPFSStruct.fldDummy20
    End Sub

  End Class

  <Serializable()>
  Public Class TINVEXPFSCollExt
    Inherits BASE.TINVEXPFSCollBase

  End Class

  <Serializable()>
  Public Class TINVEXPFSCollObsExt
    Inherits BASE.TINVEXPFSCollObsBase

  End Class

End Namespace
