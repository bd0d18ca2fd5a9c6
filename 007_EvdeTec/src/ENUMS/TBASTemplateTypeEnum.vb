Namespace ENUMS
''' <summary>
''' Type of input template
''' </summary>
Public Enum TBASTemplateTypeEnum As Short

    ''' <summary>
    ''' Inputfield is capable of storing text
    ''' </summary>
    DEFAULTTEMPLATE = 0

    ''' <summary>
    ''' Inputfield is a date  field (UTC date time is used)
    ''' </summary>
    DATETEMPLATE = 1

    ''' <summary>
    ''' Inputfield consits of a date time part and a date time part
    '''  UTC datetime ranges  is used
    ''' </summary>
    TIMERANGETEMPLATE = 2


    ''' <summary>
    ''' Inputfield is a relationselector. The relation is a value part and a options part
    ''' </summary>
    RELATIONSELECTOR = 3

    ''' <summary>
    ''' RELATIONBLOCK has value 4. The types run from 0 to 4, and zero, the default, is
    ''' DEFAULTTEMPLATE.
    ''' </summary>
    RELATIONBLOCK = 4
End Enum
End Namespace
