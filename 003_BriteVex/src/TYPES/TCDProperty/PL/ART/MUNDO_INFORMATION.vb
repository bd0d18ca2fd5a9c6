' Gives two fixed GUID strings the names MundoId and MundoCustomerId, declared without an As
' clause.
Namespace TYPES.TCDProperty.PL.ART
  Public Class MUNDO_INFORMATION
    Public Const MundoId = "{639DFF41-4057-4746-AA80-5239D4727B37}"
    Public Const MundoCustomerId = "{BFD9D641-2665-4E6F-B1BC-86C063656D8D}"
  End Class
End Namespace
