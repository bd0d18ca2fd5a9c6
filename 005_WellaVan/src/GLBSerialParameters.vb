Imports System.IO.Ports
Imports WellaVan.ENUMS

''' <summary>
''' Serial port settings and the framing a serial device uses. Portname starts empty, so a device
''' keeps its port settings until a name is given.
''' </summary>
Public Class GLBSerialParameters
    Inherits GLBTypeBase

    ''' <summary>
    ''' Clear puts this and the eight fields below back to exactly these initial values, so a
    ''' changed default must be changed in both places.
    ''' </summary>
    Private pvPortname As String = String.Empty
    ''' <summary>
    ''' Together with the next four fields this gives 9600 baud, 8 data bits, no parity and one stop
    ''' bit (the usual 8N1 framing) with no flow control.
    ''' </summary>
    Private pvBaudRate As Integer = 9600
    Private pvDataBits As Integer = 8
    Private pvStopBits As StopBits = StopBits.One
    Private pvParity As Parity = Parity.None
    Private pvHandshake As Handshake = Handshake.None
    Private pvHandlerType As GLBDataReceivedEnum = GLBDataReceivedEnum.cDefault
    ''' <summary>
    ''' StartChar and EndChar have no initializer, so they hold the default Char, code 0, which is
    ''' the same value Clear assigns through Nothing.
    ''' </summary>
    Private pvStartChar As Char
    Private pvEndChar As Char

    Public Property Portname As String
        Get
            Return pvPortname
        End Get
        Set(value As String)
            pvPortname = value
            ' Every setter stores the value and then calls NotifyPropertyChanged with its own
            ' property name as a literal string, without checking for an equal value, so renaming
            ' a property means renaming its string too.
            NotifyPropertyChanged("Portname")
        End Set
    End Property

    Public Property BaudRate As Integer
        Get
            Return pvBaudRate
        End Get
        Set(value As Integer)
            pvBaudRate = value
            NotifyPropertyChanged("BaudRate")
        End Set
    End Property

    Public Property DataBits As Integer
        Get
            Return pvDataBits
        End Get
        Set(value As Integer)
            pvDataBits = value
            NotifyPropertyChanged("DataBits")
        End Set
    End Property

    Public Property StopBits As StopBits
        Get
            Return pvStopBits
        End Get
        Set(value As StopBits)
            pvStopBits = value
            NotifyPropertyChanged("StopBits")
        End Set
    End Property

    Public Property Parity As Parity
        Get
            Return pvParity
        End Get
        Set(value As Parity)
            pvParity = value
            NotifyPropertyChanged("Parity")
        End Set
    End Property

    Public Property Handshake As Handshake
        Get
            Return pvHandshake
        End Get
        Set(value As Handshake)
            pvHandshake = value
            NotifyPropertyChanged("Handshake")
        End Set
    End Property

    Public Property HandlerType As GLBDataReceivedEnum
        Get
            Return pvHandlerType
        End Get
        Set(value As GLBDataReceivedEnum)
            pvHandlerType = value
            NotifyPropertyChanged("HandlerType")
        End Set
    End Property

    Public Property StartChar As Char
        Get
            Return pvStartChar
        End Get
        Set(value As Char)
            pvStartChar = value
            NotifyPropertyChanged("StartChar")
        End Set
    End Property

    Public Property EndChar As Char
        Get
            Return pvEndChar
        End Get
        Set(value As Char)
            pvEndChar = value
            NotifyPropertyChanged("EndChar")
        End Set
    End Property

    ''' <summary>
    ''' Resets go through the properties, not the fields, so one Clear makes nine
    ''' NotifyPropertyChanged calls, one per property, even for values already at their default.
    ''' </summary>
    Public Overrides Sub Clear()
        Portname = String.Empty
        BaudRate = 9600
        DataBits = 8
        StopBits = StopBits.One
        Parity = Parity.None
        Handshake = Handshake.None
        HandlerType = GLBDataReceivedEnum.cDefault
        ' Nothing for a Char is ChrW(0), which matches the field's initial value.
        StartChar = Nothing
        EndChar = Nothing
    End Sub

End Class
