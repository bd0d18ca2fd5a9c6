Namespace ENUMS
    ''' <summary>
    ''' These are plain values, not flags. -(32 * 2) is -64, twice Single_Engine_File_Sharing.
    ''' </summary>
    Public Enum BARTInfoSLA_ModesOpen
        Multi_Engine_File_Sharing = -(32 * 2)
        Single_Engine_File_Sharing = -32
        Exclusive = -4
        Verify = -3
        Read_Only = -2
        Accelerated = -1
        Normal = 0
    End Enum

    ''' <summary>
    ''' Each member is a single bit, so they combine with Or. Example: BBASTREE3SL_ART Or
    ''' BRELINFOSLA = 5.
    ''' </summary>
    <FlagsAttribute()>
    Public Enum BARTInfoSLA_SLAS
        None = 0 '&H0

        BBASTREE3SL_ART = 1 '&H1

        BCATCATMESL_ART = 2 '&H2
        BRELINFOSLA = 4 '&H4
        BPROPERTYINFOSL_ART = 8
        BPROPERTYINFOSL_REL = 16
    End Enum

    <FlagsAttribute()>
    Public Enum BARTInfoSLA_TABLES As Long
        None = 0 '&H0

        BARTALTER = 1
        BARTALTRI = 2 '&H2
        BARTANALY = 4 '&H4
        BARTARTIC = 8 '&H8
        BARTBOMCO = 16 '&H10
        BARTBOMST = 32 '&H20
        BARTBRLAN = 64 '&H40
        BARTCSALE = 128 '&H80
        BARTCURCD = 256 '&H100
        BARTEXCHR = 512 '&H200
        BARTGROUP = 1024 '&H400
        BARTGRPID = 2048 '&H800
        BARTLOGCH = 4096 '&H1000
        BARTNAMXX = 8192 '&H2000
        BARTPARPR = 16384 '&H4000
        BARTPUDEC = 32768 '&H8000
        BARTPUDIV = 65536 '&H10000
        BARTPURCH = 131072 '&H20000
        BARTPURPR = 262144 '&H40000
        BARTRELLG = 524288 '&H80000
        BARTREPLA = 1048576 '&H100000
        BARTREPLI = 2097152 '&H200000
        BARTREPVN = 4194304 '&H400000
        BARTSALES = 8388608 '&H800000
        BARTSTPUR = 16777216 '&H1000000
        BARTTRANS = 33554432 '&H2000000
        BARTVALDH = 67108864 '&H4000000
        BARTVALID = 134217728 '&H8000000
        BBASTREE00 = 268435456 '&H10000000
        BLARTIMPLG = 536870912 '&H20000000
        BARTPRPVA = 1073741824 '&H40000000
        BARTPUTIM = 2147483648L '&H80000000
        BARTPTLOG = 4294967296L '&H100000000
        BARTSARUL = 8589934592L '&H200000000
        BARTEOLIF = 17179869184L '&H400000000
        BARTPACKQ = 34359738368L '&H800000000
        BARTBRSUP = 68719476736L '&H1000000000
        BARTREPEP = 137438953472L '&H2000000000
        BARTSETDT = 274877906944L '&H4000000000
        BARTSETHD = 549755813888L '&H8000000000
        BARTBBXHD = 1099511627776L '&H10000000000
    End Enum
End Namespace
