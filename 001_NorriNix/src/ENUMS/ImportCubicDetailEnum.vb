' Two Short enums whose members are numbered from 0 with no gaps, so each value can serve directly
' as a zero-based index.
Namespace ENUMS
  ''' <summary>
  ''' Detail members run from TSTO_ART 0 to TSTO_COURS 27, giving 28 values in all.
  ''' </summary>
  Public Enum ImportCubicDetailEnum As Short
    TSTO_ART = 0
    TSTO_MVT = 1
    TSTO_DOC = 2
    TSTO_TIERS = 3
    TSTO_DAT = 4
    TSTO_ECH = 5
    TSTO_Q1 = 6
    TSTO_Q2 = 7
    TSTO_LOC = 8
    TSTO_PUNIT = 9
    TSTO_RIST = 10
    TSTO_TVA = 11
    TSTO_PNET = 12
    TSTO_IMPUT = 13
    TSTO_REM = 14
    TSTO_STAT = 15
    TSTO_LIEN = 16
    TSTO_PTARI = 17
    TSTO_VISU = 18
    TSTO_STMAJ = 19
    TSTO_PORTE = 20
    TSTO_COMPO = 21
    TSTO_PNDEV = 22
    TSTO_PDEV = 23
    TSTO_PMP = 24
    TSTO_NOREM = 25
    TSTO_DEV = 26
    TSTO_COURS = 27
  End Enum

  ''' <summary>
  ''' Header members also run 0 to 27, so both enums have 28 values; a value of one enum does not
  ''' name the same item in the other.
  ''' </summary>
  Public Enum ImportCubicHeaderEnum As Short
    JFAC = 0
    JDATFAC = 1
    JECHFAC = 2
    JNOFAC = 3
    JCLIFAC = 4
    JREMFAC = 5
    JMONFBFAC = 6
    JMONDEVFAC = 7
    JTOTAP = 8
    JDEVFAC = 9
    JMODPFAC = 10
    JDELPFAC = 11
    JRISFAC = 12
    JESCFAC = 13
    JTOTPORFAC = 14
    JACOFAC = 15
    JSTATFAC = 16
    JCLILIV = 17
    JCOMMENT = 18
    JNBDECDEV = 19
    JMONT1 = 20
    JMONT2 = 21
    JLAYOUT = 22
    JNUMAUTO = 23
    JCOM = 24
    JREGION = 25
    JCOURFAC = 26
    JINCOTER = 27
  End Enum
End Namespace
