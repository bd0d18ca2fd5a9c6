Imports System.Windows

''' <summary>
''' Builds pack URIs for images compiled as resources into a named assembly and converts them with
''' ImageSourceConverter. Every method returns Nothing instead of throwing when the conversion
''' fails.
''' </summary>
Public Class GLBResource

#Region "Others"

    ''' <summary>
    ''' Only pName is lowercased; pCategory and pExtension are used as given, and pExtension is
    ''' appended straight after the name, so it must carry its own dot.
    ''' </summary>
    Public Shared Function ConvertUriCategory(ByVal pAssemblyName As String, ByVal pCategory As String, ByVal pName As String, ByVal pExtension As String) As Windows.Media.ImageSource
        Dim _ImageConverter As New System.Windows.Media.ImageSourceConverter()
        ' Starts as Nothing so that a conversion that yields no image or fails returns Nothing.
        Dim _mySource As System.Windows.Media.ImageSource = Nothing

        Dim _myUri As String

        _myUri = String.Format("pack://application:,,,/{0};component/{1}/{2}{3}", pAssemblyName, pCategory, pName.ToLower, pExtension)

        Try
            ' The URI is converted twice: the first result only decides whether to convert again,
            ' and the second is kept. A missing resource or malformed URI throws from the
            ' converter and lands in the Catch, and a result that is not an ImageSource becomes
            ' Nothing through TryCast.
            If _ImageConverter.ConvertFromString(_myUri) IsNot Nothing Then
                _mySource = TryCast(_ImageConverter.ConvertFromString(_myUri), System.Windows.Media.ImageSource)
            End If

        Catch ex As Exception
            _mySource = Nothing
        End Try
        Return _mySource
    End Function
    Public Shared Function ConvertUriExt(ByVal pAssemblyName As String, ByVal pType As String, ByVal pSize As Integer) As Windows.Media.ImageSource
        Dim _ImageConverter As New System.Windows.Media.ImageSourceConverter()
        Dim _mySource As System.Windows.Media.ImageSource = Nothing

        Dim _myUri As String

        ' Example: ("App", "Save", 16) gives
        ' .../App;component/STYLES/Images/save/save_16_16_32.png. The size appears twice and "_32"
        ' is fixed. The sibling methods differ only in the folder before the type.
        _myUri = "pack://application:,,,/" & pAssemblyName & ";component/STYLES/Images/" & pType.ToLower & "/" & pType.ToLower & "_" & pSize & "_" & pSize & "_32.png"
        Try
            ' Unlike ConvertUriCategory, a single conversion is made with no Nothing test, which
            ' TryCast makes unnecessary because it passes Nothing through.
            _mySource = TryCast(_ImageConverter.ConvertFromString(_myUri), System.Windows.Media.ImageSource)
        Catch ex As Exception
            _mySource = Nothing
        End Try
        Return _mySource
    End Function

    ''' <summary>
    ''' This overload and the four-argument ConvertUri are told apart by argument count; with three
    ''' arguments the image is looked up under Images without a STYLES prefix, e.g. ("App", "Save",
    ''' 16) gives .../App;component/Images/save/save_16_16_32.png.
    ''' </summary>
    Public Shared Function ConvertUri(ByVal pAssemblyName As String, ByVal pType As String, ByVal pSize As Integer) As Windows.Media.ImageSource
        Dim _ImageConverter As New System.Windows.Media.ImageSourceConverter()
        Dim _mySource As System.Windows.Media.ImageSource = Nothing

        Dim _myUri As String

        _myUri = "pack://application:,,,/" & pAssemblyName & ";component/Images/" & pType.ToLower & "/" & pType.ToLower & "_" & pSize & "_" & pSize & "_32.png"
        Try
            ' Same double conversion as ConvertUriCategory; failures are caught below and leave
            ' _mySource as Nothing.
            If _ImageConverter.ConvertFromString(_myUri) IsNot Nothing Then
                _mySource = TryCast(_ImageConverter.ConvertFromString(_myUri), System.Windows.Media.ImageSource)
            End If

        Catch ex As Exception
            _mySource = Nothing
        End Try
        Return _mySource
    End Function

    ''' <summary>
    ''' Builds the same file name as ConvertUriExt, but the folder is spelled styles/Images in
    ''' lowercase.
    ''' </summary>
    Public Shared Function ConvertUriErp(ByVal pAssemblyName As String, ByVal pType As String, ByVal pSize As Integer) As Windows.Media.ImageSource
        Dim _ImageConverter As New System.Windows.Media.ImageSourceConverter()
        Dim _mySource As System.Windows.Media.ImageSource = Nothing

        Dim _myUri As String

        _myUri = "pack://application:,,,/" & pAssemblyName & ";component/styles/Images/" & pType.ToLower & "/" & pType.ToLower & "_" & pSize & "_" & pSize & "_32.png"
        Try
            _mySource = TryCast(_ImageConverter.ConvertFromString(_myUri), System.Windows.Media.ImageSource)
        Catch ex As Exception
            _mySource = Nothing
        End Try
        Return _mySource
    End Function
    ''' <summary>
    ''' Adds a fixed Class1 level between Images and the type folder, e.g. ("App", "Save", 24) gives
    ''' .../Images/Class1/save/save_24_24_32.png.
    ''' </summary>
    Public Shared Function ConvertUriClass1(ByVal pAssemblyName As String, ByVal pType As String, ByVal pSize As Integer) As Windows.Media.ImageSource
        Dim _ImageConverter As New System.Windows.Media.ImageSourceConverter()
        Dim _mySource As System.Windows.Media.ImageSource = Nothing

        Dim _myUri As String

        _myUri = "pack://application:,,,/" & pAssemblyName & ";component/Images/Class1/" & pType.ToLower & "/" & pType.ToLower & "_" & pSize & "_" & pSize & "_32.png"
        Try
            ' An empty assembly or type name, or a size of 0, skips conversion and returns
            ' Nothing. A Nothing pType has already thrown when the URI was built.
            If pAssemblyName <> String.Empty AndAlso pType <> String.Empty AndAlso pSize <> Nothing Then _mySource = TryCast(_ImageConverter.ConvertFromString(_myUri), System.Windows.Media.ImageSource)
        Catch ex As Exception
            _mySource = Nothing
        End Try
        Return _mySource
    End Function

    ''' <summary>
    ''' Folder and file prefix are both type_code in lowercase; a Nothing pType or pCode throws from
    ''' ToLower before the Try is reached.
    ''' </summary>
    Public Shared Function ConvertUri(ByVal pAssemblyName As String, ByVal pType As String, ByVal pCode As String, ByVal pSize As Integer) As Windows.Media.ImageSource
        Dim _ImageConverter As New System.Windows.Media.ImageSourceConverter()
        Dim _mySource As System.Windows.Media.ImageSource = Nothing

        Dim _myUri As String

        ' Example: ("App", "Machine", "A1", 32) gives
        ' .../Images/machine_a1/machine_a1_32_32_32.png. The guard below does not check pCode.
        _myUri = "pack://application:,,,/" & pAssemblyName & ";component/Images/" & pType.ToLower & "_" & pCode.ToLower & "/" & pType.ToLower & "_" & pCode.ToLower & "_" & pSize & "_" & pSize & "_32.png"
        Try
            ' VB string comparison treats Nothing as equal to String.Empty, so a Nothing
            ' pAssemblyName skips conversion the same way an empty one does.
            If pAssemblyName <> String.Empty AndAlso pType <> String.Empty AndAlso pSize <> Nothing Then _mySource = TryCast(_ImageConverter.ConvertFromString(_myUri), System.Windows.Media.ImageSource)
        Catch ex As Exception
            _mySource = Nothing
        End Try
        Return _mySource
    End Function

#End Region

End Class
