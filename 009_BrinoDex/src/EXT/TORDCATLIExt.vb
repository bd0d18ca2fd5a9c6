' Adds a description string to the BASE.TORDCATLIBase record and copies its fields to and from two
' struct layouts: a legacy layout, whose methods are marked Obsolete, and a _V1 layout. The legacy
' methods have no bundle category and copy fldDummy176 to and from the struct's fldDummy184;
' reading a legacy struct sets the bundle category to 0. The _V1 methods copy all eight fields by
' the same names, so a V1 round trip keeps every field. Each layout has a typed pair and a Thrift
' pair that takes Object and resolves members late, at run time. The description is in no struct,
' so only DeepClone carries it.
Imports CalsaZo00T

Namespace EXT


<Serializable()> _
Public Class TORDCATLIExt
    Inherits BASE.TORDCATLIBase

#Region " PRIVATE VARIABLES "

    ''' <summary>
    ''' Backs ORDCategDescription; no Fill method reads or writes it, so a struct round trip loses
    ''' it.
    ''' </summary>
    Private pvORDCategDescription As String

#End Region

#Region " PUBLIC PROPERTIES "


    Public Property ORDCategDescription() As String
        Get
            ORDCategDescription = pvORDCategDescription
        End Get
        Set(ByVal Value As String)
            pvORDCategDescription = Value
            ' Raised on every set, even when the value is unchanged.
            NotifyPropertyChanged("ORDCategDescription")
        End Set
    End Property

#End Region

