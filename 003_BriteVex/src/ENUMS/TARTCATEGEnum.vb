Namespace ENUMS

    Public Enum TARTCATEGEnum As Long
        '*************************************************************************
        '         SERVICES
        '*************************************************************************
        'Cleaning Services
        CAT_ART_TSK00_HOURLYWAGE = 20000
        ''' <summary>
        ''' The cleaning codes run from 30007 to 30012 in steps of one.
        ''' </summary>
        CAT_ART_TCL00_CLEANINGPROGRAM = 30007 ' CAT_ART_TCL00
        CAT_ART_TCL00_TRANSPORTTYPE = 30008 ' CAT_ART_TCL00
        CAT_ART_TCL00_CLEANINGTYPE = 30009 ' CAT_ART_TCL00
        CAT_ART_TCL00_CLEANINGTASK = 30010 '  CAT_ART_TCL00
        CAT_ART_TCL00_EXTRATASK = 30011 '  CAT_ART_TCL00
        CAT_ART_TCL00_CERTIREMARK = 30012 ' CAT_ART_TCL00
        'Cleaning Service Ende

        CAT_ART02_ARTICLES = 200000
        'Groups (parents) of Articles Ende

        'Groups (parents) of Resources
        CAT_ART_CNM00_REPAIRPART = 300000
        ''' <summary>
        ''' The resource groups sit 100 apart, starting from 300000.
        ''' </summary>
        CAT_ART_CNM00_RENTRESOURCE = 300100
        CAT_ART_CNM00_STORAGERESOURCE = 300200
        'Groups (parents) of Resources Ende
    End Enum
End Namespace
