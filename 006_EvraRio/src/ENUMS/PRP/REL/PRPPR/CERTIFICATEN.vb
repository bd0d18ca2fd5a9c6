' Certificate property codes stored as Short; CertificateId matches group value 18000.
#If _MYTYPE <> "Empty" Then

Imports LyLIB00B.CLS.BASE.BASES

Namespace ENUMS.PRP.REL.PRPPR
  <ma_Description("Certificaten")>
  Public Enum CERTIFICATEN As Short
    <ma_Description("CertificateId")> CertificateId = 18000
  End Enum
End Namespace
#End If
