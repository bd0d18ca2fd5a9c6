Imports WellaVan.ENUMS
Imports System.Collections.ObjectModel
Imports WellaVan.STRUCT


Namespace TYPES

	Public Class GLBPrinterCollType
		Inherits Collection(Of GLBPrinterType)

	End Class

	''' <summary>
	''' Unlike GLBPrinterCollType, this raises collection-change events on add and remove, so bound
	''' lists update.
	''' </summary>
	Public Class GLBPrinterCollObsType
		Inherits ObservableCollection(Of GLBPrinterType)

	End Class

	Public Class GLBPrinterType
		Inherits Global.WellaVan.GLBTypeBase

		Private pvName As String
		''' <summary>
		''' Name des Druckers (System.Printing.PrintQueue)
		''' </summary>
		Public Property Name As String
			Get
				Return pvName
			End Get
			Set(value As String)
				pvName = value
				NotifyPropertyChanged("Name")
			End Set
		End Property

		Public Overrides Sub Clear()
			' This goes through the Name setter, so clearing also raises the "Name" notification.
			Name = String.Empty
		End Sub

	End Class

	''' <summary>
	''' Type für die Information des aktuellen Schrittes aus Kontextsicht.
	''' </summary>
	Public Class GLBContextStep
		Public Property DeviceUid As String
		Public Property LicenseUid As String
		Public Property RelationUid As String
		'Detaillierte Versionsinformationen [wird im Konstructor gesetzt]
		Public Property VersionBuild As String
		Public Property VersionMajor As String
		Public Property VersionMinor As String
		Public Property VersionRevision As String

		''' <summary>
		''' Konstruktor
		''' </summary>
		Public Sub New(ByVal pDummy As String)
			' Empty strings rather than Nothing, so consumers can compare the IDs without null
			' checks.
			DeviceUid = String.Empty
			LicenseUid = String.Empty
			RelationUid = String.Empty
			'Setzen der detaillierten Versionsinformationen 
			Me.VersionBuild = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.Build.ToString
			Me.VersionMajor = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.Major.ToString
			Me.VersionMinor = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.Minor.ToString
			Me.VersionRevision = System.Reflection.Assembly.GetExecutingAssembly().GetName().Version.Revision.ToString

		End Sub
	End Class


	''' <summary>
	''' Type für die Information des aktuellen Schrittes aus Kontextsicht.
	''' </summary>
	Public Class GLBCurrentStep
		Public Property Active As Boolean
		Public Property Id As Long
		Public Property ObjectName As String
		Public Property MethodName As String
		''' <summary>
		''' Konstruktor
		''' </summary>
		Public Sub New(ByVal pDummy As String)
			Me.Active = False
			Me.Id = 0
			Me.ObjectName = String.Empty
			Me.MethodName = String.Empty
		End Sub
	End Class
	''' <summary>
	''' Type für die Beschreibung aller Error-Kodes
	''' </summary>
	Public Class GLBErrorDescriptionType
		''' <summary>
		''' Konstructor
		''' </summary>
		Public Sub New()
			' Created here so that adding and looking up never meet a Nothing dictionary unless
			' the property is reassigned.
			ErrorHandlerDict = New Dictionary(Of String, GLBErrorInfoType)
		End Sub

		Public Property ErrorHandlerDict As Dictionary(Of String, GLBErrorInfoType)

		''' <summary>
		''' Add new error with for a code
		''' </summary>
		''' <param name="pKey">Key-Identifier for Error Handler</param>
		''' <param name="pErrorinfo">GLBErrorInfoType</param>
		Public Function AddErrorInfo(ByVal pKey As String, ByVal pErrorinfo As GLBErrorInfoType) As Short

			' Returns -1 on a duplicate key and keeps the existing entry. On success the function
			' ends without Return, so it yields 0.
			If ErrorHandlerDict.ContainsKey(pKey) = False Then
				ErrorHandlerDict.Add(pKey, pErrorinfo)
			Else
				Return -1
			End If
		End Function

		''' <summary>
		''' Add new error with for a code
		''' </summary>
		''' <param name="pKey">Key-Identifier for Error Handler</param>
		''' <param name="pDescription">Error-Description</param>
		''' <param name="pHelp">Error-Help</param>
		Public Function AddErrorInfo(ByVal pKey As String, ByVal pDescription As String, ByVal pHelp As String) As Short
			Dim myErrorInfo As New GLBErrorInfoType
			myErrorInfo.ErrorDescription = pDescription
			myErrorInfo.Help = pHelp

			If ErrorHandlerDict.ContainsKey(pKey) = False Then
				ErrorHandlerDict.Add(pKey, myErrorInfo)
			Else
				Return -1
			End If
		End Function

		''' <summary>
		''' Return the error info registered in the Errorhandler for a key
		''' </summary>
		''' <param name="pKey">Key-Identifier for Error Handler</param>
		Public Function GetInfo(ByVal pKey As String) As GLBErrorInfoType
			Dim myInfo As New GLBErrorInfoType

			' For an unknown key, TryGetValue sets myInfo to Nothing, so the new instance above is
			' discarded and Nothing is returned.
			ErrorHandlerDict.TryGetValue(pKey, myInfo)

			Return myInfo
		End Function

	End Class

	''' <summary>
	''' Type für die Information des aktuellen Fehlers
	''' </summary>
	Public Class GLBErrorInfoType

		''' <summary>
		''' Short-Text des Fehlers
		''' </summary>
		Public Property ErrorDescription As String

		''' <summary>
		''' Long-Text des Fehlers
		''' </summary>
		Public Property Help As String

	End Class


	''' <summary>
	''' Type für die Information des aktuellen Hinweises
	''' </summary>
	Public Class GLBInfoType

		''' <summary>
		''' Short-Text des Hinweises
		''' </summary>
		Public Property InfoDescription As String
		Public Property InfoHelp As String

	End Class


	Public MustInherit Class GLBGlobalStep


		''' <summary>
		''' == 1 ... TEST=true      TRIGGER=true
		''' == 2 ... TEST=true      TRIGGER=false
		''' == 0 ... Default        TRIGGER=false
		''' == 3 ... CONTENT=STEP 
		''' </summary>
		Public Property Modus As Integer

		''' <summary>
		''' Sammlung von Kontextinformationen
		''' </summary>
		Public Property Context As GLBContextStep

		''' <summary>
		''' Information des aktuell ausgeführten Schritts
		''' </summary>
		Public Property CurrentStep As GLBCurrentStep

		''' <summary>
		''' InputParameters
		''' </summary>
		Public MustOverride Property InputParameters As GLBInputStep

		''' <summary>
		''' OutputParameters
		''' </summary>
		Public MustOverride Property OutputParameters As GLBOutputStep

		''' <summary>
		''' Construktor
		''' </summary>
		''' <param name="pDummy">Dummy</param>
		Public Sub New(ByVal pDummy As String)
			' 0 is the default mode (no test, no trigger). Context and CurrentStep are created
			' here so derived steps never see Nothing.
			Modus = 0
			Context = New GLBContextStep(String.Empty)
			CurrentStep = New GLBCurrentStep(String.Empty)
		End Sub
	End Class

	''' <summary>
	''' Type für den Ergebnisteil einer Step
	''' </summary>
	Public MustInherit Class GLBOutputStep

		''' <summary>
		''' Construktor
		''' </summary>
		''' <param name="pDummy">Dummy</param>
		Public Sub New(ByVal pDummy As String)
		End Sub

	End Class

	''' <summary>
	''' Type für den Eingabeteil einer Step
	''' </summary>
	Public MustInherit Class GLBInputStep
		Inherits Global.WellaVan.GLBTypeBase

		''' <summary>
		''' ScannerBarcode
		''' </summary>
		''' <returns>Barcode zur Übermittlung, wenn mehr als ein WEG für Input vorhanden ist</returns>
		Public Property ScannerBarcode As String

		''' <summary>
		''' Construktor
		''' </summary>
		''' <param name="pDummy">Dummy</param>
		Public Sub New(ByVal pDummy As String)
			' Starts empty rather than Nothing, so it can be compared without a null check.
			ScannerBarcode = String.Empty
		End Sub

	End Class

	Public Class GLBTableInformationColl
		Inherits System.Collections.ObjectModel.Collection(Of GLBTableInformation)

	End Class

	''' <summary>
	''' Give information about tables (file)
	''' </summary>
	Public Class GLBTableInformation
		Implements System.ComponentModel.INotifyPropertyChanged

		Private pvTableTypeCd As String

		''' <summary>
		''' TableTypeCode for specialized tables
		''' </summary>
		Public Property TableTypeCd As String
			Get
				Return pvTableTypeCd
			End Get
			Set(value As String)
				pvTableTypeCd = value
				NotifyPropertyChanged("TableTypeCd")
			End Set
		End Property

		Private pvTableFileName As String

		''' <summary>
		''' Tablename (with complete path)
		''' </summary>
		Public Property TableFileName As String
			Get
				Return pvTableFileName
			End Get
			Set(value As String)
				pvTableFileName = value
				NotifyPropertyChanged("TableFileName")
			End Set
		End Property


		Private pvIsEncrypted As Boolean

		''' <summary>
		''' Tablename is encrypted
		''' </summary>
		Public ReadOnly Property IsEncrypted As Boolean
			Get
				Return pvIsEncrypted
			End Get
		End Property


		Private pvOwner As String

		''' <summary>
		''' Owner of the table (a non-empty owner marks the table as encrypted)
		''' </summary>
		Public Property Owner As String
			Get
				Return pvOwner
			End Get
			Set(value As String)

				pvOwner = value
				' In Visual Basic, Nothing <> String.Empty is False, so setting Owner to Nothing
				' also leaves the table unencrypted.
				If value <> String.Empty Then
					pvIsEncrypted = True
				Else
					pvIsEncrypted = False

				End If

				' IsEncrypted has no setter, so this is its only change notification. Both events
				' fire on every assignment, even when the value is unchanged.
				NotifyPropertyChanged("IsEncrypted")
				NotifyPropertyChanged("Owner")
			End Set
		End Property


		''' <summary>
		''' Constructor
		''' </summary>
		Public Sub New()

			' All constructors share one routine that assigns through the setters, so IsEncrypted
			' always follows Owner. Without an owner the table counts as unencrypted.
			Constructor(String.Empty, String.Empty, String.Empty)

		End Sub

		''' <summary>
		''' Constructor
		''' </summary>
		Public Sub New(pTableTypeCd As String, pTableFileName As String)

			Constructor(pTableTypeCd, pTableFileName, String.Empty)

		End Sub

		''' <summary>
		''' Constructor
		''' </summary>
		Public Sub New(pTableTypeCd As String, pTableFileName As String, pOwner As String)

			Constructor(pTableTypeCd, pTableFileName, pOwner)

		End Sub

		Private Sub Constructor(pTableTypeCd As String, pTableFileName As String, pOwner As String)
			Me.TableTypeCd = pTableTypeCd
			Me.TableFileName = pTableFileName
			Me.Owner = pOwner

		End Sub

		''' <summary>
		''' Method to clear all Member Variables 
		''' </summary>
		Public Sub Clear()
			' Clearing goes through the setters, so listeners are notified and IsEncrypted returns
			' to False.
			Me.TableTypeCd = String.Empty
			Me.TableFileName = String.Empty
			Me.Owner = String.Empty

		End Sub


		''' <summary>
		''' Event, wenn sich ein Property geändert hat (von INotifyPropertyChanged geerbt; muss freigegeben sein,
		''' damit die Properties das Event auslösen können!!
		''' </summary>
		Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged

		''' <summary>
		''' Methode, die das Event PropertyChanged() auslöst
		''' </summary>
		''' <param name="info">Name der aufrufenden Property</param>
		Protected Sub NotifyPropertyChanged(ByVal info As String)
			' The info string must match the property name exactly, or bindings will not refresh.
			' RaiseEvent does nothing when no handler is attached.
			RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(info))
		End Sub


	End Class

	Public Class GLBCorporateParameters
		Public CustomerModeCd As String
		Public CustomerValue As String
	End Class

	Public Class GLBThriftEndpointCollType
		Inherits Collection(Of GLBThriftEndpointType)

		Public Property ConnectionMode As GLBConnectionModeEnum


		''' <summary>
		''' Shallow Copy
		''' </summary>
		Public Overridable Function ShallowClone() As Collection(Of GLBThriftEndpointType)

			Dim myNewColl As New GLBThriftEndpointCollType
			myNewColl.ConnectionMode = Me.ConnectionMode
			For Each myThriftType As GLBThriftEndpointType In Me
				myNewColl.Add(myThriftType)
			Next

			Return myNewColl

		End Function


		''' <summary>
		''' Deep copy of a object 
		''' </summary>
		Public Overridable Function DeepClone() As Collection(Of GLBThriftEndpointType)

			Dim myNewColl As New GLBThriftEndpointCollType
			Dim myThriftEndpointType As GLBThriftEndpointType
			myNewColl.ConnectionMode = Me.ConnectionMode


			' Each element is copied through its own DeepClone, so an entry that is Nothing raises
			' a NullReferenceException here.
			For Each myThriftType As GLBThriftEndpointType In Me
				myThriftEndpointType = New GLBThriftEndpointType
				myThriftEndpointType = myThriftType.DeepClone
				myNewColl.Add(myThriftEndpointType)
			Next

			Return myNewColl

		End Function

	End Class

	Public Class GLBThriftEndpointType
		Public Property IsActive As Boolean
		Public Property Endpoint As String
		Public Property SourceId As String
		Public Property ThriftClient As Object

		''' <summary>
		''' Deep copy of a object 
		''' </summary>
		Public Overridable Function DeepClone() As GLBThriftEndpointType

			Dim myThriftType As New GLBThriftEndpointType

			myThriftType.IsActive = Me.IsActive
			myThriftType.Endpoint = Me.Endpoint
			myThriftType.SourceId = Me.SourceId
			' Only the reference is assigned, so the original and the copy use the same client
			' instance.
			myThriftType.ThriftClient = Me.ThriftClient

			Return myThriftType

		End Function

	End Class

End Namespace
