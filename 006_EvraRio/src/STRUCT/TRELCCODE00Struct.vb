Imports System
Imports System.Runtime.InteropServices
Imports WellaVan.STRUCT.TGLBReturnStruct

Namespace STRUCT

    ''' <summary>
    ''' Relation Geographic Country Code formatted as a structure
    ''' </summary>
    <Serializable()> _
    Public Structure TRELCCODE00Struct
        'Records a return

        ''' <summary>
        ''' Global BO nReturn
        ''' </summary>
        Public TGLBReturn As WellaVan.STRUCT.TGLBReturnStruct

        'Properties
        ''' <summary>
        ''' Uid
        ''' </summary>
        Public Property fldId As Integer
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
        ''' Iso code
        ''' </summary>
        Public Property fldIsoCode As String
        ''' <summary>
        ''' Dummy18
        ''' </summary>
        Public Property fldDummy18 As String
    End Structure
End Namespace
