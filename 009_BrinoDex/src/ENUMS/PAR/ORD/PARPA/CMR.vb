Imports System.ComponentModel

Namespace ENUMS.PAR.ORD.PARPA
    ''' <summary>
    ''' Members are numbered upward from the CMR group value 9000, so subtracting 9000 gives a
    ''' setting's offset: InfoLine10 = 9010 sits at offset 10. New members must stay below 10000,
    ''' where KeepOrCancel starts.
    ''' </summary>
    Public Enum CMR As Long

        ''' <summary>
        ''' SavePDF sits at offset 0, so its value is the CMR group value 9000 itself and does not
        ''' follow it.
        ''' </summary>
        <Description("Save PDF")> SavePDF = 9000
        ''' <summary>
        ''' InfoLine1 to InfoLine10 run without gaps, so InfoLine n equals 9000 + n. For example,
        ''' InfoLine7 is 9000 + 7 = 9007.
        ''' </summary>
        <Description("Info line 1")> InfoLine1 = 9001
        <Description("Info line 2")> InfoLine2 = 9002
        <Description("Info line 3")> InfoLine3 = 9003
        <Description("Info line 4")> InfoLine4 = 9004
        <Description("Info line 5")> InfoLine5 = 9005
        <Description("Info line 6")> InfoLine6 = 9006
        <Description("Info line 7")> InfoLine7 = 9007
        <Description("Info line 8")> InfoLine8 = 9008
        <Description("Info line 9")> InfoLine9 = 9009
        <Description("Info line 10")> InfoLine10 = 9010
        ''' <summary>
        ''' The four Can... flags fill 9011-9014, directly after InfoLine10. An eleventh info line
        ''' would take 9011 and collide with CanOpenDriverScreen.
        ''' </summary>
        <Description("Can open driver screen")> CanOpenDriverScreen = 9011
        <Description("Can driver accept")> CanDriverAccept = 9012
        <Description("Can driver sign")> CanDriverSign = 9013
        <Description("Can sender sign")> CanSenderSign = 9014
        <Description("Certificate content path")> CertificateContentPath = 9015
        <Description("Screen position")> ScreenPosition = 9016
        <Description("Screen position driver")> ScreenPositionDriver = 9017
        <Description("Offset top")> OffsetTop = 9018
        <Description("Offset left")> OffsetLeft = 9019
        <Description("Background")> Background = 9020
        <Description("Show previous")> ShowPrevious = 9021
        ''' <summary>
        ''' Version is the highest value at 9022, so the next member would take 9023, leaving room
        ''' up to 9999.
        ''' </summary>
        <Description("Version")> Version = 9022


    End Enum
End Namespace
