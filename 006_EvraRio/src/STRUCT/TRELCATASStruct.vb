Imports System
Imports System.Runtime.InteropServices
Imports WellaVan.STRUCT.TGLBReturnStruct

Namespace STRUCT

    ''' <summary>
    ''' Relation Catalog Association
    ''' </summary>
    <Serializable()> _
    Public Structure TRELCATASStruct
        'Records a return
        ''' <summary>
        ''' Global return
        ''' </summary>
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        'Properties
        ''' <summary>
        ''' Domain uid
        ''' </summary>
        Public Property fldDomainUid As String
        ''' <summary>
        ''' Catalog category id
        ''' </summary>
        Public Property fldCATCATEG_Id As Long
        ''' <summary>
        ''' Dummy 20
        ''' </summary>
        Public Property fldDummy20 As String
    End Structure
End Namespace
