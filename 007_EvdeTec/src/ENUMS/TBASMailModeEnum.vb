' Mail formats as Short codes starting at one, each member carrying readable Description attribute
' text.
Imports System.ComponentModel

Namespace ENUMS

Public Enum TBASMailModeEnum As Short

    <Description("Mail is send as plain text")>
    PlainText = 1

    <Description("Mail is send as html")>
    Html = 2

    <Description("Mail is send as rich text")>
    RichText = 3
End Enum
End Namespace
