' Serializable wrapper of a TGLBReturn result and a TINVPRICEStruct array, which stays Nothing
' until it is assigned.
Namespace STRUCT
  <Serializable()> _
  Public Structure TINVPRICECollStruct
    Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct
    Public TINVPRICEStructColl() As TINVPRICEStruct
  End Structure
End Namespace
