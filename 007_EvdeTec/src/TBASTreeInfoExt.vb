Imports WellaVan

''' <summary>
''' The tree info.
''' </summary>
Public Class TBASTreeInfoExt
  Inherits GLBTypeBase

  ''' <summary>
  ''' Every property in this class only stores its value and raises a notification. None of the
  ''' formulas in the summaries is applied here, so callers must keep the figures consistent.
  ''' </summary>
  Public Property StepPercentage As Short
    Get
      Return pvStepPercentage
    End Get
    Set(value As Short)
      pvStepPercentage = value
      NotifyPropertyChanged("StepPercentage")
    End Set
  End Property
  Dim pvStepPercentage As Short

  Public Property ItemsToLoad As Integer
    Get
      Return pvItemsToLoad
    End Get
    Set(value As Integer)
      pvItemsToLoad = value
      NotifyPropertyChanged("ItemsToLoad")
    End Set
  End Property
  Dim pvItemsToLoad As Integer

  Public Property ItemsInStep As Integer
    Get
      Return pvItemsInStep
    End Get
    Set(value As Integer)
      pvItemsInStep = value
      NotifyPropertyChanged("ItemsInStep")
    End Set
  End Property
  Dim pvItemsInStep As Integer

  ''' <summary>
  ''' The total records matching the selection criteria.
  ''' </summary>
  Public Property TotalNumberOfRecords As Long
    Get
      Return pvTotalNumberOfRecords
    End Get
    Set(value As Long)
      pvTotalNumberOfRecords = value
      NotifyPropertyChanged("TotalNumberOfRecords")
    End Set
  End Property
  Dim pvTotalNumberOfRecords As Long

  ''' <summary>
  ''' The total index estimate, based on the number of indexes that are created on the table which was filtered
  ''' </summary>
  Public Property TotalIndexEstimate As Long
    Get
      Return pvTotalIndexEstimate
    End Get
    Set(value As Long)
      pvTotalIndexEstimate = value
      NotifyPropertyChanged("TotalIndexEstimate")
    End Set
  End Property
  Dim pvTotalIndexEstimate As Long

  ''' <summary>
  ''' The minimum record load, calculated bt TotalNumberOfRecords / RecordsInPage
  ''' </summary>
  Public Property MinimumRecordLoad As Long
    Get
      Return pvMinimumRecordLoad
    End Get
    Set(value As Long)
      pvMinimumRecordLoad = value
      NotifyPropertyChanged("MinimumRecordLoad")
    End Set
  End Property
  Dim pvMinimumRecordLoad As Long

  ''' <summary>
  ''' ''The maxiumu record load which will be loaded at the start process. This will be equal to minimue record load
  ''' </summary>
  Public Property MaximumRecordLoad As Long
    Get
      Return pvMaximumRecordLoad
    End Get
    Set(value As Long)
      pvMaximumRecordLoad = value
      NotifyPropertyChanged("MaximumRecordLoad")
    End Set
  End Property
  Dim pvMaximumRecordLoad As Long

  ''' <summary>
  ''' The start percentage of the current (active) page. Is calculated by RecordsInPage * ActivePage
  ''' </summary>
  Public Property StartPercentage As Short
    Get
      Return pvStartPercentage
    End Get
    Set(value As Short)
      pvStartPercentage = value
      NotifyPropertyChanged("StartPercentage")
    End Set
  End Property
  Dim pvStartPercentage As Short

  ''' <summary>
  ''' The end percentage of the current (active) page. Is calculated by RecordsInPage * ActivePage* PageSize. If the EndPercentage > PageCount then EndPercentage = PageCount
  ''' </summary>
  Public Property EndPercentage As Short
    Get
      Return pvEndPercentage
    End Get
    Set(value As Short)
      ' Nothing here caps EndPercentage at PageCount; any limit must be applied before assignment.
      pvEndPercentage = value
      NotifyPropertyChanged("EndPercentage")
    End Set
  End Property
  Dim pvEndPercentage As Short

  ''' <summary>
  '''The records in page. The minimum records of a loaded page. 
  ''' </summary>
  Public Property RecordsInPage As Long
    Get
      Return pvRecordsInPage
    End Get
    Set(value As Long)
      pvRecordsInPage = value
      NotifyPropertyChanged("RecordsInPage")
    End Set
  End Property
  Dim pvRecordsInPage As Long

  ''' <summary>
  '''The active page. The page which records were last loaded to the total list to keep track of the last page that has recods attached to the list. 
  ''' </summary>
  Public Property ActivePage As Long
    Get
      Return pvActivePage
    End Get
    Set(value As Long)
      ' Setting ActivePage does not move the old value into PreviousPage or update NextPage.
      pvActivePage = value
      NotifyPropertyChanged("ActivePage")
    End Set
  End Property
  Dim pvActivePage As Long

  ''' <summary>
  '''The previous page. The page records were loaded previous to the current (active) page.
  ''' </summary>
  Public Property PreviousPage As Long
    Get
      Return pvPreviousPage
    End Get
    Set(value As Long)
      pvPreviousPage = value
      NotifyPropertyChanged("PreviousPage")
    End Set
  End Property
  Dim pvPreviousPage As Long

  ''' <summary>
  '''The next page. The page records to load to the total list (after the current/active page). The next page is calculated by the following formula: ReqNextPage = ActivePage + 1
  ''' </summary>
  Public Property NextPage As Long
    Get
      Return pvNextPage
    End Get
    Set(value As Long)
      ' Example: with ActivePage 3, the formula gives NextPage 4.
      pvNextPage = value
      NotifyPropertyChanged("NextPage")
    End Set
  End Property
  Dim pvNextPage As Long

  ''' <summary>
  ''' The page count, is calculated by TotalNumberOfRecords / RecordsInPage. If TotalNumberOfRecords Mod RecordsInPage > 0 then PageCount+=1
  ''' </summary>
  Public Property PageCount As Long
    Get
      Return pvPageCount
    End Get
    Set(value As Long)
      ' Example: 1,050 records at 100 per page gives 10 full pages with 50 records left over, so
      ' PageCount is 11.
      pvPageCount = value
      NotifyPropertyChanged("PageCount")
    End Set
  End Property
  Dim pvPageCount As Long

  ''' <summary>
  ''' The page size. The number of pages which will be loaded by the page navigation.
  ''' </summary>
  Public Property PageSize As Long
    Get
      Return pvPageSize
    End Get
    Set(value As Long)
      pvPageSize = value
      NotifyPropertyChanged("PageSize")
    End Set
  End Property
  Dim pvPageSize As Long

  ''' <summary>
  ''' The steps in one page. Will be calculated by the following formula: RecordsInPage/ListSubset
  ''' </summary>
  Public Property StepsInPage As Long
    Get
      Return pvStepsInPage
    End Get
    Set(value As Long)
      ' Example: 100 records in a page with a subset of 25 gives 4 steps.
      pvStepsInPage = value
      NotifyPropertyChanged("StepsInPage")
    End Set
  End Property
  Dim pvStepsInPage As Long

  ''' <summary>
  ''' Load all the records.
  ''' </summary>
  Public Property LoadAll As Boolean
    Get
      Return pvLoadAll
    End Get
    Set(value As Boolean)
      pvLoadAll = value
      NotifyPropertyChanged("LoadAll")
    End Set
  End Property
  Dim pvLoadAll As Boolean

  ''' <summary>
  ''' The step size to load. This will be used only when LoadAll = True
  ''' </summary>
  Public Property StepSize As Integer
    Get
      Return pvStepSize
    End Get
    Set(value As Integer)
      pvStepSize = value
      NotifyPropertyChanged("StepSize")
    End Set
  End Property
  Dim pvStepSize As Integer

  ''' <summary>
  ''' The amount of steps to load
  ''' </summary>
  Public Property AmountOfSteps As Integer
    Get
      Return pvAmountOfSteps
    End Get
    Set(value As Integer)
      pvAmountOfSteps = value
      NotifyPropertyChanged("AmountOfSteps")
    End Set
  End Property
  Dim pvAmountOfSteps As Integer

  ''' <summary>
  ''' The minimal items in a step. The minimal amount to load on a step. Step size can be greater than the minimal items in step but never lesser. 
  ''' </summary>
  Public Property MinimalItemsInStep As Integer
    Get
      Return pvMinimalItemsInStep
    End Get
    Set(value As Integer)
      ' Neither this setter nor the StepSize setter enforces that StepSize stays at or above this
      ' value.
      pvMinimalItemsInStep = value
      NotifyPropertyChanged("MinimalItemsInStep")
    End Set
  End Property
  Dim pvMinimalItemsInStep As Integer

  ''' <summary>
  ''' The visible items of a page.
  ''' </summary>
  Public Property VisibleItems As Integer
    Get
      Return pvVisibleItems
    End Get
    Set(value As Integer)
      pvVisibleItems = value
      NotifyPropertyChanged("VisibleItems")
    End Set
  End Property
  Dim pvVisibleItems As Integer


  ''' <summary>
  ''' Only the record and paging figures are reset. StepPercentage, ItemsToLoad, ItemsInStep,
  ''' PageSize, StepsInPage, LoadAll, StepSize, AmountOfSteps, MinimalItemsInStep and VisibleItems
  ''' keep their values. MyBase.Clear is not called, and each assignment raises its own
  ''' notification.
  ''' </summary>
  Public Overrides Sub Clear()
    TotalNumberOfRecords = 0
    TotalIndexEstimate = 0
    MinimumRecordLoad = 0
    MaximumRecordLoad = 0
    StartPercentage = 0
    EndPercentage = 0
    RecordsInPage = 0
    ActivePage = 0
    PreviousPage = 0
    NextPage = 0
    PageCount = 0
  End Sub
End Class
