' Serializable wrapper of a TGLBReturn result and a TINVPRGRP00Struct array.
Namespace STRUCT

  <Serializable()> _
 Public Structure TINVPRGRP00StructColl
    Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
    Public TINVPRGRP00StructColl() As TINVPRGRP00Struct
  End Structure


End Namespace
