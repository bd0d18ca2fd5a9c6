Namespace STRUCT.EXT

    ''' <summary>
    ''' This represents a TRELDOCARStructExt struct.
    ''' </summary>
    <Serializable()> Public Structure TRELDOCARStructExt
        ''' <summary>
        ''' TRELDOCARStruct
        ''' </summary>
        Public TRELDOCARStruct As TRELDOCARStruct
        ''' <summary>
        ''' In this member the document is set.
        ''' </summary>
        Public Document() As Byte

    End Structure
End Namespace
