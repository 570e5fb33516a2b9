''' <summary>
''' Holds the settings for connecting to a remote server: host, port, user name, password and an
''' enable flag. Each property reads and writes its own private field, with no checks.
''' </summary>
Public Class ServerParameters
    Private cRemoteServer As String
    ''' <summary>
    ''' The port stays 1883 until ServerPort is assigned.
    ''' </summary>
    Private cServerPort As Integer = 1883
    Private cServerUN, cServerPW As String
    Private cServerEnable As Boolean
    Public Property RemoteServer
        Get
            Return cRemoteServer
        End Get

        Set(value)
            cRemoteServer = value
        End Set
    End Property
    ''' <summary>
    ''' Declared without a type, so it is Object; assigning converts the value to Integer, and text
    ''' that is not a number fails.
    ''' </summary>
    Public Property ServerPort
        Get
            Return cServerPort
        End Get
        Set(value)
            cServerPort = value
        End Set
    End Property

    Public Property ServerPW
        Get
            Return cServerPW
        End Get
        Set(value)
            cServerPW = value
        End Set
    End Property


    Public Property ServerUN
        Get
            Return cServerUN
        End Get
        Set(value)
            cServerUN = value
        End Set
    End Property

    Public Property ServerEnable
        Get
            Return cServerEnable
        End Get
        Set(value)
            cServerEnable = value
        End Set
    End Property

End Class
