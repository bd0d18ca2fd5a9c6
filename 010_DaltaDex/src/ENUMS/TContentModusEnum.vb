Namespace ENUMS
  ''' <summary>
  ''' The screen the main window shows; OpenModus switches between them.
  ''' </summary>
  Public Enum TContentModusEnum As Short
    Search = 0
    ShoppingCart = 1
    PrepareOrder = 2
    OrderOverview = 3
    Documents = 4
    Messages = 5
    PriceLists = 6
    Batteries = 7
    YQService = 8
    Informex = 9
  End Enum

  ''' <summary>
  ''' Kind of the text in the status bar.
  ''' </summary>
  Public Enum TStatusBarMessageTypeEnum As Short
    Info = 0
    Validation = 1
    Errorr = 2
  End Enum

  ''' <summary>
  ''' How the articles of a shopping cart were searched.
  ''' </summary>
  Public Enum TSearchMethodEnum As Short
    VIN = 0
    Mmt = 1
    ArticleName = 2
    Barcode = 3
    LicensePlate = 4
    ProductRangeName = 5
    Typing = 6
  End Enum

  ''' <summary>
  ''' Kind of a message in the message screen.
  ''' </summary>
  Public Enum TMessageTypeEnum As Short
    Unknown = 0
    PriceUpdate = 1
    ProgramInfo = 2
    ProgramUpdateDialog = ProgramInfo
    Other = Unknown
  End Enum

  ''' <summary>
  ''' Filter of the message screen: by month or by name.
  ''' </summary>
  Public Enum TFilterSearchByEnum As Short
    ByMonth = 0
    ByName = 1
  End Enum

  ''' <summary>
  ''' Kind of a document in the document screen.
  ''' </summary>
  Public Enum TDocumentTypeEnum As Short
    Unknown = 0
  End Enum
End Namespace