#Region "METHODS"


    ''' <summary>
    ''' Resets the base fields first, then the description; the description is set through the
    ''' property, so listeners are notified of the reset.
    ''' </summary>
    Public Overrides Sub Clear()
        MyBase.Clear()
        ORDCategDescription = String.Empty
    End Sub

    Public Overrides Function DeepClone() As TORDCATLIExt
        ' The base clone knows nothing of the description, so it is copied onto the result by hand
        ' below.
        Dim result As TORDCATLIExt = MyBase.DeepClone

        result.ORDCategDescription = ORDCategDescription

        Return result
    End Function

    ''' <summary>
    ''' Legacy layout: the bundle category is not written, and fldDummy176 goes into the struct's
    ''' fldDummy184.
    ''' </summary>
    <Obsolete("There is a newer version of FillStruct method available use FillStruct_V1 instead")>
    Public Function FillStruct() As STRUCT.TORDCATLIStruct
        Return New STRUCT.TORDCATLIStruct With {
            .fldTBL_ORDCATEG00 = fldTBL_ORDCATEG00,
            .fldTBL_ARTCATEG00 = fldTBL_ARTCATEG00,
            .fldTBL_RELCATEG00_CLI = fldTBL_RELCATEG00_CLI,
            .fldTBL_RELCATEG00_DEL = fldTBL_RELCATEG00_DEL,
            .fldTBL_RELCATEG00_SUPPL = fldTBL_RELCATEG00_SUPPL,
            .fldTBL_INVCATEG00 = fldTBL_INVCATEG00,
            .fldDummy184 = fldDummy176
        }
    End Function

    <Obsolete("There is a newer version of FillType method available use FillType_V1 instead")>
    Public Sub FillType(ByVal pTORDCATLIStruct As STRUCT.TORDCATLIStruct)
        With pTORDCATLIStruct
            fldTBL_ORDCATEG00 = .fldTBL_ORDCATEG00
            fldTBL_ARTCATEG00 = .fldTBL_ARTCATEG00
            fldTBL_RELCATEG00_CLI = .fldTBL_RELCATEG00_CLI
            fldTBL_RELCATEG00_DEL = .fldTBL_RELCATEG00_DEL
            fldTBL_RELCATEG00_SUPPL = .fldTBL_RELCATEG00_SUPPL
            fldTBL_INVCATEG00 = .fldTBL_INVCATEG00
            ' The legacy struct has no bundle category, so it is reset to 0 rather than keeping
            ' its previous value.
            fldTBL_BUNDLECATEG00 = ( 0 ) 'These are hidden...
            fldDummy176 = .fldDummy184
        End With
    End Sub

    <Obsolete("There is a newer version of FillStructThrift method available use FillStructThrift_V1 instead")>
    Public Sub FillStructThrift(ByRef pTORDCATLIStruct As Object)
        With pTORDCATLIStruct
            .fldTBL_ORDCATEG00 = fldTBL_ORDCATEG00
            .fldTBL_ARTCATEG00 = fldTBL_ARTCATEG00
            .fldTBL_RELCATEG00_CLI = fldTBL_RELCATEG00_CLI
            .fldTBL_RELCATEG00_DEL = fldTBL_RELCATEG00_DEL
            .fldTBL_RELCATEG00_SUPPL = fldTBL_RELCATEG00_SUPPL
            .fldTBL_INVCATEG00 = fldTBL_INVCATEG00
            .fldDummy184 = fldDummy176
        End With
    End Sub

    <Obsolete("There is a newer version of FillTypeThrift method available use FillTypeThrift_V1 instead")>
    Public Sub FillTypeThrift(ByVal pTORDCATLIStruct As Object)
        With pTORDCATLIStruct
            fldTBL_ORDCATEG00 = .fldTBL_ORDCATEG00
            fldTBL_ARTCATEG00 = .fldTBL_ARTCATEG00
            fldTBL_RELCATEG00_CLI = .fldTBL_RELCATEG00_CLI
            fldTBL_RELCATEG00_DEL = .fldTBL_RELCATEG00_DEL
            fldTBL_RELCATEG00_SUPPL = .fldTBL_RELCATEG00_SUPPL
            fldTBL_INVCATEG00 = .fldTBL_INVCATEG00
            fldTBL_BUNDLECATEG00 = ( 0 ) 'These are hidden...
            fldDummy176 = .fldDummy184
        End With
    End Sub
    
    ''' <summary>
    ''' V1 layout: each field, including the bundle category, maps one to one under the same name.
    ''' </summary>
    Public Function FillStruct_V1() As STRUCT.TORDCATLIStruct_V1
        Return New STRUCT.TORDCATLIStruct_V1 With {
            .fldTBL_ORDCATEG00 = fldTBL_ORDCATEG00,
            .fldTBL_ARTCATEG00 = fldTBL_ARTCATEG00,
            .fldTBL_RELCATEG00_CLI = fldTBL_RELCATEG00_CLI,
            .fldTBL_RELCATEG00_DEL = fldTBL_RELCATEG00_DEL,
            .fldTBL_RELCATEG00_SUPPL = fldTBL_RELCATEG00_SUPPL,
            .fldTBL_INVCATEG00 = fldTBL_INVCATEG00,
            .fldTBL_BUNDLECATEG00 = fldTBL_BUNDLECATEG00,
            .fldDummy176 = fldDummy176
        }
    End Function

    Public Sub FillType_V1(ByVal pTORDCATLIStruct As STRUCT.TORDCATLIStruct_V1)
        With pTORDCATLIStruct
            fldTBL_ORDCATEG00 = .fldTBL_ORDCATEG00
            fldTBL_ARTCATEG00 = .fldTBL_ARTCATEG00
            fldTBL_RELCATEG00_CLI = .fldTBL_RELCATEG00_CLI
            fldTBL_RELCATEG00_DEL = .fldTBL_RELCATEG00_DEL
            fldTBL_RELCATEG00_SUPPL = .fldTBL_RELCATEG00_SUPPL
            fldTBL_INVCATEG00 = .fldTBL_INVCATEG00
            fldTBL_BUNDLECATEG00 = .fldTBL_BUNDLECATEG00
            fldDummy176 = .fldDummy176
        End With
    End Sub
    
    Public Sub FillStructThrift_V1(ByRef pTORDCATLIStruct As Object)
        With pTORDCATLIStruct
            .fldTBL_ORDCATEG00 = fldTBL_ORDCATEG00
            .fldTBL_ARTCATEG00 = fldTBL_ARTCATEG00
            .fldTBL_RELCATEG00_CLI = fldTBL_RELCATEG00_CLI
            .fldTBL_RELCATEG00_DEL = fldTBL_RELCATEG00_DEL
            .fldTBL_RELCATEG00_SUPPL = fldTBL_RELCATEG00_SUPPL
            .fldTBL_INVCATEG00 = fldTBL_INVCATEG00
            .fldTBL_BUNDLECATEG00 = fldTBL_BUNDLECATEG00
            .fldDummy176 = fldDummy176
        End With
    End Sub

    ''' <summary>
    ''' Late-bound reverse of FillStructThrift_V1; it reads the same eight members that method
    ''' writes.
    ''' </summary>
    Public Sub FillTypeThrift_V1(ByVal pTORDCATLIStruct As Object)
        With pTORDCATLIStruct
            fldTBL_ORDCATEG00 = .fldTBL_ORDCATEG00
            fldTBL_ARTCATEG00 = .fldTBL_ARTCATEG00
            fldTBL_RELCATEG00_CLI = .fldTBL_RELCATEG00_CLI
            fldTBL_RELCATEG00_DEL = .fldTBL_RELCATEG00_DEL
            fldTBL_RELCATEG00_SUPPL = .fldTBL_RELCATEG00_SUPPL
            fldTBL_INVCATEG00 = .fldTBL_INVCATEG00
            fldTBL_BUNDLECATEG00 = .fldTBL_BUNDLECATEG00
            fldDummy176 = .fldDummy176
        End With
    End Sub

#End Region

End Class

End Namespace
