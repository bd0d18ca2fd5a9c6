Imports WellaVan.STRUCT

Namespace STRUCT

    ''' <summary>
    ''' This represents a TRELPRPIT00Coll struct.
    ''' </summary>
    <Serializable()> Public Structure TRELPRPIT00CollStruct
        Public TGLBReturn As TGLBReturnStruct
        ''' <summary>
        ''' Nothing until assigned; guard against Nothing before looping over items.
        ''' </summary>
        Public TRELPRPIT00StructColl() As NorvaTo.STRUCT.TPRPPRPIT00Struct
    End Structure
End Namespace
