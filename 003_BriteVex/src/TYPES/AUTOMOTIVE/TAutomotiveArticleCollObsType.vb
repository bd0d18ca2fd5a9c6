' Observable list of TAutomotiveArticleType that raises change events as articles are added,
' removed or replaced.
#Region " Option Statements "

Option Explicit On
Option Infer Off

#End Region

#Region " Imports "

Imports System.Collections.ObjectModel
Imports BriteVex.TYPES.AUTOMOTIVE
#End Region


Namespace TYPES.AUTOMOTIVE
    Public Class TAutomotiveArticleCollObsType
        Inherits ObservableCollection(Of TAutomotiveArticleType)


    End Class
End Namespace
