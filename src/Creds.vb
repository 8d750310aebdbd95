' Stores a username and password and tracks whether each has been assigned since construction or
' the last Reset. GotData turns true only after both setters have run.
Option Explicit On

Public Class Creds

    Private _username, _password As String
    Private _GotUsername, _GotPassword As Boolean

    Sub New()

        Reset()

    End Sub

    Property Username() As String
        Get
            Return _username
        End Get
        Set(ByVal Value As String)
            _username = Value
            _GotUsername = True
        End Set
    End Property

    Public ReadOnly Property GotData() As Boolean
        Get

            ' An empty string still counts as supplied, because the flags follow the setters and
            ' not the values.
            GotData = _GotPassword And _GotUsername

        End Get
    End Property

    Property Password()
        Get
            Return _password
        End Get
        Set(ByVal Value)
            _password = Value
            _GotPassword = True
        End Set
    End Property

    ''' <summary>
    ''' The constructor calls this, so a new instance reports GotData as False until both values are
    ''' set again.
    ''' </summary>
    Public Sub Reset()

        _password = String.Empty
        _username = String.Empty
        _GotPassword = False
        _GotUsername = False

    End Sub

End Class
