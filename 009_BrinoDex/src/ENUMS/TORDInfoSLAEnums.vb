' Holds two Flags enums, each member a distinct power of two, so a set of SLAs or tables fits in
' one number. A third enum lists open modes, and those are not bits.
Namespace ENUMS
<Flags()>
Public Enum BORDInfoSLA_SLAS
    ''' <summary>
    ''' The SLA bits start at 2, so bit 1 has no name. The type is Integer-backed, and its top bit
    ''' is 65536.
    ''' </summary>
    None = 0
    BARTInfoSLAReadOnly = 2
    BARTInfoSLAReadWrite = 4
    BARTInfoSLAReadWriteARTARTIC = 8
    BCATInfoSLA_ORD = 16
    BCATInfoSLA_REL = 32
    BDOCDocpoSLA = 64
    BINVCateg00 = 128
    BINVInvoicing2SLA = 256
    BINVPricingGroupsInfoSLA = 512
    BPARParameterInfoSLA = 1024
    BPropertyInfoSL_ART = 2048
    BPropertyInfoSL_ORD = 4096
    BPropertyInfoSL_REL = 8192
    BRELCateg00 = 16384
    BRELInfoSLA = 32768
    BWMSInfoInterSLI = 65536
End Enum

<Flags()>
Public Enum BORDInfoSLA_TABLES As Long
    None = 0
    BORDCateg00 = 1
    BORDCATLI = 2
    BORDCHANG = 4
    BORDCUSUP = 8
    BORDESTMG = 16
    BORDLINDT = 32
    BORDLINHD = 64
    BORDORDED = 128
    BORDORDER = 256
    BORDOrderInDB = 512
    BORDPACKA = 1024
    BORDPREAN = 2048
    BORDPREAS = 4096
    BORDPURCH = 8192
    BORDPURHD = 16384
    BORDPURLG = 32768
    BORDRANGE = 65536
    BORDREPLY = 131072
    BORDSAPUL = 262144
    BORDSUPDN = 524288
    BORDSUPGR = 1048576
    BORDTGEVO = 2097152
    BORDTGSGR = 4194304
    BORDTGSUP = 8388608
End Enum

''' <summary>
''' Normal (0) is the default, and the other modes are negative, not separate bits. Exclusive (-4)
''' Or Read_Only (-2) gives -2, so combining two modes loses one.
''' </summary>
Public Enum BORDInfoSLA_ModesOpen
    Multi_Engine_File_Sharing = -64
    Single_Engine_File_Sharing = -32
    Exclusive = -4
    Verify = -3
    Read_Only = -2
    Accelerated = -1
    Normal = 0
End Enum

End Namespace
