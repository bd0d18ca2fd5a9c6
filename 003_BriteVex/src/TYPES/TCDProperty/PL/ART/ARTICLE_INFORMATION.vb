' Gives four fixed GUID strings names, so each article information key can be written by name
' instead of by its literal value.
Namespace TYPES.TCDProperty.PL.ART
    Public Class ARTICLE_INFORMATION
        Public Const EURALCODE As String = "{D58AC46C-F5BD-404C-837C-F9C8D04C57CD}"
        Public Const CE As String = "{5748CB46-B9AC-4800-BCF6-B9F59D396BD1}"
        Public Const CEPRO As String = "{15B19789-9B93-4E0B-B1C0-9CE3CD75612D}"
        Public Const COPRODESCRIPTION As String = "{CF6579E6-0588-4588-913F-5D601294C7AF}"
    End Class
End Namespace
