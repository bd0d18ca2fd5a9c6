Namespace CD
Public Class TCDBASFloorplanShapeType
   ''' <summary>
   ''' Stored as the text "Null", which is neither Nothing nor an empty string.
   ''' </summary>
   Public Const cNull As String = "Null"
   ''' <summary>
   ''' Wand 
   ''' </summary>
   Public Const cWall As String = "Wall"
   ''' <summary>
   ''' Tür 
   ''' </summary>
   Public Const cDoor As String = "Door"
   ''' <summary>
   ''' Fenster 
   ''' </summary>
   Public Const cWindow As String = "Window"
   ''' <summary>
   ''' Durchgang / Rolltor 
   ''' </summary>
   Public Const cGate As String = "Gate"
   ''' <summary>
   ''' Punktuelle Markierung 
   ''' </summary>
   Public Const cPoint As String = "Point"
   ''' <summary>
   ''' Bodebeläg 
   ''' </summary>
   Public Const cFloor As String = "Floor"
   ''' <summary>
   ''' Stiegen 
   ''' </summary>
   Public Const cStairs As String = "Stairs"

End Class
Public Class TCDBASPointerTable
   ''' <summary>
   ''' Default root node 
   ''' </summary>
   Public Const cRoot As String = "XXX"

End Class
Public Class TCDFastOrderInputStateCd
   Public Const cBusy As String = "BUSY"
   Public Const cEmpty As String = "EMPTY"
   Public Const cFinished As String = "FINISHED"
End Class
''' <summary>
''' The codes are plain strings, so a value outside these constants is not rejected here.
''' </summary>
Public Class TCDTreeDataSourceType
   Public Const cGeneric As String = "GEN"
   Public Const cCustom As String = "CUST"
   Public Const cClass1 As String = "CLASS1"
   Public Const cClass2 As String = "CLASS2"

End Class
''' <summary>
''' Two display modes, stored as short text codes.
''' </summary>
Public Class TCDTreeDisplayMode
   Public Const cExtended As String = "EXT"
   Public Const cBase As String = "BASE"

End Class
End Namespace
