Imports System
Imports System.Runtime.InteropServices
Imports WellaVan.STRUCT.TGLBReturnStruct

Namespace STRUCT

    ''' <summary>
    ''' Relation Output Buffer
    ''' </summary>
    <Serializable()> _
    Public Structure TRELBUFERStruct
        'Records a return

        ''' <summary>
        ''' Global BO nReturn
        ''' </summary>
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        ''' <summary>
        ''' Uid
        ''' </summary>
        Public Property fldId As Long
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
        ''' Creation date time
        ''' </summary>
        Public Property fldCreationDateTime As Date
        ''' <summary>
        ''' Execution date time
        ''' </summary>
        Public Property fldExecutionDateTime As Date
        ''' <summary>
        ''' Action code
        ''' </summary>
        Public Property fldActionCd As Short
        ''' <summary>
        ''' Status code
        ''' </summary>
        Public Property fldStatusCd As Short
        ''' <summary>
        ''' Parameter
        ''' </summary>
        Public Property fldParameter As String
        ''' <summary>
        ''' Destination
        ''' </summary>
        Public Property fldDestination As String
        ''' <summary>
        ''' Flag set 1
        ''' </summary>
        Public Property fldFlagSet1 As Short
        ''' <summary>
        ''' Dummy 200
        ''' </summary>
        Public Property fldDummy200 As String
    End Structure
End Namespace
