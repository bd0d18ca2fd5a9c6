Namespace ENUMS

    ''' <summary>
    ''' How a serial device frames the bytes it reads (see GLBDeviceCommunication.SerialDeviceClass).
    ''' </summary>
    Public Enum GLBDataReceivedEnum As Short
        cDefault = 0
        cContinuous = 1
        cFixed = 2
    End Enum

    Public Enum GLBConnectionModeEnum As Short
        cUndefined = 0
    End Enum

    Public Enum GLBStatusModeEnum As Short
        cUndefined = 0
    End Enum

    Public Enum GLBProcessingModeEnum As Short
        cUndefined = 0
    End Enum

    Public Enum TGLBItemStateEnum As Integer
        Active = 1
    End Enum

    Public Enum TGLBEncryptionSourceEnum As Short
        Common = 0
        File = 1
    End Enum

    ''' <summary>
    ''' Data type of a parameter value. One value per meaning; the other spellings the parameter
    ''' descriptions use stand as members of equal value.
    ''' </summary>
    Public Enum GLBDataTypeEnum As Short
        eGLBString = 1
        eGLBBoolean = 2
        eGLBInteger = 3
        ltNumeric = 4
        eGLBChar1 = 5
        DtEndpoint = 6
        E = 7
        DtString = eGLBString
        ltString = eGLBString
        T = eGLBString
        DtBoolean = eGLBBoolean
        L = eGLBBoolean
        DtInteger = eGLBInteger
        ltInteger = eGLBInteger
        N = ltNumeric
    End Enum

End Namespace
