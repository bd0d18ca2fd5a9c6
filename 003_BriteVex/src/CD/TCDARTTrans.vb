' Builds a fresh observable list of six TARTTransType entries each time it is constructed, with
' each entry's Type and Description set to the same code. The codes repeat the first six constants
' of TCDARTTransType as literals, so a change there is not picked up here.
Imports WellaVan.BASE
Imports LyMNM_TYPES.TYP
Imports BriteVex.TYPES


Namespace CD

Public Class TCDARTTrans

    Public Property TARTTransCollObs As TARTTransCollObsType

    Public Sub New()
        TARTTransCollObs = New TARTTransCollObsType
        Dim oTARTTransTypeTmp As New TARTTransType
        oTARTTransTypeTmp.Type = "EPLAN"
        oTARTTransTypeTmp.Description = "EPLAN"
        TARTTransCollObs.Add(oTARTTransTypeTmp)

        ' A new object before each entry keeps the six list items distinct; reusing one would add
        ' the same object six times.
        oTARTTransTypeTmp = New TARTTransType
        oTARTTransTypeTmp.Type = "INTCODE"
        oTARTTransTypeTmp.Description = "INTCODE"
        TARTTransCollObs.Add(oTARTTransTypeTmp)

        oTARTTransTypeTmp = New TARTTransType
        oTARTTransTypeTmp.Type = "CATEGORY"
        oTARTTransTypeTmp.Description = "CATEGORY"
        TARTTransCollObs.Add(oTARTTransTypeTmp)

        oTARTTransTypeTmp = New TARTTransType
        oTARTTransTypeTmp.Type = "CONVERSION"
        oTARTTransTypeTmp.Description = "CONVERSION"
        TARTTransCollObs.Add(oTARTTransTypeTmp)


        oTARTTransTypeTmp = New TARTTransType
        oTARTTransTypeTmp.Type = "PLANMCONV"
        oTARTTransTypeTmp.Description = "PLANMCONV"
        TARTTransCollObs.Add(oTARTTransTypeTmp)

        oTARTTransTypeTmp = New TARTTransType
        oTARTTransTypeTmp.Type = "INFORMEXCONV"
        oTARTTransTypeTmp.Description = "INFORMEXCONV"
        TARTTransCollObs.Add(oTARTTransTypeTmp)

    End Sub

End Class

End Namespace
