Imports System
Imports System.Runtime.InteropServices
Imports WellaVan.STRUCT.TGLBReturnStruct

Namespace STRUCT

    ''' <summary>
    ''' Relation Catalog Member formatted as a structure
    ''' </summary>
    <Serializable()> _
    Public Structure TRELCATMEStruct
        'Records a return

        ''' <summary>
        ''' Global BO nReturn
        ''' </summary>
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        'Properties
        ''' <summary>
        ''' Uid
        ''' </summary>
        Public Property fldId As Long
        ''' <summary>
        ''' catalog category Id
        ''' </summary>
        Public Property fldCATCATEG_Id As Long
        ''' <summary>
        ''' Pointer table
        ''' </summary>
        Public Property fldPointerTable As String
        ''' <summary>
        ''' Pointer code
        ''' </summary>
        Public Property fldPointerCd As String
        ''' <summary>
        ''' Pointer Id
        ''' </summary>
        Public Property fldPointerId As Long
        ''' <summary>
        ''' Display 1
        ''' </summary>
        Public Property fldDisplay1 As String
        ''' <summary>
        ''' Display 2
        ''' </summary>
        Public Property fldDisplay2 As String
        ''' <summary>
        ''' Display 3
        ''' </summary>
        Public Property fldDisplay3 As String
        ''' <summary>
        ''' Display 4
        ''' </summary>
        Public Property fldDisplay4 As String
        ''' <summary>
        ''' Display 5
        ''' </summary>
        Public Property fldDisplay5 As String
        ''' <summary>
        ''' Dummy 20
        ''' </summary>
        Public Property fldDummy20 As String
    End Structure
End Namespace
