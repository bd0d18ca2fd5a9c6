Imports System
Imports System.Runtime.InteropServices
Imports WellaVan.STRUCT.TGLBReturnStruct

Namespace STRUCT

    ''' <summary>
    ''' Relation Catalog Category structure
    ''' </summary>
    <Serializable()> _
    Public Structure TRELCATEG00Struct
        'Records a return

        ''' <summary>
        ''' Global BO nReturn
        ''' </summary>
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        'Properties
        ''' <summary>
        ''' Id
        ''' </summary>
        Public Property fldId As Long
        ''' <summary>
        ''' Description
        ''' </summary>
        Public Property fldDescription As String
        ''' <summary>
        ''' Reserved
        ''' </summary>
        Public Property fldReserved As Short
        ''' <summary>
        ''' Selectable
        ''' </summary>
        Public Property fldSelectable As Short
        ''' <summary>
        ''' Dummy 20
        ''' </summary>
        Public Property fldDummy20 As String
    End Structure
End Namespace
