' Pairs a reflected method with an array of its parameter descriptions.
Imports CalsaZo_EXTENSION

Namespace TYPES
    Public Class TGLBReflectionInterType
        Public Property MethodInfo As Reflection.MethodInfo
        Public Property ParameterInfo As Reflection.ParameterInfo()
    End Class
End Namespace
