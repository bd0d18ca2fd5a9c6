Imports System.Windows
Imports LyBAS01T.Messages
Imports LyGLB00B.My
Imports LyGLB00T.Statics
Imports LyGLB00T.Utils
Imports LyPAR01T.Properties

' Enkel ARTICLE-gerelateerde imports
Imports BriteVex.ARTICLES.M_CLASSES
Imports BriteVex.ARTICLES.V_CLASSES
Imports BriteVex.BOMS.M_CLASSES
Imports BriteVex.BOMS.V_CLASSES
Imports BriteVex.LANGUAGES.M_CLASSES
Imports BriteVex.MUNDO.M_CLASSES
Imports BriteVex.MUNDO.V_CLASSES
Imports BriteVex.PROP_GRPS.M_CLASSES
Imports BriteVex.PROPERTIES.M_CLASSES
Imports BriteVex.QRScanners.M_CLASSES
Imports BriteVex.ART_GRPS.M_CLASSES
Imports BriteVex.TEXTS.M_CLASSES
Imports BriteVex.My.Resources
Imports LyGLB00T.Converters
Imports System.Runtime.CompilerServices
Imports BriteVex.ARTICLES.M_INTERFACES
Imports LyPAR01T

Partial Public Class Startup

End Class
