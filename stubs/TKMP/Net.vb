' Stand-in for TKMP, a third-party mail component that no package registry serves.
' Only what Form1.POP3_MAIL calls: the POP3 logon made before the card goes out by SMTP.
' The POP3 protocol itself is MailKit's Pop3Client.
Imports MailKit.Net.Pop3
Imports MailKit.Security

Namespace Net

    Public Class BasicPopLogon
        Public ReadOnly Property User As String
        Public ReadOnly Property Password As String

        Public Sub New(user As String, password As String)
            Me.User = user
            Me.Password = password
        End Sub
    End Class

    Public Class PopClient
        Private ReadOnly _logon As BasicPopLogon
        Private ReadOnly _address As System.Net.IPAddress
        Private ReadOnly _port As Integer
        Private ReadOnly _client As New Pop3Client()

        Public Sub New(logon As BasicPopLogon, address As System.Net.IPAddress, port As Integer)
            _logon = logon
            _address = address
            _port = port
        End Sub

        ''' <summary>
        ''' Logs on at the address and port: SSL from the start on 995, otherwise plain or STARTTLS.
        ''' True when the server accepts the user and password; False when it refuses them or
        ''' cannot be reached.
        ''' </summary>
        Public Function Connect() As Boolean
            Try
                _client.Connect(_address.ToString(), _port, SecureSocketOptions.Auto)
                _client.Authenticate(_logon.User, _logon.Password)
                Return True
            Catch ex As Exception
                Return False
            End Try
        End Function

        Public Sub Close()
            If _client.IsConnected Then _client.Disconnect(True)
        End Sub
    End Class

End Namespace
