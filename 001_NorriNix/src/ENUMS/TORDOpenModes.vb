Namespace ENUMS

  Public Class TORDOpenModes


    ''' <summary>Values For data to be opened</summary>
    Enum BINVInfoSLA_ModesOpen As Integer
      Multi_Engine_File_Sharing = -64
      Single_Engine_File_Sharing = -32
      Exclusive = -4
      Verify = -3
      Read_Only = -2
      Accelerated = -1
      Normal = 0
    End Enum

    ''' <summary>Standard SLAs</summary>
    <FlagsAttribute()>
    Enum BINVInfoSLA_SLAS As Integer
      ''' <summary>English description: None = 0</summary>
      None = 0
      ''' <summary>English description: Tree 3 SL_TYPE object instances</summary>
      BBASTREE3SL_ART = 1
      ''' <summary>English description: Category Type Middle SL object instances</summary>
      BCATCATMESL_ART = 2
      ''' <summary>English description: Document / document version SL type instances</summary>
      BDOCDOCUMSL_ART = 4
      ''' <summary>English description: RELation SLA (without SLL)</summary>
      BRELINFOSLA = 8
      ''' <summary>English description: Standard Properties (REL object type)</summary>
      BPROPERTYINFOSL_ART = 16
      ''' <summary>English description: Standard Properties (REL object type)</summary>
      BPROPERTYINFOSL_REL = 32
    End Enum

    ''' <summary>Tables to open</summary>
    <FlagsAttribute()>
    Enum BINVInfoSLA_TABLES As Integer
      ''' <summary>English description: None = 0</summary>
      None = 0
    End Enum

  End Class

End Namespace
