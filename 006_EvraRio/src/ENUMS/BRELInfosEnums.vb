#If _MYTYPE <> "Empty" Then

Namespace ENUMS
  ''' <summary>
  ''' Each table has its own power of two, so several tables combine into one Long mask; None (0)
  ''' selects no table.
  ''' </summary>
  <Flags()>
  Public Enum BRELInfoSLA_TABLES As Long
    None = 0
    ''' <summary>
    ''' This table will contain al records that determine a
    ''' buffer-record to be created. Invalid parameters such as postalcode
    ''' , invalid province.... should lead to a record in this table.
    ''' This table is not immediatly drawn into the buffertable because
    ''' it should be allowed to correct errors in the buffer
    ''' </summary>
    BLRELBUFER = 1
    ''' <summary>
    ''' Contains invalid parameters of type countrycode
    ''' </summary>
    BLRELCCODE00 = 2
    ''' <summary>
    ''' Contains tmp records imported
    ''' </summary>
    BLRELCOMPA = 4
    BLRELCONTA = 8
    BLRELCONTY = 16
    BLRELDEPAR = 32
    BLRELDOCAR = 64
    BLRELEMPLO = 128
    BLRELENTER = 256
    BLRELGROUP = 512
    BLRELPRIVA = 1024
    BLRELRELAT00 = 2048
    BLRELRESGR = 4096
    BLRELRESOU = 8192
    BLRELSTATS = 16384
    BLRELVATCO = 32768
    BLRELPBIPR = 65536
  End Enum

  ''' <summary>
  ''' Bit flags like the table mask. A new service takes the next unused power of two, which is 512.
  ''' </summary>
  <Flags()>
  Public Enum BRELInfoSLA_SLAS As Integer
    None = 0
    BBASTREESLA_REL = 1
    BCATINFOSLA_REL = 2
    BCATSEARCHSLA = 4
    BDOCDocumentStorageSLA = 8
    BLICLICENSESLA = 16
    BPARPARAMETERINFOSLA_REL = 32
    BPROPERTYINFOSL_REL = 64
    BBASSEARCHSLA_REL = 128
    BUSRINFOSLA = 256
  End Enum

  ''' <summary>
  ''' These are not flags. The values overlap bitwise, so only one mode is meant at a time; Or with
  ''' Accelerated (-1) always gives -1.
  ''' </summary>
  Public Enum BRELInfoSLA_ModesOpen As Integer
    Multi_Engine_File_Sharing = -64
    Single_Engine_File_Sharing = -32
    Exclusive = -4
    Verify = -3
    Read_Only = -2
    Accelerated = -1
    Normal = 0
  End Enum

End Namespace
#End If
