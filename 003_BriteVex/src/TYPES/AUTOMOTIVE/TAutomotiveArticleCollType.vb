' Names a Collection(Of TAutomotiveArticleType) type and adds no members beyond the inherited list
' behaviour.
Option Strict On
Option Explicit On
Option Infer On

Imports System.Collections.ObjectModel

Namespace TYPES.AUTOMOTIVE
  Public Class TAutomotiveArticleCollType
    Inherits Collection(Of TAutomotiveArticleType)

  End Class
End Namespace
