Imports System.ComponentModel

Namespace ENUMS
    ''' <summary>
    ''' Inheritance is not except(if Document is in a Branch in a Tree)
    ''' Every Document has to have a own flag
    '''  Process flow:
    '''  If Master Document level is not set then on the document level only!
    '''  Flag of the direct parent document could be inherit to its child node but only if the 
    '''  
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum TARTDocumFlagSet1Enum As Short
        ''' <summary>
        ''' Each member is a single bit, combined with Or; all three together give 7.
        ''' </summary>
        PublishDoc = 1
        DeleteDocKeepLink = 2
        AddDocWhenMissing = 4
    End Enum
End Namespace
